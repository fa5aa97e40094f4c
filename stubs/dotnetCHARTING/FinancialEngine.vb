' Stand-in for FinancialEngine of dotnetCHARTING.WinForms: the indicators the program draws,
' computed from the elements of a series in date order. Each result element carries the date of
' the last element of its window; the first elements, whose window is not full yet, give no result.

Namespace dotnetCHARTING.WinForms

    Public NotInheritable Class FinancialEngine
        Private Sub New()
        End Sub

        ''' <summary>Mean of the last period values.</summary>
        Public Shared Function SimpleMovingAverage(ByVal series As Series, ByVal value As ElementValue, ByVal period As Integer) As Series
            Dim src As List(Of Element) = series.Ordered()
            Dim result As New Series With {.Name = series.Name}
            For i As Integer = period - 1 To src.Count - 1
                result.Elements.Add(New Element With {.XDateTime = src(i).XDateTime, .YValue = Mean(src, value, i, period)})
            Next
            Return result
        End Function

        ''' <summary>Upper and lower band: moving average of period values plus and minus deviations
        ''' times the (population) standard deviation of the same values.</summary>
        Public Shared Function BollingerBands(ByVal series As Series, ByVal value As ElementValue, ByVal deviations As Double, ByVal period As Integer) As SeriesCollection
            Dim src As List(Of Element) = series.Ordered()
            Dim upper As New Series With {.Name = series.Name}
            Dim lower As New Series With {.Name = series.Name}
            For i As Integer = period - 1 To src.Count - 1
                Dim m As Double = Mean(src, value, i, period)
                Dim sq As Double = 0
                For j As Integer = i - period + 1 To i
                    sq += (src(j).GetValue(value) - m) ^ 2
                Next
                Dim sd As Double = Math.Sqrt(sq / period)
                upper.Elements.Add(New Element With {.XDateTime = src(i).XDateTime, .YValue = m + deviations * sd})
                lower.Elements.Add(New Element With {.XDateTime = src(i).XDateTime, .YValue = m - deviations * sd})
            Next
            Dim bands As New SeriesCollection
            bands.Add(upper)
            bands.Add(lower)
            Return bands
        End Function

        ''' <summary>Close as a percentage of the close period elements before.</summary>
        Public Shared Function MomentumPercent(ByVal series As Series, ByVal period As Integer) As Series
            Dim src As List(Of Element) = series.Ordered()
            Dim result As New Series With {.Name = series.Name}
            For i As Integer = period To src.Count - 1
                Dim before As Double = src(i - period).CloseValue
                If before <> 0 Then result.Elements.Add(New Element With {.XDateTime = src(i).XDateTime, .YValue = src(i).CloseValue / before * 100})
            Next
            Return result
        End Function

        ''' <summary>100 * (period - elements since the highest high of the last period + 1 elements) / period.</summary>
        Public Shared Function AroonUpOverPeriod(ByVal series As Series, ByVal period As Integer) As Series
            Return Aroon(series, period, True)
        End Function

        ''' <summary>100 * (period - elements since the lowest low of the last period + 1 elements) / period.</summary>
        Public Shared Function AroonDownOverPeriod(ByVal series As Series, ByVal period As Integer) As Series
            Return Aroon(series, period, False)
        End Function

        Private Shared Function Aroon(ByVal series As Series, ByVal period As Integer, ByVal up As Boolean) As Series
            Dim src As List(Of Element) = series.Ordered()
            Dim result As New Series With {.Name = series.Name}
            For i As Integer = period To src.Count - 1
                Dim best As Integer = i - period
                For j As Integer = i - period To i
                    If up AndAlso src(j).HighValue >= src(best).HighValue Then best = j
                    If Not up AndAlso src(j).LowValue <= src(best).LowValue Then best = j
                Next
                result.Elements.Add(New Element With {.XDateTime = src(i).XDateTime, .YValue = 100.0 * (period - (i - best)) / period})
            Next
            Return result
        End Function

        Private Shared Function Mean(ByVal src As List(Of Element), ByVal value As ElementValue, ByVal last As Integer, ByVal period As Integer) As Double
            Dim sum As Double = 0
            For j As Integer = last - period + 1 To last
                sum += src(j).GetValue(value)
            Next
            Return sum / period
        End Function
    End Class

End Namespace
