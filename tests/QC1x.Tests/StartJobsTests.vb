Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports QC1x

' The main window's jobs, run through the program's own code: the default Start instance is shown
' on an STA thread of its own, on a data folder of its own, with the SQL Server stand-in. Modal
' dialogs the jobs open are answered by StartFixture.Answer.
Public Class StartFixture
    Implements IDisposable

    Public ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "qc1x-start-" & Guid.NewGuid().ToString("N").Substring(0, 8))
    Public Form As Start
    ' Called on the UI thread for every modal dialog that opens; the default closes it.
    Public Answer As Action(Of Form)
    Private ReadOnly sql As Process
    Private ReadOnly uiThread As Thread
    Private ReadOnly ready As New ManualResetEvent(False)

    Public Sub New()
        Directory.CreateDirectory(Data)
        ' LocalApplicationData (the program's data folder) follows XDG_DATA_HOME under Mono.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Data)
        Dim root As String = Path.GetDirectoryName(GetType(Start).Assembly.Location)
        Do Until Directory.Exists(Path.Combine(root, "stubs"))
            root = Path.GetDirectoryName(root)
        Loop
        sql = Process.Start(New ProcessStartInfo("dotnet", """" & Path.Combine(root, "stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll") & """ --data """ & Path.Combine(Data, "sql") & """") With {.UseShellExecute = False})
        For i As Integer = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", 1433)
                End Using
                Exit For
            Catch ex As Exception
                Thread.Sleep(100)
            End Try
        Next
        Module1.QCpath = Data & "\"
        Module1.file_Log = Path.Combine(Data, "QC.log")

        uiThread = New Thread(AddressOf RunUi)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.WaitOne(120000)
    End Sub

    Private Sub RunUi()
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, AddressOf Answer_Dialogs
        t.Start()
        Form = DefaultInstance()
        AddHandler Form.Shown, Sub() ready.Set()
        Application.Run(Form)
    End Sub

    ' The program's own code uses the default instance (My.Forms.Start), not a new one.
    Private Shared Function DefaultInstance() As Start
        Dim my As Type = GetType(Start).Assembly.GetType("QC1x.My.MyProject")
        Dim forms As Object = my.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Return forms.GetType().GetProperty("Start", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(forms)
    End Function

    Private Sub Answer_Dialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.Modal AndAlso f.Visible AndAlso f IsNot Form Then
                If Answer IsNot Nothing Then Answer(f) Else f.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs a job on the UI thread and waits for it (dialogs it opens are answered).</summary>
    Public Sub Ui(job As Action)
        Form.Invoke(job)
    End Sub

    Public Function Member(name As String) As Object
        Return GetType(Start).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Form)
    End Function

    Public Function CallPrivate(name As String, ParamArray args As Object()) As Object
        Return GetType(Start).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Form, args)
    End Function

    Public Sub Click(item As String)
        Ui(Sub() CType(Member(item), DevExpress.XtraBars.BarItem).PerformClick())
    End Sub

    Public Function Scalar(sqlText As String) As Object
        Using c As New SqlClient.SqlConnection(Module1.connectionString)
            c.Open()
            Using cmd As New SqlClient.SqlCommand(sqlText, c)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Exec(sqlText As String)
        Using c As New SqlClient.SqlConnection(Module1.connectionString)
            c.Open()
            Using cmd As New SqlClient.SqlCommand(sqlText, c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Presses the OK/Yes (accept) button of a dialog, after typing text into its first text box.</summary>
    Public Shared Function Accept(Optional text As String = Nothing) As Action(Of Form)
        Return Sub(f As Form)
                   If text IsNot Nothing Then
                       Dim box = f.Controls.OfType(Of DevExpress.XtraEditors.TextEdit)().FirstOrDefault()
                       If box IsNot Nothing Then box.Text = text
                   End If
                   If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.Close()
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Ui(Sub() Form.Hide())
        Catch ex As Exception
        End Try
        Try
            sql.Kill()
        Catch ex As Exception
        End Try
    End Sub
End Class

<CollectionDefinition("Start")>
Public Class StartCollection
    Implements ICollectionFixture(Of StartFixture)
End Class

<Collection("Start")>
Public Class StartJobsTests

    Private ReadOnly f As StartFixture

    Public Sub New(fixture As StartFixture)
        f = fixture
        f.Answer = Nothing
    End Sub

    Private Function NewDepot(name As String) As Integer
        f.Answer = StartFixture.Accept(name)
        f.Click("BarButtonItem9")
        f.Answer = Nothing
        Return CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots"))
    End Function

    Private Sub SelectDepot(depotID As Integer)
        f.Ui(Sub()
                 Dim tabs As DevExpress.XtraTab.XtraTabControl = f.Member("XtraTabControl1")
                 For i As Integer = 0 To tabs.TabPages.Count - 1
                     If tabs.TabPages(i).Tooltip = CStr(depotID) Then tabs.SelectedTabPageIndex = i
                 Next
             End Sub)
    End Sub

    Private Function NewItem(depotID As Integer, name As String) As Integer
        f.Exec("INSERT Items (DepotID,Item,WKN,CurID,Hide,Skip,ExcludeFromExport) VALUES (" & depotID & ",'" & name & "','W" & name & "',0,0,0,0)")
        Dim id As Integer = CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
        f.Ui(Sub() f.Form.Fill_Tables())
        Return id
    End Function

    Private Sub Focus(id As Integer)
        f.Ui(Sub()
                 Dim view As DevExpress.XtraGrid.Views.Grid.GridView = f.Member("GridView1")
                 For r As Integer = 0 To view.RowCount - 1
                     If CInt(view.GetRowCellValue(r, view.Columns("ID"))) = id Then view.FocusedRowHandle = r
                 Next
             End Sub)
    End Sub

    ' ---- Parse (the quote parser of every download) ----

    <Fact>
    Public Sub Parse_reads_the_number_after_the_markers_with_the_symbol_put_in()
        Dim page As String = """<tr><td>W123</td><td class=""last"">1.234,56 EUR</td></tr>"""
        Dim pos, len As Long
        Dim err As String = ""
        Assert.True(f.Form.Parse(page, "<td>[&wkn]</td>", "class=""last"">", "", "", 0, 1, err, pos, len, "W123", "", "", ".", ","))
        Assert.Equal("1.234,56", Mid(page, pos, len))
    End Sub

    <Fact>
    Public Sub Parse_with_html_reads_up_to_the_next_tag()
        Dim page As String = """<span id=""t"">14:35</span>"""
        Dim pos, len As Long
        Dim err As String = ""
        Assert.True(f.Form.Parse(page, "id=""t"">", "", "", "", 1, 0, err, pos, len, "", "", "", ".", ","))
        Assert.Equal("14:35", Mid(page, pos, len))
    End Sub

    <Fact>
    Public Sub Parse_fails_with_the_missing_marker_named()
        Dim pos, len As Long
        Dim err As String = ""
        Assert.False(f.Form.Parse("""<html>no quote</html>""", "<b>[&isin]</b>", "", "", "", 0, 1, err, pos, len, "", "DE0001", "", ".", ","))
        Assert.Contains("<b>DE0001</b>", err)
    End Sub

    <Fact>
    Public Sub Parse_leaves_iPos_on_an_NA_value()
        ' Update_item stores a volume of "N/A" as -1 by looking at iPos after a failed parse.
        Dim page As String = """Vol: N/A"""
        Dim pos, len As Long
        Dim err As String = ""
        Assert.False(f.Form.Parse(page, "Vol:", "", "", "", 0, 1, err, pos, len, "", "", "", ".", ","))
        Assert.Equal("N/A", Mid(page, pos, 3))
    End Sub

    ' ---- Portfolios ----

    <Fact>
    Public Sub New_portfolio_goes_after_the_others()
        Dim before As Integer = CInt(f.Scalar("SELECT COUNT(*) FROM Depots"))
        Dim id As Integer = NewDepot("Alpha")
        Assert.Equal("Alpha", f.Scalar("SELECT DepotName FROM Depots WHERE DepotID=" & id))
        Assert.Equal(before + 1, CInt(f.Scalar("SELECT Pos FROM Depots WHERE DepotID=" & id)))
    End Sub

    <Fact>
    Public Sub Empty_portfolio_name_adds_nothing()
        Dim before As Integer = CInt(f.Scalar("SELECT COUNT(*) FROM Depots"))
        f.Answer = StartFixture.Accept("   ")
        f.Click("BarButtonItem9")
        Assert.Equal(before, CInt(f.Scalar("SELECT COUNT(*) FROM Depots")))
    End Sub

    <Fact>
    Public Sub Rename_portfolio_changes_the_selected_one()
        Dim id As Integer = NewDepot("Old")
        SelectDepot(id)
        f.Answer = StartFixture.Accept("Renamed")
        f.Click("BarButtonItem10")
        Assert.Equal("Renamed", f.Scalar("SELECT DepotName FROM Depots WHERE DepotID=" & id))
    End Sub

    <Fact>
    Public Sub Move_portfolio_right_swaps_positions()
        Dim a As Integer = NewDepot("Left")
        Dim b As Integer = NewDepot("Right")
        Dim posA As Integer = CInt(f.Scalar("SELECT Pos FROM Depots WHERE DepotID=" & a))
        SelectDepot(a)
        f.Click("BarButtonItem40")
        Assert.Equal(posA + 1, CInt(f.Scalar("SELECT Pos FROM Depots WHERE DepotID=" & a)))
        Assert.Equal(posA, CInt(f.Scalar("SELECT Pos FROM Depots WHERE DepotID=" & b)))
    End Sub

    <Fact>
    Public Sub Delete_portfolio_removes_it_with_its_items()
        Dim id As Integer = NewDepot("Gone")
        NewItem(id, "GoneItem")
        SelectDepot(id)
        f.Answer = StartFixture.Accept()
        f.Click("BarButtonItem11")
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Depots WHERE DepotID=" & id)))
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE DepotID=" & id)))
    End Sub

    ' ---- Items ----

    <Fact>
    Public Sub New_item_is_added_to_the_selected_portfolio()
        Dim id As Integer = NewDepot("Items")
        SelectDepot(id)
        f.Click("BarButtonItem12")
        Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE DepotID=" & id)))
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE Item='QCnew'")))
    End Sub

    <Fact>
    Public Sub Copy_item_copies_its_quotes()
        Dim d As Integer = NewDepot("Copies")
        Dim id As Integer = NewItem(d, "Orig")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",10,'20240102 10:00:00')")
        f.Ui(Sub() f.Form.Fill_Tables())
        SelectDepot(d)
        Focus(id)
        f.Click("BarButtonItem39")
        Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE Item='Orig'")))
        Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Hist INNER JOIN Items ON Hist.ID=Items.ID WHERE Items.Item='Orig'")))
    End Sub

    <Fact>
    Public Sub Delete_item_removes_the_focused_item()
        Dim d As Integer = NewDepot("Del")
        Dim id As Integer = NewItem(d, "DelMe")
        SelectDepot(d)
        Focus(id)
        f.Answer = StartFixture.Accept()
        f.Click("BarButtonItem15")
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE ID=" & id)))
    End Sub

    <Fact>
    Public Sub Thin_intraday_keeps_the_last_quote_of_each_day()
        Dim d As Integer = NewDepot("Thin")
        Dim id As Integer = NewItem(d, "Intra")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",10,'20240102 10:00:00')")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",11,'20240102 17:30:00')")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",12,'20240103 09:00:00')")
        f.Ui(Sub() f.Form.Fill_Tables())
        SelectDepot(d)
        Focus(id)
        f.Click("BarButtonItem36")
        Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
        Assert.Equal(11.0, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id & " AND QuoteDate < '20240103 00:00:00'")))
    End Sub

    <Fact>
    Public Sub Thin_intraday_without_a_focused_row_logs_and_changes_nothing()
        Dim d As Integer = NewDepot("NoFocus")
        SelectDepot(d)
        Dim rows As Integer = CInt(f.Scalar("SELECT COUNT(*) FROM Hist"))
        f.Click("BarButtonItem36")
        Assert.Equal(rows, CInt(f.Scalar("SELECT COUNT(*) FROM Hist")))
        Assert.Contains(q(442), File.ReadAllText(Module1.file_Log))
    End Sub

    ' ---- Export, layouts ----

    <Fact>
    Public Sub Export_quotes_writes_the_custom_format()
        Dim d As Integer = NewDepot("Exp")
        Dim id As Integer = NewItem(d, "ExpItem")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",42.5,'20240105 12:00:00')")
        f.Ui(Sub() f.Form.Fill_Tables())
        SelectDepot(d)
        Dim file As String = Path.Combine(f.Data, "quotes.txt")
        Config.exportfile = file
        Config.exporttype = 1
        Config.exportformat_custom1 = "[&Name];[&WKN];[&Quote]"
        Config.exportheader_custom1 = ""
        Config.exportfooter_custom1 = ""
        Config.exportall = False
        Config.exportoverwrite = False
        Config.exportseparate = False
        Config.exportlaunch_custom1 = 0
        f.Click("BarButtonItem34")
        Assert.Contains("ExpItem;WExpItem;" & Format(42.5, "0.0000"), System.IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub Custom_layout_is_saved_and_restored()
        f.Ui(Sub()
                 Dim view As DevExpress.XtraGrid.Views.Grid.GridView = f.Member("GridView1")
                 view.Columns("WKN").VisibleIndex = 1
             End Sub)
        f.Click("BarButtonItem5")
        Assert.True(System.IO.File.Exists(Module1.file_LayoutCustom))
        f.Ui(Sub()
                 Dim view As DevExpress.XtraGrid.Views.Grid.GridView = f.Member("GridView1")
                 view.Columns("WKN").VisibleIndex = 5
             End Sub)
        f.Click("BarButtonItem6")
        f.Ui(Sub()
                 Dim view As DevExpress.XtraGrid.Views.Grid.GridView = f.Member("GridView1")
                 Assert.Equal(1, view.Columns("WKN").VisibleIndex)
             End Sub)
    End Sub

    ' ---- Import of a QC 0.x portfolio ----

    <Fact>
    Public Sub Import_QCI_creates_a_portfolio_with_items_trades_and_quotes()
        Dim qci As String = Path.Combine(f.Data, "Old.qci")
        Dim rec As New Stocktype With {.Item = "Imported", .Currency = "EUR", .comment = "", .WKN = "IMP1", .ISIN = "", .Ticker = "", .Symbol_Is = 1}
        Dim n As Integer = FreeFile()
        FileOpen(n, qci, OpenMode.Random, RecordLength:=Len(rec))
        FilePut(n, rec, 1)
        FileClose(n)
        Dim t As New TransType With {.Date1 = #1/2/2020#, .Type = 1, .shares = 5, .price = 20, .fee = 1}
        n = FreeFile()
        FileOpen(n, Path.Combine(f.Data, "Old_IMP1.qct"), OpenMode.Random, RecordLength:=Len(t))
        FilePut(n, t, 1)
        FileClose(n)
        Dim h As New HistType With {.Value_date = #1/3/2020#, .value = 21, .volume = -1, .Open = -1, .Close = -1, .High = -1, .Low = -1}
        n = FreeFile()
        FileOpen(n, Path.Combine(f.Data, "Old_IMP1.qch"), OpenMode.Random, RecordLength:=Len(h))
        FilePut(n, h, 1)
        FileClose(n)

        ' Mono's file dialog is a form of its own: its name box gets the file and its open
        ' button is pressed.
        f.Answer = Sub(dlg As Form)
                       Dim ofd As Object = f.Member("OpenFileDialog1")
                       Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
                       Dim box = GetType(FileDialog).GetField("fileNameComboBox", flags)
                       Dim ok = GetType(FileDialog).GetField("openSaveButton", flags)
                       If box IsNot Nothing AndAlso ok IsNot Nothing Then
                           CType(box.GetValue(ofd), Control).Text = qci
                           CType(ok.GetValue(ofd), Button).PerformClick()
                       Else
                           dlg.Close()
                       End If
                   End Sub
        f.Click("BarButtonItem21")

        Dim depot As Integer = CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots WHERE DepotName='Old'"))
        Dim item As Integer = CInt(f.Scalar("SELECT ID FROM Items WHERE DepotID=" & depot & " AND Item='Imported'"))
        Assert.Equal(5.0, CDbl(f.Scalar("SELECT Shares FROM Trans WHERE ID=" & item)))
        Assert.Equal(21.0, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & item)))
    End Sub

    ' ---- Server editor and ticker ----

    <Fact>
    Public Sub Server_form_saves_a_new_server()
        f.Answer = Sub(dlg As Form)
                       If TypeOf dlg Is Server Then
                           Dim r As DataRow = f.Form.QCDataSet.Servers.NewRow()
                           r("Name") = "Test server" : r("URL") = "http://quotes.example/q?wkn=[&wkn]"
                           r("String1") = "<td>[&wkn]</td>" : r("Number") = 1
                           f.Form.QCDataSet.Servers.Rows.Add(r)
                       End If
                       dlg.Close()
                   End Sub
        f.Click("BarButtonItem13")
        Assert.Equal("http://quotes.example/q?wkn=[&wkn]", f.Scalar("SELECT URL FROM Servers WHERE Name='Test server'"))
        Assert.Equal(".", f.Scalar("SELECT Thousand FROM Servers WHERE Name='Test server'"))
    End Sub

    <Fact>
    Public Sub Ticker_labels_show_the_feed_items_and_open_their_link()
        f.Ui(Sub()
                 Config.RSS_Enabled = True
                 Config.Ticker_on = True
                 Config.TickerSpeed = 5
                 For i As Integer = 0 To 4
                     Config.Ticker(i) = (i = 0)
                 Next
                 f.Form.init_RSS_Timer(False)
                 TickerText(0, 0, 0) = "Feed" : TickerText(0, 1, 0) = "First news" : TickerText(0, 1, 1) = "http://news.example/1"
                 f.CallPrivate("getTickerText", CShort(0), False)
             End Sub)
        Assert.Equal("First news", TickerLabel(1).Text)
        Assert.Equal("http://news.example/1", TickerLabel(1).ToolTip)
        Assert.Equal(5, CType(f.Member("Timer3"), Windows.Forms.Timer).Interval)
    End Sub

End Class
