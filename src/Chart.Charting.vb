' Draws the price chart for one instrument, selected by ID, over a date window chosen by Range. It
' configures Chart1, loads history rows through three DataEngine objects, and adds the main
' financial series plus optional overlays, horizontal reference lines and extra indicator areas,
' each switched on by a Config flag. Nearly every optional part has its own Try block, so a
' failing part is passed to LogExc and the rest of the chart still draws. Stored custom series,
' Factor, BenchmarkingDone and the static BenchFactor persist across calls, and are rescaled into
' or out of the benchmark percentage view when IndexBenchmark changes between calls.
#Region "Using directives"

Imports dotnetCHARTING.WinForms
Imports DevExpress.XtraEditors

#End Region

Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Chart"
    ''' <summary>
    ''' Range 0 takes the window from the two bar date editors, 1 to 10 are presets ending now, and
    ''' any other value falls back to twenty years. ResetChart True discards the stored custom
    ''' series and their counters; False draws them again, rescaling them first if the benchmark
    ''' state has changed since the last call.
    ''' </summary>
    Private Sub Charting(ByVal ID As Long, ByVal Range As Integer, ByVal ResetChart As Boolean)
        Dim fromdt As Date
        Dim todt As Date

        ' Y-axis bounds, taken from the main series after it is trimmed to the window and then
        ' padded by 10 percent.
        Dim max As Double
        Dim min As Double
        Dim s As New Series
        Dim s2 As New Series
        Dim transSeries As New Series
        Dim customSeries As New Series
        ' Starts as the Date default, which is earlier than any real quote, so the window start is
        ' only moved forward when the main series or the transactions supply a date.
        Dim EarliestDate As DateTime
        Dim CustomSeriesSB As Series
        Dim customSeriesSL As Series
        Dim tempSB As Element

        Dim PrevQuoteDate As Element
        ' The paid line's first point, at the window start; its value also gives the line's second
        ' point, PrevTransDate.
        Dim PrevTransAmount As New Element
        Dim PrevFirstQuoteDate As Element

        Dim PrevFirstTransDate As Element
        Dim PrevTransDate As New Element
        ' Factor used when the stored custom series were last converted into the benchmark scale.
        Static BenchFactor As Double

        Me.Cursor = Cursors.WaitCursor

        ' Presets count back from the current moment, time of day included; for example Range 3 at
        ' 14:30 gives a window from 14:30 one month earlier up to now. Range 1 alone starts at
        ' midnight of today.
        Select Case Range
            Case 0
                fromdt = CDate(BarEditItem1.EditValue)
                todt = CDate(BarEditItem2.EditValue)
            Case 1
                fromdt = Now.Date
                todt = Now
            Case 2
                fromdt = DateAdd(DateInterval.Day, -7, Now)
                todt = Now
            Case 3
                fromdt = DateAdd(DateInterval.Month, -1, Now)
                todt = Now
            Case 4
                fromdt = DateAdd(DateInterval.Month, -3, Now)
                todt = Now
            Case 5
                fromdt = DateAdd(DateInterval.Month, -6, Now)
                todt = Now
            Case 6
                fromdt = DateAdd(DateInterval.Year, -1, Now)
                todt = Now
            Case 7
                fromdt = DateAdd(DateInterval.Year, -3, Now)
                todt = Now
            Case 8
                fromdt = DateAdd(DateInterval.Year, -5, Now)
                todt = Now
            Case 9
                fromdt = DateAdd(DateInterval.Year, -10, Now)
                todt = Now
            Case 10
                fromdt = DateAdd(DateInterval.Year, -20, Now)
                todt = Now
            Case Else
                fromdt = DateAdd(DateInterval.Year, -20, Now)
                todt = Now
        End Select

        ' Exceptions that escape the inner handlers are logged here, and the cursor is still reset
        ' afterwards.
        Try

