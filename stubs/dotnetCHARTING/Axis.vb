' Stand-in for Axis and ChartArea of dotnetCHARTING.WinForms. An axis holds its scale, range,
' ticks and time steps; after each drawing it knows where its values lie on the control, so
' GetValueAtX turns a mouse position back into a value. A chart area holds its series and axes.
Imports System.Collections.ObjectModel

Namespace dotnetCHARTING.WinForms

    Public Class Axis
        ' Set by the chart while drawing: pixel p0 shows value v0, pixel p1 value v1.
        Private _p0, _p1 As Single
        Private _v0, _v1 As Double
        Private _kind As Integer  ' 0 not drawn, 1 linear, 2 logarithmic (v = log10), 3 time (v = ticks)

        Public Property Scale As Scale
        ''' <summary>Date, number, or Nothing / Double.NaN for the automatic bound.</summary>
        Public Property Minimum As Object
        Public Property Maximum As Object
        ''' <summary>Step of the value ticks when above 0.</summary>
        Public Property Interval As Double
        Public Property MinorInterval As Double
        Public Property SmartMinorTicks As Boolean
        Public Property FormatString As String = ""
        Public Property TimeInterval As TimeInterval
        Public Property TimeIntervalAdvanced As TimeIntervalAdvanced
        Public Property MinorTimeIntervalAdvanced As TimeIntervalAdvanced
        Public ReadOnly Property TimeScaleLabels As New TimeScaleLabels
        Public Property DefaultTick As New AxisTick
        Public Property DefaultMinorTick As New AxisTick
        Public Property ZeroTick As New AxisTick
        Public ReadOnly Property Markers As New Collection(Of AxisMarker)
        Public Property GaugeLabelMode As GaugeLabelMode
        Public Property GaugeNeedleType As GaugeNeedleType
        Public Property LabelMarker As Object
        Public Property ScaleRange As New ScaleRange
        Public Property SmartScaleBreakLimit As Integer
        Public Property TickLabelSeparatorLine As New Line

        ''' <summary>The value shown at a pixel position along this axis (x for the X axis, y for
        ''' the Y axis): a Date on a time axis, a Double otherwise.</summary>
        Public Function GetValueAtX(ByVal position As Integer) As Object
            If _kind = 0 OrElse _p1 = _p0 Then Return Nothing
            Dim v As Double = _v0 + (position - _p0) / (_p1 - _p0) * (_v1 - _v0)
            Select Case _kind
                Case 2
                    Return Math.Pow(10, v)
                Case 3
                    Return New Date(CLng(Math.Max(0, Math.Min(Date.MaxValue.Ticks, v))))
                Case Else
                    Return v
            End Select
        End Function

        Friend Sub SetMap(ByVal p0 As Single, ByVal p1 As Single, ByVal v0 As Double, ByVal v1 As Double, ByVal kind As Integer)
            _p0 = p0 : _p1 = p1 : _v0 = v0 : _v1 = v1 : _kind = kind
        End Sub

        ''' <summary>Minimum or Maximum as a number, or NaN when it is left automatic.</summary>
        Friend Shared Function Bound(ByVal value As Object) As Double
            If value Is Nothing OrElse TypeOf value Is Date Then Return Double.NaN
            If IsNumeric(value) Then Return CDbl(value)
            Return Double.NaN
        End Function
    End Class

    Public Class ChartArea
        Public Property Background As New Background
        Public Property CornerTopLeft As BoxCorner
        Public Property DefaultElement As New Element
        Public Property InteriorLine As New Line
        Public Property Label As New Label
        Public Property LegendBox As New LegendBox
        Public Property Line As New Line
        Public Property Shadow As New Shadow
        Public Property StartDateOfYear As Date
        Public Property TitleBox As New Box
        Public Property XAxis As New Axis
        Public Property YAxis As New Axis
        Public Property DateGrouping As TimeInterval
        ''' <summary>Share of the chart's height for an extra area (the main area takes the rest).</summary>
        Public Property HeightPercentage As Integer
        ''' <summary>Space in pixels kept around a pie.</summary>
        Public Property Padding As Integer
        Public ReadOnly Property SeriesCollection As New SeriesCollection
    End Class

End Namespace
