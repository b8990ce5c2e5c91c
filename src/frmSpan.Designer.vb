<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbRange As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbOffset As System.Windows.Forms.ComboBox
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbRange = New System.Windows.Forms.ComboBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.cmbOffset = New System.Windows.Forms.ComboBox
        Me.cmbModel = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(80, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Sensor Model"
        '
        'cmbRange
        '
        Me.cmbRange.Items.AddRange(New Object() {"0.125", "0.250", "0.500", "1.000", "2.000", "4.000", "6.000", "8.000", "12.00", "16.00", "20.00", "24.00", "32.00", "50.00"})
        Me.cmbRange.Location = New System.Drawing.Point(192, 88)
        Me.cmbRange.Name = "cmbRange"
        Me.cmbRange.Size = New System.Drawing.Size(88, 21)
        Me.cmbRange.TabIndex = 3
        Me.cmbRange.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(88, 96)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(104, 32)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Close"
        '
        'cmbOffset
        '
        Me.cmbOffset.Items.AddRange(New Object() {"0.125", "0.250", "0.500", "1.000", "2.000", "4.000", "6.000", "8.000", "12.00", "16.00", "20.00", "24.00", "32.00", "50.00"})
        Me.cmbOffset.Location = New System.Drawing.Point(192, 56)
        Me.cmbOffset.Name = "cmbOffset"
        Me.cmbOffset.Size = New System.Drawing.Size(88, 21)
        Me.cmbOffset.TabIndex = 2
        Me.cmbOffset.Visible = False
        '
        'cmbModel
        '
        Me.cmbModel.Items.AddRange(New Object() {"0.125", "0.250", "0.500", "1.000", "2.000", "4.000", "6.000", "8.000", "12.00", "16.00", "20.00", "24.00", "32.00", "50.00"})
        Me.cmbModel.Location = New System.Drawing.Point(96, 56)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(88, 21)
        Me.cmbModel.TabIndex = 1
        '
        'frmSpan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 134)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbOffset)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cmbRange)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbModel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSpan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sensor Span"
        Me.ResumeLayout(False)

    End Sub

End Class
