Partial Class frmInitMessage
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txt600 As System.Windows.Forms.TextBox
	Friend WithEvents txt700 As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button
        Me.txt600 = New System.Windows.Forms.TextBox
        Me.txt700 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(256, 112)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 32)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        '
        'txt600
        '
        Me.txt600.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt600.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt600.Location = New System.Drawing.Point(16, 24)
        Me.txt600.Multiline = True
        Me.txt600.Name = "txt600"
        Me.txt600.ReadOnly = True
        Me.txt600.Size = New System.Drawing.Size(544, 64)
        Me.txt600.TabIndex = 3
        Me.txt600.TabStop = False
        Me.txt600.Text = "Restore the instrument to Factory Default settings by either pushing the FUNCTION" & _
            " button for two seconds while applying power to the laser, or by selecting funct" & _
            "ion 12"
        '
        'txt700
        '
        Me.txt700.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt700.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt700.Location = New System.Drawing.Point(16, 24)
        Me.txt700.Multiline = True
        Me.txt700.Name = "txt700"
        Me.txt700.ReadOnly = True
        Me.txt700.Size = New System.Drawing.Size(552, 64)
        Me.txt700.TabIndex = 3
        Me.txt700.TabStop = False
        Me.txt700.Text = "Restore the instrument to Factory Default settings by either pushing the FUNCTION" & _
            " button for two seconds while applying power to the laser, or by selecting funct" & _
            "ion 10-8"
        '
        'frmInitMessage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(578, 160)
        Me.Controls.Add(Me.txt600)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txt700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInitMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sensor Demo"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
