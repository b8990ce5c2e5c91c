Public Class frmMaxEx

    Public SerialPort1 As System.IO.Ports.SerialPort

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        ' Sent as the other set commands are: the letter and the number, no terminator.
        SerialPort1.Write("M" & numMaxEx.Value)
        Me.Close()
    End Sub
End Class
