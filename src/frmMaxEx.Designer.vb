Partial Class frmMaxEx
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
	Friend WithEvents lblMaxEx As System.Windows.Forms.Label
	Friend WithEvents numMaxEx As System.Windows.Forms.NumericUpDown
	Friend WithEvents btnSet As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblMaxEx = New System.Windows.Forms.Label
        Me.numMaxEx = New System.Windows.Forms.NumericUpDown
        Me.btnSet = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.numMaxEx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMaxEx
        '
        Me.lblMaxEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxEx.Location = New System.Drawing.Point(24, 24)
        Me.lblMaxEx.Name = "lblMaxEx"
        Me.lblMaxEx.Size = New System.Drawing.Size(128, 24)
        Me.lblMaxEx.TabIndex = 0
        Me.lblMaxEx.Text = "Maximum Exposure"
        '
        'numMaxEx
        '
        Me.numMaxEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMaxEx.Location = New System.Drawing.Point(160, 24)
        Me.numMaxEx.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numMaxEx.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMaxEx.Name = "numMaxEx"
        Me.numMaxEx.Size = New System.Drawing.Size(88, 20)
        Me.numMaxEx.TabIndex = 1
        Me.numMaxEx.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnSet
        '
        Me.btnSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet.Location = New System.Drawing.Point(40, 72)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(96, 32)
        Me.btnSet.TabIndex = 2
        Me.btnSet.Text = "&Set"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(152, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'frmMaxEx
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(288, 128)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSet)
        Me.Controls.Add(Me.numMaxEx)
        Me.Controls.Add(Me.lblMaxEx)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaxEx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Max Exposure"
        CType(Me.numMaxEx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
