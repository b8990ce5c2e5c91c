Public Class frmOffset

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region
    ' 1 for inches, 25.4 for mm: numOffset holds the offset in the display unit.
    Public Scaler As Single

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Offset = numOffset.Value / Scaler
        Me.Close()
    End Sub
End Class
