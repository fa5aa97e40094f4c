Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports dotnetCHARTING.WinForms
Imports QC1x

' The chart window's jobs, opened with the main window's chart item on the shared Start fixture
' (SQL Server stand-in, own data folder), on items filled with one quote a day. Expected series
' values are worked out here from the quotes written.
<Collection("Start")>
Public Class ChartTests

    Private ReadOnly f As StartFixture
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    Private Const Days As Integer = 400

    Public Sub New(fixture As StartFixture)
        f = fixture
        f.Answer = Nothing
        Config.KeyClick = False
        Config.ResultClick = False
        Config.Chart_MA5 = False : Config.Chart_MA38 = False : Config.Chart_MA90 = False : Config.Chart_MA200 = False
        Config.Chart_Volume = False : Config.Chart_Trans = False : Config.Chart_Momentum = False
        Config.Chart_BB = False : Config.Chart_slsb = False : Config.Chart_Aroon = False
        Config.Chart_MA5_Days = 5 : Config.Chart_MA38_Days = 38
        Config.Chart_BB_Factor = 2 : Config.Chart_BB_Days = 20
        Config.Chart_Type = 2
        Config.Chart_Linear = True
        Config.Chart_Range = 4
        Config.Chart_Width = 0
    End Sub

    ' ---- data ----

    Private Shared Function Close(seed As Integer, i As Integer) As Double
        Return Math.Round(50 + 10 * Math.Sin((i + seed) / 7.0) + i * 0.02, 2)
    End Function

    ''' <summary>Day i of an item's quotes (day Days is today, at midnight).</summary>
    Private Shared Function Day(i As Integer) As Date
        Return Today.AddDays(i - Days)
    End Function

    Private Shared Function Inv(v As Double) As String
        Return v.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A new portfolio and item with a quote a day (High/Low one above/below the close,
    ''' volume 1000 + day), loaded into the main window and focused there.</summary>
    Private Function NewItem(name As String, seed As Integer) As Integer
        f.Answer = StartFixture.Accept("Chart " & name)
        f.Click("BarButtonItem9")
        f.Answer = Nothing
        Dim depot As Integer = CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots"))
        f.Exec("INSERT Items (DepotID,Item,WKN,CurID,Hide,Skip,ExcludeFromExport) VALUES (" & depot & ",'" & name & "','W" & name & "',0,0,0,0)")
        Dim id As Integer = CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
        Dim sql As New System.Text.StringBuilder
        For i As Integer = 0 To Days
            Dim c As Double = Close(seed, i)
            sql.Append("INSERT Hist (ID,QuoteDate,Quote,High,Low,Open1,Volume) VALUES (" & id & ",'" & Day(i).ToString("yyyyMMdd HH:mm:ss") & "'," &
                       Inv(c) & "," & Inv(c + 1) & "," & Inv(c - 1) & "," & Inv(c - 0.5) & "," & (1000 + i) & ");" & vbLf)
        Next
        f.Exec(sql.ToString())
        Reload(id, depot)
        Return id
    End Function

    Private Sub Reload(id As Integer, depot As Integer)
        f.Ui(Sub() f.Form.Fill_Tables())
        f.SelectDepot(depot)
        f.FocusItem(id)
    End Sub

    ' ---- the window ----

    ''' <summary>Opens the chart with the main window's chart item, runs job in it, then closes it.
    ''' Dialogs the job opens get answer (default: closed). Failures in job are raised here.</summary>
    Private Sub ChartJob(job As Action(Of Chart), Optional answer As Action(Of Form) = Nothing)
        Dim state As Integer = 0
        Dim failure As Exception = Nothing
        f.Answer = Sub(dlg As Form)
                       Dim cf = TryCast(dlg, Chart)
                       If cf Is Nothing Then
                           If answer IsNot Nothing Then answer(dlg) Else dlg.Close()
                       ElseIf state = 0 Then
                           state = 1
                           Try
                               job(cf)
                           Catch ex As Exception
                               failure = ex
                           End Try
                           state = 2
                           cf.Close()
                       ElseIf state = 2 AndAlso cf.Visible Then
                           cf.Close()
                       End If
                   End Sub
        f.Click("BarButtonItem42")
        f.Answer = Nothing
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Shared Function Ctl(cf As Chart, name As String) As Object
        Return GetType(Chart).GetProperty(name, Flags).GetValue(cf)
    End Function

    Private Shared Function Field(cf As Chart, name As String) As Object
        Return GetType(Chart).GetField(name, Flags).GetValue(cf)
    End Function

    Private Shared Sub Press(c As Object)
        GetType(Control).GetMethod("OnClick", Flags).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function Graph(cf As Chart) As dotnetCHARTING.WinForms.Chart
        Return Ctl(cf, "Chart1")
    End Function

    ''' <summary>Picks the range by its combo text and redraws, as the range combo does.</summary>
    Private Shared Sub Range(cf As Chart, r As Integer)
        CType(Ctl(cf, "BarEditItem3"), DevExpress.XtraBars.BarEditItem).EditValue = q(495 + r)
        cf.Redraw_Chart()
    End Sub

    Private Shared Function Find(cf As Chart, name As String) As Series
        Dim c = Graph(cf)
        For Each s As Series In c.SeriesCollection
            If s.Name = name Then Return s
        Next
        For Each a As ChartArea In c.ExtraChartAreas
            For Each s As Series In a.SeriesCollection
                If s.Name = name Then Return s
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>The days of an item's quotes from date on (to now).</summary>
    Private Shared Function DaysFrom(d As Date) As List(Of Integer)
        Return Enumerable.Range(0, Days + 1).Where(Function(i) Day(i) >= d AndAlso Day(i) <= Now).ToList()
    End Function

    Private Shared Sub Near(expected As Double, actual As Double)
        Assert.True(Math.Abs(expected - actual) < 0.000001, "expected " & expected & ", got " & actual)
    End Sub

    ' ---- the chart of the focused item over each range ----

    <Fact>
    Public Sub Chart_item_shows_the_focused_items_quotes_over_each_range()
        Dim id As Integer = NewItem("Range", 0)
        ChartJob(Sub(cf)
                     Assert.Equal("Range", Graph(cf).Title)
                     Dim back() As Date = {Date.MinValue, Now.Date, Now.AddDays(-7), Now.AddMonths(-1), Now.AddMonths(-3), Now.AddMonths(-6),
                                           Now.AddYears(-1), Now.AddYears(-3), Now.AddYears(-5), Now.AddYears(-10), Now.AddYears(-20)}
                     For r As Integer = 1 To TimeRange
                         Range(cf, r)
                         Dim want = DaysFrom(back(r))
                         Dim s As Series = Find(cf, q(520))
                         Assert.Equal(want.Count, s.Elements.Count)
                         Assert.Equal(Day(want(0)), s.Elements(0).XDateTime)
                         Near(Close(0, want.Last()), s.Elements.Last().Close)
                         ' The axis starts at the first quote of the range.
                         Assert.Equal(Day(want(0)), Graph(cf).XAxis.Minimum)
                     Next
                     ' Range 0 takes the two dates of the bar.
                     CType(Ctl(cf, "BarEditItem1"), DevExpress.XtraBars.BarEditItem).EditValue = Day(100)
                     CType(Ctl(cf, "BarEditItem2"), DevExpress.XtraBars.BarEditItem).EditValue = Day(119)
                     Range(cf, 0)
                     Assert.Equal(20, Find(cf, q(520)).Elements.Count)
                     Assert.Equal(Day(100), Find(cf, q(520)).Elements(0).XDateTime)
                 End Sub)
    End Sub

    ' ---- chart types ----

    <Fact>
    Public Sub Chart_type_buttons_set_the_price_series_type()
        NewItem("Types", 1)
        ChartJob(Sub(cf)
                     Dim types() As Object = {SeriesTypeFinancial.HighLowA, Nothing, SeriesTypeFinancial.Candlestick, SeriesTypeFinancial.Line}
                     For t As Integer = 0 To 3
                         CType(Ctl(cf, "BarButtonItem" & (15 + t)), DevExpress.XtraBars.BarButtonItem).PerformClick()
                         Assert.Equal(t, Config.Chart_Type)
                         If t = 1 Then
                             ' Stock bars come from a second fetch; the price series is not drawn.
                             Assert.Null(Find(cf, q(520)))
                             Assert.Equal(SeriesTypeFinancial.StockBars, Find(cf, q(536)).Type)
                             Assert.Equal(DaysFrom(Now.AddMonths(-3)).Count, Find(cf, q(536)).Elements.Count)
                         Else
                             Assert.Equal(types(t), Find(cf, q(520)).Type)
                             Assert.Null(Find(cf, q(536)))
                         End If
                     Next
                 End Sub)
    End Sub

    ' ---- indicators ----

    <Fact>
    Public Sub Moving_averages_and_Bollinger_bands_use_the_quotes_before_the_range()
        NewItem("Averages", 2)
        Config.Chart_MA5 = True
        Config.Chart_MA38 = True
        Config.Chart_BB = True
        ChartJob(Sub(cf)
                     Dim want = DaysFrom(Now.AddMonths(-3))
                     For Each n As Integer In {5, 38}
                         Dim ma As Series = Find(cf, q(511) & " " & n)
                         Assert.Equal(want.Count, ma.Elements.Count)
                         For k As Integer = 0 To want.Count - 1
                             Dim d As Integer = want(k)
                             Assert.Equal(Day(d), ma.Elements(k).XDateTime)
                             Near(Enumerable.Range(d - n + 1, n).Average(Function(i) Close(2, i)), ma.Elements(k).YValue)
                         Next
                     Next
                     Dim bands = Graph(cf).SeriesCollection.Where(Function(s) s.Name = q(522) & "[2;20]").ToList()
                     Assert.Equal(2, bands.Count)
                     For k As Integer = 0 To want.Count - 1
                         Dim w = Enumerable.Range(want(k) - 19, 20).Select(Function(i) Close(2, i)).ToList()
                         Dim m As Double = w.Average()
                         Dim sd As Double = Math.Sqrt(w.Sum(Function(v) (v - m) ^ 2) / 20)
                         Near(m + 2 * sd, bands(0).Elements(k).YValue)
                         Near(m - 2 * sd, bands(1).Elements(k).YValue)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub Volume_momentum_and_Aroon_areas_follow_the_range()
        NewItem("Areas", 3)
        Config.Chart_Volume = True
        Config.Chart_Momentum = True
        Config.Chart_Aroon = True
        ChartJob(Sub(cf)
                     Dim want = DaysFrom(Now.AddMonths(-3))
                     Assert.Equal(3, Graph(cf).ExtraChartAreas.Count)

                     Dim vol As Series = Find(cf, q(92))
                     Assert.Equal(want.Select(Function(i) 1000.0 + i), vol.Elements.Select(Function(e) e.YValue))

                     ' Momentum: close against the close 20 quotes earlier, within the range.
                     Dim mom As Series = Find(cf, q(521))
                     Assert.Equal(want.Count - 20, mom.Elements.Count)
                     For k As Integer = 20 To want.Count - 1
                         Near(Close(3, want(k)) / Close(3, want(k - 20)) * 100, mom.Elements(k - 20).YValue)
                     Next

                     ' Aroon 14: how recent the highest high (lowest low) of the last 15 quotes is.
                     Dim up As Series = Find(cf, "Aroon Up"), down As Series = Find(cf, "Aroon Down")
                     Assert.Equal(want.Count - 14, up.Elements.Count)
                     For k As Integer = 14 To want.Count - 1
                         Dim hi As Integer = k - 14, lo As Integer = k - 14
                         For j As Integer = k - 14 To k
                             If Close(3, want(j)) >= Close(3, want(hi)) Then hi = j
                             If Close(3, want(j)) <= Close(3, want(lo)) Then lo = j
                         Next
                         Near(100.0 * (14 - (k - hi)) / 14, up.Elements(k - 14).YValue)
                         Near(100.0 * (14 - (k - lo)) / 14, down.Elements(k - 14).YValue)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub Transactions_purchase_price_and_stop_lines_are_drawn()
        Dim id As Integer = NewItem("Trades", 4)
        Dim depot As Integer = CInt(f.Scalar("SELECT DepotID FROM Items WHERE ID=" & id))
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'" & Day(Days - 30).ToString("yyyyMMdd HH:mm:ss") & "',1,10,50,5)")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'" & Day(Days - 10).ToString("yyyyMMdd HH:mm:ss") & "',2,4,60,3)")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'" & Day(Days - 300).ToString("yyyyMMdd HH:mm:ss") & "',1,1,40,0)")
        f.Exec("UPDATE Items SET SL=45, SB=70 WHERE ID=" & id)
        Reload(id, depot)
        Config.Chart_Trans = True
        Config.Chart_slsb = True
        ChartJob(Sub(cf)
                     ' Only the trades inside the three months: a buy and a sell at their prices.
                     Dim tr As Series = Find(cf, q(399))
                     Assert.Equal({Day(Days - 30), Day(Days - 10)}, tr.Elements.Select(Function(e) e.XDateTime))
                     Assert.Equal({50.0, 60.0}, tr.Elements.Select(Function(e) e.Close))
                     Assert.Equal({Color.LightGreen, Color.LightSalmon}, tr.Elements.Select(Function(e) e.Marker.Color))

                     Dim paid As Double = CType(f.Member("QCDataSet"), QCDataSet).QCview.FindById(id).Paid
                     Assert.True(paid > 0)
                     Assert.Equal({paid, paid}, Find(cf, q(105)).Elements.Select(Function(e) e.YValue))
                     Assert.Equal({45.0, 45.0}, Find(cf, q(102)).Elements.Select(Function(e) e.YValue))
                     Assert.Equal({70.0, 70.0}, Find(cf, q(103)).Elements.Select(Function(e) e.YValue))
                 End Sub)
    End Sub

    ' ---- benchmark ----

    <Fact>
    Public Sub Benchmark_rebases_both_series_to_100_at_the_range_start()
        Dim bench As Integer = NewItem("Index", 5)
        Dim id As Integer = NewItem("Share", 6)
        Config.Chart_Linear = False
        ChartJob(Sub(cf)
                     Dim item = CType(Ctl(cf, "BarEditItem4"), DevExpress.XtraBars.BarEditItem)
                     item.EditValue = bench
                     ' The lookup's own change event, as the user's pick raises it.
                     GetType(Chart).GetMethod("RepositoryItemGridLookUpEdit1_EditValueChanged", Flags).Invoke(cf, New Object() {item, EventArgs.Empty})
                     Dim want = DaysFrom(Now.AddMonths(-3))
                     Dim b As Series = Find(cf, q(567) & " [%] (Index)")
                     Dim s As Series = Find(cf, q(520) & " [%] (Share)")
                     Assert.Equal(want.Count, b.Elements.Count)
                     Assert.Equal(want.Count, s.Elements.Count)
                     For k As Integer = 0 To want.Count - 1
                         Near(Close(5, want(k)) / Close(5, want(0)) * 100, b.Elements(k).Close)
                         Near(Close(6, want(k)) / Close(6, want(0)) * 100, s.Elements(k).Close)
                     Next
                     Near(100, b.Elements(0).Close)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Clearing_the_benchmark_takes_its_line_off_the_chart()
        Dim bench As Integer = NewItem("Index", 5)
        NewItem("Share", 6)
        Config.Chart_Linear = False
        ChartJob(Sub(cf)
                     Dim item = CType(Ctl(cf, "BarEditItem4"), DevExpress.XtraBars.BarEditItem)
                     Dim views = CType(GetType(DevExpress.XtraBars.BarItem).GetField("Views", Flags).GetValue(item), List(Of ToolStripItem))
                     Dim ed = CType(CType(views(0), ToolStripControlHost).Control, DevExpress.XtraEditors.BaseEdit)
                     ' A point drawn before the benchmark, which rescales it into its percent and back.
                     Dim graphed = Graph(cf)
                     Press(Ctl(cf, "SimpleButton2"))
                     graphed.GetChartBitmap()
                     GetType(Control).GetMethod("OnMouseClick", Flags).Invoke(graphed, New Object() {New MouseEventArgs(MouseButtons.Left, 1, graphed.Width \ 2, graphed.Height \ 2, 0)})
                     Dim drawn As Element = Find(cf, q(529) & " 0").Elements(0)
                     Dim drawnValue As Double = drawn.YValue
                     ' The user picks the benchmark in the open look-up, then presses its clear button.
                     ed.Focus()
                     ed.EditValue = bench
                     Assert.NotNull(Find(cf, q(567) & " [%] (Index)"))
                     ' Another range gives the benchmark another base.
                     Range(cf, 5)
                     Dim lookup = CType(Ctl(cf, "RepositoryItemGridLookUpEdit1"), DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit)
                     Dim clear As Control = Nothing
                     For Each c As Control In ed.Controls
                         For Each b As Control In c.Controls
                             If b.Tag Is lookup.Buttons(1) Then clear = b
                         Next
                     Next
                     Press(clear)
                     Assert.Null(Find(cf, q(567) & " [%] (Index)"))
                     Assert.False(lookup.Buttons(1).Enabled)
                     Near(drawnValue, drawn.YValue)
                 End Sub)
    End Sub

    ' ---- custom lines ----

    <Fact>
    Public Sub Custom_line_takes_clicked_points_undo_removes_them_and_drawing_goes_on()
        NewItem("Draw", 7)
        ChartJob(Sub(cf)
                     Dim c = Graph(cf)
                     Press(Ctl(cf, "SimpleButton2"))
                     Assert.Equal(1, Field(cf, "Zeiger"))
                     Assert.Same(Cursors.Cross, Field(cf, "CURS"))
                     c.GetChartBitmap()
                     Dim click As MethodInfo = GetType(Control).GetMethod("OnMouseClick", Flags)
                     Dim at = Sub(p As Point) click.Invoke(c, New Object() {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
                     at(New Point(c.Width \ 3, c.Height \ 3))
                     at(New Point(c.Width \ 2, c.Height \ 2))
                     Dim line As Series = Find(cf, q(529) & " 0")
                     Assert.Equal(2, line.Elements.Count)
                     ' The higher, earlier click gives the earlier date and the larger value,
                     ' both inside the axes.
                     Assert.True(line.Elements(0).XDateTime < line.Elements(1).XDateTime)
                     Assert.True(line.Elements(0).YValue > line.Elements(1).YValue)
                     Assert.InRange(line.Elements(1).YValue, CDbl(c.YAxis.Minimum), CDbl(c.YAxis.Maximum))
                     Assert.InRange(line.Elements(0).XDateTime, CDate(c.XAxis.Minimum), CDate(c.XAxis.Maximum))

                     Dim undo = Ctl(cf, "SimpleButton3")
                     Press(undo)
                     Assert.Equal(1, line.Elements.Count)
                     Press(undo)
                     Assert.Equal(0, line.Elements.Count)
                     Assert.False(CType(undo, Control).Enabled)

                     ' The emptied line takes the next click; a new line after it leaves it as it is.
                     at(New Point(c.Width \ 2, c.Height \ 2))
                     Assert.Equal(1, line.Elements.Count)
                     Press(Ctl(cf, "SimpleButton2"))
                     at(New Point(c.Width \ 3, c.Height \ 3))
                     Assert.Equal(1, Find(cf, q(529) & " 1").Elements.Count)
                     Assert.Equal(1, line.Elements.Count)

                     Press(Ctl(cf, "SimpleButton1"))
                     Assert.Equal(0, Field(cf, "Zeiger"))
                 End Sub)
    End Sub

    ' ---- export ----

    <Fact>
    Public Sub Export_to_PNG_writes_a_PNG_picture_of_the_chart()
        NewItem("Export", 8)
        Array.ForEach(ChartPictures(), AddressOf IO.File.Delete)
        Try
            ChartJob(Sub(cf)
                         Dim item = CType(Ctl(cf, "BarButtonItem10"), DevExpress.XtraBars.BarButtonItem)
                         Assert.Equal("To PNG", item.Caption)
                         item.PerformClick()
                     End Sub)
            Dim head() As Byte = IO.File.ReadAllBytes(ChartPictures().Single()).Take(4).ToArray()
            Assert.Equal(New Byte() {&H89, &H50, &H4E, &H47}, head)
        Finally
            Array.ForEach(ChartPictures(), AddressOf IO.File.Delete)
        End Try
    End Sub

    ' ---- window place ----

    <Fact>
    Public Sub Window_place_is_stored_on_resize_end_and_used_on_the_next_open()
        NewItem("Place", 9)
        ChartJob(Sub(cf)
                     cf.SetBounds(40, 30, 700, 450)
                     GetType(Form).GetMethod("OnResizeEnd", Flags).Invoke(cf, New Object() {EventArgs.Empty})
                 End Sub)
        Assert.Equal({700, 450, 40, 30}, {Config.Chart_Width, Config.Chart_Height, Config.Chart_Left, Config.Chart_Top})
        ChartJob(Sub(cf) Assert.Equal(New Rectangle(40, 30, 700, 450), cf.Bounds))
    End Sub

    ''' <summary>The chart pictures in the personal folder, where the chart export writes its file.</summary>
    Private Shared Function ChartPictures() As String()
        Return Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "*Chart.png")
    End Function
End Class