#Region "Chart Seting"

            '------------------------------------------------------------------------
            ' Chart Settings:
            '------------------------------------------------------------------------

            Chart1.SeriesCollection.Clear()
            'Set title
            Chart1.Title = C_QCDataset.QCview.FindById(ID).Item

            'Set Default Type.  This will cascade to all series
            Chart1.Type = ChartType.Combo

            'ohne diese zeile passt auf einmal der XAxis nicht mehr
            Chart1.XAxis.Scale = dotnetCHARTING.WinForms.Scale.Time

            'Set the directory where the charts will be created.
            Chart1.TempDirectory = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

            'Hintergrund weis machen.
            Chart1.DefaultChartArea.Background = New Background(Color.White)
            ' Both the default area and the main area are set, since the extra indicator areas
            ' added below are separate ChartArea objects.
            Chart1.ChartArea.Background = New Background(Color.White)
            Chart1.Debug = True
            Chart1.ShadingEffect = True
            Chart1.LegendBox.Orientation = Orientation.Right
            Chart1.TitleBox.Position = TitleBoxPosition.FullWithLegend

            'Option to show legend
            Chart1.LegendBox.Template = "%Icon%Name"

            'Setup a color palette
            Chart1.PaletteName = Palette.Two

            Chart1.DefaultSeries.DefaultElement.ShowValue = False

            ' Grouping by days is set on the chart and on both areas, so each series is grouped
            ' the same way.
            Chart1.DateGrouping = TimeInterval.Days
            Chart1.ChartArea.DateGrouping = TimeInterval.Days
            Chart1.DefaultChartArea.DateGrouping = TimeInterval.Days
            Chart1.DefaultChartArea.XAxis.Interval = 8

            ' Series added without their own type are drawn as lines.
            Chart1.DefaultSeries.Type = SeriesType.Line

            Chart1.NoDataText = q(493)
            '------------------------------------------------------------------------
            ' End Chart Settings.
            '------------------------------------------------------------------------

            Chart1.ChartArea.XAxis.FormatString = "d"

