' Stand-in for the National Instruments Measurement Studio controls: the scale, axis and plot
' types of NationalInstruments.UI that CalvoFen's Form1 uses, with only the members it calls.
Imports System.Collections.ObjectModel
Imports System.Drawing

Namespace NationalInstruments.UI

    Public Class Range
        Private ReadOnly min As Double, max As Double

        Public Sub New(ByVal minimum As Double, ByVal maximum As Double)
            If minimum > maximum Then Throw New ArgumentException("The minimum of a range must not be above its maximum.")
            min = minimum
            max = maximum
        End Sub

        Public ReadOnly Property Minimum() As Double
            Get
                Return min
            End Get
        End Property

        Public ReadOnly Property Maximum() As Double
            Get
                Return max
            End Get
        End Property
    End Class

    Public Class NumericFormatMode
        Private ReadOnly formatString As String

        Private Sub New(ByVal format As String)
            formatString = format
        End Sub

        Public Shared Function CreateGenericMode(ByVal format As String) As NumericFormatMode
            Return New NumericFormatMode(format)
        End Function

        Public Function Format(ByVal value As Double) As String
            Return value.ToString(formatString)
        End Function
    End Class

    Public Enum AxisMode
        Fixed = 0
        StripChart = 4
        AutoScale = 5
    End Enum

    Public Enum ScaleInteractionMode
        None = 0
    End Enum

    Public Enum NumericScalePosition
        Top = 0
        Bottom = 1
    End Enum

    Public Enum Border
        None = 0
        Solid = 1
    End Enum

    Public Class MajorDivisions
        Public GridColor As Color = Color.Silver
        Public GridVisible As Boolean
        Public Interval As Double = 1
    End Class

    Public Class Axis
        Private axisRange As New Range(0, 10)
        Private axisMode As AxisMode = AxisMode.Fixed
        Public InteractionMode As ScaleInteractionMode
        Public ReadOnly MajorDivisions As New MajorDivisions
        ''' <summary>
        ''' Changing OriginLineColor or anything in MajorDivisions raises no Changed event in this
        ''' stub, so the graph does not redraw for it, whereas Measurement Studio axes make their
        ''' graph repaint when their appearance changes.
        ''' </summary>
        Public OriginLineColor As Color = Color.Silver
        ''' <summary>Raised when the range or the mode changes, so that the graph draws itself again.</summary>
        Public Event Changed As EventHandler

        Public Property Range() As Range
            Get
                Return axisRange
            End Get
            Set(ByVal value As Range)
                axisRange = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Mode() As AxisMode
            Get
                Return axisMode
            End Get
            Set(ByVal value As AxisMode)
                axisMode = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class XAxis
        Inherits Axis
    End Class

    Public Class YAxis
        Inherits Axis
    End Class

    ''' <summary>Keeps the newest HistoryCapacity values appended to it.</summary>
    Public Class WaveformPlot
        Public XAxis As XAxis
        Public YAxis As YAxis
        Public HistoryCapacity As Integer = 1000
        Friend ReadOnly History As New List(Of Double)
        ''' <summary>How many values were appended in all, so a strip chart knows where it stands.</summary>
        Friend Appended As Long

        Friend Sub Append(ByVal values As Double())
            History.AddRange(values)
            Appended += values.Length
            If History.Count > HistoryCapacity Then History.RemoveRange(0, History.Count - HistoryCapacity)
        End Sub
    End Class

    Public Class ItemCollection(Of T)
        Inherits Collection(Of T)

        Public Event ItemAdded As Action(Of T)

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            RaiseEvent ItemAdded(item)
        End Sub

        Public Sub AddRange(ByVal items As T())
            For Each item As T In items
                Add(item)
            Next
        End Sub
    End Class

End Namespace
