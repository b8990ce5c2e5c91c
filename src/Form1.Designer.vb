Partial Class Form1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.cmbBaud = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtResult = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Timers.Timer
        Me.btnStop = New System.Windows.Forms.Button
        Me.txtSettings = New System.Windows.Forms.TextBox
        Me.btnSettings = New System.Windows.Forms.Button
        Me.chkBackLightElim = New System.Windows.Forms.CheckBox
        Me.numAcqRate = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnSetSampleRate = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblNumScans = New System.Windows.Forms.Label
        Me.chkContinuous = New System.Windows.Forms.CheckBox
        Me.lblRate = New System.Windows.Forms.Label
        Me.chkStreamToFile = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblFileName = New System.Windows.Forms.Label
        Me.lblNumPoints = New System.Windows.Forms.Label
        Me.lblAcqRate = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCounts = New System.Windows.Forms.TextBox
        Me.chkChart = New System.Windows.Forms.CheckBox
        Me.cmbUnits = New System.Windows.Forms.ComboBox
        Me.btnInit = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbComPorts = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbSeries = New System.Windows.Forms.ComboBox
        Me.btnSelectSpan = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnHold = New System.Windows.Forms.Button
        Me.btnRelative = New System.Windows.Forms.Button
        Me.chkUpdateList = New System.Windows.Forms.CheckBox
        Me.btnMaxExposure = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblWarnMsg = New System.Windows.Forms.Label
        Me.chkAutoScale = New System.Windows.Forms.CheckBox
        Me.chkSamplePriority = New System.Windows.Forms.CheckBox
        Me.btnCal = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.btnOffset = New System.Windows.Forms.Button
        Me.WaveformGraph1 = New NationalInstruments.UI.WindowsForms.WaveformGraph
        Me.WaveformPlot1 = New NationalInstruments.UI.WaveformPlot
        Me.XAxis1 = New NationalInstruments.UI.XAxis
        Me.YAxis1 = New NationalInstruments.UI.YAxis
        Me.Slide1 = New NationalInstruments.UI.WindowsForms.Slide
        Me.chkInvert = New System.Windows.Forms.CheckBox
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAcqRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WaveformGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Slide1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbBaud
        '
        Me.cmbBaud.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBaud.Location = New System.Drawing.Point(32, 576)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(120, 21)
        Me.cmbBaud.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(152, 576)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 24)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Baud Rate"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtResult
        '
        Me.txtResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResult.Location = New System.Drawing.Point(8, 112)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ReadOnly = True
        Me.txtResult.Size = New System.Drawing.Size(570, 80)
        Me.txtResult.TabIndex = 11
        Me.txtResult.TabStop = False
        Me.txtResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        Me.Timer1.SynchronizingObject = Me
        '
        'btnStop
        '
        Me.btnStop.Enabled = False
        Me.btnStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.Location = New System.Drawing.Point(520, 552)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(88, 32)
        Me.btnStop.TabIndex = 8
        Me.btnStop.Text = "Sto&p"
        Me.btnStop.Visible = False
        '
        'txtSettings
        '
        Me.txtSettings.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettings.Location = New System.Drawing.Point(296, 432)
        Me.txtSettings.Multiline = True
        Me.txtSettings.Name = "txtSettings"
        Me.txtSettings.ReadOnly = True
        Me.txtSettings.Size = New System.Drawing.Size(376, 296)
        Me.txtSettings.TabIndex = 14
        Me.txtSettings.TabStop = False
        '
        'btnSettings
        '
        Me.btnSettings.Enabled = False
        Me.btnSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettings.Location = New System.Drawing.Point(520, 512)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(88, 32)
        Me.btnSettings.TabIndex = 9
        Me.btnSettings.Text = "Read Settings"
        Me.btnSettings.Visible = False
        '
        'chkBackLightElim
        '
        Me.chkBackLightElim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBackLightElim.Location = New System.Drawing.Point(32, 512)
        Me.chkBackLightElim.Name = "chkBackLightElim"
        Me.chkBackLightElim.Size = New System.Drawing.Size(192, 24)
        Me.chkBackLightElim.TabIndex = 13
        Me.chkBackLightElim.Text = "Background Light Elimination"
        '
        'numAcqRate
        '
        Me.numAcqRate.DecimalPlaces = 1
        Me.numAcqRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numAcqRate.Location = New System.Drawing.Point(32, 432)
        Me.numAcqRate.Maximum = New Decimal(New Integer() {1250, 0, 0, 0})
        Me.numAcqRate.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.numAcqRate.Name = "numAcqRate"
        Me.numAcqRate.Size = New System.Drawing.Size(64, 20)
        Me.numAcqRate.TabIndex = 11
        Me.numAcqRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(96, 432)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 24)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Hz  Sample Rate"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSetSampleRate
        '
        Me.btnSetSampleRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetSampleRate.Location = New System.Drawing.Point(200, 424)
        Me.btnSetSampleRate.Name = "btnSetSampleRate"
        Me.btnSetSampleRate.Size = New System.Drawing.Size(56, 32)
        Me.btnSetSampleRate.TabIndex = 12
        Me.btnSetSampleRate.Text = "Set"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 488)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 16)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Measured Throughput"
        '
        'lblNumScans
        '
        Me.lblNumScans.Location = New System.Drawing.Point(432, 464)
        Me.lblNumScans.Name = "lblNumScans"
        Me.lblNumScans.Size = New System.Drawing.Size(64, 16)
        Me.lblNumScans.TabIndex = 25
        Me.lblNumScans.Text = "0"
        Me.lblNumScans.Visible = False
        '
        'chkContinuous
        '
        Me.chkContinuous.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkContinuous.Location = New System.Drawing.Point(32, 544)
        Me.chkContinuous.Name = "chkContinuous"
        Me.chkContinuous.Size = New System.Drawing.Size(128, 24)
        Me.chkContinuous.TabIndex = 14
        Me.chkContinuous.Text = "Continuous Mode"
        '
        'lblRate
        '
        Me.lblRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRate.Location = New System.Drawing.Point(224, 464)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(40, 24)
        Me.lblRate.TabIndex = 27
        Me.lblRate.Text = "0"
        '
        'chkStreamToFile
        '
        Me.chkStreamToFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStreamToFile.Location = New System.Drawing.Point(32, 640)
        Me.chkStreamToFile.Name = "chkStreamToFile"
        Me.chkStreamToFile.Size = New System.Drawing.Size(128, 24)
        Me.chkStreamToFile.TabIndex = 18
        Me.chkStreamToFile.Text = "Send Data to File"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(32, 672)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "File Name"
        '
        'lblFileName
        '
        Me.lblFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileName.Location = New System.Drawing.Point(24, 696)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(248, 32)
        Me.lblFileName.TabIndex = 30
        '
        'lblNumPoints
        '
        Me.lblNumPoints.Location = New System.Drawing.Point(432, 496)
        Me.lblNumPoints.Name = "lblNumPoints"
        Me.lblNumPoints.Size = New System.Drawing.Size(64, 16)
        Me.lblNumPoints.TabIndex = 31
        Me.lblNumPoints.Text = "0"
        Me.lblNumPoints.Visible = False
        '
        'lblAcqRate
        '
        Me.lblAcqRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcqRate.Location = New System.Drawing.Point(216, 488)
        Me.lblAcqRate.Name = "lblAcqRate"
        Me.lblAcqRate.Size = New System.Drawing.Size(56, 24)
        Me.lblAcqRate.TabIndex = 34
        Me.lblAcqRate.Text = "0.0"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(32, 464)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(176, 16)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Closest Available Sample Rate:"
        '
        'txtCounts
        '
        Me.txtCounts.Location = New System.Drawing.Point(328, 464)
        Me.txtCounts.Name = "txtCounts"
        Me.txtCounts.ReadOnly = True
        Me.txtCounts.Size = New System.Drawing.Size(80, 20)
        Me.txtCounts.TabIndex = 36
        Me.txtCounts.Visible = False
        '
        'chkChart
        '
        Me.chkChart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChart.Location = New System.Drawing.Point(24, 248)
        Me.chkChart.Name = "chkChart"
        Me.chkChart.Size = New System.Drawing.Size(320, 24)
        Me.chkChart.TabIndex = 9
        Me.chkChart.Text = "Disable real time plotting for higher measurement rates."
        '
        'cmbUnits
        '
        Me.cmbUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnits.Items.AddRange(New Object() {"Inches", "mm"})
        Me.cmbUnits.Location = New System.Drawing.Point(592, 240)
        Me.cmbUnits.Name = "cmbUnits"
        Me.cmbUnits.Size = New System.Drawing.Size(80, 21)
        Me.cmbUnits.TabIndex = 7
        '
        'btnInit
        '
        Me.btnInit.Enabled = False
        Me.btnInit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInit.Location = New System.Drawing.Point(456, 64)
        Me.btnInit.Name = "btnInit"
        Me.btnInit.Size = New System.Drawing.Size(64, 32)
        Me.btnInit.TabIndex = 7
        Me.btnInit.Text = "&Initialize"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(592, 224)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 24)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Units"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.Location = New System.Drawing.Point(592, 32)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListBox1.Size = New System.Drawing.Size(80, 186)
        Me.ListBox1.TabIndex = 44
        Me.ListBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbComPorts)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbSeries)
        Me.GroupBox1.Controls.Add(Me.btnSelectSpan)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(168, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 96)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        '
        'cmbComPorts
        '
        Me.cmbComPorts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbComPorts.Location = New System.Drawing.Point(111, 63)
        Me.cmbComPorts.Name = "cmbComPorts"
        Me.cmbComPorts.Size = New System.Drawing.Size(80, 21)
        Me.cmbComPorts.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(264, 32)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "First, select the Com Port, the Sensor Series and Sensor Span.  Then  press Initi" & _
            "alize"
        '
        'cmbSeries
        '
        Me.cmbSeries.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSeries.Items.AddRange(New Object() {"AR200", "AR600", "AR700"})
        Me.cmbSeries.Location = New System.Drawing.Point(8, 64)
        Me.cmbSeries.Name = "cmbSeries"
        Me.cmbSeries.Size = New System.Drawing.Size(80, 21)
        Me.cmbSeries.TabIndex = 1
        '
        'btnSelectSpan
        '
        Me.btnSelectSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectSpan.Location = New System.Drawing.Point(209, 53)
        Me.btnSelectSpan.Name = "btnSelectSpan"
        Me.btnSelectSpan.Size = New System.Drawing.Size(65, 32)
        Me.btnSelectSpan.TabIndex = 3
        Me.btnSelectSpan.Text = "Select Sensor &Model"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(108, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "COM"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Sensor Series"
        '
        'btnHold
        '
        Me.btnHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHold.Location = New System.Drawing.Point(520, 64)
        Me.btnHold.Name = "btnHold"
        Me.btnHold.Size = New System.Drawing.Size(64, 32)
        Me.btnHold.TabIndex = 8
        Me.btnHold.Text = "&Hold"
        '
        'btnRelative
        '
        Me.btnRelative.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRelative.Location = New System.Drawing.Point(456, 32)
        Me.btnRelative.Name = "btnRelative"
        Me.btnRelative.Size = New System.Drawing.Size(64, 32)
        Me.btnRelative.TabIndex = 5
        Me.btnRelative.Text = "Re&lative"
        '
        'chkUpdateList
        '
        Me.chkUpdateList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpdateList.Location = New System.Drawing.Point(464, 0)
        Me.chkUpdateList.Name = "chkUpdateList"
        Me.chkUpdateList.Size = New System.Drawing.Size(216, 32)
        Me.chkUpdateList.TabIndex = 4
        Me.chkUpdateList.Text = "Suppress scroll view for higher sampling rate"
        '
        'btnMaxExposure
        '
        Me.btnMaxExposure.Enabled = False
        Me.btnMaxExposure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMaxExposure.Location = New System.Drawing.Point(200, 640)
        Me.btnMaxExposure.Name = "btnMaxExposure"
        Me.btnMaxExposure.Size = New System.Drawing.Size(88, 32)
        Me.btnMaxExposure.TabIndex = 19
        Me.btnMaxExposure.Text = "Set Max Exposure"
        Me.btnMaxExposure.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(152, 88)
        Me.PictureBox1.TabIndex = 50
        Me.PictureBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(264, 464)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 24)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Hz"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(264, 488)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 24)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Hz"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(304, 416)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(240, 16)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Current Settings Returned from Instrument"
        '
        'lblWarnMsg
        '
        Me.lblWarnMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarnMsg.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblWarnMsg.Location = New System.Drawing.Point(520, 680)
        Me.lblWarnMsg.Name = "lblWarnMsg"
        Me.lblWarnMsg.Size = New System.Drawing.Size(160, 40)
        Me.lblWarnMsg.TabIndex = 56
        Me.lblWarnMsg.Text = "Continuous sampling was temporarily turned off during query for instrument settin" & _
            "gs."
        Me.lblWarnMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWarnMsg.Visible = False
        '
        'chkAutoScale
        '
        Me.chkAutoScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoScale.Location = New System.Drawing.Point(360, 248)
        Me.chkAutoScale.Name = "chkAutoScale"
        Me.chkAutoScale.Size = New System.Drawing.Size(104, 24)
        Me.chkAutoScale.TabIndex = 10
        Me.chkAutoScale.Text = "Auto Scale"
        '
        'chkSamplePriority
        '
        Me.chkSamplePriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSamplePriority.Location = New System.Drawing.Point(32, 600)
        Me.chkSamplePriority.Name = "chkSamplePriority"
        Me.chkSamplePriority.Size = New System.Drawing.Size(224, 40)
        Me.chkSamplePriority.TabIndex = 17
        Me.chkSamplePriority.Text = "Sample Priority (Rate when checked, Quality when unchecked)"
        '
        'btnCal
        '
        Me.btnCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCal.Location = New System.Drawing.Point(200, 536)
        Me.btnCal.Name = "btnCal"
        Me.btnCal.Size = New System.Drawing.Size(88, 32)
        Me.btnCal.TabIndex = 15
        Me.btnCal.Text = "&Linearize Sensor"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(24, 88)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(120, 16)
        Me.LinkLabel1.TabIndex = 58
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.calvofen.example"
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadTimeout = 500
        '
        'btnOffset
        '
        Me.btnOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOffset.Location = New System.Drawing.Point(520, 32)
        Me.btnOffset.Name = "btnOffset"
        Me.btnOffset.Size = New System.Drawing.Size(64, 32)
        Me.btnOffset.TabIndex = 6
        Me.btnOffset.Text = "&Offset"
        '
        'WaveformGraph1
        '
        Me.WaveformGraph1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WaveformGraph1.Location = New System.Drawing.Point(8, 273)
        Me.WaveformGraph1.Name = "WaveformGraph1"
        Me.WaveformGraph1.Plots.AddRange(New NationalInstruments.UI.WaveformPlot() {Me.WaveformPlot1})
        Me.WaveformGraph1.Size = New System.Drawing.Size(672, 140)
        Me.WaveformGraph1.TabIndex = 59
        Me.WaveformGraph1.TabStop = False
        Me.WaveformGraph1.UseColorGenerator = True
        Me.WaveformGraph1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.WaveformGraph1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'WaveformPlot1
        '
        Me.WaveformPlot1.XAxis = Me.XAxis1
        Me.WaveformPlot1.YAxis = Me.YAxis1
        '
        'XAxis1
        '
        Me.XAxis1.InteractionMode = CType(0, NationalInstruments.UI.ScaleInteractionMode)
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.Silver
        Me.XAxis1.MajorDivisions.GridVisible = True
        Me.XAxis1.MajorDivisions.Interval = 100
        Me.XAxis1.Mode = CType(4, NationalInstruments.UI.AxisMode)
        Me.XAxis1.OriginLineColor = System.Drawing.Color.Silver
        Me.XAxis1.Range = New NationalInstruments.UI.Range(0, 1000)
        '
        'YAxis1
        '
        Me.YAxis1.InteractionMode = CType(0, NationalInstruments.UI.ScaleInteractionMode)
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.Silver
        Me.YAxis1.MajorDivisions.GridVisible = True
        Me.YAxis1.MajorDivisions.Interval = 2
        Me.YAxis1.Mode = CType(0, NationalInstruments.UI.AxisMode)
        Me.YAxis1.OriginLineColor = System.Drawing.Color.Silver
        '
        'Slide1
        '
        Me.Slide1.BackColor = System.Drawing.SystemColors.Control
        Me.Slide1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Slide1.Border = NationalInstruments.UI.Border.Solid
        Me.Slide1.Enabled = False
        Me.Slide1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Slide1.Location = New System.Drawing.Point(8, 194)
        Me.Slide1.Name = "Slide1"
        Me.Slide1.PointerColor = System.Drawing.Color.Red
        Me.Slide1.ScalePosition = CType(1, NationalInstruments.UI.NumericScalePosition)
        Me.Slide1.Size = New System.Drawing.Size(570, 54)
        Me.Slide1.TabIndex = 60
        Me.Slide1.TabStop = False
        '
        'chkInvert
        '
        Me.chkInvert.AutoSize = True
        Me.chkInvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInvert.Location = New System.Drawing.Point(464, 250)
        Me.chkInvert.Name = "chkInvert"
        Me.chkInvert.Size = New System.Drawing.Size(88, 17)
        Me.chkInvert.TabIndex = 61
        Me.chkInvert.Text = "Invert Sign"
        Me.chkInvert.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(688, 732)
        Me.Controls.Add(Me.chkInvert)
        Me.Controls.Add(Me.Slide1)
        Me.Controls.Add(Me.WaveformGraph1)
        Me.Controls.Add(Me.btnOffset)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnCal)
        Me.Controls.Add(Me.chkAutoScale)
        Me.Controls.Add(Me.lblWarnMsg)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnMaxExposure)
        Me.Controls.Add(Me.chkUpdateList)
        Me.Controls.Add(Me.btnRelative)
        Me.Controls.Add(Me.btnHold)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.cmbUnits)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnInit)
        Me.Controls.Add(Me.txtCounts)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblAcqRate)
        Me.Controls.Add(Me.lblNumPoints)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chkStreamToFile)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.chkContinuous)
        Me.Controls.Add(Me.lblNumScans)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnSetSampleRate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.numAcqRate)
        Me.Controls.Add(Me.chkSamplePriority)
        Me.Controls.Add(Me.chkBackLightElim)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbBaud)
        Me.Controls.Add(Me.chkChart)
        Me.Controls.Add(Me.txtSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CalvoFen Demo              v 3.1.130110"
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAcqRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WaveformGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Slide1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents cmbComPorts As System.Windows.Forms.ComboBox
    Friend WithEvents btnOffset As System.Windows.Forms.Button
    Friend WithEvents WaveformGraph1 As NationalInstruments.UI.WindowsForms.WaveformGraph
    Friend WithEvents WaveformPlot1 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents Slide1 As NationalInstruments.UI.WindowsForms.Slide
    Friend WithEvents chkInvert As System.Windows.Forms.CheckBox
    Friend WithEvents cmbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Timers.Timer
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents txtSettings As System.Windows.Forms.TextBox
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents chkBackLightElim As System.Windows.Forms.CheckBox
    Friend WithEvents numAcqRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSetSampleRate As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblNumScans As System.Windows.Forms.Label
    Friend WithEvents chkContinuous As System.Windows.Forms.CheckBox
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents chkStreamToFile As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents lblNumPoints As System.Windows.Forms.Label
    Friend WithEvents lblAcqRate As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCounts As System.Windows.Forms.TextBox
    Friend WithEvents chkChart As System.Windows.Forms.CheckBox
    Friend WithEvents cmbUnits As System.Windows.Forms.ComboBox
    Friend WithEvents btnInit As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSeries As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSelectSpan As System.Windows.Forms.Button
    Friend WithEvents btnHold As System.Windows.Forms.Button
    Friend WithEvents btnRelative As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkUpdateList As System.Windows.Forms.CheckBox
    Friend WithEvents btnMaxExposure As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblWarnMsg As System.Windows.Forms.Label
    Friend WithEvents chkAutoScale As System.Windows.Forms.CheckBox
    Friend WithEvents chkSamplePriority As System.Windows.Forms.CheckBox
    Friend WithEvents btnCal As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

End Class