#End Region
            ' dataEngine gives OHLC and volume for the window; dataEngineSeriesLine gives only
            ' close quotes for the moving averages and bands; dataEngineBenchmark reads the row
            ' set of the benchmark instrument.
            Dim dataEngine As New DataEngine
            Dim dataEngineSeriesLine As New DataEngine
            Dim dataEngineBenchmark As New DataEngine

            dataEngine.ConnectionString = connectionString
            dataEngine.DataProviderType = DataProviderType.SqlClient
            dataEngine.StartDate = fromdt
            dataEngine.EndDate = todt

            ' Unlike the other two engines it gets no StartDate or EndDate; each series derived
            ' from it is cut to the window later with Trim.
            dataEngineSeriesLine.ConnectionString = connectionString
            dataEngineSeriesLine.DataProviderType = DataProviderType.SqlClient

            dataEngineBenchmark.ConnectionString = connectionString
            dataEngineBenchmark.DataProviderType = DataProviderType.SqlClient
            dataEngineBenchmark.StartDate = fromdt
            dataEngineBenchmark.EndDate = todt

            Chart1.YAxis.SmartMinorTicks = True
            Chart1.YAxis.DefaultMinorTick.Label.Text = "%Value"
            Chart1.YAxis.DefaultMinorTick.Label.Color = Color.DimGray

            Chart1.YAxis.DefaultMinorTick.Label.Font = New Font("Arial", 7.6F, FontStyle.Regular)
            Chart1.YAxis.DefaultTick.Label.Color = Color.Black
            Chart1.YAxis.DefaultTick.Label.Font = New Font("Arial", 9.0F, FontStyle.Bold)
            ' Linear mode uses a normal scale without minor ticks; otherwise a range scale with
            ' minor ticks every 10 units is used.
            If Config.Chart_Linear Then
                Chart1.YAxis.Scale = dotnetCHARTING.WinForms.Scale.Normal
                Chart1.YAxis.MinorInterval = 0
            Else
                Chart1.YAxis.Scale = dotnetCHARTING.WinForms.Scale.Range
                Chart1.YAxis.MinorInterval = 10
            End If

            Chart1.DefaultChartArea.Label.Text = Now & " QuoteCompiler by vendor.example"

            ' COALESCE fills a missing High, Low or Open with the close quote and a missing volume
            ' with 0, so every row gives a complete OHLC bar. ORDER BY makes the first element of
            ' each series the earliest date.
            dataEngine.SqlStatement = "SELECT QuoteDate, COALESCE(Volume,0) AS Volume, COALESCE(High,Quote) As High,COALESCE(Low,Quote) As Low, Quote, COALESCE(Open1,Quote) As Open1 FROM Hist WHERE ID=" & ID & " ORDER BY QuoteDate"

            dataEngineSeriesLine.SqlStatement = "SELECT QuoteDate,Quote FROM Hist WHERE ID=" & ID & " ORDER BY QuoteDate"
            dataEngineBenchmark.SqlStatement = "SELECT QuoteDate,Quote FROM Hist WHERE ID=" & IndexBenchmark & " ORDER BY QuoteDate"


            ' Maps the SQL columns onto the financial element fields; Quote becomes Close, which
            ' the minimum and maximum below read.
            dataEngine.DataFields = "xAxis=QuoteDate,High=High, Low=Low, Close=Quote, Open=Open1, Volume=Volume"

            Dim series2 As SeriesCollection
            Try
                ' s2 becomes the main series. Chart types 0 and 1 both draw HighLowA; type 1 also
                ' draws a StockBars series below and then leaves s2 out of the chart.
                series2 = dataEngine.GetFinancialSeries()
                If series2.Count > 0 Then
                    s2 = series2(0)
                    If Config.Chart_Type = 0 Then s2.Type = SeriesTypeFinancial.HighLowA
                    If Config.Chart_Type = 1 Then s2.Type = SeriesTypeFinancial.HighLowA
                    If Config.Chart_Type = 2 Then s2.Type = SeriesTypeFinancial.Candlestick
                    If Config.Chart_Type = 3 Then s2.Type = SeriesTypeFinancial.Line
                    s2.Name = q(520)
                    ' Factor is only updated with a benchmark selected; otherwise it keeps the
                    ' value from an earlier call, which the custom series conversion below still
                    ' reads.
                    If IndexBenchmark > 0 Then
                        Factor = BenchMarking(s2, fromdt)
                    End If
                    s2.DefaultElement.Color = Color.Black

                    ' With the rows in date order this is the first quote date inside the window.
                    EarliestDate = s2.Elements(0).XDateTime
                End If

            Catch ex As Exception
                LogExc(ex)
            End Try

            ' Writes the computed window back to the date editors, so a preset range shows its
            ' dates and a later Range 0 call reuses them.
            BarEditItem1.EditValue = fromdt
            BarEditItem2.EditValue = todt

            If Config.Chart_Type = 1 Then
                Try
                    ' A second fetch from the same engine, used only for chart type 1.
                    s = dataEngine.GetFinancialSeries()(0)
                    s.Type = SeriesTypeFinancial.StockBars
                    s.DefaultElement.Color = Color.LightSteelBlue
                    s.Name = q(536)
                    ' In non-linear mode the series name gets an extra suffix taken from q.
                    If Not Config.Chart_Linear Then s.Name = s.Name + " (" + q(650) + ")"
                    Bench(s)
                    Chart1.SeriesCollection.Add(s)
                Catch ex As Exception
                    LogExc(ex)
                End Try
            End If


            Try

                If Config.Chart_Trans Then

                    ' Transactions are read for the same window; if the first one is earlier than
                    ' the first quote, EarliestDate moves back so the markers stay inside the
                    ' x-axis range.
                    transSeries = GetTrans(ID, fromdt, todt)
                    Bench(transSeries)
                    transSeries.Name = q(399)
                    transSeries.Type = SeriesType.Point
                    transSeries.DefaultElement.ToolTip = transSeries.Name
                    transSeries.DefaultElement.Marker.Visible = True
                    transSeries.DefaultElement.Marker.Type = ElementMarkerType.Triangle
                    transSeries.DefaultElement.Marker.Color = Color.White
                    transSeries.DefaultElement.Marker.Size = 6
                    If transSeries.Elements.Count > 0 Then
                        If EarliestDate > transSeries.Elements(0).XDateTime Then
                            EarliestDate = transSeries.Elements(0).XDateTime
                        End If
                    End If
                End If

            Catch ex As Exception
                LogExc(ex)
            End Try

            '-----------------------------------
            Chart1.ExtraChartAreas.Clear()


            Try
                ' The volume series goes into its own area of 20 percent height below the main
                ' area; the y-axis is pinned at 0 since the query turns missing volume into 0.
                If Config.Chart_Volume Then
                    'Creating new Chart Areas and adding them to the chart
                    Dim chartArea As New ChartArea
                    chartArea.HeightPercentage = 20
                    chartArea.Label.Text = q(92)
                    Dim seriesColl As SeriesCollection = dataEngine.GetSeries()
                    If seriesColl.Count > 0 Then
                        Dim series As Series = seriesColl(0)
                        series.Name = q(92)
                        series.Type = SeriesType.Bar
                        series.DefaultElement.Marker.Type = ElementMarkerType.None
                        series.DefaultElement.Color = Color.Crimson
                        chartArea.SeriesCollection.Add(series)
                        chartArea.YAxis.Minimum = 0
                        Chart1.ExtraChartAreas.Add(chartArea)
                    End If
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try


            Try
                If Config.Chart_Momentum Then
                    Dim chartArea2 As New ChartArea
                    Dim SeriesColl2 As SeriesCollection = dataEngine.GetFinancialSeries
                    If SeriesColl2.Count > 0 Then
                        ' Momentum is computed over 20 periods of the window series and then
                        ' passed through sc_Limit with the window bounds.
                        Dim momentumSeries As Series = sc_Limit(FinancialEngine.MomentumPercent(SeriesColl2(0), 20), fromdt, todt)
                        momentumSeries.Name = q(521)
                        momentumSeries.Type = SeriesType.Line
                        momentumSeries.DefaultElement.Color = Color.Blue
                        momentumSeries.DefaultElement.ToolTip = momentumSeries.Name
                        momentumSeries.DefaultElement.Marker.Type = ElementMarkerType.None
                        chartArea2.HeightPercentage = 20
                        chartArea2.Label.Text = momentumSeries.Name
                        chartArea2.YAxis.Scale = dotnetCHARTING.WinForms.Scale.Normal
                        ' A red reference line at the 100 level of the momentum area.
                        Dim PercentRef As New AxisMarker("100 %", New Line(Color.Red), 100)
                        chartArea2.YAxis.Markers.Add(PercentRef)

                        chartArea2.SeriesCollection.Add(momentumSeries)
                        Chart1.ExtraChartAreas.Add(chartArea2)
                    End If
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try


            Try
                If Config.Chart_Aroon Then 'Aroon Up & Down

                    Dim chartArea3 As New ChartArea
                    Dim SeriesColl3 As SeriesCollection = dataEngine.GetFinancialSeries
                    Dim aroonUpSeries As New Series
                    Dim aroonDownSeries As New Series

                    If SeriesColl3.Count > 0 Then
                        ' Both Aroon lines use 14 periods and share one area; unlike the momentum
                        ' series they are not limited to the window.
                        aroonUpSeries = FinancialEngine.AroonUpOverPeriod(SeriesColl3(0), 14)
                        aroonDownSeries = FinancialEngine.AroonDownOverPeriod(SeriesColl3(0), 14)
                        aroonUpSeries.Name = "Aroon Up"

                        aroonDownSeries.Name = "Aroon Down"
                        aroonUpSeries.DefaultElement.Color = Color.LimeGreen
                        aroonDownSeries.DefaultElement.Color = Color.Tomato

                        aroonUpSeries.DefaultElement.ToolTip = aroonUpSeries.Name
                        aroonUpSeries.DefaultElement.Marker.Type = ElementMarkerType.None
                        aroonDownSeries.DefaultElement.ToolTip = aroonDownSeries.Name
                        aroonDownSeries.DefaultElement.Marker.Type = ElementMarkerType.None


                        chartArea3.HeightPercentage = 20
                        chartArea3.Label.Text = q(542)
                        chartArea3.YAxis.Scale = dotnetCHARTING.WinForms.Scale.Normal
                        chartArea3.SeriesCollection.Add(aroonUpSeries)
                        chartArea3.SeriesCollection.Add(aroonDownSeries)

                        Chart1.ExtraChartAreas.Add(chartArea3)

                    End If

                End If
            Catch ex As Exception
                LogExc(ex)
            End Try

            ' This step has its own handler, so an exception in the Aroon code above does not
            ' skip the reset or the redraw of custom series.
            Try
                ' A reset clears the stored custom series and counters and marks them as not
                ' converted to the benchmark scale, so the next conversion starts from raw values.
                If ResetChart Then
                    ElementCount = 0
                    customSeriesCount = 0
                    customSeriesList.Clear()
                    customSeriescollection.Clear()
                    SimpleButton3.Enabled = False
                    Zeiger = 0
                    setZeiger()

                    BenchmarkingDone = False
                Else

                    customSeriescollection = customSeriesList

                    ' Converts stored values to a percentage of Factor, and in linear mode to a
                    ' change from 100. Example: value 55 with Factor 50 gives 55 / 50 * 100 = 110,
                    ' and 10 in linear mode. BenchmarkingDone stops a second conversion on later
                    ' calls.
                    If IndexBenchmark > 0 And Not BenchmarkingDone Then
                        For Each customSeriesDate As Series In customSeriescollection
                            For Each tempElement As Element In customSeriesDate.Elements
                                tempElement.YValue = tempElement.YValue / Factor * 100

                                If Config.Chart_Linear Then
                                    tempElement.YValue = tempElement.YValue - 100
                                End If
                            Next
                        Next
                        BenchFactor = Factor
                        BenchmarkingDone = True
                    ElseIf IndexBenchmark <= 0 And BenchmarkingDone Then
                        ' Reverses the conversion with the stored BenchFactor rather than the
                        ' current Factor: 10 becomes 110 in linear mode, then 110 * 50 / 100 = 55.
                        For Each customSeriesDate As Series In customSeriescollection
                            For Each tempElement As Element In customSeriesDate.Elements
                                If Config.Chart_Linear Then
                                    tempElement.YValue = tempElement.YValue + 100
                                End If
                                tempElement.YValue = tempElement.YValue * BenchFactor / 100
                            Next
                        Next

                        BenchmarkingDone = False
                    End If
                    ' Custom series are added before the main series, the lines and the indicators
                    ' below.
                    Chart1.SeriesCollection.Add(customSeriescollection)
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try

            ' Moves the window start to the first data date, so a 20-year range over 5 years of
            ' history starts at the first quote; every Trim and horizontal line below uses this
            ' shifted start.
            If EarliestDate > fromdt Then
                fromdt = EarliestDate
            End If

            Chart1.XAxis.Minimum = fromdt

            Chart1.XAxis.Maximum = todt

            ' s2 starts as a new Series, so the else branch runs unless series2(0) was Nothing.
            If s2 Is Nothing Then
            Else
                ' Trimming first makes the minimum and maximum cover only the visible part.
                s2.Trim(fromdt, todt, ElementValue.XDateTime)
                min = s2.Calculate("test", Calculation.Minimum).Close
                ' Padding always widens the range: a minimum close of 80 gives 72 and -20 gives
                ' -22; a maximum of 120 gives 132 and -5 gives -4.5.
                If min > 0 Then
                    min = min * 0.9
                Else
                    min = min * 1.1
                End If

                max = s2.Calculate("test", Calculation.Maximum).Close
                If max > 0 Then
                    max = max * 1.1
                Else
                    max = max * 0.9
                End If

                Chart1.YAxis.Minimum = min
                Chart1.YAxis.Maximum = max

                ' For chart type 1 the StockBars series already shows the prices, so s2 only sets
                ' the y-axis range.
                If Not Config.Chart_Type = 1 Then
                    Chart1.SeriesCollection.Add(s2)
                End If
            End If

            'transPoints
            If Config.Chart_Trans Then
                If transSeries Is Nothing Then
                Else
                    If transSeries.Elements.Count > 0 Then
                        transSeries.Trim(fromdt, todt, ElementValue.XDateTime)
                        Chart1.SeriesCollection.Add(transSeries)
                    End If
                End If

                ' A horizontal line across the whole window at the Paid value of the instrument;
                ' it is added only when that value is above zero.
                PrevTransAmount.XDateTime = fromdt
                PrevTransAmount.YValue = C_QCDataset.QCview.FindById(ID).Paid
                customSeries.Elements.Add(PrevTransAmount)

                PrevTransDate.XDateTime = todt
                PrevTransDate.YValue = PrevTransAmount.YValue
                customSeries.Elements.Add(PrevTransDate)

                customSeries.Name = q(105)
                customSeries.Type = SeriesType.Line
                customSeries.DefaultElement.ToolTip = customSeries.Name
                customSeries.DefaultElement.Marker.Visible = False
                customSeries.Line.Width = 2

                customSeries.DefaultElement.Color = Color.Violet
                If customSeries.Elements.Count > 0 Then
                    Bench(customSeries)
                    If PrevTransAmount.YValue > 0.0 Then
                        Chart1.SeriesCollection.Add(customSeries)
                    End If
                End If
            End If

            Try
                ' Two horizontal lines for the SL and SB values; if looking up either value
                ' throws, GoTo skips only that line and the other is still tried.
                If Config.Chart_slsb Then
                    customSeriesSL = New Series
                    CustomSeriesSB = New Series
                    PrevFirstQuoteDate = New Element
                    PrevQuoteDate = New Element
                    PrevFirstTransDate = New Element
                    tempSB = New Element

                    PrevFirstQuoteDate.XDateTime = fromdt
                    Try
                        PrevFirstQuoteDate.YValue = C_QCDataset.Items.FindByID(ID).SL
                    Catch ex As Exception
                        GoTo SkipSL
                    End Try
                    customSeriesSL.Elements.Add(PrevFirstQuoteDate)


                    PrevQuoteDate.XDateTime = todt
                    PrevQuoteDate.YValue = PrevFirstQuoteDate.YValue
                    customSeriesSL.Elements.Add(PrevQuoteDate)

                    customSeriesSL.Name = q(102)
                    customSeriesSL.Type = SeriesType.Line
                    customSeriesSL.DefaultElement.ToolTip = customSeriesSL.Name
                    customSeriesSL.DefaultElement.Marker.Visible = False
                    customSeriesSL.Line.Width = 2


                    customSeriesSL.DefaultElement.Color = Color.YellowGreen
                    ' Zero or negative values draw no line.
                    If customSeriesSL.Elements.Count > 0 And PrevFirstQuoteDate.YValue > 0.0 Then
                        Bench(customSeriesSL)
                        Chart1.SeriesCollection.Add(customSeriesSL)
                    End If

