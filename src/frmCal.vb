''' <summary>
''' Calibrates a laser sensor's inches-per-count scale by reading it over SerialPort1 twice: once at
''' a reference position and once with a gage block of known thickness. It can also restore a
''' default scale instead. Each reading sends "E" and waits for a three-byte reply whose first two
''' bytes form the count. A good reference reading must come first, because only then do the gage
''' controls appear; the gage or default click then computes IPC and shows Done. Only Done copies
''' IPC to InchesPerCount, and Cancel closes without it.
''' </summary>
Public Class frmCal

    Dim Ref As Integer
    Dim Gage As Integer
    Dim IPC As Single

    Public SerialPort1 As System.IO.Ports.SerialPort

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnMeasureRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMeasureRef.Click

        Dim InBuff(3) As Byte
        Dim wait As Integer
        Dim InCount As Integer = 0
        Dim Reading As Integer


        ' Polls every 100 ms, at most ten times (about one second), until at least three reply
        ' bytes are waiting.
        Call SerialPort1.Write("E") 'Send character to Laser
        wait = 0 'Reset waiting counter
        InCount = 0
        Do Until (InCount >= 3 Or wait > 9)
            System.Threading.Thread.Sleep(100)
            InCount = SerialPort1.BytesToRead 'Wait for whole word
            wait = wait + 1 'Increment waiting time (loop counter)
        Loop
        'Get Response
        If InCount >= 3 Then
            'Read incoming character
            SerialPort1.Read(InBuff, 0, 3)
            ' Low byte comes first: bytes 16 and 39 give 39*256+16 = 10000 counts; the third byte
            ' is read but not used.
            Reading = InBuff(1) * 256 + InBuff(0)
            ' Counts 50001 to 50004 are status codes rather than distances, so they are reported
            ' and Ref is left unchanged.
            Select Case Reading
                Case 50001
                    MsgBox("Target too near")
                Case 50002
                    MsgBox("Target not seen")
                Case 50003
                    MsgBox("Target too far")
                Case 50004
                    MsgBox("Laser off")
                Case Else
                    ' The gage block step is shown only after a good reference reading, and only
                    ' a good one is kept in Ref.
                    Ref = Reading
                    lblInstruct2.Visible = True
                    lblInstruct3.Visible = True
                    lblInstruct4.Visible = True
                    numGage.Visible = True
                    btnMeasureGage.Visible = True
            End Select
        Else
            MsgBox("No response from serial port!")
        End If

    End Sub

    Private Sub btnMeasureGage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMeasureGage.Click

        Dim InBuff(3) As Byte
        Dim wait As Integer
        Dim InCount As Integer = 0


        Call SerialPort1.Write("E") 'Send character to Laser
        wait = 0 'Reset waiting counter
        InCount = 0
        Do Until (InCount >= 3 Or wait > 9)
            System.Threading.Thread.Sleep(100)
            InCount = SerialPort1.BytesToRead 'Wait for whole word
            wait = wait + 1 'Increment waiting time (loop counter)
        Loop
        'Get Response
        If InCount >= 3 Then
            'Read incoming character
            SerialPort1.Read(InBuff, 0, 3)
            Gage = InBuff(1) * 256 + InBuff(0)
            Select Case Gage
                Case 50001
                    MsgBox("Target too near")
                Case 50002
                    MsgBox("Target not seen")
                Case 50003
                    MsgBox("Target too far")
                Case 50004
                    MsgBox("Laser off")
                Case Else
                    btnDone.Visible = True
                    ' Equal readings would divide by zero, so IPC falls back to 0. Example: Ref
                    ' 20000, Gage 18000 and a 0.5 gage give 0.5/2000 = 0.00025, shown as .25000.
                    If Gage <> Ref Then
                        IPC = numGage.Value / (Ref - Gage)
                    Else
                        IPC = 0
                    End If
                    lblInstruct5.Visible = True
                    txtSensitivity.Visible = True
                    txtSensitivity.Text = Format(IPC * 1000, "##.00000")
                    ' Hides the reference step once a sensitivity has been computed from it.
                    btnMeasureRef.Visible = False
            End Select
        Else
            MsgBox("No response from serial port!")
            ' A failed gage reading hides any earlier sensitivity display, though IPC keeps its
            ' last value.
            lblInstruct5.Visible = False
            txtSensitivity.Visible = False
        End If

    End Sub

    Private Sub btnRestoreDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreDef.Click
        btnDone.Visible = True
        ' The default scale spreads Range over 50000 counts.
        IPC = Range / 50000
        lblInstruct5.Visible = True
        txtSensitivity.Visible = True
        txtSensitivity.Text = Format(IPC * 1000, "##.0000")
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        ' Commits the calibration; closing any other way leaves InchesPerCount untouched.
        InchesPerCount = IPC
        Me.Close()
    End Sub
End Class
