' Stand-in for the laser distance sensor (AR200, AR600 or AR700 series) that CalvoFen drives.
' It plays the sensor on one end of a pseudo-terminal pair made by socat, whose other end is the
' port that CalvoFen opens. Run it with the modem-line stand-in (modemlines.so) preloaded:
'   mono SensorStandIn.exe SERIES COUNTS [PORT]
' SERIES is AR200, AR600 or AR700; COUNTS is a comma-separated list of readings (0 to 50000 are
' distances, 50001 to 50004 status codes), taken in turn and repeated; PORT is its end of the pair
' (/tmp/sensor when left out).
Imports System.IO.Ports
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Module SensorStandIn
    ' A batch of commands is taken as complete once the line has been quiet this long.
    Const QuietMilliseconds As Integer = 20

    Dim Series As String
    Dim Counts As Integer()
    Dim NextCount As Integer
    Dim Port As SerialPort

    Dim Continuous As Boolean
    Dim BackgroundLight As Boolean
    Dim PriorityRate As Boolean
    Dim CurrentLoop As Boolean
    Dim Interval As Integer
    Dim Baud As Integer = 9600
    Dim MaxExposure As Integer = 100
    Dim NextSample As DateTime

    Sub Main(ByVal args As String())
        Series = args(0).ToUpperInvariant()
        Counts = Array.ConvertAll(args(1).Split(","c), AddressOf Integer.Parse)
        ' 5 Hz: 2000 units of 0.1 ms, or 40000 units of 5 µs for the AR700.
        Interval = If(Series = "AR700", 40000, 2000)
        Port = New SerialPort(If(args.Length > 2, args(2), "/tmp/sensor"), 9600, Parity.None, 8, StopBits.One)
        Port.Open()

        Dim pending As New StringBuilder, lastInput As DateTime = DateTime.UtcNow
        Do
            If Port.BytesToRead > 0 Then
                pending.Append(Port.ReadExisting())
                lastInput = DateTime.UtcNow
            ElseIf pending.Length > 0 AndAlso (DateTime.UtcNow - lastInput).TotalMilliseconds >= QuietMilliseconds Then
                Execute(pending.ToString())
                pending.Clear()
            End If
            Do While Continuous AndAlso DateTime.UtcNow >= NextSample
                SendReading()
                NextSample = NextSample.AddTicks(IntervalTicks())
            Loop
            Thread.Sleep(1)
        Loop
    End Sub

    ''' <summary>
    ''' The time between readings in ticks of 100 ns: the sample interval (0.1 ms units, or 5 µs
    ''' for the AR700), but no shorter than the baud rate takes to carry a record of 3 bytes at
    ''' 10 bits a byte (3.125 ms at 9600 baud, about 320 readings a second).
    ''' </summary>
    Function IntervalTicks() As Long
        Return Math.Max(If(Series = "AR700", Interval * 50L, Interval * 1000L), 300000000L \ Baud)
    End Function

    ''' <summary>Carries out commands sent back to back, each a capital letter and its digits.</summary>
    Sub Execute(ByVal commands As String)
        For Each command As Match In Regex.Matches(commands, "([A-Z])(\d*)")
            Dim letter As String = command.Groups(1).Value
            Dim number As Integer = If(command.Groups(2).Value = "", 0, CInt(command.Groups(2).Value))
            Select Case letter
                Case "V" : Port.Write(Report())
                Case "E" : SendReading()
                Case "H"
                    If number = 1 And Not Continuous Then NextSample = DateTime.UtcNow.AddTicks(IntervalTicks())
                    Continuous = (number = 1)
                Case "L" : BackgroundLight = (number = 1)
                Case "P" : PriorityRate = (number = 2)
                Case "X" : CurrentLoop = (number = 1)
                Case "S" : If number > 0 Then Interval = number
                Case "M" : MaxExposure = number
                Case "B"
                    ' A pseudo-terminal has no line speed: IntervalTicks paces the readings to it.
                    Dim rates As Integer() = If(Series = "AR600",
                        New Integer() {0, 300, 600, 1200, 2400, 4800, 9600, 19200, 38400, 57600},
                        New Integer() {230400, 300, 1200, 2400, 4800, 9600, 19200, 38400, 57600, 115200})
                    If number < rates.Length AndAlso rates(number) > 0 Then Baud = rates(number)
            End Select
        Next
    End Sub

    ''' <summary>One record: the count's low byte, its high byte, then a third byte.</summary>
    Sub SendReading()
        Dim count As Integer = Counts(NextCount)
        NextCount = (NextCount + 1) Mod Counts.Length
        Port.Write(New Byte() {CByte(count And 255), CByte(count >> 8), 0}, 0, 3)
    End Sub

    ''' <summary>The settings report of the series, each line ended by LF CR.</summary>
    Function Report() As String
        Dim lines As New List(Of String) From {""}
        If Series = "AR700" Then
            lines.Add("AR700 Firmware 1.0")
            lines.Add("Background Light Elimination: " & If(BackgroundLight, "On", "Off"))
            lines.Add("Sample Priority: " & If(PriorityRate, "Rate", "Quality"))
            lines.Add("Sample Interval: " & Interval)
            lines.Add("Sampling Mode: " & If(Continuous, "On", "Off"))
            lines.Add("Current Loop: " & If(CurrentLoop, "On", "Off"))
            lines.Add("Baud Rate: " & Baud)
            lines.Add("Max Exposure: " & MaxExposure)
        Else
            ' The AR200 report starts with its name, the AR600 report with FIRMWARE.
            lines.Add(If(Series = "AR200", "AR200 FIRMWARE 1.0", "FIRMWARE 1.0 AR600"))
            lines.Add("BACKGROUND LIGHT ELIMINATION".PadRight(33) & If(BackgroundLight, "ON", "OFF"))
            lines.Add("SAMPLE PRIORITY".PadRight(33) & If(PriorityRate, "RATE", "QUALITY"))
            lines.Add("SAMPLE INTERVAL IS SET TO".PadRight(33) & Interval)
            lines.Add("CONTINUOUS SAMPLING".PadRight(33) & If(Continuous, "ON", "OFF"))
            lines.Add("CURRENT LOOP".PadRight(33) & If(CurrentLoop, "ON", "OFF"))
            lines.Add("BAUD RATE".PadRight(33) & Baud)
        End If
        Return String.Join(vbLf & vbCr, lines) & vbLf & vbCr
    End Function
End Module
