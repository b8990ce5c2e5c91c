Imports System.IO
Imports NationalInstruments.UI

''' <summary>Each job of Form1, run as a user runs it, against the sensor stand-in.</summary>
Public Class Form1Tests

    ''' <summary>
    ''' The assertion needs a /dev/ttyUSB0 entry among the listed ports, and it expects Inches as
    ''' the unit before any unit is chosen.
    ''' </summary>
    <Fact>
    Public Sub StartListsThePortsAndSetsInches()
        Using rig As New Rig(Nothing)
            Assert.Contains("/dev/ttyUSB0", rig.Form.cmbComPorts.Items.Cast(Of String)())
            Assert.Equal("Inches", rig.Form.cmbUnits.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Each call selects a series index and checks what follows from it: only index 2 gives the
    ''' AR700 message, the Max Exposure button and a 9600 rate limit, and only index 1 lists 600
    ''' baud without 115200 and 230400.
    ''' </summary>
    <Fact>
    Public Sub SeriesSetsTheBaudListTheRateLimitAndItsMessage()
        Using rig As New Rig(Nothing)
            Dim check =
                Sub(series As Integer, rates As String, most As Integer, ar700 As Boolean)
                    ' Starting from the opposite of the expected outcome makes the assertion fail
                    ' when no frmInitMessage appears at all.
                    Dim message700 As Boolean = Not ar700
                    rig.Answer(Of frmInitMessage)(
                        Sub(message)
                            message700 = message.txt700.Visible AndAlso Not message.txt600.Visible
                            message.btnClose.PerformClick()
                        End Sub)
                    ' The answer is armed before this assignment because the message must appear
                    ' during it: message700 is read on the very next line.
                    rig.Form.cmbSeries.SelectedIndex = series
                    Assert.Equal(ar700, message700)
                    Assert.Equal(rates, String.Join(" ", rig.Form.cmbBaud.Items.Cast(Of Object)()))
                    Assert.Equal(most, rig.Form.numAcqRate.Maximum)
                    Assert.Equal(ar700, rig.Form.btnMaxExposure.Visible)
                End Sub
            check(2, "300 1200 2400 4800 9600 19200 38400 57600 115200 230400", 9600, True)
            check(1, "300 600 1200 2400 4800 9600 19200 38400 57600", 1250, False)
            check(0, "300 1200 2400 4800 9600 19200 38400 57600 115200 230400", 1200, False)
        End Using
    End Sub

    <Fact>
    Public Sub ModelNeedsASeriesAndInitializeNeedsAModelAndAPort()
        Using rig As New Rig(Nothing)
            ' One armed answer is enough, because the span button with no series gives exactly the
            ' single message asserted below.
            rig.AnswerMessage()
            rig.Form.btnSelectSpan.PerformClick()
            Assert.Equal({"Must select a series before choosing the model"}, rig.Messages)
            ' The AR600's -4: 4 in from 3.5 in.
            rig.ChooseModel(1, 5)
            Assert.Equal(4.0!, Range)
            ' InchesPerCount is Range spread over the 50000 counts of full scale: 4 / 50000 =
            ' 0.00008.
            Assert.Equal(0.00008!, InchesPerCount)
            ' A model alone does not enable Initialize; a port must also be chosen.
            Assert.False(rig.Form.btnInit.Enabled)
            rig.Form.cmbComPorts.SelectedItem = "/dev/ttyUSB0"
            Assert.True(rig.Form.btnInit.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitializeShowsTheReport()
        Using rig As New Rig("AR200")
            rig.Initialize(0, 2)
            Assert.Contains("AR200 FIRMWARE", rig.Form.txtSettings.Text)
            Assert.Equal("5", rig.Form.lblRate.Text)
            Assert.True(rig.Form.btnSettings.Enabled AndAlso rig.Form.chkContinuous.Enabled AndAlso rig.Form.btnCal.Enabled)
            Assert.False(rig.Form.btnInit.Enabled)
            Assert.Equal("9600", rig.Form.cmbBaud.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NoAnswerReportsACommunicationErrorAndClosesThePort()
        Using rig As New Rig(Nothing)
            ' The handler for the box with this caption arms a second answer from inside itself,
            ' so a form that comes after the error box is closed as well and Initialize returns.
            rig.Answer(Of Form)(
                Sub(box)
                    box.Close()
                    rig.Answer(Of Form)(Sub(second) second.Close())
                End Sub, "Comminication Error")
            rig.Initialize(0, 2)
            ' After the failure the port is closed and Initialize can be tried again, while the
            ' settings controls stay disabled.
            Assert.False(rig.Form.SerialPort1.IsOpen)
            Assert.True(rig.Form.btnInit.Enabled)
            Assert.False(rig.Form.btnSettings.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ReadingsShowAsNumberSliderAndList()
        Using rig As New Rig("AR200", "10000")
            rig.Initialize(0, 2)
            rig.PumpUntil(Function() rig.Form.ListBox1.Items.Count >= 2)
            ' Offset 1.3386 in plus 10000 counts of 1 in / 50000.
            Assert.Equal("1.53860", rig.Form.txtResult.Text)
            ' The slider takes the same value as a number, compared to four places.
            Assert.Equal(1.5386, rig.Form.Slide1.Value, 4)
            Assert.All(rig.Form.ListBox1.Items.Cast(Of String)(), Sub(item) Assert.Equal("1.53860", item))
        End Using
    End Sub

    <Fact>
    Public Sub StatusCodesShowTheirTextAndNoNumber()
        Using rig As New Rig("AR200", "50001,50002,50003,50004")
            rig.Initialize(0, 2)
            For Each status As String In {"Target too near", "Target not seen", "Target too far", "Laser off"}
                rig.PumpUntil(Function() rig.Form.txtResult.Text = status)
            Next
            Assert.Empty(rig.Form.ListBox1.Items)
        End Using
    End Sub

    ''' <summary>
    ''' 50000 counts is the top of the 1 in span, 1.3386 + 1 = 2.3386, and 0 counts is the offset
    ''' alone, 1.3386; each is shown with its limit word, yet the list and the chart take the bare
    ''' numbers.
    ''' </summary>
    <Fact>
    Public Sub LimitReadingsFillTheListToFourteenAndTheChartAndGiveTheThroughput()
        Using rig As New Rig("AR200", "50000,0")
            rig.Initialize(0, 2)
            rig.PumpUntil(Function() rig.Form.txtResult.Text = "2.33860 Upper Limit")
            rig.PumpUntil(Function() rig.Form.txtResult.Text = "1.33860 Lower Limit")
            ' The label text is converted to a number for this comparison, as in the later checks
            ' of lblNumPoints.
            rig.PumpUntil(Function() rig.Form.lblNumPoints.Text >= 20)
            ' The list holds no more than 14 entries, although at least 20 readings have come.
            Assert.Equal(14, rig.Form.ListBox1.Items.Count)
            Assert.Equal({"1.33860", "2.33860"}, rig.Form.ListBox1.Items.Cast(Of String)().Distinct().OrderBy(Function(item) item))
            Dim history As List(Of Double) = rig.Form.WaveformGraph1.Plots(0).History
            ' The chart history holds every reading counted so far, because fewer than the plot's
            ' HistoryCapacity have arrived.
            Assert.Equal(CInt(rig.Form.lblNumPoints.Text), history.Count)
            Assert.Equal(1.3386, history.Min(), 4)
            Assert.Equal(2.3386, history.Max(), 4)
            ' Five readings a second.
            Assert.InRange(CDbl(rig.Form.lblAcqRate.Text), 3.0, 7.0)
        End Using
    End Sub

    ''' <summary>
    ''' While on hold, three more readings change neither the list nor the result; after Resume the
    ''' list must grow again; the ampersand in each button text marks its access key.
    ''' </summary>
    <Fact>
    Public Sub HoldStopsTheNumbersUntilResume()
        Using rig As New Rig("AR200", "10000,20000")
            rig.Initialize(0, 2)
            rig.PumpUntil(Function() rig.Form.ListBox1.Items.Count >= 1)
            rig.Form.btnHold.PerformClick()
            Assert.Equal("&Resume", rig.Form.btnHold.Text)
            Dim listed As Integer = rig.Form.ListBox1.Items.Count, shown As String = rig.Form.txtResult.Text
            rig.PumpPoints(3)
            Assert.Equal(listed, rig.Form.ListBox1.Items.Count)
            Assert.Equal(shown, rig.Form.txtResult.Text)
            rig.Form.btnHold.PerformClick()
            Assert.Equal("&Hold", rig.Form.btnHold.Text)
            rig.PumpUntil(Function() rig.Form.ListBox1.Items.Count > listed)
        End Using
    End Sub

    ''' <summary>
    ''' Relative subtracts the last reading, 1.5386 in, so the result reads .00000, with no leading
    ''' zero, and the slider's absolute range of 1.3386 to 2.3386 in moves to -0.2 to 0.8; a second
    ''' click restores the reading, the button text and a range that starts at the offset.
    ''' </summary>
    <Fact>
    Public Sub RelativeMakesTheLastReadingZeroAndAbsoluteUndoesIt()
        Using rig As New Rig("AR200", "10000")
            rig.Initialize(0, 2)
            rig.PumpUntil(Function() rig.Form.txtResult.Text = "1.53860")
            rig.Form.btnRelative.PerformClick()
            rig.PumpUntil(Function() rig.Form.txtResult.Text = ".00000")
            Assert.Equal(-0.2, rig.Form.Slide1.Range.Minimum, 4)
            Assert.Equal(0.8, rig.Form.Slide1.Range.Maximum, 4)
            rig.Form.btnRelative.PerformClick()
            rig.PumpUntil(Function() rig.Form.txtResult.Text = "1.53860")
            Assert.Equal("Re&lative", rig.Form.btnRelative.Text)
            Assert.Equal(1.3386, rig.Form.Slide1.Range.Minimum, 4)
        End Using
    End Sub

    ''' <summary>
    ''' Units index 1 is millimetres; switching back to index 0 gives five places in inches again
    ''' without a new Initialize.
    ''' </summary>
    <Fact>
    Public Sub MillimetresScaleTheReadingAndItsDigits()
        Using rig As New Rig("AR200", "10000")
            rig.Form.cmbUnits.SelectedIndex = 1
            rig.Initialize(0, 2)
            ' 1.5386 in is 39.08044 mm, shown to four places for a 25.4 mm span.
            rig.PumpUntil(Function() rig.Form.txtResult.Text = "39.0804")
            rig.Form.cmbUnits.SelectedIndex = 0
            rig.PumpUntil(Function() rig.Form.txtResult.Text = "1.53860")
        End Using
    End Sub

    ''' <summary>
    ''' Inverting negates only what is shown: 1.5386 becomes -1.5386 in both the result text and the
    ''' slider.
    ''' </summary>
    <Fact>
    Public Sub InvertSignNegatesTheReading()
        Using rig As New Rig("AR200", "10000")
            rig.Initialize(0, 2)
            rig.Form.chkInvert.Checked = True
            rig.PumpUntil(Function() rig.Form.txtResult.Text = "-1.53860")
            Assert.Equal(-1.5386, rig.Form.Slide1.Value, 4)
        End Using
    End Sub

    ''' <summary>
    ''' Only a model is chosen and no port, so the axis mode and range are checked without any
    ''' readings.
    ''' </summary>
    <Fact>
    Public Sub AutoScaleFreesTheYAxisAndFixedRestoresItsRange()
        Using rig As New Rig(Nothing)
            rig.ChooseModel(0, 2)
            Dim axis As YAxis = rig.Form.WaveformGraph1.YAxes(0)
            rig.Form.chkAutoScale.Checked = True
            Assert.Equal(AxisMode.AutoScale, axis.Mode)
            ' As the graph leaves it after scaling to the readings.
            axis.Range = New Range(0, 1)
            rig.Form.chkAutoScale.Checked = False
            Assert.Equal(AxisMode.Fixed, axis.Mode)
            ' The restored ends are the offset and the top of the span widened by a tenth: 0.9 ×
            ' 1.3386 = 1.205 and 1.1 × 2.3386 = 2.572.
            Assert.Equal(1.205, axis.Range.Minimum, 3)
            Assert.Equal(2.572, axis.Range.Maximum, 3)
        End Using
    End Sub

    ''' <summary>
    ''' Checking chkChart stops the plotting, so three more readings leave the history length
    ''' unchanged; unchecking it empties the history, and since ClearData clears this same List
    ''' object, the reference taken above sees it empty before the plotting resumes.
    ''' </summary>
    <Fact>
    Public Sub DisabledPlottingLeavesTheChartAndEnablingClearsIt()
        Using rig As New Rig("AR200", "10000")
            rig.Initialize(0, 2)
            Dim history As List(Of Double) = rig.Form.WaveformGraph1.Plots(0).History
            rig.PumpUntil(Function() history.Count >= 1)
            rig.Form.chkChart.Checked = True
            Dim plotted As Integer = history.Count
            rig.PumpPoints(3)
            Assert.Equal(plotted, history.Count)
            rig.Form.chkChart.Checked = False
            Assert.Empty(history)
            rig.PumpUntil(Function() history.Count >= 1)
        End Using
    End Sub

    ''' <summary>
    ''' Checking chkUpdateList keeps the list empty while the result box still shows each reading.
    ''' </summary>
    <Fact>
    Public Sub SuppressedScrollViewLeavesTheListEmpty()
        Using rig As New Rig("AR200", "10000")
            rig.Initialize(0, 2)
            rig.Form.chkUpdateList.Checked = True
            rig.PumpPoints(3)
            Assert.Equal("1.53860", rig.Form.txtResult.Text)
            Assert.Empty(rig.Form.ListBox1.Items)
        End Using
    End Sub

    ''' <summary>
    ''' In millimetres the slider runs from 1.3386 × 25.4 = 34.0 to 2.3386 × 25.4 = 59.4, and the
    ''' graph axis is those ends widened by a tenth, 30.6 and 65.3; Offset itself stays in inches.
    ''' </summary>
    <Fact>
    Public Sub ModelGivesItsOffsetAndTheSliderRange()
        Using rig As New Rig(Nothing)
            rig.Form.cmbUnits.SelectedIndex = 1
            rig.ChooseModel(0, 2)
            Assert.Equal(1.3386!, Offset)
            Assert.Equal(34.0, rig.Form.Slide1.Range.Minimum, 1)
            Assert.Equal(59.4, rig.Form.Slide1.Range.Maximum, 1)
            Assert.Equal(30.6, rig.Form.WaveformGraph1.YAxes(0).Range.Minimum, 1)
            Assert.Equal(65.3, rig.Form.WaveformGraph1.YAxes(0).Range.Maximum, 1)
            ' An inverted sign negates and swaps the ends.
            rig.Form.chkInvert.Checked = True
            Assert.Equal(-59.4, rig.Form.Slide1.Range.Minimum, 1)
            Assert.Equal(-34.0, rig.Form.Slide1.Range.Maximum, 1)
        End Using
    End Sub

    ''' <summary>
    ''' With millimetres chosen, the dialog's 50.8 is divided by 25.4 into 2.0 in for Offset, while
    ''' the slider still starts at 50.8 in the display unit.
    ''' </summary>
    <Fact>
    Public Sub OffsetDialogStoresTheOffsetInInches()
        Using rig As New Rig(Nothing)
            rig.Form.cmbUnits.SelectedIndex = 1
            rig.Answer(Of frmOffset)(
                Sub(dialog)
                    dialog.numOffset.Value = 50.8D
                    dialog.btnClose.PerformClick()
                End Sub)
            rig.Form.btnOffset.PerformClick()
            Assert.Equal(2.0, Offset, 5)
            Assert.Equal(50.8, rig.Form.Slide1.Range.Minimum, 4)
        End Using
    End Sub

    <Fact>
    Public Sub MaxExposureReachesTheSensor()
        Using rig As New Rig("AR700")
            rig.Initialize(2, 3)
            rig.Answer(Of frmMaxEx)(
                Sub(dialog)
                    dialog.numMaxEx.Value = 500
                    dialog.btnSet.PerformClick()
                End Sub)
            rig.Form.btnMaxExposure.PerformClick()
            Assert.Contains("Max Exposure: 500", rig.Form.txtSettings.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BackgroundLightEliminationSendsItsStateAndTheReportSetsTheBox()
        Using rig As New Rig("AR200")
            rig.Initialize(0, 2)
            rig.Click(rig.Form.chkBackLightElim)
            Assert.Contains("BACKGROUND LIGHT ELIMINATION     ON", rig.Form.txtSettings.Text)
            Assert.True(rig.Form.chkBackLightElim.Checked)
            rig.Click(rig.Form.chkBackLightElim)
            Assert.Contains("BACKGROUND LIGHT ELIMINATION     OFF", rig.Form.txtSettings.Text)
            Assert.False(rig.Form.chkBackLightElim.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub SamplePrioritySendsRateAndTheAR700ReportSetsTheBox()
        Using rig As New Rig("AR700")
            rig.Initialize(2, 3)
            Assert.False(rig.Form.chkSamplePriority.Checked)
            rig.Click(rig.Form.chkSamplePriority)
            Assert.Contains("Sample Priority: Rate", rig.Form.txtSettings.Text)
            Assert.True(rig.Form.chkSamplePriority.Checked)
        End Using
    End Sub

    ''' <summary>
    ''' With continuous mode off, a full second passes with no new readings; turning it back on must
    ''' restart the count, which shows when the label drops below the earlier total.
    ''' </summary>
    <Fact>
    Public Sub ContinuousModeOffStopsTheReadingsAndOnStartsThemAfresh()
        Using rig As New Rig("AR200", "10000")
            rig.Initialize(0, 2)
            rig.PumpUntil(Function() rig.Form.lblNumPoints.Text >= 5)
            rig.Form.chkContinuous.Checked = False
            Assert.Contains("CONTINUOUS SAMPLING              OFF", rig.Form.txtSettings.Text)
            Dim points As Long = rig.Form.lblNumPoints.Text, later As Date = Now.AddSeconds(1)
            rig.PumpUntil(Function() Now > later)
            Assert.Equal(points, CLng(rig.Form.lblNumPoints.Text))
            rig.Form.chkContinuous.Checked = True
            Assert.Contains("CONTINUOUS SAMPLING              ON", rig.Form.txtSettings.Text)
            ' The count starts again from zero.
            rig.PumpUntil(Function() rig.Form.lblNumPoints.Text < points)
        End Using
    End Sub

    ''' <summary>
    ''' 10 readings a second is 100 ms, which is 1000 in the AR200's units of 0.1 ms.
    ''' </summary>
    <Fact>
    Public Sub SampleRateSetsTheInterval()
        Using rig As New Rig("AR200")
            rig.Initialize(0, 2)
            rig.Form.numAcqRate.Value = 10
            rig.Form.btnSetSampleRate.PerformClick()
            Assert.Contains("SAMPLE INTERVAL IS SET TO        1000", rig.Form.txtSettings.Text)
            Assert.Equal("10", rig.Form.lblRate.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AR700SampleRateAbove1200HzSuppressesTheList()
        Using rig As New Rig("AR700")
            rig.Initialize(2, 3)
            ' Readings are stopped while the rate is set, so the report that follows does not
            ' arrive mixed with 3-byte records.
            rig.Form.chkContinuous.Checked = False
            rig.Form.numAcqRate.Value = 2000
            rig.Form.btnSetSampleRate.PerformClick()
            ' 1 / 2000 s in units of 5 µs.
            Assert.Contains("Sample Interval: 100", rig.Form.txtSettings.Text)
            Assert.Equal("2000", rig.Form.lblRate.Text)
            Assert.True(rig.Form.chkUpdateList.Checked)
            ' At 9600 baud the readings come no faster than the line carries them, and keep coming.
            rig.Form.chkContinuous.Checked = True
            rig.PumpPoints(400)
            ' At 230400 baud each tick, and a stall before continuous mode is turned off, leaves
            ' more than 1000 bytes waiting.
            rig.Form.cmbBaud.SelectedIndex = 9
            rig.PumpPoints(2000)
            ' At 230400 baud the 5000-tick interval governs, 2000 readings a second, so these 300
            ' ms add about 600 records of 3 bytes, some 1800 bytes, ahead of the Off command.
            Threading.Thread.Sleep(300)
            rig.Form.chkContinuous.Checked = False
            Assert.Contains("Sampling Mode: Off", rig.Form.txtSettings.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TenthBaudRateSendsB0AndReopensAt230400()
        Using rig As New Rig("AR200")
            rig.Initialize(0, 2)
            rig.Form.cmbBaud.SelectedIndex = 9
            Assert.True(rig.Form.SerialPort1.IsOpen)
            Assert.Equal(230400, rig.Form.SerialPort1.BaudRate)
            Assert.Contains("230400", rig.Form.txtSettings.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AR600BaudRateSendsItsCodeAndReopensAtThatRate()
        Using rig As New Rig("AR600")
            rig.Initialize(1, 3)
            Assert.Equal("9600", rig.Form.cmbBaud.Text)
            rig.Form.cmbBaud.SelectedIndex = 6
            Assert.True(rig.Form.SerialPort1.IsOpen)
            Assert.Equal(19200, rig.Form.SerialPort1.BaudRate)
            Assert.Contains("BAUD RATE                        19200", rig.Form.txtSettings.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Index 2 is the AR700, so the Max Exposure button appears; the port and the timer stop and
    ''' Initialize is disabled until a model is chosen again, which Initialize(0, 2) does before
    ''' readings resume.
    ''' </summary>
    <Fact>
    Public Sub ChangingTheSeriesAfterInitializeClosesThePort()
        Using rig As New Rig("AR200")
            rig.Initialize(0, 2)
            rig.Answer(Of frmInitMessage)(Sub(message) message.btnClose.PerformClick())
            rig.Form.cmbSeries.SelectedIndex = 2
            Assert.False(rig.Form.SerialPort1.IsOpen)
            Assert.False(rig.Form.Timer1.Enabled)
            Assert.False(rig.Form.btnInit.Enabled)
            Assert.True(rig.Form.btnMaxExposure.Visible)
            ' Initializing the first series again starts the readings again.
            rig.Initialize(0, 2)
            rig.PumpPoints(3)
        End Using
    End Sub

    <Fact>
    Public Sub LinearizeWithContinuousOffStoresInchesPerCount()
        Using rig As New Rig("AR200", "10000,9000")
            rig.Initialize(0, 2)
            rig.Form.chkContinuous.Checked = False
            rig.Answer(Of frmCal)(
                Sub(dialog)
                    dialog.btnMeasureRef.PerformClick()
                    dialog.numGage.Value = 0.5D
                    dialog.btnMeasureGage.PerformClick()
                    dialog.btnDone.PerformClick()
                End Sub)
            rig.Form.btnCal.PerformClick()
            ' 0.5 in over the 1000 counts between the two readings, in whichever order they came.
            Assert.Equal(0.0005, Math.Abs(InchesPerCount), 7)
        End Using
    End Sub

    ''' <summary>
    ''' The first loop measures until a reading succeeds; the second keeps taking good references
    ''' until one fails, and in the 10000, 50002, 9000 cycle a failure always comes right after
    ''' 10000, so 10000 is the reference kept and the gauge gets the 9000 that follows.
    ''' </summary>
    <Fact>
    Public Sub LinearizeKeepsTheLastGoodReferenceWhenMeasuringItAgainFails()
        Using rig As New Rig("AR200", "10000,50002,9000")
            rig.Initialize(0, 2)
            rig.Form.chkContinuous.Checked = False
            rig.AnswerMessage()
            rig.Answer(Of frmCal)(
                Sub(dialog)
                    ' True when the reading gave a message box.
                    Dim measure =
                        Function() As Boolean
                            Dim said As Integer = rig.Messages.Count
                            dialog.btnMeasureRef.PerformClick()
                            If rig.Messages.Count = said Then Return False
                            ' A message box appeared, so an answer is armed again for the next
                            ' failure.
                            rig.AnswerMessage()
                            Return True
                        End Function
                    ' A good reference, then the next failures up to "Target not seen", which
                    ' always follows the 10000.
                    Do While measure()
                    Loop
                    Do Until measure()
                    Loop
                    dialog.numGage.Value = 0.5D
                    dialog.btnMeasureGage.PerformClick()
                    dialog.btnDone.PerformClick()
                End Sub)
            rig.Form.btnCal.PerformClick()
            Assert.Equal("Target not seen", rig.Messages.Last())
            ' 0.5 in over 10000 - 9000 counts.
            Assert.Equal(0.0005, InchesPerCount, 7)
        End Using
    End Sub

    ''' <summary>
    ''' 50001 is Target too near, so the reference fails and the gauge step stays hidden; Cancel
    ''' discards Restore Default and keeps the preset value, while Restore Default followed by Done
    ''' gives the 1 in range over 50000 counts, 0.00002.
    ''' </summary>
    <Fact>
    Public Sub LinearizeShowsAStatusCodeAndCancelKeepsWhileRestoreDefaultGivesRangeOver50000()
        Using rig As New Rig("AR200", "50001")
            rig.Initialize(0, 2)
            rig.Form.chkContinuous.Checked = False
            ' A value that no step would give, so any unwanted change shows.
            InchesPerCount = 0.001!
            Dim gageStep As Boolean = True
            rig.AnswerMessage()
            rig.Answer(Of frmCal)(
                Sub(dialog)
                    dialog.btnMeasureRef.PerformClick()
                    gageStep = dialog.numGage.Visible
                    dialog.btnRestoreDef.PerformClick()
                    dialog.btnCancel.PerformClick()
                End Sub)
            rig.Form.btnCal.PerformClick()
            Assert.Equal({"Target too near"}, rig.Messages)
            Assert.False(gageStep)
            Assert.Equal(0.001!, InchesPerCount)
            rig.Answer(Of frmCal)(
                Sub(dialog)
                    dialog.btnRestoreDef.PerformClick()
                    dialog.btnDone.PerformClick()
                End Sub)
            rig.Form.btnCal.PerformClick()
            Assert.Equal(0.00002!, InchesPerCount)
        End Using
    End Sub

    ''' <summary>
    ''' The file named in lblFileName is read only after logging is turned off, and it must contain
    ''' the reading's text.
    ''' </summary>
    <Fact>
    Public Sub LogToFileWritesTheReadings()
        Using rig As New Rig("AR200", "10000")
            rig.Initialize(0, 2)
            rig.Form.chkStreamToFile.Checked = True
            rig.PumpUntil(Function() rig.Form.ListBox1.Items.Count >= 2)
            rig.Form.chkStreamToFile.Checked = False
            Assert.Contains("1.53860", File.ReadAllLines(rig.Form.lblFileName.Text))
        End Using
    End Sub

    ''' <summary>
    ''' The window closes with logging still on, and the reading must be in the file, found by the
    ''' name taken before Close.
    ''' </summary>
    <Fact>
    Public Sub ClosingTheWindowClosesTheLogFile()
        Using rig As New Rig("AR200", "10000")
            rig.Initialize(0, 2)
            rig.Form.chkStreamToFile.Checked = True
            rig.PumpUntil(Function() rig.Form.ListBox1.Items.Count >= 1)
            Dim name As String = rig.Form.lblFileName.Text
            rig.Form.Close()
            Assert.Contains("1.53860", File.ReadAllLines(name))
        End Using
    End Sub

    ''' <summary>
    ''' Clicking the picture opens frmSplash; its version label is read and the window is closed
    ''' from the answer handler.
    ''' </summary>
    <Fact>
    Public Sub PictureOpensTheAboutScreen()
        Using rig As New Rig(Nothing)
            Dim version As String = Nothing
            rig.Answer(Of frmSplash)(
                Sub(about)
                    version = about.lblVersion.Text
                    about.btnClose.PerformClick()
                End Sub)
            rig.Click(rig.Form.PictureBox1)
            Assert.Equal("v 3.1.130110", version)
        End Using
    End Sub
End Class
