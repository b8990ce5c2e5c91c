' Drives a serial-connected distance sensor from a Windows form. The user picks a sensor series, a
' span model and a COM port. btnInit then opens the port at 9600 baud, sends the start-up commands
' and reads the device's settings report with ShowV1234, which fills the checkboxes, the rate
' label and the graph axis. While continuous mode is on, Timer1_Elapsed drains three-byte readings
' from SerialPort1, converts them with Offset, RelativeVal, Scaler and Sign, and sends them to the
' text box, slide, list, graph and optional log file. Settings changes write a short command and
' then call ShowV1234 so the controls match what the device reports.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.IO.Ports
Imports System.Timers
Imports System.IO
Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Open only while WriteToFile is True; it is created and closed by the stream-to-file checkbox
    ''' handler.
    ''' </summary>
    Dim TextStream As StreamWriter
    Dim WriteToFile As Boolean
    ''' <summary>
    ''' True while chart updates are wanted; chkChart being checked sets it False, so the two are
    ''' inverse.
    ''' </summary>
    Dim WriteToChart As Boolean
    ''' <summary>
    ''' Points counts every record received since continuous mode was last switched on; PrevPoints
    ''' holds its value at the last throughput refresh.
    ''' </summary>
    Dim Points As Long, PrevPoints As Long
    ''' <summary>
    ''' PrevTime marks the start of the current throughput window.
    ''' </summary>
    Dim PrevTime, NowTime As DateTime
    Dim TimeDiff As TimeSpan
    ''' <summary>
    ''' Receive buffer for the timer; it is grown with ReDim when a batch exceeds 1000 bytes and is
    ''' never shrunk.
    ''' </summary>
    Dim InBuff(999) As Byte
    ''' <summary>
    ''' 1 for inches, 25.4 for millimetres; it multiplies every displayed distance and both slider
    ''' ends.
    ''' </summary>
    Dim Scaler As Single
    Dim FormatString As String
    Dim Hold As Boolean
    ''' <summary>
    ''' RelativeVal is the unscaled zero subtracted from readings in relative mode, and 0 otherwise;
    ''' NewRel is the latest unscaled reading after that subtraction.
    ''' </summary>
    Dim RelativeVal As Single, NewRel As Single
    Dim Relative As Boolean
    ''' <summary>
    ''' Month abbreviations for log file names, indexed 0 to 11 by month minus one.
    ''' </summary>
    Dim Months(12) As String
    ''' <summary>
    ''' Resized to one slot per record in each timer batch before being appended to the graph.
    ''' </summary>
    Dim ChartData() As Double
    ''' <summary>
    ''' Counts timer ticks that received data; throughput is recomputed when it reaches 10.
    ''' </summary>
    Dim LoopCounter As Integer
    ''' <summary>
    ''' 1 or -1, set by chkInvert; it flips the sign of displayed values and swaps the slider ends.
    ''' </summary>
    Dim Sign As Integer = 1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "subroutines"
    ''' <summary>
    ''' Opens SerialPort1 at 9600 8-N-1 on the selected COM port. If opening fails, it shows the
    ''' error and returns False, so btnInit skips all device commands.
    ''' </summary>
    Private Function InitSerialPort() As Boolean
        Try
            SerialPort1.BaudRate = 9600
            SerialPort1.Parity = Parity.None
            SerialPort1.DataBits = 8
            SerialPort1.StopBits = StopBits.One
            SerialPort1.PortName = cmbComPorts.SelectedItem
            SerialPort1.Open()
            InitSerialPort = True
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "Unable to open serial port")
            InitSerialPort = False
        End Try

    End Function

    ''' <summary>
    ''' Sends the start-up command set; H1 and L2 are the same codes that
    ''' SetContinuousModeState(True) and SetBackgroundLightElimination(False) send. It also resets
    ''' the requested acquisition rate box to 5.
    ''' </summary>
    Private Sub InitLaser()
        SerialPort1.Write("I8")
        SerialPort1.Write("N0")
        SerialPort1.Write("H1")
        SerialPort1.Write("L2")
        numAcqRate.Value = 5
    End Sub

    ''' <summary>
    ''' Each Set helper writes one command with no terminator and reads nothing back; callers follow
    ''' with ShowV1234 to refresh the controls from the device.
    ''' </summary>
    Private Sub SetBackgroundLightElimination(ByVal State As Boolean)
        Dim Msg As String
        If State Then
            Msg = "L1"
        Else
            Msg = "L2"
        End If
        SerialPort1.Write(Msg)

    End Sub

    ''' <summary>
    ''' Checked maps to P2, unchecked to P1.
    ''' </summary>
    Private Sub SetSamplePriority(ByVal Rate As Boolean)
        Dim Msg As String
        If Rate Then
            Msg = "P2"
        Else
            Msg = "P1"
        End If
        SerialPort1.Write(Msg)

    End Sub

    Private Sub SetCurrentLoopState(ByVal State As Boolean)
        Dim Msg As String
        If State Then
            Msg = "X1"
        Else
            Msg = "X2"
        End If
        SerialPort1.Write(Msg)
    End Sub

    Private Sub SetContinuousModeState(ByVal State As Boolean)
        Dim Msg As String
        If State Then
            Msg = "H1"
        Else
            Msg = "H2"
        End If
        SerialPort1.Write(Msg)
    End Sub

    ''' <summary>
    ''' The interval is written in decimal, e.g. 2000 gives S2000; btnSetSampleRate_Click shows how
    ''' it is derived.
    ''' </summary>
    Private Sub SetSampleInterval(ByVal Interval As Integer)
        Dim Msg As String
        Msg = "S" & Interval
        SerialPort1.Write(Msg)
    End Sub

    ''' <summary>
    ''' Digits 0 to 9 map to B0 to B9; any other index leaves Msg empty and writes an empty string.
    ''' </summary>
    Private Sub SetBaudRate(ByVal RateIndex As Integer)
        Dim Msg As String = ""
        Select Case RateIndex
            Case 1 : Msg = "B1"
            Case 2 : Msg = "B2"
            Case 3 : Msg = "B3"
            Case 4 : Msg = "B4"
            Case 5 : Msg = "B5"
            Case 6 : Msg = "B6"
            Case 7 : Msg = "B7"
            Case 8 : Msg = "B8"
            Case 9 : Msg = "B9"
            Case 0 : Msg = "B0"
        End Select


        SerialPort1.Write(Msg)

    End Sub

    ''' <summary>
    ''' Discards pending input. It polls BytesToRead every 100 ms until two successive counts match,
    ''' meaning the line has gone quiet, then reads that many bytes. X starts at -1, so at least one
    ''' 100 ms wait happens; with nothing pending the loop ends after that first wait.
    ''' </summary>
    Private Sub FlushSerialPort()
        Dim X As Integer, Y As Integer
        Dim Buf(999) As Byte
        X = -1
        Y = 0

        Do Until X = Y
            System.Threading.Thread.Sleep(100)
            X = Y
            Y = SerialPort1.BytesToRead
        Loop
        ' The local buffer grows when more than 1000 bytes are waiting, so Read never writes past
        ' its end.
        If Y > Buf.Length Then ReDim Buf(Y - 1)
        If Y > 0 Then SerialPort1.Read(Buf, 0, Y)

    End Sub

    ''' <summary>
    ''' Sets the slide's span, in display units, to the sensor window Offset to Offset+Range,
    ''' shifted down by RelativeVal in relative mode. Example: Offset 0.9449, Range 0.5, inches and
    ''' absolute mode give 0.9449 to 1.4449. With Sign -1 the ends are negated and swapped to
    ''' -1.4449 to -0.9449, so the minimum stays below the maximum.
    ''' </summary>
    Private Sub SetSliderRange()
        Dim TempRange As Single, Temp2Range As Single
        If Relative Then
            TempRange = Offset - RelativeVal
            Temp2Range = Range + Offset - RelativeVal
            ' If building or assigning the range throws, the method returns before the graph axis
            ' and number format are touched.
            Try
                If Sign = 1 Then
                    Slide1.Range = New Range(TempRange * Scaler, Temp2Range * Scaler)
                Else
                    Slide1.Range = New Range(Temp2Range * Scaler * Sign, TempRange * Scaler * Sign)
                End If

            Catch Ex As Exception
                Exit Sub
            End Try


        Else
            TempRange = Offset
            Temp2Range = Range + Offset
            Try
                If Sign = 1 Then
                    Slide1.Range = New Range(TempRange * Scaler, Temp2Range * Scaler)
                Else
                    Slide1.Range = New Range(Temp2Range * Scaler * Sign, TempRange * Scaler * Sign)
                End If
            Catch Ex As Exception
                Exit Sub
            End Try
        End If

        ' The graph's Y axis pads the slide range by 10 percent of each end's magnitude, so 0.9449
        ' to 1.4449 becomes 0.85041 to 1.58939.
        WaveformGraph1.YAxes(0).Range = New Range(Slide1.Range.Minimum - 0.1 * System.Math.Abs(Slide1.Range.Minimum), Slide1.Range.Maximum + 0.1 * System.Math.Abs(Slide1.Range.Maximum))


        ' Spans under 1 get two decimals in the slide's range editor, others one.
        If Range < 1 Then
            Slide1.EditRangeNumericFormatMode = NumericFormatMode.CreateGenericMode(".00")
        Else
            Slide1.EditRangeNumericFormatMode = NumericFormatMode.CreateGenericMode(".0")
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the controls that send commands and so need an open port; btnInit is set
    ''' separately by the callers.
    ''' </summary>
    Private Sub EnableAll(ByVal En As Boolean)
        btnStop.Enabled = En
        btnSettings.Enabled = En
        btnSetSampleRate.Enabled = En
        btnMaxExposure.Enabled = En
        chkBackLightElim.Enabled = En
        chkContinuous.Enabled = En
        cmbBaud.Enabled = En
        chkSamplePriority.Enabled = En
        btnCal.Enabled = En
    End Sub


    ''' <summary>
    ''' ratio is 50000 divided by the span in display units, roughly counts per display unit since
    ''' readings run from 0 to 50000; more counts per unit earns more decimals. Example: Range 1 in
    ''' inches gives 50000, which is over 10000, so five decimals. Range 4 in millimetres gives
    ''' 50000/101.6, about 492, so three decimals.
    ''' </summary>
    Private Sub GenerateFormatString()
        Dim ratio As Single
        ratio = 1 / (Range * Scaler / 50000)
        Select Case ratio
            Case Is > 100000 : FormatString = "##.000000"
            Case Is > 10000 : FormatString = "##.00000"
            Case Is > 1000 : FormatString = "##.0000"
            Case Is > 100 : FormatString = "##.000"
            Case Is > 10 : FormatString = "##.00"
            Case Else : FormatString = "##.0"
        End Select

    End Sub


    ''' <summary>
    ''' Requests the settings report with V1234 and waits for it to finish arriving. It then parses
    ''' fixed-position fields for the selected series into the checkboxes, the rate label, the graph
    ''' X axis and Timer1. If the series' header text is not found, it shows a message and returns
    ''' False, and btnInit then closes the port.
    ''' </summary>
    Private Function ShowV1234() As Boolean
        Dim Ind As Integer, Cnt As Integer, Buffer As String, Temp As String, Interval As Integer

        SerialPort1.Write("V1234")

        Ind = -1
        Cnt = 0
        Select Case cmbSeries.SelectedIndex

            ' For series 0 and 1, a running stream is halted with H2 first so readings do not keep
            ' the byte count growing.
            Case 0, 1
                If chkContinuous.Checked Then
                    SerialPort1.Write("H2")
                End If

                lblWarnMsg.Visible = chkContinuous.Checked

                ' Same settle test as FlushSerialPort: Cnt ends as the byte count seen on two
                ' successive 100 ms polls and is used below as the report length.
                While Not Ind = Cnt
                    System.Threading.Thread.Sleep(100)
                    Ind = Cnt
                    Cnt = SerialPort1.BytesToRead
                End While

            ' Series 2 sends H2 only once more than 400 bytes are pending, and repeats it on every
            ' poll while that holds.
            Case 2
                lblWarnMsg.Visible = chkContinuous.Checked

                While Not Ind = Cnt
                    System.Threading.Thread.Sleep(100)
                    Ind = Cnt
                    Cnt = SerialPort1.BytesToRead
                    If Cnt > 400 And chkContinuous.Checked Then
                        SerialPort1.Write("H2")
                    End If
                End While

        End Select

        Try
            Buffer = SerialPort1.ReadExisting
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "Comminication Error")
            Buffer = ""
        End Try

        ' Turns LF CR pairs into CR LF so the report shows as normal lines in txtSettings; the
        ' length does not change.
        Buffer = Buffer.Replace(ControlChars.Lf & ControlChars.Cr, ControlChars.CrLf)

        ' Restarts the stream halted above; this happens before parsing, so a parse failure still
        ' leaves the stream running.
        If chkContinuous.Checked Then
            SerialPort1.Write("H1")
        End If
        Select Case cmbSeries.SelectedIndex
            Case 0
                Ind = Buffer.IndexOf("AR200")
                ' A match at position 0 counts the same as no match, because the start moves back
                ' 2 characters below.
                If Ind < 1 Then Ind = Buffer.IndexOf("FIRMWARE")
                If Ind < 1 Then
                    MsgBox("Communication error")
                    ShowV1234 = False
                    Exit Function
                End If
                ' Keeps two characters before the header and takes Cnt - Ind characters, using the
                ' byte count from the wait loop as the report length.
                Ind = Ind - 2
                Buffer = Buffer.Substring(Ind, Cnt - Ind)
                txtSettings.Text = Buffer
                Ind = Buffer.IndexOf("BACKGROUND LIGHT ELIMINATION")
                ' Each value is read a fixed 33 characters past the start of its label, so the
                ' report layout must match exactly; a missing label gives Ind -1 and reads from
                ' position 32.
                Temp = Buffer.Substring(Ind + 33, 2)
                chkBackLightElim.Checked = Temp.Equals("ON")
                Ind = Buffer.IndexOf("SAMPLE PRIORITY")
                Temp = Buffer.Substring(Ind + 33, 4)
                chkSamplePriority.Checked = Temp.Equals("RATE")
                Ind = Buffer.IndexOf("SAMPLE INTERVAL IS SET TO")
                ' Takes up to five characters of the interval and cuts them at the first line
                ' feed, e.g. "100" followed by LF gives 100.
                Temp = Buffer.Substring(Ind + 33, 5)
                Ind = Temp.IndexOf(ControlChars.Lf)

                If Ind > 0 Then
                    Temp = Temp.Substring(0, Ind)
                End If

                ' Implicit string-to-Integer conversion; non-numeric text throws here.
                Interval = Temp
                ' The interval counts 0.1 ms units for series 0 and 1: 100 gives 1/(100*0.0001) =
                ' 100 readings per second, rounded by CInt.
                lblRate.Text = CInt(1 / (Interval * 0.0001))
                ' The X axis spans ten seconds of samples, so 100 per second gives 0 to 1000; the
                ' plot's history capacity is set to the same count.
                WaveformGraph1.XAxes(0).Range = New Range(0, 10 * Val(lblRate.Text))
                WaveformGraph1.Plots(0).HistoryCapacity = WaveformGraph1.XAxes(0).Range.Maximum
                Ind = Buffer.IndexOf("CONTINUOUS SAMPLING")
                Temp = Buffer.Substring(Ind + 33, 2)
                chkContinuous.Checked = Temp.Equals("ON")
                Timer1.Enabled = chkContinuous.Checked
                ' Index 4 is 9600 in this series' list, matching InitSerialPort. Setting it raises
                ' cmbBaud_SelectedIndexChanged, which sends B5, reopens the port at 9600 and calls
                ' ShowV1234 again; the index is no longer -1 then, so this does not repeat.
                If cmbBaud.SelectedIndex = -1 Then cmbBaud.SelectedIndex = 4

            ' Same parsing as series 0, with the two header texts searched in the other order and
            ' no history capacity change.
            Case 1
                Ind = Buffer.IndexOf("FIRMWARE")
                If Ind < 1 Then Ind = Buffer.IndexOf("AR600")
                If Ind < 1 Then
                    MsgBox("Communication error")
                    ShowV1234 = False
                    Exit Function
                End If
                Ind = Ind - 2
                Buffer = Buffer.Substring(Ind, Cnt - Ind)
                txtSettings.Text = Buffer
                Ind = Buffer.IndexOf("BACKGROUND LIGHT ELIMINATION")
                Temp = Buffer.Substring(Ind + 33, 2)
                chkBackLightElim.Checked = Temp.Equals("ON")
                Ind = Buffer.IndexOf("SAMPLE PRIORITY")
                Temp = Buffer.Substring(Ind + 33, 4)
                chkSamplePriority.Checked = Temp.Equals("RATE")
                Ind = Buffer.IndexOf("SAMPLE INTERVAL IS SET TO")
                Temp = Buffer.Substring(Ind + 33, 5)
                Ind = Temp.IndexOf(ControlChars.Lf)

                If Ind > 0 Then
                    Temp = Temp.Substring(0, Ind)
                End If
                Interval = Temp
                lblRate.Text = CInt(1 / (Interval * 0.0001))
                WaveformGraph1.XAxes(0).Range = New Range(0, 10 * Val(lblRate.Text))
                Ind = Buffer.IndexOf("CONTINUOUS SAMPLING")
                Temp = Buffer.Substring(Ind + 33, 2)
                chkContinuous.Checked = Temp.Equals("ON")
                Timer1.Enabled = chkContinuous.Checked
                ' Index 5 is 9600 in this series' nine-entry list and is sent as B6.
                If cmbBaud.SelectedIndex = -1 Then cmbBaud.SelectedIndex = 5

            ' The series 2 report uses mixed-case labels and shorter fixed offsets after each
            ' label (30, 17 and 15).
            Case 2
                Ind = Buffer.IndexOf("AR700")
                If Ind < 1 Then
                    MsgBox("Communication error")
                    ShowV1234 = False
                    Exit Function
                End If
                Ind = Ind - 2
                Buffer = Buffer.Substring(Ind, Cnt - Ind)
                txtSettings.Text = Buffer
                Ind = Buffer.IndexOf("Background Light Elimination")
                Temp = Buffer.Substring(Ind + 30, 2)
                chkBackLightElim.Checked = Temp.Equals("On")
                Ind = Buffer.IndexOf("Sample Priority")
                Temp = Buffer.Substring(Ind + 17, 4)
                chkSamplePriority.Checked = Temp.Equals("Rate")
                Ind = Buffer.IndexOf("Sample Interval")
                Temp = Buffer.Substring(Ind + 17, 5)
                Ind = Temp.IndexOf(ControlChars.Lf)

                If Ind > 0 Then
                    Temp = Temp.Substring(0, Ind)
                End If
                Interval = Temp
                ' Here the interval counts 5 microsecond units: 200 gives 1/(200*0.000005) = 1000
                ' readings per second.
                lblRate.Text = CInt(1 / (Interval * 0.000005))
                WaveformGraph1.XAxes(0).Range = New Range(0, 10 * Val(lblRate.Text))

                Ind = Buffer.IndexOf("Sampling Mode")
                Temp = Buffer.Substring(Ind + 15, 2)
                chkContinuous.Checked = Temp.Equals("On")
                Timer1.Enabled = chkContinuous.Checked
                If cmbBaud.SelectedIndex = -1 Then cmbBaud.SelectedIndex = 4

        End Select
        ' Above 1200 readings per second, list box updates are switched off by checking
        ' chkUpdateList.
        If CInt(lblRate.Text) > 1200 Then
            chkUpdateList.Checked = True
        End If
        ShowV1234 = True
    End Function


    ''' <summary>
    ''' Runs on each Timer1 tick while continuous mode is on. It reads only whole three-byte records
    ''' and leaves any partial record in the port for the next tick: 14 bytes waiting gives Cnt 4,
    ''' so 12 bytes are read.
    ''' </summary>
    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles Timer1.Elapsed

        Dim BufLength, RawCounts As Integer, Distance As Single, Cnt As Integer, Throughput As Single
        Dim Buffer As String

        BufLength = SerialPort1.BytesToRead

        Cnt = Math.Floor(BufLength / 3)

        lblNumScans.Text = Cnt

        If Cnt > 0 Then
            If Cnt * 3 > InBuff.Length Then ReDim InBuff(Cnt * 3 - 1)
            SerialPort1.Read(InBuff, 0, Cnt * 3)
            ' Each reading is three bytes, low byte first and then high byte; the third byte is
            ' not used. Only the newest record sets RawCounts. With Cnt = 4 the bytes read are 0
            ' to 11, so RawCounts = InBuff(10) * 256 + InBuff(9); bytes 52 and 18 give 4660.
            RawCounts = (InBuff((Cnt * 3) - 2) * 256) + InBuff((Cnt * 3) - 3)
            txtCounts.Text = RawCounts
            ' Points keeps counting while Hold is on and for status codes, so throughput reflects
            ' every record received.
            Points = Points + Cnt
            lblNumPoints.Text = Points

            If WriteToChart Then ReDim ChartData(Cnt - 1)
            ' Only the newest record decides the case. Codes 50001 to 50004 are shown and logged
            ' as text, and then none of the batch's readings reach the slide, list, file or graph.
            Select Case RawCounts
                Case 50001
                    txtResult.Text = "Target too near"
                    If WriteToFile Then TextStream.WriteLine(txtResult.Text)
                Case 50002
                    txtResult.Text = "Target not seen"
                    If WriteToFile Then TextStream.WriteLine(txtResult.Text)
                Case 50003
                    txtResult.Text = "Target too far"
                    If WriteToFile Then TextStream.WriteLine(txtResult.Text)
                Case 50004
                    txtResult.Text = "Laser off"
                    If WriteToFile Then TextStream.WriteLine(txtResult.Text)
                Case Else
                    ' Hold freezes every display and skips logging, but the bytes are still
                    ' consumed.
                    If Not Hold Then
                        ' Distance is inches per count times counts, plus Offset, minus the
                        ' relative zero; NewRel keeps this unscaled value for btnRelative. If
                        ' InchesPerCount were 0.00001, 25000 counts with Offset 0.9449 in absolute
                        ' mode give 1.1949 inches, or 30.35046 millimetres.
                        NewRel = (InchesPerCount * RawCounts) + Offset - RelativeVal
                        Distance = Scaler * NewRel * Sign
                        txtResult.Text = Format(Distance, FormatString)
                        Slide1.Value = Distance
                        ' 0 and 50000 are the ends of the count range and are tagged as limits.
                        If RawCounts = 50000 Then txtResult.Text = txtResult.Text & " Upper Limit"
                        If RawCounts = 0 Then txtResult.Text = txtResult.Text & " Lower Limit"

                        ' Converts every record of the batch, oldest first. Idx runs 0, 3, 6 and
                        ' on up to BufLength-3, which gives exactly Cnt steps, and Idx / 3 is the
                        ' record's ChartData slot.
                        For Idx As Integer = 0 To BufLength - 3 Step 3
                            Distance = Sign * Scaler * (InchesPerCount * ((InBuff(Idx + 1) * 256) + InBuff(Idx)) + Offset - RelativeVal)
                            Buffer = Format(Distance, FormatString)
                            If Not chkUpdateList.Checked Then
                                ' Keeps at most 14 entries by dropping the oldest before each add.
                                If ListBox1.Items.Count > 13 Then ListBox1.Items.RemoveAt(0)
                                ListBox1.Items.Add(Buffer)
                            End If
                            If WriteToFile Then TextStream.WriteLine(Buffer)
                            If WriteToChart Then ChartData(Idx / 3) = Distance
                        Next
                        If WriteToChart Then WaveformGraph1.PlotYAppend(ChartData)
                    End If

            End Select

            ' Throughput is refreshed on every eleventh tick that receives data, as points since
            ' the last refresh per elapsed second; e.g. 550 points over 5000 ms gives 110.0. The
            ' log file is flushed on the same schedule.
            If LoopCounter = 10 Then
                LoopCounter = 0
                NowTime = Now()
                TimeDiff = NowTime.Subtract(PrevTime)
                Throughput = ((Points - PrevPoints) * 1000) / TimeDiff.TotalMilliseconds
                lblAcqRate.Text = Format(Throughput, "###0.0")
                PrevTime = NowTime
                PrevPoints = Points
                If WriteToFile Then TextStream.Flush()
            Else
                LoopCounter = LoopCounter + 1
            End If

        End If
    End Sub
    ''' <summary>
    ''' Sends the new state, then re-reads the settings so the checkbox follows what the device
    ''' reports.
    ''' </summary>
    Private Sub chkBackLightElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackLightElim.Click
        SetBackgroundLightElimination(chkBackLightElim.Checked)
        ShowV1234()

    End Sub

    ''' <summary>
    ''' Sends the baud code at the current rate, then closes the port, reopens it at the matching
    ''' rate and re-reads the settings. Both tables below must stay in the order of the cmbBaud
    ''' lists built in cmbSeries_SelectedIndexChanged; e.g. series 2 index 8 is 115200 and is sent
    ''' as B9.
    ''' </summary>
    Private Sub cmbBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaud.SelectedIndexChanged
        Dim err1 As Exception

        'Close serial port for new baud

        ' The tenth entry, 230400, is code 0 in both tables.
        SetBaudRate((cmbBaud.SelectedIndex + 1) Mod 10)
        SerialPort1.Close()

        Select Case cmbSeries.SelectedIndex
            ' Series 1's list includes 600 and stops at 57600, so its codes run 1 to 9 with no 0.
            Case 1
                Select Case cmbBaud.SelectedIndex + 1
                    Case 1 : SerialPort1.BaudRate = 300
                    Case 2 : SerialPort1.BaudRate = 600
                    Case 3 : SerialPort1.BaudRate = 1200
                    Case 4 : SerialPort1.BaudRate = 2400
                    Case 5 : SerialPort1.BaudRate = 4800
                    Case 6 : SerialPort1.BaudRate = 9600
                    Case 7 : SerialPort1.BaudRate = 19200
                    Case 8 : SerialPort1.BaudRate = 38400
                    Case 9 : SerialPort1.BaudRate = 57600
                End Select
            Case 0, 2
                Select Case (cmbBaud.SelectedIndex + 1) Mod 10
                    Case 1 : SerialPort1.BaudRate = 300
                    Case 2 : SerialPort1.BaudRate = 1200
                    Case 3 : SerialPort1.BaudRate = 2400
                    Case 4 : SerialPort1.BaudRate = 4800
                    Case 5 : SerialPort1.BaudRate = 9600
                    Case 6 : SerialPort1.BaudRate = 19200
                    Case 7 : SerialPort1.BaudRate = 38400
                    Case 8 : SerialPort1.BaudRate = 57600
                    Case 9 : SerialPort1.BaudRate = 115200
                    Case 0 : SerialPort1.BaudRate = 230400
                End Select
        End Select

        'Reopen port with new settings

        Try
            ' A failure to open the port or to read the settings here is reported in the message
            ' box.
            SerialPort1.Open()
            ShowV1234()

        Catch err1
            MsgBox(err1.Message, MsgBoxStyle.Critical, "Error setting baud rate")

        End Try

    End Sub

    ''' <summary>
    ''' Converts the requested readings per second into the device interval. Series 0 and 1 count
    ''' 0.1 ms units, so 5 per second gives 2000; series 2 counts 5 microsecond units, so 5 per
    ''' second gives 40000. The Single result is rounded into Interval.
    ''' </summary>
    Private Sub btnSetSampleRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetSampleRate.Click


        Dim SR As Single, Interval As Integer

        Select Case cmbSeries.SelectedIndex
            Case 0, 1
                SR = (1 / numAcqRate.Value) / 0.0001
                Interval = SR

            Case 2
                SR = (1 / numAcqRate.Value) / 0.000005
                Interval = SR

        End Select
        SetSampleInterval(Interval)
        ShowV1234()
    End Sub

    ''' <summary>
    ''' Also raised when ShowV1234 changes Checked from the device report, which then sends the
    ''' matching mode command and reads the settings once more.
    ''' </summary>
    Private Sub chkContinuous_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkContinuous.CheckedChanged

        ' Starting resets the throughput counters and clears the graph, so the rate and the plot
        ' begin at this moment.
        If chkContinuous.Checked Then
            Timer1.Enabled = True
            SetContinuousModeState(True)
            Points = 0
            PrevPoints = 0
            LoopCounter = 0
            PrevTime = Now()

            WaveformGraph1.ClearData()
        Else
            Timer1.Enabled = False
            ' Stopping discards readings still in transit so they are not parsed as part of the
            ' settings report.
            SetContinuousModeState(False)
            FlushSerialPort()
        End If
        ShowV1234()
    End Sub

    ''' <summary>
    ''' Closes the port and stops the timer; unchecking chkStreamToFile makes its handler close the
    ''' log file. Only btnInit stays enabled, to start over.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        SerialPort1.Close()
        Timer1.Enabled = False
        If WriteToFile Then chkStreamToFile.Checked = False
        EnableAll(False)
        btnInit.Enabled = True
    End Sub

    ''' <summary>
    ''' Unchecking the box goes through chkStreamToFile_CheckedChanged, which closes the log writer.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If WriteToFile Then chkStreamToFile.Checked = False
    End Sub

    ''' <summary>
    ''' Builds the log file name from the day, month abbreviation, year and time of day. It drops
    ''' the fractional seconds, replaces colons with dashes and opens the file in the data folder
    ''' for appending. Unchecking closes it, and WriteToFile guards both the close and every write.
    ''' </summary>
    Private Sub chkStreamToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStreamToFile.CheckedChanged
        If chkStreamToFile.Checked Then
            Dim Parts(5) As String, FileName As String, Ind As Integer
            Parts(0) = Now.Day
            Parts(1) = " "
            Parts(2) = Months(Now.Month - 1)
            Parts(3) = " "
            Parts(4) = Now.Year
            Parts(5) = " "
            FileName = Parts(0) & Parts(1) & Parts(2) & Parts(3) & Parts(4) & Parts(5)
            Dim TimeNow As TimeSpan = Now.TimeOfDay


            FileName = FileName & TimeNow.ToString
            ' The date part has no dot, so the first dot starts the fraction in TimeSpan's
            ' hh:mm:ss.fffffff text.
            Ind = FileName.IndexOf(".")

            If Ind > 0 Then
                FileName = FileName.Substring(0, Ind)
            End If

            FileName = FileName & ".txt"
            FileName = FileName.Replace(":", "-")
            FileName = "C:\Acuity Data\" & FileName
            lblFileName.Text = FileName
            TextStream = New StreamWriter(FileName, True)
            WriteToFile = True
        Else
            If WriteToFile Then
                TextStream.Close()
                WriteToFile = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking turns charting off. Unchecking turns it back on and clears old data, but only once
    ''' the form is visible.
    ''' </summary>
    Private Sub chkChart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChart.CheckedChanged
        If chkChart.Checked Then
            WriteToChart = False
        Else
            If Me.Visible = True Then WaveformGraph1.ClearData()
            WriteToChart = True
        End If
    End Sub


    ''' <summary>
    ''' Stops the timer so no tick reads the port while the form closes.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the splash for 15 s on the UI thread, then prepares the form. It creates the data
    ''' folder, selects the first unit (which runs cmbUnits_SelectedIndexChanged), disables the
    ''' device controls and lists the COM ports.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ComPorts() As String, X As Integer
        Dim frmSplash As frmSplash

        Me.Hide()
        frmSplash = New frmSplash

        frmSplash.Show()
        frmSplash.Update()
        'Gives splash part of form the change to redraw
        System.Windows.Forms.Application.DoEvents()
        'Gives splash page time to display
        System.Threading.Thread.Sleep(15000)
        'Close splash page
        frmSplash.Close()
        Me.Visible = True

        ' Any error from MkDir, such as the folder already existing, is ignored.
        Try
            MkDir("c:\Acuity Data")
        Catch ex As Exception

        End Try


        cmbUnits.SelectedIndex = 0

        RelativeVal = 0
        NewRel = 0

        EnableAll(False)


        Months(0) = "Jan"
        Months(1) = "Feb"
        Months(2) = "Mar"
        Months(3) = "Apr"
        Months(4) = "May"
        Months(5) = "Jun"
        Months(6) = "Jul"
        Months(7) = "Aug"
        Months(8) = "Sep"
        Months(9) = "Oct"
        Months(10) = "Nov"
        Months(11) = "Dec"
        WriteToChart = True

        ComPorts = SerialPort.GetPortNames()
        For X = 0 To ComPorts.Length - 1
            cmbComPorts.Items.Add(ComPorts(X))
        Next

    End Sub

    ''' <summary>
    ''' Order matters: the port must be open before InitLaser writes, and a failed settings read
    ''' closes it again and leaves the device controls disabled.
    ''' </summary>
    Private Sub btnInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInit.Click
        Dim Res As Boolean
        Res = InitSerialPort()
        If Res Then
            InitLaser()
            Res = ShowV1234()
            If Res Then
                EnableAll(True)
                btnInit.Enabled = False
            Else
                SerialPort1.Close()
            End If
        End If

    End Sub

    Private Sub cmbUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnits.SelectedIndexChanged

        ' Index 1 selects millimetres at 25.4 per inch; any other index keeps inches.
        If cmbUnits.SelectedIndex = 1 Then Scaler = 25.4 Else Scaler = 1

        GenerateFormatString()

        SetSliderRange()

    End Sub

    ''' <summary>
    ''' Toggles Hold, which Timer1_Elapsed checks before updating any display; the ampersand marks
    ''' the access key.
    ''' </summary>
    Private Sub btnHold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHold.Click

        If Hold Then
            Hold = False
            btnHold.Text = "&Hold"
        Else
            Hold = True
            btnHold.Text = "&Resume"
        End If


    End Sub

    ''' <summary>
    ''' Fills the span dialog with three parallel lists per series. Entry i of the model, range and
    ''' offset lists describe the same sensor, so they must be added in step. After the dialog the
    ''' format and slider are recomputed, and Init is enabled only when Range is non-zero and both a
    ''' series and a port are chosen.
    ''' </summary>
    Private Sub btnSelectSpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectSpan.Click
        Dim Spec As frmSpan
        Dim Good As Boolean

        If cmbSeries.SelectedIndex < 0 Then
            MsgBox("Must select a series before choosing the model")
            Exit Sub
        Else
            Spec = New frmSpan()

            Spec.cmbModel.Items.Clear()
            Spec.cmbRange.Items.Clear()
            Spec.cmbOffset.Items.Clear()

            Select Case cmbSeries.SelectedIndex
                Case 0
                    Spec.cmbModel.Items.Add("-6")
                    Spec.cmbRange.Items.Add(0.25)
                    Spec.cmbOffset.Items.Add(0.8267)
                    Spec.cmbModel.Items.Add("-12")
                    Spec.cmbRange.Items.Add(0.5)
                    Spec.cmbOffset.Items.Add(0.9449)
                    Spec.cmbModel.Items.Add("-25")
                    Spec.cmbRange.Items.Add(1)
                    Spec.cmbOffset.Items.Add(1.3386)
                    Spec.cmbModel.Items.Add("-50")
                    Spec.cmbRange.Items.Add(2)
                    Spec.cmbOffset.Items.Add(1.6535)
                    Spec.cmbModel.Items.Add("-100")
                    Spec.cmbRange.Items.Add(4)
                    Spec.cmbOffset.Items.Add(3.1102)


                Case 1
                    Spec.cmbModel.Items.Add("-0125")
                    Spec.cmbRange.Items.Add(0.125)
                    Spec.cmbOffset.Items.Add(0.5)
                    Spec.cmbModel.Items.Add("-0250")
                    Spec.cmbRange.Items.Add(0.25)
                    Spec.cmbOffset.Items.Add(0.6)
                    Spec.cmbModel.Items.Add("-0500")
                    Spec.cmbRange.Items.Add(0.5)
                    Spec.cmbOffset.Items.Add(0.9)
                    Spec.cmbModel.Items.Add("-1")
                    Spec.cmbRange.Items.Add(1)
                    Spec.cmbOffset.Items.Add(2.5)
                    Spec.cmbModel.Items.Add("-2")
                    Spec.cmbRange.Items.Add(2)
                    Spec.cmbOffset.Items.Add(2.25)
                    Spec.cmbModel.Items.Add("-4")
                    Spec.cmbRange.Items.Add(4)
                    Spec.cmbOffset.Items.Add(3.5)
                    Spec.cmbModel.Items.Add("-6")
                    Spec.cmbRange.Items.Add(6)
                    Spec.cmbOffset.Items.Add(7)
                    Spec.cmbModel.Items.Add("-8")
                    Spec.cmbRange.Items.Add(8)
                    Spec.cmbOffset.Items.Add(13)
                    Spec.cmbModel.Items.Add("-16")
                    Spec.cmbRange.Items.Add(16)
                    Spec.cmbOffset.Items.Add(13)
                    Spec.cmbModel.Items.Add("-20XL")
                    Spec.cmbRange.Items.Add(20)
                    Spec.cmbOffset.Items.Add(38)
                    Spec.cmbModel.Items.Add("-32")
                    Spec.cmbRange.Items.Add(32)
                    Spec.cmbOffset.Items.Add(26)
                    Spec.cmbModel.Items.Add("-50")
                    Spec.cmbRange.Items.Add(50)
                    Spec.cmbOffset.Items.Add(30)


                Case 2
                    Spec.cmbModel.Items.Add("-0125")
                    Spec.cmbRange.Items.Add(0.125)
                    Spec.cmbOffset.Items.Add(0.5)
                    Spec.cmbModel.Items.Add("-0250")
                    Spec.cmbRange.Items.Add(0.25)
                    Spec.cmbOffset.Items.Add(0.75)
                    Spec.cmbModel.Items.Add("-0500")
                    Spec.cmbRange.Items.Add(0.5)
                    Spec.cmbOffset.Items.Add(1.25)
                    Spec.cmbModel.Items.Add("-1")
                    Spec.cmbRange.Items.Add(1)
                    Spec.cmbOffset.Items.Add(1.9)
                    Spec.cmbModel.Items.Add("-2")
                    Spec.cmbRange.Items.Add(2)
                    Spec.cmbOffset.Items.Add(3.36)
                    Spec.cmbModel.Items.Add("-4")
                    Spec.cmbRange.Items.Add(4)
                    Spec.cmbOffset.Items.Add(5.06)
                    Spec.cmbModel.Items.Add("-6")
                    Spec.cmbRange.Items.Add(6)
                    Spec.cmbOffset.Items.Add(10)
                    Spec.cmbModel.Items.Add("-8")
                    Spec.cmbRange.Items.Add(8)
                    Spec.cmbOffset.Items.Add(12)
                    Spec.cmbModel.Items.Add("-12")
                    Spec.cmbRange.Items.Add(12)
                    Spec.cmbOffset.Items.Add(15)
                    Spec.cmbModel.Items.Add("-16")
                    Spec.cmbRange.Items.Add(16)
                    Spec.cmbOffset.Items.Add(18)
                    Spec.cmbModel.Items.Add("-24")
                    Spec.cmbRange.Items.Add(24)
                    Spec.cmbOffset.Items.Add(43)
                    Spec.cmbModel.Items.Add("-32")
                    Spec.cmbRange.Items.Add(32)
                    Spec.cmbOffset.Items.Add(42)
                    Spec.cmbModel.Items.Add("-50")
                    Spec.cmbRange.Items.Add(50)
                    Spec.cmbOffset.Items.Add(56)
            End Select

            Spec.ShowDialog()
            GenerateFormatString()
            SetSliderRange()

            Good = (Not Range = 0) And (Not cmbSeries.SelectedIndex = -1) And (Not cmbComPorts.SelectedIndex = -1)
            If Good Then
                btnInit.Enabled = True
            Else
                btnInit.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switching series first stops any running session. It then rebuilds the baud list for that
    ''' series, whose order the baud tables in cmbBaud_SelectedIndexChanged depend on, sets the
    ''' maximum acquisition rate and shows the start-up dialog. Init stays disabled until a span or
    ''' port selection enables it again.
    ''' </summary>
    Private Sub cmbSeries_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSeries.SelectedIndexChanged

        Dim TopDlg As frmInitMessage
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
            Timer1.Enabled = False
            If WriteToFile Then chkStreamToFile.Checked = False
            EnableAll(False)
        End If

        TopDlg = New frmInitMessage()

        cmbBaud.Items.Clear()

        Select Case cmbSeries.SelectedIndex
            Case 0
                TopDlg.txt600.Visible = True
                TopDlg.txt700.Visible = False

                numAcqRate.Maximum = 1200
                cmbBaud.Items.Add(300)
                cmbBaud.Items.Add(1200)
                cmbBaud.Items.Add(2400)
                cmbBaud.Items.Add(4800)
                cmbBaud.Items.Add(9600)
                cmbBaud.Items.Add(19200)
                cmbBaud.Items.Add(38400)
                cmbBaud.Items.Add(57600)
                cmbBaud.Items.Add(115200)
                cmbBaud.Items.Add(230400)

                btnMaxExposure.Visible = False
            Case 1
                TopDlg.txt600.Visible = True
                TopDlg.txt700.Visible = False
                numAcqRate.Maximum = 1250
                cmbBaud.Items.Add(300)
                cmbBaud.Items.Add(600)
                cmbBaud.Items.Add(1200)
                cmbBaud.Items.Add(2400)
                cmbBaud.Items.Add(4800)
                cmbBaud.Items.Add(9600)
                cmbBaud.Items.Add(19200)
                cmbBaud.Items.Add(38400)
                cmbBaud.Items.Add(57600)

                btnMaxExposure.Visible = False

            Case 2
                TopDlg.txt600.Visible = False
                TopDlg.txt700.Visible = True
                numAcqRate.Maximum = 9600
                cmbBaud.Items.Add(300)
                cmbBaud.Items.Add(1200)
                cmbBaud.Items.Add(2400)
                cmbBaud.Items.Add(4800)
                cmbBaud.Items.Add(9600)
                cmbBaud.Items.Add(19200)
                cmbBaud.Items.Add(38400)
                cmbBaud.Items.Add(57600)
                cmbBaud.Items.Add(115200)
                cmbBaud.Items.Add(230400)

                btnMaxExposure.Visible = True

        End Select

        TopDlg.ShowDialog()


        btnInit.Enabled = False
    End Sub

    ''' <summary>
    ''' Relative mode captures the last unscaled reading as the new zero. With NewRel 1.2, later
    ''' identical readings show 0 and the slider span shifts down by 1.2. Leaving relative mode
    ''' resets the zero to 0.
    ''' </summary>
    Private Sub btnRelative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelative.Click

        If Relative Then
            Relative = False
            btnRelative.Text = "Re&lative"
            RelativeVal = 0

        Else
            RelativeVal = NewRel
            Relative = True
            btnRelative.Text = "&Absolute"
        End If
        SetSliderRange()

    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click

        ShowV1234()

    End Sub

    ''' <summary>
    ''' Shares the open port with the exposure dialog, then re-reads the settings afterwards.
    ''' </summary>
    Private Sub btnMaxExposure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaxExposure.Click
        Dim DlgEx As frmMaxEx
        DlgEx = New frmMaxEx
        DlgEx.SerialPort1 = SerialPort1

        DlgEx.ShowDialog()
        ShowV1234()


    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim TopDlg As frmSplash

        TopDlg = New frmSplash

        TopDlg.ShowDialog()


    End Sub

    ''' <summary>
    ''' Unchecking returns the Y axis to a fixed range and reapplies the range derived from the
    ''' slider.
    ''' </summary>
    Private Sub chkAutoScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoScale.CheckedChanged
        If chkAutoScale.Checked Then
            WaveformGraph1.YAxes(0).Mode = CType(5, AxisMode)
        Else
            WaveformGraph1.YAxes(0).Mode = CType(0, AxisMode)
            SetSliderRange()
        End If

    End Sub

    Private Sub chkSamplePriority_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSamplePriority.Click

        SetSamplePriority(chkSamplePriority.Checked)
        ShowV1234()

    End Sub

    ''' <summary>
    ''' Pauses the stream, empties pending input and lends the port to the calibration dialog. The
    ''' stream resumes only if continuous mode is still checked afterwards.
    ''' </summary>
    Private Sub btnCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCal.Click
        Dim TopDlg As frmCal

        If chkContinuous.Checked Then
            SerialPort1.Write("H2")
        End If
        TopDlg = New frmCal
        FlushSerialPort()
        TopDlg.SerialPort1 = SerialPort1
        TopDlg.ShowDialog()
        If chkContinuous.Checked Then
            SerialPort1.Write("H1")
        End If


    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim target As String = "http://www.CalvoFen.example"
        System.Diagnostics.Process.Start(target)
    End Sub

    ''' <summary>
    ''' Same readiness test as in btnSelectSpan_Click.
    ''' </summary>
    Private Sub cmbComPorts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbComPorts.SelectedIndexChanged
        Dim Good As Boolean

        Good = (Not Range = 0) And (Not cmbSeries.SelectedIndex = -1) And (Not cmbComPorts.SelectedIndex = -1)
        If Good Then
            btnInit.Enabled = True
        Else
            btnInit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The dialog is seeded with Offset in display units, and the slider is recomputed afterwards.
    ''' </summary>
    Private Sub btnOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffset.Click
        Dim OffsetDlg As frmOffset

        OffsetDlg = New frmOffset
        OffsetDlg.Scaler = Scaler
        OffsetDlg.numOffset.Value = Offset * Scaler
        OffsetDlg.ShowDialog()
        SetSliderRange()
    End Sub

    ''' <summary>
    ''' Sign applies to every new reading and to the slider ends; values already listed or plotted
    ''' keep their old sign.
    ''' </summary>
    Private Sub chkInvert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInvert.CheckedChanged
        If chkInvert.Checked Then
            Sign = -1
        Else
            Sign = 1
        End If
        SetSliderRange()
    End Sub
#End Region

End Class
