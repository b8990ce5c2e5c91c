Imports System.IO
Imports System.Reflection

''' <summary>
''' Links /dev/ttyUSB0 to one end of a socat pseudo-terminal pair, puts the sensor stand-in on the
''' other end (unless no series is given, so that nothing answers), then starts Form1 as the
''' program does: shown, so that its Load runs.
''' </summary>
Public NotInheritable Class Rig
    Implements IDisposable

    Const Port As String = "/dev/ttyUSB0"
    Const SensorEnd As String = "/tmp/calvofen-sensor"
    Public ReadOnly Form As Form1
    ReadOnly Processes As New List(Of Process)
    ReadOnly Timers As New List(Of Timer)
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ByVal series As String, Optional ByVal counts As String = "10000")
        File.Delete(Port)
        File.Delete(SensorEnd)
        Start("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & SensorEnd)
        Do Until File.Exists(Port) AndAlso File.Exists(SensorEnd)
            Threading.Thread.Sleep(50)
        Loop
        If series IsNot Nothing Then
            Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SensorStandIn.exe") & """ " & series & " " & counts & " " & SensorEnd)
        End If
        Form = New Form1()
        Form.Show()
    End Sub

    Private Sub Start(ByVal program As String, ByVal arguments As String)
        Processes.Add(Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False}))
    End Sub

    ''' <summary>Acts on the next dialog of type T (with that caption, if one is given) once it shows.</summary>
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T), Optional ByVal caption As String = Nothing)
        WhenShown(Function(open) TypeOf open Is T AndAlso (caption Is Nothing OrElse open.Text = caption), Sub(open) act(DirectCast(open, T)))
    End Sub

    ''' <summary>Adds the text of the next message box to Messages, then closes the box.</summary>
    Public Sub AnswerMessage()
        WhenShown(Function(open) open.GetType().Name = "MessageBoxForm",
            Sub(box)
                Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                box.Close()
            End Sub)
    End Sub

    Private Sub WhenShown(ByVal wanted As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim poll As New Timer With {.Interval = 100}
        AddHandler poll.Tick,
            Sub()
                For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    If open IsNot Form AndAlso open.Visible AndAlso wanted(open) Then
                        poll.Stop()
                        act(open)
                        Exit For
                    End If
                Next
            End Sub
        Timers.Add(poll)
        poll.Start()
    End Sub

    ''' <summary>Clicks a control that has no PerformClick, as the mouse does.</summary>
    Public Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs the form's messages, and so its timer, until the condition holds.</summary>
    Public Sub PumpUntil(ByVal condition As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(10)
        Do Until condition() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(condition(), "the form did not get there within 10 s")
    End Sub

    ''' <summary>Runs the form's messages until it has read that many more readings.</summary>
    Public Sub PumpPoints(ByVal count As Integer)
        Dim start As Long = Form.lblNumPoints.Text
        PumpUntil(Function() Form.lblNumPoints.Text >= start + count)
    End Sub

    ''' <summary>Picks the series and the model as a user does, then the port, then Initialize.</summary>
    Public Sub Initialize(ByVal series As Integer, ByVal model As Integer)
        ChooseModel(series, model)
        Form.cmbComPorts.SelectedItem = Port
        Form.btnInit.PerformClick()
    End Sub

    Public Sub ChooseModel(ByVal series As Integer, ByVal model As Integer)
        Answer(Of frmInitMessage)(Sub(message) message.btnClose.PerformClick())
        Form.cmbSeries.SelectedIndex = series
        Answer(Of frmSpan)(
            Sub(span)
                span.cmbModel.SelectedIndex = model
                span.btnClose.PerformClick()
            End Sub)
        Form.btnSelectSpan.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        For Each poll As Timer In Timers
            poll.Dispose()
        Next
        For Each running As Process In Processes
            running.Kill()
            running.WaitForExit()
        Next
        File.Delete(Port)
        File.Delete(SensorEnd)
    End Sub
End Class