' Jump target after a failed SL lookup; the SB line is built from here on.
SkipSL:
                    PrevFirstTransDate.XDateTime = fromdt
                    Try
                        PrevFirstTransDate.YValue = C_QCDataset.Items.FindByID(ID).SB
                    Catch ex As Exception
                        GoTo SkipSB
                    End Try

                    CustomSeriesSB.Elements.Add(PrevFirstTransDate)

                    tempSB.XDateTime = todt
                    tempSB.YValue = PrevFirstTransDate.YValue
                    CustomSeriesSB.Elements.Add(tempSB)

                    CustomSeriesSB.Name = q(103)
                    CustomSeriesSB.Type = SeriesType.Line
                    CustomSeriesSB.DefaultElement.ToolTip = CustomSeriesSB.Name
                    CustomSeriesSB.DefaultElement.Marker.Visible = False
                    CustomSeriesSB.Line.Width = 2
                    CustomSeriesSB.DefaultElement.Color = Color.YellowGreen
                    If CustomSeriesSB.Elements.Count > 0 And PrevFirstTransDate.YValue > 0.0 Then
                        Bench(CustomSeriesSB)
                        Chart1.SeriesCollection.Add(CustomSeriesSB)
                    End If

' Jump target after a failed SB lookup; it is still inside the If, so it ends the SL/SB block.
SkipSB:
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try


            Try
                If Config.Chart_MA5 Then
                    ' Each moving average fetches the full close series again, passes it to Bench,
                    ' averages Close over the configured number of days and trims the result to
                    ' the window.
                    series2 = dataEngineSeriesLine.GetFinancialSeries()
                    If series2.Count > 0 Then
                        Bench(series2.Item(0))

                        ' Reassigning s leaves the StockBars series already added for chart type 1
                        ' in the chart, since only the local reference changes.
                        s = FinancialEngine.SimpleMovingAverage(series2(0), ElementValue.Close, Config.Chart_MA5_Days)

                        s.Name = q(511) + " " + CStr(Config.Chart_MA5_Days)
                        s.Type = SeriesType.Spline
                        s.DefaultElement.Marker.Type = ElementMarkerType.None
                        s.DefaultElement.Color = Color.DarkKhaki
                        s.DefaultElement.ToolTip = s.Name

                        s.Trim(fromdt, todt, ElementValue.XDateTime)
                        Chart1.SeriesCollection.Add(s)
                    End If
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try

            Try
                If Config.Chart_MA38 Then
                    series2 = dataEngineSeriesLine.GetFinancialSeries()
                    If series2.Count > 0 Then
                        Bench(series2.Item(0))

                        s = FinancialEngine.SimpleMovingAverage(series2(0), ElementValue.Close, Config.Chart_MA38_Days)

                        s.Name = q(511) + " " + CStr(Config.Chart_MA38_Days)
                        s.Type = SeriesType.Spline
                        s.DefaultElement.Marker.Type = ElementMarkerType.None
                        s.DefaultElement.Color = Color.Blue
                        s.DefaultElement.ToolTip = s.Name

                        s.Trim(fromdt, todt, ElementValue.XDateTime)
                        Chart1.SeriesCollection.Add(s)
                    End If
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try

            Try
                If Config.Chart_MA90 Then
                    series2 = dataEngineSeriesLine.GetFinancialSeries()
                    If series2.Count > 0 Then
                        Bench(series2.Item(0))

                        s = FinancialEngine.SimpleMovingAverage(series2(0), ElementValue.Close, Config.Chart_MA90_Days)

                        s.Name = q(511) + " " + CStr(Config.Chart_MA90_Days)
                        s.Type = SeriesType.Spline
                        s.DefaultElement.Marker.Type = ElementMarkerType.None
                        s.DefaultElement.Color = Color.Teal
                        s.DefaultElement.ToolTip = s.Name

                        s.Trim(fromdt, todt, ElementValue.XDateTime)
                        Chart1.SeriesCollection.Add(s)
                    End If
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try

            Try
                If Config.Chart_MA200 Then
                    series2 = dataEngineSeriesLine.GetFinancialSeries()
                    If series2.Count > 0 Then
                        Bench(series2.Item(0))

                        s = FinancialEngine.SimpleMovingAverage(series2(0), ElementValue.Close, Config.Chart_MA200_Days)

                        s.Name = q(511) + " " + CStr(Config.Chart_MA200_Days)
                        s.Type = SeriesType.Spline
                        s.DefaultElement.Marker.Type = ElementMarkerType.None
                        s.DefaultElement.Color = Color.Red
                        s.DefaultElement.ToolTip = s.Name

                        s.Trim(fromdt, todt, ElementValue.XDateTime)
                        Chart1.SeriesCollection.Add(s)
                    End If
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try


            Try
                If Config.Chart_BB Then
                    series2 = dataEngineSeriesLine.GetFinancialSeries()
                    If series2.Count > 0 Then
                        Bench(series2.Item(0))
                        ' The bands are added only when BollingerBands returns exactly two series;
                        ' both get the same name, color and tooltip.
                        series2 = FinancialEngine.BollingerBands(series2(0), ElementValue.Close, Config.Chart_BB_Factor, Config.Chart_BB_Days)
                        If series2.Count = 2 Then
                            series2(0).Name = q(522) + "[" + CStr(Config.Chart_BB_Factor) + ";" + CStr(Config.Chart_BB_Days) + "]"
                            series2(1).Name = q(522) + "[" + CStr(Config.Chart_BB_Factor) + ";" + CStr(Config.Chart_BB_Days) + "]"
                            series2(0).Type = SeriesType.Spline
                            series2(1).Type = SeriesType.Spline
                            series2(0).DefaultElement.Marker.Type = ElementMarkerType.None
                            series2(1).DefaultElement.Marker.Type = ElementMarkerType.None
                            series2(0).DefaultElement.Color = Color.Green
                            series2(1).DefaultElement.Color = Color.Green
                            series2(0).DefaultElement.ToolTip = series2(0).Name
                            series2(1).DefaultElement.ToolTip = series2(0).Name
                            series2(0).Trim(fromdt, todt, ElementValue.XDateTime)
                            series2(1).Trim(fromdt, todt, ElementValue.XDateTime)

                            Chart1.SeriesCollection.Add(series2)
                        End If
                    End If
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try

            Try


                ' Reuses s2 for the benchmark series; the main series already added keeps its
                ' settings because only the local reference changes. The return value of
                ' BenchMarking is not used here.
                series2 = dataEngineBenchmark.GetFinancialSeries()
                'über benchmark
                If series2.Count > 0 Then

                    s2 = series2(0)

                    BenchMarking(s2, fromdt)

                    ' The legend name includes the item name of the benchmark instrument.
                    s2.Name = q(567) + " [%]" + " (" + C_QCDataset.QCview.FindById(IndexBenchmark).Item + ")"
                    s2.Type = SeriesType.Line
                    s2.DefaultElement.Marker.Type = ElementMarkerType.None
                    s2.DefaultElement.Color = Color.DarkRed
                    s2.DefaultElement.ToolTip = s2.Name

                    s2.Trim(fromdt, todt, ElementValue.XDateTime)
                    Chart1.SeriesCollection.Add(s2)

                End If
            Catch ex As Exception
                LogExc(ex)
            End Try

            ' Draws everything added above in one pass.
            Chart1.RefreshChart()

        Catch ex As Exception
            LogExc(ex)
        End Try

        ' Runs after the outer handler, so the wait cursor is cleared even when an exception was
        ' logged.
        Me.Cursor = Cursors.Default

    End Sub
#End Region
End Class
