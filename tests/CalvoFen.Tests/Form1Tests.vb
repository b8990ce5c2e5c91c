Imports System.IO

''' <summary>Each job of Form1, run as a user runs it, against the sensor stand-in.</summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartListsThePortsAndSetsInches()
        Using rig As New Rig(Nothing)
            Assert.Contains("/dev/ttyUSB0", rig.Form.cmbComPorts.Items.Cast(Of String)())
            Assert.Equal("Inches", rig.Form.cmbUnits.Text)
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
            rig.Answer(Of Form)(
                Sub(box)
                    box.Close()
                    rig.Answer(Of Form)(Sub(second) second.Close())
                End Sub, "Comminication Error")
            rig.Initialize(0, 2)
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
            Assert.Equal(1.5386, rig.Form.Slide1.Value, 4)
            Assert.All(rig.Form.ListBox1.Items.Cast(Of String)(), Sub(item) Assert.Equal("1.53860", item))
        End Using
    End Sub

    <Fact>
    Public Sub StatusCodesShowTheirTextAndNoNumber()
        Using rig As New Rig("AR200", "50002")
            rig.Initialize(0, 2)
            rig.PumpUntil(Function() rig.Form.txtResult.Text <> "")
            Assert.Equal("Target not seen", rig.Form.txtResult.Text)
            Assert.Empty(rig.Form.ListBox1.Items)
        End Using
    End Sub

    <Fact>
    Public Sub RelativeMakesTheLastReadingZero()
        Using rig As New Rig("AR200", "10000")
            rig.Initialize(0, 2)
            rig.PumpUntil(Function() rig.Form.txtResult.Text = "1.53860")
            rig.Form.btnRelative.PerformClick()
            rig.PumpUntil(Function() rig.Form.txtResult.Text = ".00000")
            Assert.Equal(-0.2, rig.Form.Slide1.Range.Minimum, 4)
            Assert.Equal(0.8, rig.Form.Slide1.Range.Maximum, 4)
        End Using
    End Sub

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
    Public Sub ChangingTheSeriesAfterInitializeClosesThePort()
        Using rig As New Rig("AR200")
            rig.Initialize(0, 2)
            rig.Answer(Of frmInitMessage)(Sub(message) message.btnClose.PerformClick())
            rig.Form.cmbSeries.SelectedIndex = 2
            Assert.False(rig.Form.SerialPort1.IsOpen)
            Assert.False(rig.Form.btnInit.Enabled)
            Assert.True(rig.Form.btnMaxExposure.Visible)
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
End Class
