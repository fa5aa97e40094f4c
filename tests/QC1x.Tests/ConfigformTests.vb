Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports QC1x

' The settings dialog's jobs, opened from the main window's settings item on the shared Start
' fixture (SQL Server stand-in, own data folder). Dialogs that a job opens are answered.
<Collection("Start")>
Public Class ConfigformTests

    Private ReadOnly f As StartFixture
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub New(fixture As StartFixture)
        f = fixture
        f.Answer = Nothing
        ' kernel32's Beep is not there under Mono.
        Config.KeyClick = False
        Config.ResultClick = False
    End Sub

    ''' <summary>
    ''' Opens the dialog with the main window's settings item, runs job on it, then presses OK (or
    ''' closes it). Other dialogs are answered by answer (default: closed). Failures in job are
    ''' raised here.
    ''' </summary>
    Private Sub Settings(job As Action(Of Configform), Optional ok As Boolean = True, Optional answer As Action(Of Form) = Nothing)
        Dim state As Integer = 0
        Dim failure As Exception = Nothing
        f.Answer = Sub(dlg As Form)
                       Dim cf = TryCast(dlg, Configform)
                       If cf Is Nothing Then
                           If answer IsNot Nothing Then answer(dlg) Else dlg.Close()
                       ElseIf state = 0 Then
                           ' Run after this timer tick, so that the dialogs the job opens are
                           ' answered by the next ticks.
                           state = 1
                           cf.BeginInvoke(New Action(Sub()
                                                         Try
                                                             job(cf)
                                                             If ok Then Press(cf, "SimpleButton1")
                                                         Catch ex As Exception
                                                             failure = ex
                                                         End Try
                                                         state = 2
                                                         If cf.Visible Then cf.Close()
                                                     End Sub))
                       ElseIf state = 2 AndAlso cf.Visible Then
                           cf.Close()
                       End If
                   End Sub
        f.Click("BarButtonItem20")
        f.Answer = Nothing
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Shared Function Ctl(cf As Configform, name As String) As Object
        Return GetType(Configform).GetProperty(name, Flags).GetValue(cf)
    End Function

    Private Shared Sub Press(cf As Configform, name As String)
        GetType(Control).GetMethod("OnClick", Flags).Invoke(Ctl(cf, name), New Object() {EventArgs.Empty})
    End Sub

    Private Shared Sub CallPrivate(cf As Configform, name As String)
        GetType(Configform).GetMethod(name, Flags).Invoke(cf, New Object() {cf, Nothing})
    End Sub

    ''' <summary>The default instance other forms call (Configform.Import …), on the UI thread.</summary>
    Private Function DefaultConfigform() As Configform
        Dim my As Type = GetType(Start).Assembly.GetType("QC1x.My.MyProject")
        Dim forms As Object = my.GetProperty("Forms", BindingFlags.Static Or Flags).GetValue(Nothing)
        Return forms.GetType().GetProperty("Configform", Flags).GetValue(forms)
    End Function

    Private Shared Sub RunSubs(name As String)
        GetType(Start).Assembly.GetType("QC1x.Subs").GetMethod(name).Invoke(Nothing, Nothing)
    End Sub

    Private Shared Function RowOf(view As GridView, column As Object, value As Object) As Integer
        For r As Integer = 0 To view.DataRowCount - 1
            If Object.Equals(view.GetRowCellValue(r, column), value) Then Return r
        Next
        Return -1
    End Function

    ''' <summary>Shows the currency's rate history (the currencies page, its rates tab); its grid.</summary>
    Private Shared Function RateGrid(cf As Configform, currency As String) As DataGridView
        Ctl(cf, "XtraTabControl1").SelectedTabPageIndex = 2
        Dim v6 As GridView = Ctl(cf, "GridView6")
        v6.FocusedRowHandle = RowOf(v6, Ctl(cf, "colCurrency1"), currency)
        Dim rates As TabControl = CType(Ctl(cf, "CurrenciesGridControl1"), Control).Controls.OfType(Of TabControl)().First()
        rates.SelectedIndex = rates.TabCount - 1
        Application.DoEvents()
        Return StartFixture.Grids(rates.SelectedTab).First()
    End Function

    Private Function NewDepot(name As String) As Integer
        Dim pos As Integer = CInt(f.Scalar("SELECT COUNT(*) FROM Depots")) + 1
        f.Exec("INSERT Depots (DepotName,Pos) VALUES ('" & name & "'," & pos & ")")
        Return CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots"))
    End Function

    Private Function NewItem(depotID As Integer, wkn As String) As Integer
        f.Exec("INSERT Items (DepotID,Item,WKN,CurID,Hide,Skip,ExcludeFromExport) VALUES (" & depotID & ",'" & wkn & "','" & wkn & "',0,0,0,0)")
        Return CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
    End Function

    Private Sub SelectDepot(depotID As Integer)
        f.Ui(Sub() f.Form.Fill_Tables())
        f.SelectDepot(depotID)
    End Sub

    Private Function LogText() As String
        Return File.ReadAllText(Module1.file_Log)
    End Function

    ' ---- General, saving ----

    <Fact>
    Public Sub OK_saves_the_settings_to_the_ini_and_the_next_load_shows_them()
        Settings(Sub(cf)
                     Ctl(cf, "TextEdit34").Text = "http://bank.example/"
                     Ctl(cf, "SpinEdit9").EditValue = 17D
                     Ctl(cf, "TextEdit26").Text = "[&WKN];[&Quote]"
                 End Sub)
        Dim ini As String() = File.ReadAllLines(Module1.file_Ini)
        Assert.Contains("bank=http://bank.example/", ini)
        Assert.Contains("autoupdatetime=17", ini)
        Assert.Contains("importformat1=[&WKN];[&Quote]", ini)

        Config.Bank = ""
        Config.autoupdatetime = 5
        RunSubs("load_Configfile")
        Dim bank As String = Nothing, minutes As Object = Nothing, format As String = Nothing
        Settings(Sub(cf)
                     bank = Ctl(cf, "TextEdit34").Text
                     minutes = Ctl(cf, "SpinEdit9").EditValue
                     format = Ctl(cf, "TextEdit26").Text
                 End Sub, ok:=False)
        Assert.Equal("http://bank.example/", bank)
        Assert.Equal(17, CInt(minutes))
        Assert.Equal("[&WKN];[&Quote]", format)
    End Sub

    <Fact>
    Public Sub Opening_keeps_the_saved_export_end_date()
        Config.exportTo = #3/1/2024#
        Settings(Sub(cf) Assert.Equal(#3/1/2024#, CDate(Ctl(cf, "DateEdit7").EditValue)), ok:=False)
        Assert.Equal(#3/1/2024#, Config.exportTo)
    End Sub

    ' ---- Currencies ----

    <Fact>
    Public Sub Currency_grid_and_rate_history_edits_reach_the_database()
        f.Exec("INSERT Currencies (Currency,Symbol) VALUES ('CAD','CAD')")
        Dim cur As Integer = CInt(f.Scalar("SELECT CurID FROM Currencies WHERE Currency='CAD'"))
        f.Exec("INSERT INTO CurHist (CurID,QuoteDate,Quote) VALUES (" & cur & ",'20240102 00:00:00',1.4)")
        Dim hist As Integer = CInt(f.Scalar("SELECT CurHistID FROM CurHist WHERE CurID=" & cur))
        Settings(Sub(cf)
                     Dim v6 As GridView = Ctl(cf, "GridView6")
                     v6.SetRowCellValue(RowOf(v6, Ctl(cf, "colCurrency1"), "CAD"), Ctl(cf, "colSymbol1"), "CADX")
                     ' The rate history rows the detail view shows (the dialog's dataset).
                     f.Form.QCDataSet.CurHist.Select("CurHistID=" & hist)(0)("Quote") = 1.25
                 End Sub)
        Assert.Equal("CADX", f.Scalar("SELECT Symbol FROM Currencies WHERE CurID=" & cur))
        Assert.Equal(1.25, CDbl(f.Scalar("SELECT Quote FROM CurHist WHERE CurHistID=" & hist)))
    End Sub

    <Fact>
    Public Sub New_rate_typed_into_the_sorted_rate_history_is_stored()
        f.Exec("INSERT Currencies (Currency,Symbol) VALUES ('NZD','NZD')")
        Dim cur As Integer = CInt(f.Scalar("SELECT CurID FROM Currencies WHERE Currency='NZD'"))
        f.Exec("INSERT INTO CurHist (CurID,QuoteDate,Quote) VALUES (" & cur & ",'20000101 00:00:00',0.6)")
        Settings(Sub(cf)
                     Dim grid As DataGridView = RateGrid(cf, "NZD")
                     grid.CurrentCell = grid(StartFixture.Column(grid, Ctl(cf, "colQuoteDate")), grid.NewRowIndex)
                     StartFixture.TypeRow(grid, Format(#6/1/2020#, "d"), (0.85).ToString())
                 End Sub)
        Assert.Equal(0.85, CDbl(f.Scalar("SELECT Quote FROM CurHist WHERE CurID=" & cur & " AND QuoteDate='20200601 00:00:00'")))
    End Sub

    <Fact>
    Public Sub Refused_date_in_a_new_rate_then_a_click_on_the_rate_above_stores_nothing()
        f.Exec("INSERT Currencies (Currency,Symbol) VALUES ('SEK','SEK')")
        Dim cur As Integer = CInt(f.Scalar("SELECT CurID FROM Currencies WHERE Currency='SEK'"))
        f.Exec("INSERT INTO CurHist (CurID,QuoteDate,Quote) VALUES (" & cur & ",'20000101 00:00:00',0.1)")
        Settings(Sub(cf)
                     Dim grid As DataGridView = RateGrid(cf, "SEK")
                     Dim dates As Integer = StartFixture.Column(grid, Ctl(cf, "colQuoteDate"))
                     StartFixture.Click(grid, dates, grid.NewRowIndex)
                     grid.BeginEdit(True)
                     grid.EditingControl.Text = "32.13.2026"
                     ' The rate has no date: the table refuses the row that the refused value would end.
                     StartFixture.Click(grid, dates, 0)
                     GetType(Control).GetMethod("ProcessDialogKey", Flags).Invoke(grid.EditingControl, New Object() {Keys.Escape})
                     Application.DoEvents()
                     Assert.Equal(1, grid.NewRowIndex)
                 End Sub)
        Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM CurHist WHERE CurID=" & cur)))
    End Sub

    <Fact>
    Public Sub Base_currency_is_stored_in_row_0_and_read_by_the_default_instance()
        Settings(Sub(cf)
                     Dim box As Control = Ctl(cf, "TextEdit35")
                     box.Text = "CHF"
                     GetType(Control).GetMethod("OnValidated", Flags).Invoke(box, New Object() {EventArgs.Empty})
                 End Sub, ok:=False)
        Assert.Equal("CHF", f.Scalar("SELECT Currency FROM Currencies WHERE CurID=0"))
        Dim shown As String = Nothing
        f.Ui(Sub() shown = DefaultConfigform().BaseCurrency)
        Assert.Equal("CHF", shown)
        f.Exec("UPDATE Currencies SET Currency='EUR' WHERE CurID=0")
    End Sub

    <Fact>
    Public Sub Currency_rates_download_stores_todays_rate_and_skips_NA_pages()
        ' A proxy on this machine answers with a rate page, or "N/A" for the symbol NA.
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        Dim serve As New Thread(Sub()
                                    Try
                                        Do
                                            Using c = server.AcceptTcpClient(), s = c.GetStream()
                                                Dim reader As New StreamReader(s)
                                                Dim request As String = reader.ReadLine()
                                                Do While reader.ReadLine() <> "" : Loop
                                                Dim body As String = If(request.Contains("s=NA "), "N/A", "<b>USDRATE</b><i>0.9123</i>")
                                                Dim bytes = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf & body)
                                                s.Write(bytes, 0, bytes.Length)
                                            End Using
                                        Loop
                                    Catch ex As Exception
                                    End Try
                                End Sub) With {.IsBackground = True}
        serve.Start()
        f.Exec("INSERT Servers (Name,URL,Thousand,Decimal,String1,Html,Number) VALUES ('Rates','http://rates.example/q?s=[&wkn]',',','.','<b>[&wkn]</b><i>',0,1)")
        Dim sid As Integer = CInt(f.Scalar("SELECT MAX(ServerID) FROM Servers"))
        f.Exec("INSERT Currencies (Currency,AutoUpdate,Symbol,ServerID) VALUES ('USR',1,'USDRATE'," & sid & ")")
        f.Exec("INSERT Currencies (Currency,AutoUpdate,Symbol,ServerID) VALUES ('NAC',1,'NA'," & sid & ")")
        Dim usr As Integer = CInt(f.Scalar("SELECT CurID FROM Currencies WHERE Currency='USR'"))
        Dim nac As Integer = CInt(f.Scalar("SELECT CurID FROM Currencies WHERE Currency='NAC'"))
        Dim useProxy As Boolean = Config.UseProxy, proxyName As String = Config.ProxyName, proxyPort = Config.ProxyPort
        Try
            Config.UseProxy = True
            Config.ProxyName = "127.0.0.1"
            Config.ProxyPort = CType(server.LocalEndpoint, Net.IPEndPoint).Port
            Settings(Sub(cf) Press(cf, "SimpleButton2"), ok:=False)
        Finally
            Config.UseProxy = useProxy : Config.ProxyName = proxyName : Config.ProxyPort = proxyPort
            server.Stop()
        End Try
        Assert.Equal(0.9123, CDbl(f.Scalar("SELECT Quote FROM CurHist WHERE CurID=" & usr & " AND QuoteDate='" & Format(Today, "yyyyMMdd") & " 00:00:00'")))
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM CurHist WHERE CurID=" & nac)))
        Assert.Contains(q(252), LogText())
    End Sub

    ' ---- Categories ----

    <Fact>
    Public Sub Categories_are_added_renamed_and_deleted()
        Settings(Sub(cf)
                     Dim table As DataTable = f.Form.QCDataSet.CategoryType
                     Dim r As DataRow = table.NewRow()
                     r("CategoryType") = "Bonds"
                     table.Rows.Add(r)
                     Dim v2 As GridView = Ctl(cf, "GridView2")
                     v2.SetRowCellValue(RowOf(v2, Ctl(cf, "colCategoryType"), q(141)), Ctl(cf, "colCategoryType"), "Funds renamed")
                 End Sub)
        Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM CategoryType WHERE CategoryType='Bonds'")))
        Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM CategoryType WHERE CategoryType='Funds renamed'")))

        Settings(Sub(cf)
                     Dim v2 As GridView = Ctl(cf, "GridView2")
                     v2.FocusedRowHandle = RowOf(v2, Ctl(cf, "colCategoryType"), "Bonds")
                     CallPrivate(cf, "RepositoryItemButtonEdit2_ButtonClick")
                 End Sub, ok:=False, answer:=StartFixture.Accept())
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM CategoryType WHERE CategoryType='Bonds'")))
    End Sub

    <Fact>
    Public Sub Deleting_a_category_while_its_cell_is_edited_leaves_the_next_one()
        f.Exec("INSERT CategoryType (CategoryType) VALUES ('DelA')")
        f.Exec("INSERT CategoryType (CategoryType) VALUES ('DelB')")
        Settings(Sub(cf)
                     Ctl(cf, "XtraTabControl1").SelectedTabPageIndex = 6
                     Application.DoEvents()
                     Dim grid As DataGridView = StartFixture.Grids(Ctl(cf, "CategoryTypeGridControl")).First()
                     Dim row As Integer = RowOf(Ctl(cf, "GridView2"), Ctl(cf, "colCategoryType"), "DelA")
                     StartFixture.Click(grid, 0, row)
                     ' The delete button of the focused cell: the click opens the cell's editor too.
                     StartFixture.Click(grid, 0, row, 9)
                     StartFixture.Click(grid, 0, 0)
                     Application.DoEvents()
                 End Sub, ok:=False, answer:=StartFixture.Accept())
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM CategoryType WHERE CategoryType='DelA'")))
        Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM CategoryType WHERE CategoryType='DelB'")))
    End Sub

    ' ---- Maintenance ----

    <Fact>
    Public Sub Delete_future_quotes_keeps_today_and_before()
        Dim item As Integer = NewItem(NewDepot("Future"), "FUT1")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & item & ",1,'" & Format(Today.AddDays(3), "yyyyMMdd") & " 10:00:00')")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & item & ",2,'" & Format(Today, "yyyyMMdd") & " 10:00:00')")
        Settings(Sub(cf) Press(cf, "SimpleButton6"), ok:=False, answer:=StartFixture.Accept())
        Assert.Equal(2.0, CDbl(f.Scalar("SELECT SUM(Quote) FROM Hist WHERE ID=" & item)))
    End Sub

    <Fact>
    Public Sub Delete_quotes_in_a_range_only_touches_the_selected_portfolio()
        Dim depot As Integer = NewDepot("Range")
        Dim item As Integer = NewItem(depot, "RNG1")
        Dim other As Integer = NewItem(NewDepot("Other"), "RNG2")
        For Each id As Integer In New Integer() {item, other}
            f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",1,'20240308 12:00:00')")
            f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",2,'20240310 12:00:00')")
            ' A daily quote stamped at midnight of the first day of the range.
            f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",8,'20240309 00:00:00')")
            f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",4,'20240312 12:00:00')")
        Next
        SelectDepot(depot)
        Settings(Sub(cf)
                     Ctl(cf, "DateEdit5").EditValue = #3/9/2024#
                     Ctl(cf, "DateEdit6").EditValue = #3/11/2024#
                     Press(cf, "SimpleButton10")
                 End Sub, ok:=False, answer:=StartFixture.Accept())
        Assert.Equal(5.0, CDbl(f.Scalar("SELECT SUM(Quote) FROM Hist WHERE ID=" & item)))
        Assert.Equal(15.0, CDbl(f.Scalar("SELECT SUM(Quote) FROM Hist WHERE ID=" & other)))
    End Sub

    <Fact>
    Public Sub Rebuild_indexes_reloads_the_main_view()
        NewItem(NewDepot("Rebuild"), "REB1")
        Settings(Sub(cf) Press(cf, "SimpleButton7"), ok:=False)
        Assert.Contains(q(572), LogText())
        Assert.Equal(CInt(f.Scalar("SELECT COUNT(*) FROM QCView")), f.Form.QCDataSet.QCview.Rows.Count)
    End Sub

    <Fact>
    Public Sub Cancelling_the_folder_picker_moves_nothing()
        Dim before As String = QCpath
        Settings(Sub(cf)
                     CallPrivate(cf, "ButtonEdit12_ButtonClick")
                     Assert.Equal(before, Ctl(cf, "ButtonEdit12").Text)
                 End Sub)
        Assert.Equal(before, QCpath)
        Assert.True(CInt(f.Scalar("SELECT COUNT(*) FROM Currencies")) > 0)
    End Sub

    <Fact>
    Public Sub Moving_the_data_folder_moves_the_database_and_the_ini()
        Dim before As String = QCpath
        Dim moved As String = Path.Combine(f.Data, "moved")
        Directory.CreateDirectory(moved)
        Dim depots As Integer = CInt(f.Scalar("SELECT COUNT(*) FROM Depots"))
        Try
            Settings(Sub(cf) Ctl(cf, "ButtonEdit12").Text = moved & "\")
            Assert.Equal(moved & "\", QCpath)
            Assert.True(File.Exists(Path.Combine(moved, file_DB_short & ".mdf")))
            Assert.True(File.Exists(Path.Combine(moved, DB & ".ini")))
            Assert.Equal(depots, CInt(f.Scalar("SELECT COUNT(*) FROM Depots")))
        Finally
            Settings(Sub(cf) Ctl(cf, "ButtonEdit12").Text = before)
        End Try
        Assert.Equal(before, QCpath)
        Assert.Equal(depots, CInt(f.Scalar("SELECT COUNT(*) FROM Depots")))
    End Sub

    ' ---- Export ----

    <Fact>
    Public Sub Export_format_is_built_with_the_tags_saved_and_exported_now()
        Dim depot As Integer = NewDepot("CfgExport")
        Dim item As Integer = NewItem(depot, "CEXP")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & item & ",42.5,'20240105 12:00:00')")
        SelectDepot(depot)
        Dim file As String = Path.Combine(f.Data, "cfg-export.txt")
        Config.exportfile = file
        Settings(Sub(cf)
                     Ctl(cf, "RadioGroup1").SelectedIndex = 2
                     Ctl(cf, "CheckEdit2").Checked = False
                     Ctl(cf, "CheckEdit4").Checked = False
                     Ctl(cf, "CheckEdit1").Checked = False
                     Ctl(cf, "CheckEdit8").Checked = False
                     Ctl(cf, "TextEdit8").Text = ""
                     Ctl(cf, "TextEdit7").Text = ""
                     Ctl(cf, "TextEdit9").Text = "[&WKN]="
                     Dim combo = Ctl(cf, "ComboBoxEdit6")
                     combo.SelectedIndex = 1
                     Assert.Equal("[&WKN]=[&Quote]", Ctl(cf, "TextEdit9").Text)
                     Assert.Equal("[&WKN]=[&Quote]", Ctl(cf, "RichTextBox1").Text)
                 End Sub)
        Assert.Equal(2, Config.exporttype)
        Assert.Equal("[&WKN]=[&Quote]", Config.exportformat_custom2)
        Settings(Sub(cf) Press(cf, "SimpleButton8"), ok:=False)
        Assert.Contains("CEXP=" & Format(42.5, "0.0000"), System.IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub Clicking_the_Quicken_tab_after_Custom_1_was_loaded_saves_Quicken()
        Config.exporttype = 1
        Settings(Sub(cf)
                     Ctl(cf, "XtraTabControl1").SelectedTabPageIndex = 3
                     Application.DoEvents()
                     Dim formats As TabControl = Ctl(cf, "XtraTabControl2")
                     Dim r As Drawing.Rectangle = formats.GetTabRect(0)
                     GetType(Control).GetMethod("OnMouseDown", Flags).Invoke(formats, New Object() {New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)})
                 End Sub)
        Assert.Equal(0, Config.exporttype)
    End Sub

    ' ---- Import ----

    Private Function ImportFile(ParamArray rows As String()) As String
        Dim file As String = Path.Combine(f.Data, "import-" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".csv")
        System.IO.File.WriteAllLines(file, New String() {"WKN;Date;Quote"}.Concat(rows).Concat(New String() {"end"}).ToArray())
        Return file
    End Function

    Private Sub SetImport(file As String, format As String)
        Config.importfile = file
        Config.importtype = 0
        Config.importformat0 = format
        Config.importHeader0 = 1
        Config.importFooter0 = 1
    End Sub

    <Fact>
    Public Sub Import_mode_0_stores_every_row_on_the_focused_item()
        Dim depot As Integer = NewDepot("Imp0")
        Dim item As Integer = NewItem(depot, "IMPF")
        SelectDepot(depot)
        f.FocusItem(item)
        SetImport(ImportFile("OTHER;2024-03-14;10.5", "OTHER;2024-03-15;11.5"), "[&WKN];[&Date];[&Quote]")
        f.Click("BarButtonItem28")
        Assert.Equal(22.0, CDbl(f.Scalar("SELECT SUM(Quote) FROM Hist WHERE ID=" & item)))
        Assert.Equal(#3/15/2024#, CDate(f.Scalar("SELECT MAX(QuoteDate) FROM Hist WHERE ID=" & item)))
    End Sub

    <Fact>
    Public Sub Import_mode_1_matches_items_by_WKN_and_logs_each_bad_row_once()
        Dim item As Integer = NewItem(NewDepot("Imp1"), "IMPW")
        f.Ui(Sub() f.Form.Fill_Tables())
        SetImport(ImportFile("IMPW;2024-03-14;12.5", "IMPW;bad;1", "NONE;2024-03-14;3", "IMPW;2024-03-15;13.25"), "[&WKN];[&Date];[&Quote]")
        f.Click("BarButtonItem29")
        Assert.Equal(25.75, CDbl(f.Scalar("SELECT SUM(Quote) FROM Hist WHERE ID=" & item)))
        Dim log As String = LogText()
        Assert.Single(log.Split(New String() {vbLf}, StringSplitOptions.None).Where(Function(l) l.Contains("[&Date]: bad")))
    End Sub

    <Fact>
    Public Sub Import_mode_1_with_quote_parts_stores_each_row_under_its_item()
        Dim depot As Integer = NewDepot("ImpParts1")
        Dim basf As Integer = NewItem(depot, "BASF11")
        Dim siemens As Integer = NewItem(depot, "723610")
        f.Ui(Sub() f.Form.Fill_Tables())
        SetImport(ImportFile("BASF11;""44,50"";01.07.2024", "723610;""196,20"";01.07.2024", "BASF11;""46,00"";01.07.2027"), "[&WKN];""[&Quote.Int],[&Quote.Frac]"";[&Date]")
        f.Click("BarButtonItem29")
        Assert.Equal(90.5, CDbl(f.Scalar("SELECT SUM(Quote) FROM Hist WHERE ID=" & basf)))
        Assert.Equal(196.2, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & siemens)))
        Assert.Equal(#7/1/2024#, CDate(f.Scalar("SELECT QuoteDate FROM Hist WHERE ID=" & siemens)))
    End Sub

    <Fact>
    Public Sub Import_mode_2_makes_one_item_per_security_in_a_new_depot()
        ' A placeholder row that an earlier run left behind stays as it is.
        Dim left As Integer = NewItem(NewDepot("Left"), "QCnew")
        Try
            SetImport(ImportFile("NEWA;2024-03-14;1.5", "NEWA;2024-03-15;2.5", "NEWB;2024-03-15;4"), "[&WKN];[&Date];[&Quote]")
            f.Click("BarButtonItem46")
            Dim depot As Integer = CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots WHERE DepotName='Import'"))
            Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE DepotID=" & depot)))
            Assert.Equal(4.0, CDbl(f.Scalar("SELECT SUM(Hist.Quote) FROM Hist INNER JOIN Items ON Hist.ID=Items.ID WHERE Items.WKN='NEWA' AND Items.DepotID=" & depot)))
            Assert.Equal("QCnew", f.Scalar("SELECT Item FROM Items WHERE ID=" & left))
        Finally
            f.Exec("DELETE FROM Items WHERE ID=" & left)
        End Try
    End Sub

    <Fact>
    Public Sub Import_with_date_and_time_parts_builds_the_date()
        Dim item As Integer = NewItem(NewDepot("ImpParts"), "IMPP")
        f.Ui(Sub() f.Form.Fill_Tables())
        SetImport(ImportFile("IMPP;14:30;15.03.2024;9.5"), "[&WKN];[&Time];[&Date.Day].[&Date.Month].[&Date.Year];[&Quote]")
        f.Click("BarButtonItem29")
        Assert.Equal(#3/15/2024 2:30:00 PM#, CDate(f.Scalar("SELECT QuoteDate FROM Hist WHERE ID=" & item)))
        ' Hour 24 rejects its row, and hour 23 is the last one taken.
        SetImport(ImportFile("IMPP;24:00;16.03.2024;9.5", "IMPP;23:15;17.03.2024;9.5"), "[&WKN];[&Time.Hour]:[&Time.Minute];[&Date.Day].[&Date.Month].[&Date.Year];[&Quote]")
        f.Click("BarButtonItem29")
        Assert.Equal(#3/17/2024 11:15:00 PM#, CDate(f.Scalar("SELECT MAX(QuoteDate) FROM Hist WHERE ID=" & item)))
        Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & item)))
    End Sub

    <Fact>
    Public Sub Import_with_an_unclosed_tag_stores_nothing_and_finishes()
        Dim item As Integer = NewItem(NewDepot("ImpBad"), "IMPB")
        f.Ui(Sub() f.Form.Fill_Tables())
        SetImport(ImportFile("IMPB;2024-03-14;12.5"), "[&WKN];[&Date];[&Quote")
        f.Click("BarButtonItem29")
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & item)))
        Assert.Contains(q(326), LogText())
    End Sub

    <Fact>
    Public Sub Import_format_test_marks_a_good_and_a_malformed_format()
        Dim file As String = ImportFile("IMPT;2024-03-14;12.5")
        Dim tabbed As String = ImportFile("IMPT" & vbTab & "2024-03-14" & vbTab & "12.5")
        Dim good As String = Nothing, bad As String = Nothing, spaced As String = Nothing
        Settings(Sub(cf)
                     Ctl(cf, "RadioGroup3").SelectedIndex = 0
                     Ctl(cf, "SpinEdit1").Value = 1D
                     Ctl(cf, "ButtonEdit7").Text = file
                     Ctl(cf, "TextEdit25").Text = "[&WKN];[&Date];[&Quote]"
                     good = Ctl(cf, "Label66").Text
                     Ctl(cf, "TextEdit25").Text = "[&WKN];[&Date];[&Quote"
                     bad = Ctl(cf, "Label66").Text
                     ' Tabs are read as spaces, so a tab-separated file takes spaces in its format.
                     Ctl(cf, "ButtonEdit7").Text = tabbed
                     Ctl(cf, "TextEdit25").Text = "[&WKN] [&Date] [&Quote]"
                     spaced = Ctl(cf, "Label66").Text
                 End Sub, ok:=False)
        Assert.Equal(q(324), good)
        Assert.NotEqual(q(324), bad)
        Assert.Equal(q(324), spaced)
    End Sub

End Class
