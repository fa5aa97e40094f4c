' Stand-in for Element, Series and SeriesCollection of dotnetCHARTING.WinForms: the data points
' (date, value, open/high/low/close, volume, name, colour, marker, label, tooltip), the series that
' hold them with their type and defaults, and the arithmetic the program calls on a series (Trim,
' Calculate, Divide, Add).
Imports System.Collections.ObjectModel

Namespace dotnetCHARTING.WinForms

    Public Class Element
        Private _y, _close, _open, _high, _low, _volume As Double?
        Private _showValue As Boolean?
        Private _marker As ElementMarker
        Private _smartLabel As SmartLabel
        Private _hotspot As Hotspot

        Public Property XDateTime As Date
        Public Property Name As String = ""
        Public Property ToolTip As String = ""
        Public Property LabelTemplate As String = ""
        Public Property Color As Color = Color.Empty
        Public Property DefaultSubValue As SubValue
        Public Property LegendEntry As LegendEntry
        Public Property Outline As Line
        Public Property ShapeType As ShapeType
        Public Property XAxisTick As AxisTick
        Public Property YAxisTick As AxisTick

        Public Property YValue As Double
            Get
                Return _y.GetValueOrDefault()
            End Get
            Set(ByVal value As Double)
                _y = value
            End Set
        End Property

        Public Property Close As Double
            Get
                Return _close.GetValueOrDefault()
            End Get
            Set(ByVal value As Double)
                _close = value
            End Set
        End Property

        Public Property Open As Double
            Get
                Return _open.GetValueOrDefault()
            End Get
            Set(ByVal value As Double)
                _open = value
            End Set
        End Property

        Public Property High As Double
            Get
                Return _high.GetValueOrDefault()
            End Get
            Set(ByVal value As Double)
                _high = value
            End Set
        End Property

        Public Property Low As Double
            Get
                Return _low.GetValueOrDefault()
            End Get
            Set(ByVal value As Double)
                _low = value
            End Set
        End Property

        Public Property Volume As Double
            Get
                Return _volume.GetValueOrDefault()
            End Get
            Set(ByVal value As Double)
                _volume = value
            End Set
        End Property

        Public Property ShowValue As Boolean
            Get
                Return _showValue.GetValueOrDefault()
            End Get
            Set(ByVal value As Boolean)
                _showValue = value
            End Set
        End Property

        Public Property Marker As ElementMarker
            Get
                If _marker Is Nothing Then _marker = New ElementMarker
                Return _marker
            End Get
            Set(ByVal value As ElementMarker)
                _marker = value
            End Set
        End Property

        Public Property SmartLabel As SmartLabel
            Get
                If _smartLabel Is Nothing Then _smartLabel = New SmartLabel
                Return _smartLabel
            End Get
            Set(ByVal value As SmartLabel)
                _smartLabel = value
            End Set
        End Property

        Public Property Hotspot As Hotspot
            Get
                If _hotspot Is Nothing Then _hotspot = New Hotspot
                Return _hotspot
            End Get
            Set(ByVal value As Hotspot)
                _hotspot = value
            End Set
        End Property

        Friend ReadOnly Property ShowValueSet As Boolean?
            Get
                Return _showValue
            End Get
        End Property

        Friend ReadOnly Property MarkerIfAny As ElementMarker
            Get
                Return _marker
            End Get
        End Property

        Friend ReadOnly Property SmartLabelIfAny As SmartLabel
            Get
                Return _smartLabel
            End Get
        End Property

        Friend ReadOnly Property HotspotIfAny As Hotspot
            Get
                Return _hotspot
            End Get
        End Property

        ''' <summary>The value drawn for the element: YValue, or Close when only that was set.</summary>
        Friend ReadOnly Property PlotValue As Double
            Get
                If _y.HasValue Then Return _y.Value
                Return _close.GetValueOrDefault()
            End Get
        End Property

        Friend ReadOnly Property CloseValue As Double
            Get
                If _close.HasValue Then Return _close.Value
                Return PlotValue
            End Get
        End Property

        Friend ReadOnly Property OpenValue As Double
            Get
                Return If(_open, CloseValue)
            End Get
        End Property

        Friend ReadOnly Property HighValue As Double
            Get
                Return If(_high, Math.Max(OpenValue, CloseValue))
            End Get
        End Property

        Friend ReadOnly Property LowValue As Double
            Get
                Return If(_low, Math.Min(OpenValue, CloseValue))
            End Get
        End Property

        Friend Function GetValue(ByVal which As ElementValue) As Double
            Select Case which
                Case ElementValue.Close
                    Return CloseValue
                Case ElementValue.XDateTime
                    Return XDateTime.ToOADate()
                Case Else
                    Return PlotValue
            End Select
        End Function

        ''' <summary>A copy whose set price values (not the volume) are passed through f.</summary>
        Friend Function Transformed(ByVal f As Func(Of Double, Double)) As Element
            Dim e As Element = DirectCast(MemberwiseClone(), Element)
            If _y.HasValue Then e._y = f(_y.Value)
            If _close.HasValue Then e._close = f(_close.Value)
            If _open.HasValue Then e._open = f(_open.Value)
            If _high.HasValue Then e._high = f(_high.Value)
            If _low.HasValue Then e._low = f(_low.Value)
            Return e
        End Function
    End Class

    Public Class ElementCollection
        Inherits Collection(Of Element)
    End Class

    Public Class Series
        Public Property Name As String = ""
        ''' <summary>A SeriesType or a SeriesTypeFinancial value; Nothing takes the chart's DefaultSeries.Type.</summary>
        Public Property Type As Object
        Public Property DefaultElement As New Element
        Public Property Line As New Line
        Public ReadOnly Property Elements As New ElementCollection

        Default Public ReadOnly Property Item(ByVal index As Integer) As Element
            Get
                Return Elements(index)
            End Get
        End Property

        Public Sub AddElements(ByVal ParamArray elements As Element())
            For Each e As Element In elements
                Me.Elements.Add(e)
            Next
        End Sub

        ''' <summary>Removes the elements outside [startValue, endValue]. Date bounds are compared
        ''' with the elements' dates; numeric bounds with the value named by which.</summary>
        Public Sub Trim(ByVal startValue As Object, ByVal endValue As Object, ByVal which As ElementValue)
            Dim byDate As Boolean = TypeOf startValue Is Date OrElse TypeOf endValue Is Date OrElse which = ElementValue.XDateTime
            For i As Integer = Elements.Count - 1 To 0 Step -1
                Dim e As Element = Elements(i)
                Dim outside As Boolean
                If byDate Then
                    outside = e.XDateTime < CDate(startValue) OrElse e.XDateTime > CDate(endValue)
                Else
                    Dim v As Double = e.GetValue(which)
                    outside = v < CDbl(startValue) OrElse v > CDbl(endValue)
                End If
                If outside Then Elements.RemoveAt(i)
            Next
        End Sub

        ''' <summary>An element named name that holds the minimum or maximum of each value over the
        ''' series (YValue of the drawn values, Close of the closing values).</summary>
        Public Function Calculate(ByVal name As String, ByVal calc As Calculation) As Element
            Dim result As New Element With {.Name = name}
            If Elements.Count = 0 Then Return result
            Dim pick As Func(Of IEnumerable(Of Double), Double) =
                If(calc = Calculation.Minimum, Function(v As IEnumerable(Of Double)) v.Min(), Function(v As IEnumerable(Of Double)) v.Max())
            result.YValue = pick(Elements.Select(Function(e) e.PlotValue))
            result.Close = pick(Elements.Select(Function(e) e.CloseValue))
            result.High = pick(Elements.Select(Function(e) e.HighValue))
            result.Low = pick(Elements.Select(Function(e) e.LowValue))
            Return result
        End Function

        ''' <summary>A copy of the series with every price value divided by divisor.</summary>
        Public Shared Function Divide(ByVal series As Series, ByVal divisor As Double) As Series
            Return series.Transformed(Function(v) v / divisor)
        End Function

        ''' <summary>A copy of the series with value added to every price value.</summary>
        Public Shared Function Add(ByVal series As Series, ByVal value As Double) As Series
            Return series.Transformed(Function(v) v + value)
        End Function

        Friend Function Transformed(ByVal f As Func(Of Double, Double)) As Series
            Dim s As New Series With {.Name = Name, .Type = Type, .DefaultElement = DefaultElement, .Line = Line}
            For Each e As Element In Elements
                s.Elements.Add(e.Transformed(f))
            Next
            Return s
        End Function

        ''' <summary>The elements in date order (stable for equal dates).</summary>
        Friend Function Ordered() As List(Of Element)
            Return Elements.OrderBy(Function(e) e.XDateTime).ToList()
        End Function
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Public Overloads Sub Add(ByVal series As Series)
            MyBase.Add(series)
        End Sub

        ''' <summary>Adds every series of the other collection.</summary>
        Public Overloads Sub Add(ByVal collection As SeriesCollection)
            For Each s As Series In collection.ToList()
                MyBase.Add(s)
            Next
        End Sub
    End Class

End Namespace
