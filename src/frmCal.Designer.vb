Partial Class frmCal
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
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents lblInstruct1 As System.Windows.Forms.Label
	Friend WithEvents lblInstruct2 As System.Windows.Forms.Label
	Friend WithEvents btnMeasureRef As System.Windows.Forms.Button
	Friend WithEvents btnMeasureGage As System.Windows.Forms.Button
	Friend WithEvents numGage As System.Windows.Forms.NumericUpDown
	Friend WithEvents lblInstruct4 As System.Windows.Forms.Label
	Friend WithEvents lblInstruct3 As System.Windows.Forms.Label
    Friend WithEvents btnRestoreDef As System.Windows.Forms.Button
	Friend WithEvents btnDone As System.Windows.Forms.Button
	Friend WithEvents lblInstruct5 As System.Windows.Forms.Label
	Friend WithEvents txtSensitivity As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblInstruct1 = New System.Windows.Forms.Label
        Me.lblInstruct2 = New System.Windows.Forms.Label
        Me.btnMeasureRef = New System.Windows.Forms.Button
        Me.btnMeasureGage = New System.Windows.Forms.Button
        Me.numGage = New System.Windows.Forms.NumericUpDown
        Me.lblInstruct4 = New System.Windows.Forms.Label
        Me.lblInstruct3 = New System.Windows.Forms.Label
        Me.btnRestoreDef = New System.Windows.Forms.Button
        Me.btnDone = New System.Windows.Forms.Button
        Me.lblInstruct5 = New System.Windows.Forms.Label
        Me.txtSensitivity = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.numGage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(200, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'lblInstruct1
        '
        Me.lblInstruct1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruct1.Location = New System.Drawing.Point(24, 72)
        Me.lblInstruct1.Name = "lblInstruct1"
        Me.lblInstruct1.Size = New System.Drawing.Size(360, 32)
        Me.lblInstruct1.TabIndex = 1
        Me.lblInstruct1.Text = "Aim the sensor at the ""home position"" (the farthest distance you wish to measure" & _
            ") then click ""Measure Reference Target"""
        '
        'lblInstruct2
        '
        Me.lblInstruct2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruct2.Location = New System.Drawing.Point(24, 128)
        Me.lblInstruct2.Name = "lblInstruct2"
        Me.lblInstruct2.Size = New System.Drawing.Size(360, 32)
        Me.lblInstruct2.TabIndex = 1
        Me.lblInstruct2.Text = "Insert a gage block of known thickness, enter its thickness, then click ""Measure " & _
            "Gage Block"""
        Me.lblInstruct2.Visible = False
        '
        'btnMeasureRef
        '
        Me.btnMeasureRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMeasureRef.Location = New System.Drawing.Point(400, 72)
        Me.btnMeasureRef.Name = "btnMeasureRef"
        Me.btnMeasureRef.Size = New System.Drawing.Size(168, 32)
        Me.btnMeasureRef.TabIndex = 1
        Me.btnMeasureRef.Text = "Measure &Reference Target"
        '
        'btnMeasureGage
        '
        Me.btnMeasureGage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMeasureGage.Location = New System.Drawing.Point(400, 168)
        Me.btnMeasureGage.Name = "btnMeasureGage"
        Me.btnMeasureGage.Size = New System.Drawing.Size(168, 32)
        Me.btnMeasureGage.TabIndex = 3
        Me.btnMeasureGage.Text = "Measure &Gage Block"
        Me.btnMeasureGage.Visible = False
        '
        'numGage
        '
        Me.numGage.DecimalPlaces = 4
        Me.numGage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numGage.Location = New System.Drawing.Point(152, 176)
        Me.numGage.Name = "numGage"
        Me.numGage.Size = New System.Drawing.Size(88, 20)
        Me.numGage.TabIndex = 2
        Me.numGage.Visible = False
        '
        'lblInstruct4
        '
        Me.lblInstruct4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruct4.Location = New System.Drawing.Point(24, 176)
        Me.lblInstruct4.Name = "lblInstruct4"
        Me.lblInstruct4.Size = New System.Drawing.Size(128, 24)
        Me.lblInstruct4.TabIndex = 4
        Me.lblInstruct4.Text = "Gage Block Thickness"
        Me.lblInstruct4.Visible = False
        '
        'lblInstruct3
        '
        Me.lblInstruct3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruct3.Location = New System.Drawing.Point(240, 176)
        Me.lblInstruct3.Name = "lblInstruct3"
        Me.lblInstruct3.Size = New System.Drawing.Size(56, 24)
        Me.lblInstruct3.TabIndex = 4
        Me.lblInstruct3.Text = "inches"
        Me.lblInstruct3.Visible = False
        '
        'btnRestoreDef
        '
        Me.btnRestoreDef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestoreDef.Location = New System.Drawing.Point(400, 216)
        Me.btnRestoreDef.Name = "btnRestoreDef"
        Me.btnRestoreDef.Size = New System.Drawing.Size(168, 32)
        Me.btnRestoreDef.TabIndex = 5
        Me.btnRestoreDef.Text = "&Restore Default Calibration"
        '
        'btnDone
        '
        Me.btnDone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.Location = New System.Drawing.Point(312, 272)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(96, 32)
        Me.btnDone.TabIndex = 7
        Me.btnDone.Text = "&Done"
        Me.btnDone.Visible = False
        '
        'lblInstruct5
        '
        Me.lblInstruct5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruct5.Location = New System.Drawing.Point(24, 224)
        Me.lblInstruct5.Name = "lblInstruct5"
        Me.lblInstruct5.Size = New System.Drawing.Size(256, 24)
        Me.lblInstruct5.TabIndex = 4
        Me.lblInstruct5.Text = "Sensitivity (Thousandths of an inch per count)"
        Me.lblInstruct5.Visible = False
        '
        'txtSensitivity
        '
        Me.txtSensitivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSensitivity.Location = New System.Drawing.Point(288, 224)
        Me.txtSensitivity.Name = "txtSensitivity"
        Me.txtSensitivity.Size = New System.Drawing.Size(96, 20)
        Me.txtSensitivity.TabIndex = 4
        Me.txtSensitivity.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(56, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(536, 32)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "The purpose of this option is to linearize the sensor over a specific measurement" & _
            " range."
        '
        'frmCal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(594, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSensitivity)
        Me.Controls.Add(Me.lblInstruct4)
        Me.Controls.Add(Me.numGage)
        Me.Controls.Add(Me.btnMeasureRef)
        Me.Controls.Add(Me.lblInstruct1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInstruct2)
        Me.Controls.Add(Me.btnMeasureGage)
        Me.Controls.Add(Me.lblInstruct3)
        Me.Controls.Add(Me.btnRestoreDef)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.lblInstruct5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calibrate Sensor"
        CType(Me.numGage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
