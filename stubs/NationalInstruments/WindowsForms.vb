' Stand-in for the National Instruments Measurement Studio controls: the graph and the slide of
' NationalInstruments.UI.WindowsForms that CalvoFen's Form1 uses, with only the members it calls.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports NationalInstruments.UI

Namespace NationalInstruments.UI.WindowsForms

    ''' <summary>Draws the first plot's history as a line within its axes.</summary>
    Public Class WaveformGraph
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Plots As New ItemCollection(Of WaveformPlot)
        Public ReadOnly XAxes As New ItemCollection(Of XAxis)
        Public ReadOnly YAxes As New ItemCollection(Of YAxis)
        Public UseColorGenerator As Boolean

        Public Sub New()
            DoubleBuffered = True
            AddHandler XAxes.ItemAdded, Sub(axis) AddHandler axis.Changed, AddressOf AxisChanged
            AddHandler YAxes.ItemAdded, Sub(axis) AddHandler axis.Changed, AddressOf AxisChanged
        End Sub

        Private Sub AxisChanged(ByVal sender As Object, ByVal e As EventArgs)
            Invalidate()
        End Sub

        Public Sub PlotYAppend(ByVal yValues As Double())
            Plots(0).Append(yValues)
            Invalidate()
        End Sub

        ''' <summary>
        ''' This stub clears only the first plot and throws when Plots is empty, whereas the
        ''' Measurement Studio ClearData empties every plot on the graph.
        ''' </summary>
        Public Sub ClearData()
            Plots(0).History.Clear()
            Plots(0).Appended = 0
            Invalidate()
        End Sub

        ''' <summary>
        ''' This stub draws only the first plot, always in red against the first pair of axes, with
        ''' no x grid, and it ignores UseColorGenerator and OriginLineColor; the Measurement Studio
        ''' graph draws every plot in the collection in its own colour.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Const Inset As Integer = 40
            Dim g As Graphics = e.Graphics
            Dim area As New Rectangle(Inset, 4, Math.Max(1, Width - Inset - 8), Math.Max(1, Height - 8))
            g.Clear(BackColor)
            g.DrawRectangle(Pens.Gray, area)
            If Plots.Count = 0 Then Return
            Dim plot As WaveformPlot = Plots(0)
            Dim xAxis As Axis = XAxes(0), yAxis As Axis = YAxes(0)
            Dim history As Double() = plot.History.ToArray()

            Dim yMin As Double = yAxis.Range.Minimum, yMax As Double = yAxis.Range.Maximum
            If yAxis.Mode = AxisMode.AutoScale AndAlso history.Length > 0 Then
                yMin = history.Min()
                yMax = history.Max()
            End If
            If yMax = yMin Then yMax = yMin + 1
            Dim xSpan As Double = xAxis.Range.Maximum - xAxis.Range.Minimum
            Dim xMin As Double = xAxis.Range.Minimum
            ' Each value stands at the index at which it was appended; a strip chart scrolls so
            ' that the newest one stands at the right end.
            Dim first As Long = plot.Appended - history.Length
            If xAxis.Mode = AxisMode.StripChart Then xMin = plot.Appended - 1 - xSpan
            If xSpan <= 0 Then xSpan = 1

            Using gridPen As New Pen(yAxis.MajorDivisions.GridColor)
                If yAxis.MajorDivisions.GridVisible AndAlso yAxis.MajorDivisions.Interval > 0 AndAlso (yMax - yMin) / yAxis.MajorDivisions.Interval < 100 Then
                    For y As Double = Math.Ceiling(yMin / yAxis.MajorDivisions.Interval) * yAxis.MajorDivisions.Interval To yMax Step yAxis.MajorDivisions.Interval
                        Dim py As Single = CSng(area.Bottom - (y - yMin) / (yMax - yMin) * area.Height)
                        g.DrawLine(gridPen, area.Left, py, area.Right, py)
                    Next
                End If
            End Using
            g.DrawString(yMax.ToString("G4"), Font, Brushes.Black, 0, area.Top)
            g.DrawString(yMin.ToString("G4"), Font, Brushes.Black, 0, area.Bottom - Font.Height)

            Dim points As New List(Of PointF)
            For k As Integer = 0 To history.Length - 1
                Dim x As Double = first + k
                If x >= xMin AndAlso x <= xMin + xSpan Then
                    Dim y As Double = Math.Min(Math.Max(history(k), yMin), yMax)
                    points.Add(New PointF(CSng(area.Left + (x - xMin) / xSpan * area.Width), CSng(area.Bottom - (y - yMin) / (yMax - yMin) * area.Height)))
                End If
            Next
            If points.Count > 1 Then g.DrawLines(Pens.Red, points.ToArray())
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A scale from Range.Minimum to Range.Maximum with a pointer at Value.</summary>
    Public Class Slide
        Inherits Control
        Implements ISupportInitialize

        Private scaleRange As New Range(0, 10)
        Private pointerValue As Double
        Private formatMode As NumericFormatMode = NumericFormatMode.CreateGenericMode("G")
        ''' <summary>
        ''' Setting Border, PointerColor or ScalePosition does not invalidate this stub, so the
        ''' change shows only at the next repaint, whereas the Measurement Studio slide redraws at
        ''' once.
        ''' </summary>
        Public Border As Border
        Public PointerColor As Color = Color.Red
        Public ScalePosition As NumericScalePosition

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Property Range() As Range
            Get
                Return scaleRange
            End Get
            Set(ByVal value As Range)
                scaleRange = value
                Invalidate()
            End Set
        End Property

        Public Property Value() As Double
            Get
                Return pointerValue
            End Get
            Set(ByVal value As Double)
                pointerValue = value
                Invalidate()
            End Set
        End Property

        Public Property EditRangeNumericFormatMode() As NumericFormatMode
            Get
                Return formatMode
            End Get
            Set(ByVal value As NumericFormatMode)
                formatMode = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim scaleLeft As Integer = 20, scaleRight As Integer = Width - 20
            Dim labelTop As Boolean = ScalePosition = NumericScalePosition.Top
            Dim track As Integer = If(labelTop, Height - 16, 16)
            Dim labelY As Integer = If(labelTop, 2, Height - Font.Height - 2)
            g.Clear(BackColor)
            If Border = UI.Border.Solid Then g.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
            g.DrawLine(Pens.Black, scaleLeft, track, scaleRight, track)
            g.DrawLine(Pens.Black, scaleLeft, track - 4, scaleLeft, track + 4)
            g.DrawLine(Pens.Black, scaleRight, track - 4, scaleRight, track + 4)
            Dim minText As String = formatMode.Format(scaleRange.Minimum)
            Dim maxText As String = formatMode.Format(scaleRange.Maximum)
            g.DrawString(minText, Font, Brushes.Black, scaleLeft - 10, labelY)
            g.DrawString(maxText, Font, Brushes.Black, scaleRight - g.MeasureString(maxText, Font).Width + 10, labelY)

            ' A value outside the range sits at the nearer end.
            Dim span As Double = scaleRange.Maximum - scaleRange.Minimum
            Dim fraction As Double = If(span > 0, (pointerValue - scaleRange.Minimum) / span, 0)
            fraction = Math.Min(Math.Max(fraction, 0), 1)
            Dim x As Single = CSng(scaleLeft + fraction * (scaleRight - scaleLeft))
            Using pointer As New SolidBrush(PointerColor)
                g.FillPolygon(pointer, New PointF() {New PointF(x, track), New PointF(x - 6, track - 10), New PointF(x + 6, track - 10)})
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
