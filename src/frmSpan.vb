Public Class frmSpan

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If cmbModel.SelectedIndex > -1 Then
            ' cmbRange must hold the same spans in cmbModel's order, since the index is shared.
            Range = cmbRange.Items(cmbModel.SelectedIndex)
            ' A 2.000 span gives 0.00004 per count.
            InchesPerCount = Range / 50000
            Offset = cmbOffset.Items(cmbModel.SelectedIndex)
        Else
            Range = 0
            Offset = 0
        End If
        Me.Close()
    End Sub
End Class
