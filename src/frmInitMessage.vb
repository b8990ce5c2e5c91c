''' <summary>
''' Closes a simple message window when its Close button is pressed.
''' </summary>
Public Class frmInitMessage
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
