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

    ''' <summary>Selects the portfolio's tab in the main window.</summary>
    Public Sub SelectDepot(depotID As Integer)
        Ui(Sub()
                 Dim tabs As DevExpress.XtraTab.XtraTabControl = Member("XtraTabControl1")
                 For i As Integer = 0 To tabs.TabPages.Count - 1
                     If tabs.TabPages(i).Tooltip = CStr(depotID) Then tabs.SelectedTabPageIndex = i
                 Next
             End Sub)
    End Sub

    ''' <summary>Focuses the item's row in the main grid.</summary>
    Public Sub FocusItem(id As Integer)
        Ui(Sub()
                 Dim view As DevExpress.XtraGrid.Views.Grid.GridView = Member("GridView1")
                 For r As Integer = 0 To view.RowCount - 1
                     If CInt(view.GetRowCellValue(r, view.Columns("ID"))) = id Then view.FocusedRowHandle = r
                 Next
             End Sub)
    End Sub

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

    ''' <summary>Answers a file dialog (Mono's dialog is a form of its own, whose owner is the
    ''' FileDialog) with the file. Its open button is not used: the dialog opens in the last folder
    ''' of ~/.mono/mwf_config, which every run shares, and was seen refusing a file that exists.</summary>
    Public Shared Function OpenFile(file As String) As Action(Of Form)
        Return Sub(dlg As Form)
                   Dim owner = dlg.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
                   Dim fd As Object = If(owner Is Nothing, Nothing, owner.GetValue(dlg))
                   If TypeOf fd Is FileDialog Then
                       CType(fd, FileDialog).FileName = file
                       dlg.DialogResult = DialogResult.OK
                   ElseIf dlg.AcceptButton IsNot Nothing Then
                       dlg.AcceptButton.PerformClick()
                   Else
                       dlg.Close()
                   End If
               End Sub
    End Function

    ' ---- A user at a grid: the DataGridViews a grid control shows its views in, clicks, keys, typing ----

    Public Shared Function Grids(c As Control) As IEnumerable(Of DataGridView)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) If(TypeOf x Is DataGridView, New DataGridView() {x}, Grids(x)))
    End Function

    ''' <summary>The grid column showing a view's column (its Tag).</summary>
    Public Shared Function Column(grid As DataGridView, viewColumn As Object) As Integer
        Return grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Tag Is viewColumn).Index
    End Function

    ''' <summary>A left click into a cell, dx pixels from its right edge (the middle when 0); what the
    ''' click leaves to the message loop runs before the user's next step, as it does for a user.</summary>
    Public Shared Sub Click(grid As DataGridView, column As Integer, row As Integer, Optional dx As Integer = 0)
        Dim r As Drawing.Rectangle = grid.GetCellDisplayRectangle(column, row, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, If(dx = 0, r.X + r.Width \ 2, r.Right - dx), r.Y + r.Height \ 2, 0)
        For Each name As String In New String() {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, New Object() {e})
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>A key the grid handles itself (Tab, Enter, arrows), as its key handling gets it (and
    ''' then the message loop, as with Click).</summary>
    Public Shared Sub Key(grid As DataGridView, k As Keys)
        GetType(DataGridView).GetMethod("ProcessDataGridViewKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, New Object() {New KeyEventArgs(k)})
        Application.DoEvents()
    End Sub

    ''' <summary>Types a row from the current cell on, cell by cell (each cell's editor opens and
    ''' takes its text, Tab goes to the next cell), and leaves the row with the Up key.</summary>
    Public Shared Sub TypeRow(grid As DataGridView, ParamArray texts As String())
        For i As Integer = 0 To texts.Length - 1
            If i > 0 Then Key(grid, Keys.Tab)
            grid.BeginEdit(True)
            grid.EditingControl.Text = texts(i)
        Next
        Key(grid, Keys.Up)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' Disposed, not only hidden: controls left to the finalizer at unload crash Mono's X11
            ' driver (DestroyOffscreenDrawable) after the tests have run.
            Ui(Sub() Form.Dispose())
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
    Implements IClassFixture(Of WebFixture)

    Private ReadOnly f As StartFixture

    Public Sub New(fixture As StartFixture, web As WebFixture)
        f = fixture
        f.Answer = Nothing
        ' Downloads reach the web stand-in only through the proxy settings.
        Config.UseProxy = True
        Config.ProxyName = "127.0.0.1"
        Config.ProxyPort = WebFixture.Port
    End Sub

    Private Function NewDepot(name As String) As Integer
        f.Answer = StartFixture.Accept(name)
        f.Click("BarButtonItem9")
        f.Answer = Nothing
        Return CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots"))
    End Function

    Private Function NewItem(depotID As Integer, name As String) As Integer
        f.Exec("INSERT Items (DepotID,Item,WKN,CurID,Hide,Skip,ExcludeFromExport) VALUES (" & depotID & ",'" & name & "','W" & name & "',0,0,0,0)")
        Dim id As Integer = CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
        f.Ui(Sub() f.Form.Fill_Tables())
        Return id
    End Function

    ''' <summary>A new item in a portfolio of its own, shown and focused in the main grid.</summary>
    Private Function ShowNewItem(name As String) As Integer
        Dim d As Integer = NewDepot(name)
        Dim id As Integer = NewItem(d, name)
        f.SelectDepot(d)
        f.FocusItem(id)
        Return id
    End Function


    ''' <summary>Defines a quote server in the Server form's table (columns and values in pairs) and
    ''' returns its ServerID.</summary>
    Private Function NewServer(name As String, url As String, ParamArray columnValues As Object()) As Integer
        f.Answer = Sub(dlg As Form)
                       If TypeOf dlg Is Server Then
                           Dim r As DataRow = f.Form.QCDataSet.Servers.NewRow()
                           r("Name") = name : r("URL") = url
                           For i As Integer = 0 To columnValues.Length - 1 Step 2
                               r(CStr(columnValues(i))) = columnValues(i + 1)
                           Next
                           f.Form.QCDataSet.Servers.Rows.Add(r)
                       End If
                       dlg.Close()
                   End Sub
        f.Click("BarButtonItem13")
        f.Answer = Nothing
        Dim id As Integer = CInt(f.Scalar("SELECT MAX(ServerID) FROM Servers WHERE Name='" & name & "'"))
        f.Ui(Sub() f.Form.Fill_Tables())
        Return id
    End Function

    ''' <summary>The German quote page of the web stand-in (kurse.example, by WKN) with the markers
    ''' of every field, as servers.def defines its server 1.</summary>
    Private Function QuotePageServer(name As String) As Integer
        Dim m As New List(Of Object) From {"String1", "id=""wkn"">[&wkn]<", "String2", "id=""kurs"">", "Html", 1, "Number", 1, "Thousand", ".", "Decimal", ","}
        For Each p As String() In {({"dd_", "tag"}), ({"dm_", "monat"}), ({"dy_", "jahr"}), ({"th_", "stunde"}), ({"tm_", "minute"}),
                                   ({"Vol_", "stueck"}), ({"Open_", "eroeffnung"}), ({"Close_", "schluss"}), ({"High_", "hoch"}), ({"Low_", "tief"})}
            m.AddRange({p(0) & "String1", "id=""" & p(1) & """>", p(0) & "Html", 1, p(0) & "Number", 1})
        Next
        Return NewServer(name, "http://kurse.example/kurs?wkn=[&wkn]", m.ToArray())
    End Function

    Private Function NewQuotedItem(depotID As Integer, name As String, wkn As String, serverID As Integer) As Integer
        f.Exec("INSERT Items (DepotID,Item,WKN,ISIN,TICKER,CurID,ServerID,Comments,Link,Link2,Hide,Skip,ExcludeFromExport) VALUES (" &
               depotID & ",'" & name & "','" & wkn & "','','',0," & serverID & ",'','','',0,0,0)")
        Dim id As Integer = CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
        f.Ui(Sub() f.Form.Fill_Tables())
        Return id
    End Function

    Private Function Hist(id As Integer, column As String) As Object
        Return f.Scalar("SELECT " & column & " FROM Hist WHERE ID=" & id)
    End Function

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
        f.SelectDepot(id)
        f.Answer = StartFixture.Accept("Renamed")
        f.Click("BarButtonItem10")
        Assert.Equal("Renamed", f.Scalar("SELECT DepotName FROM Depots WHERE DepotID=" & id))
        ' The tabs are rebuilt with the renamed one selected: one tab per portfolio plus the overview.
        Assert.Equal(CInt(f.Scalar("SELECT COUNT(*) FROM Depots")) + 1, CType(f.Member("XtraTabControl1"), DevExpress.XtraTab.XtraTabControl).TabPages.Count)
    End Sub

    <Fact>
    Public Sub Move_portfolio_right_swaps_positions()
        Dim a As Integer = NewDepot("Left")
        Dim b As Integer = NewDepot("Right")
        Dim posA As Integer = CInt(f.Scalar("SELECT Pos FROM Depots WHERE DepotID=" & a))
        f.SelectDepot(a)
        f.Click("BarButtonItem40")
        Assert.Equal(posA + 1, CInt(f.Scalar("SELECT Pos FROM Depots WHERE DepotID=" & a)))
        Assert.Equal(posA, CInt(f.Scalar("SELECT Pos FROM Depots WHERE DepotID=" & b)))
    End Sub

    <Fact>
    Public Sub Delete_portfolio_removes_it_with_its_items()
        Dim id As Integer = NewDepot("Gone")
        NewItem(id, "GoneItem")
        f.SelectDepot(id)
        f.Answer = StartFixture.Accept()
        f.Click("BarButtonItem11")
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Depots WHERE DepotID=" & id)))
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE DepotID=" & id)))
    End Sub

    ' ---- Items ----

    <Fact>
    Public Sub New_item_is_added_to_the_selected_portfolio()
        ' A placeholder row that an earlier run left behind stays as it is.
        Dim left As Integer = NewItem(NewDepot("Left"), "QCnew")
        Try
            Dim id As Integer = NewDepot("Items")
            f.SelectDepot(id)
            f.Click("BarButtonItem12")
            Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE DepotID=" & id)))
            Assert.Equal(left, CInt(f.Scalar("SELECT ID FROM Items WHERE Item='QCnew'")))
            Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE Item='QCnew'")))
        Finally
            f.Exec("DELETE FROM Items WHERE ID=" & left)
        End Try
    End Sub

    <Fact>
    Public Sub Copy_item_copies_its_quotes()
        ' A placeholder row that an earlier run left behind stays as it is.
        Dim left As Integer = NewItem(NewDepot("LeftTmp"), "QC_Tmp")
        Try
            Dim d As Integer = NewDepot("Copies")
            Dim id As Integer = NewItem(d, "Orig")
            f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",10,'20240102 10:00:00')")
            f.Ui(Sub() f.Form.Fill_Tables())
            f.SelectDepot(d)
            f.FocusItem(id)
            f.Click("BarButtonItem39")
            Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Items WHERE Item='Orig' AND DepotID=" & d)))
            Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Hist INNER JOIN Items ON Hist.ID=Items.ID WHERE Items.Item='Orig'")))
            Assert.Equal("QC_Tmp", f.Scalar("SELECT Item FROM Items WHERE ID=" & left))
        Finally
            f.Exec("DELETE FROM Items WHERE ID=" & left)
        End Try
    End Sub

    <Fact>
    Public Sub Delete_item_removes_the_focused_item()
        Dim d As Integer = NewDepot("Del")
        Dim id As Integer = NewItem(d, "DelMe")
        f.SelectDepot(d)
        f.FocusItem(id)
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
        f.SelectDepot(d)
        f.FocusItem(id)
        f.Click("BarButtonItem36")
        Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
        Assert.Equal(11.0, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id & " AND QuoteDate < '20240103 00:00:00'")))
    End Sub

    <Fact>
    Public Sub Thin_intraday_without_a_focused_row_logs_and_changes_nothing()
        Dim d As Integer = NewDepot("NoFocus")
        f.SelectDepot(d)
        Dim rows As Integer = CInt(f.Scalar("SELECT COUNT(*) FROM Hist"))
        f.Click("BarButtonItem36")
        Assert.Equal(rows, CInt(f.Scalar("SELECT COUNT(*) FROM Hist")))
        Assert.Contains(q(442), File.ReadAllText(Module1.file_Log))
    End Sub

    ' ---- Quote download (through the web stand-in) ----

    <Fact>
    Public Sub Update_item_writes_the_quote_of_its_page()
        ' The page of WKN 703000 shows RHM's last day of stubs/WebSites/data/quotes.csv:
        ' 2024-06-28 14:07, open 1250.22, high 1252.23, low 1228.54, close 1235.44, volume 177960.
        Dim server As Integer = QuotePageServer("Kurse one")
        Dim d As Integer = NewDepot("Quote1")
        Dim id As Integer = NewQuotedItem(d, "Rheinmetall", "703000", server)
        f.SelectDepot(d)
        f.FocusItem(id)
        f.Click("BarButtonItem17")
        Assert.Equal(1235.44, CDbl(Hist(id, "Quote")), 6)
        Assert.Equal(#6/28/2024 2:07:00 PM#, CDate(Hist(id, "QuoteDate")))
        Assert.Equal(177960L, CLng(Hist(id, "Volume")))
        Assert.Equal(1250.22, CDbl(Hist(id, "Open1")), 6)
        Assert.Equal(1252.23, CDbl(Hist(id, "High")), 6)
        Assert.Equal(1228.54, CDbl(Hist(id, "Low")), 6)
        Assert.Equal("ok", f.Form.QCDataSet.QCview.FindById(id).Status)
    End Sub

    <Fact>
    Public Sub Update_all_writes_the_quote_of_every_item_shown()
        ' Last days in quotes.csv: RHM (703000) 1235.44, SIE (723610) 195.08.
        Dim server As Integer = QuotePageServer("Kurse all")
        Dim d As Integer = NewDepot("QuoteAll")
        Dim a As Integer = NewQuotedItem(d, "RheinmetallAll", "703000", server)
        Dim b As Integer = NewQuotedItem(d, "SiemensAll", "723610", server)
        f.SelectDepot(d)
        f.Click("BarButtonItem18")
        Assert.Equal(1235.44, CDbl(Hist(a, "Quote")), 6)
        Assert.Equal(195.08, CDbl(Hist(b, "Quote")), 6)
        Assert.Contains("SiemensAll : ok", File.ReadAllText(Module1.file_Log))
    End Sub

    <Fact>
    Public Sub Update_item_from_a_page_without_the_markers_writes_no_quote()
        Dim server As Integer = NewServer("No markers", "http://kurse.example/kurs?wkn=[&wkn]", "String1", "<td id=""preis"">", "Number", 1)
        Dim d As Integer = NewDepot("NoMarkers")
        Dim id As Integer = NewQuotedItem(d, "Unparsed", "703000", server)
        f.SelectDepot(d)
        f.FocusItem(id)
        f.Click("BarButtonItem17")
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
        Assert.Equal(q(220) & " (" & q(81) & "): '<td id=""preis"">'", f.Form.QCDataSet.QCview.FindById(id).Status)
    End Sub

    ' ---- Export, layouts ----

    <Fact>
    Public Sub Export_grid_writes_the_shown_rows_as_html_xls_and_text()
        Dim d As Integer = NewDepot("GridExp")
        NewItem(d, "GridOne")
        NewItem(d, "GridTwo")
        NewItem(NewDepot("GridOther"), "GridElsewhere")
        f.SelectDepot(d)
        Config.exportfile = Path.Combine(f.Data, "grid.csv")
        f.Click("BarButtonItem33")
        f.Click("BarButtonItem31")
        f.Click("BarButtonItem32")
        For Each ext As String In {"htm", "xls", "txt"}
            Dim text As String = File.ReadAllText(Path.Combine(f.Data, "grid." & ext))
            Assert.Contains("GridOne", text)
            Assert.Contains("WGridTwo", text)
            Assert.DoesNotContain("GridElsewhere", text)
        Next
        Assert.Equal(3, File.ReadAllLines(Path.Combine(f.Data, "grid.txt")).Length)
    End Sub

    ''' <summary>Exports the quote of a new item in its own portfolio in the Custom 1 format; returns the file's text.</summary>
    Private Function ExportQuote(depot As String, name As String, quote As String, format As String) As String
        Dim d As Integer = NewDepot(depot)
        Dim id As Integer = NewItem(d, name)
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & "," & quote & ",'20240105 12:00:00')")
        f.Ui(Sub() f.Form.Fill_Tables())
        f.SelectDepot(d)
        Dim file As String = Path.Combine(f.Data, name & ".txt")
        Config.exportfile = file
        Config.exporttype = 1
        Config.exportformat_custom1 = format
        Config.exportheader_custom1 = ""
        Config.exportfooter_custom1 = ""
        Config.exportall = False
        Config.exportoverwrite = False
        Config.exportseparate = False
        Config.exportlaunch_custom1 = 0
        f.Click("BarButtonItem34")
        Return System.IO.File.ReadAllText(file)
    End Function

    <Fact>
    Public Sub Export_quotes_writes_the_custom_format()
        Assert.Contains("ExpItem;WExpItem;" & Format(42.5, "0.0000"), ExportQuote("Exp", "ExpItem", "42.5", "[&Name];[&WKN];[&Quote]"))
        ' A date range into a file per security in a folder with a space, then launched with the
        ' file: the next day's midnight quote is outside the range, the line break reaches the
        ' security's file too, two securities of one name without quotes end the export normally,
        ' and the program gets the file as one argument.
        Dim d As Integer = NewDepot("ExpRange")
        NewItem(d, "Twin")
        NewItem(d, "Twin")
        Dim id As Integer = NewItem(d, "RangeItem")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",1.5,'20240105 12:00:00')")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",2.5,'20240106 00:00:00')")
        f.Ui(Sub() f.Form.Fill_Tables())
        f.SelectDepot(d)
        Dim folder As String = Path.Combine(f.Data, "export range")
        Directory.CreateDirectory(folder)
        Dim script As String = Path.Combine(f.Data, "launched.sh")
        System.IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$#:$1"" > """ & script & ".txt""" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Config.exportfile = Path.Combine(folder, "q.txt")
        Config.exportformat_custom1 = "[&Name][&BR][&Date];[&Quote]"
        Config.exportall = True
        Config.exportFrom = #1/1/2024#
        Config.exportTo = #1/5/2024#
        Config.exportseparate = True
        Config.exportexe_custom1 = script
        Config.exportlaunch_custom1 = 255
        Config.exportlaunchParam_custom1 = 255
        Try
            f.Click("BarButtonItem34")
            Assert.Equal({"RangeItem", "05.01.2024;" & Format(1.5, "0.0000")}, System.IO.File.ReadAllLines(Path.Combine(folder, "q_RangeItem.txt")))
            Dim waited As Integer = 0
            Do Until System.IO.File.Exists(script & ".txt") OrElse waited > 100
                Thread.Sleep(100) : waited += 1
            Loop
            Assert.Equal("1:" & Config.exportfile, System.IO.File.ReadAllText(script & ".txt").Trim())
        Finally
            Config.exportall = False
            Config.exportseparate = False
            Config.exportlaunch_custom1 = 0
        End Try
    End Sub

    <Fact>
    Public Sub Export_quotes_writes_the_fraction_digits_of_the_quote()
        Assert.Contains("1235,44;", ExportQuote("ExpFrac", "FracItem", "1235.44", "[&Quote.Int],[&Quote.Frac];"))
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

        f.Answer = StartFixture.OpenFile(qci)
        f.Click("BarButtonItem21")

        Dim depot As Integer = CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots WHERE DepotName='Old'"))
        Dim item As Integer = CInt(f.Scalar("SELECT ID FROM Items WHERE DepotID=" & depot & " AND Item='Imported'"))
        Assert.Equal(5.0, CDbl(f.Scalar("SELECT Shares FROM Trans WHERE ID=" & item)))
        Assert.Equal(21.0, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & item)))
    End Sub

    ' ---- Backup, value chart ----

    <Fact>
    Public Sub Backup_then_restore_brings_back_the_saved_portfolios()
        Dim kept As Integer = NewDepot("BeforeBackup")
        Config.Backup_Directory = Path.Combine(f.Data, "backup")
        Directory.CreateDirectory(Config.Backup_Directory)
        f.Click("BarButtonItem48")
        Dim bak As String = Directory.GetFiles(Config.Backup_Directory, "*.bak").Single()
        f.Exec("DELETE FROM Depots WHERE DepotID=" & kept)
        ' First the file dialog, then the confirmation.
        f.Answer = Sub(dlg As Form)
                       If TypeOf dlg Is DevExpress.XtraEditors.XtraForm Then StartFixture.Accept()(dlg) Else StartFixture.OpenFile(bak)(dlg)
                   End Sub
        f.Click("BarButtonItem49")
        Assert.Equal("BeforeBackup", f.Scalar("SELECT DepotName FROM Depots WHERE DepotID=" & kept))
    End Sub

    <Fact>
    Public Sub Value_chart_shows_value_and_invested_of_the_trades_entered()
        Dim d As Integer = NewDepot("Worth")
        Dim id As Integer = NewItem(d, "Held")
        Dim today As Date = Now.Date
        Dim sqlDate = Function(x As Date) "'" & Format(x, "yyyyMMdd HH:mm:ss") & "'"
        ' Bought 10 at 100 (fee 5) three days ago and 5 at 110 yesterday; quoted 20, 22, 25.
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & "," & sqlDate(today.AddDays(-3).AddHours(10)) & ",1,10,100,5)")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & "," & sqlDate(today.AddDays(-1).AddHours(10)) & ",1,5,110,0)")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",20," & sqlDate(today.AddDays(-5).AddHours(17)) & ")")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",22," & sqlDate(today.AddDays(-2).AddHours(17)) & ")")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",25," & sqlDate(today.AddMinutes(1)) & ")")
        f.Ui(Sub() f.Form.Fill_Tables())
        f.SelectDepot(d)
        Dim worth As New Dictionary(Of Date, Double), invested As New Dictionary(Of Date, Double)
        f.Ui(Sub()
                 CType(f.Member("DockPanel1"), DevExpress.XtraBars.Docking.DockPanel).Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
                 Dim range As DevExpress.XtraEditors.ComboBoxEdit = f.Member("ComboBoxEdit2")
                 Dim kind As DevExpress.XtraEditors.ComboBoxEdit = f.Member("ComboBoxEdit3")
                 range.SelectedIndex = 0                     ' 7 days
                 If kind.SelectedIndex = 1 Then kind.SelectedIndex = 0
                 kind.SelectedIndex = 1                      ' value & invested
                 Dim chart As dotnetCHARTING.WinForms.Chart = f.Member("Chart2")
                 For Each e As dotnetCHARTING.WinForms.Element In chart.SeriesCollection(0).Elements
                     worth(e.XDateTime) = e.Close
                 Next
                 For Each e As dotnetCHARTING.WinForms.Element In chart.SeriesCollection(1).Elements
                     invested(e.XDateTime) = e.Close
                 Next
             End Sub)
        Assert.Equal(7, worth.Count)
        Assert.Equal(15 * 25.0, worth(today))
        Assert.Equal(15 * 22.0, worth(today.AddDays(-1)))
        Assert.Equal(10 * 22.0, worth(today.AddDays(-2)))
        Assert.Equal(10 * 20.0, worth(today.AddDays(-3)))
        Assert.Equal(0.0, worth(today.AddDays(-4)))
        Assert.Equal(1005.0 + 550.0, invested(today))
        Assert.Equal(1005.0, invested(today.AddDays(-2)))
        Assert.Equal(0.0, invested(today.AddDays(-6)))
    End Sub

    ' ---- Main grid ----

    <Fact>
    Public Sub Ctrl_C_puts_the_focused_cell_on_the_clipboard()
        ShowNewItem("CopyMe")
        Dim text As String = Nothing
        f.Ui(Sub()
                 Dim view As DevExpress.XtraGrid.Views.Grid.GridView = f.Member("GridView1")
                 view.FocusedColumn = view.Columns("Item")
                 view.Focus()
                 Clipboard.Clear()
             End Sub)
        ' The key as the form sees it first (KeyPreview).
        f.Ui(Sub() f.CallPrivate("OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C)))
        f.Ui(Sub() text = Clipboard.GetText())
        Assert.Equal("CopyMe", text)
    End Sub

    <Fact>
    Public Sub Enter_opens_the_focused_item_and_its_row_stays_focused()
        Dim d As Integer = NewDepot("Entered")
        Dim id As Integer = NewItem(d, "EnterA")
        NewItem(d, "EnterB")
        f.SelectDepot(d)
        f.FocusItem(id)
        Config.KeyClick = False
        Dim opened As Boolean = False
        f.Answer = Sub(dlg As Form)
                       opened = opened OrElse TypeOf dlg Is Item
                       dlg.Close()
                   End Sub
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = f.Member("GridView1")
        f.Ui(Sub()
                 Dim grid As DataGridView = StartFixture.Grids(view.GridControl).First()
                 grid.Focus()
                 GetType(DataGridView).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Enter)})
                 Application.DoEvents()
             End Sub)
        f.Answer = Nothing
        Assert.True(opened)
        Assert.Equal(id, CInt(view.GetRowCellValue(view.FocusedRowHandle, view.Columns("ID"))))
    End Sub

    <Fact>
    Public Sub Documents_cell_opens_the_popup_with_the_items_documents()
        Dim id As Integer = ShowNewItem("Papers")
        f.Exec("INSERT Docs (DocDate,ID,Name,FileName,FileType) VALUES ('20240102 10:00:00'," & id & ",'Report','report.txt',1)")
        f.Ui(Sub() f.Form.Fill_Tables())
        f.FocusItem(id)
        f.Ui(Sub()
                 Dim view As DevExpress.XtraGrid.Views.Grid.GridView = f.Member("GridView1")
                 Dim grid As DataGridView = view.GridControl.Controls(0).Controls.OfType(Of DataGridView)().First()
                 Dim col As Integer = grid.Columns("colDocs1").Index
                 Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(col, view.FocusedRowHandle, False)
                 GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid,
                     {New DataGridViewCellMouseEventArgs(col, view.FocusedRowHandle, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0))})
             End Sub)
        Dim popup As Control = f.Member("PopupContainerControl1")
        Assert.True(popup.Visible AndAlso popup.Parent IsNot Nothing AndAlso popup.Parent.Visible)
        Assert.True(popup.Parent.ClientRectangle.Contains(popup.Bounds))
        Assert.Equal(1, CType(f.Member("GridView6"), DevExpress.XtraGrid.Views.Grid.GridView).RowCount)
    End Sub

    <Fact>
    Public Sub Documents_popup_closed_gives_the_keys_back_to_the_grid()
        ShowNewItem("Closed")
        Dim focused As Boolean = False
        f.Ui(Sub()
                 Dim view As DevExpress.XtraGrid.Views.Grid.GridView = f.Member("GridView1")
                 Dim grid As DataGridView = StartFixture.Grids(view.GridControl).First()
                 StartFixture.Click(grid, grid.Columns("colDocs1").Index, view.FocusedRowHandle)
                 ' Escape closes the drop-down.
                 CType(CType(f.Member("PopupContainerControl1"), Control).Parent, ToolStripDropDown).Close(ToolStripDropDownCloseReason.Keyboard)
                 Application.DoEvents()
                 focused = grid.Focused
             End Sub)
        Assert.True(focused)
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
        ' The category shown was switched off in the settings: the next one that is on is shown.
        f.Ui(Sub()
                 Config.Ticker(0) = False
                 Config.Ticker(2) = True
                 TickerText(2, 1, 0) = "Second feed news"
                 f.CallPrivate("getTickerText", CShort(0), False)
             End Sub)
        Assert.Equal("Second feed news", TickerLabel(1).Text)
        Assert.Equal(5, CType(f.Member("Timer3"), Windows.Forms.Timer).Interval)
        ' The ticker would go on loading the feeds during the other tests.
        f.Ui(Sub()
                 Config.RSS_Enabled = False
                 f.Form.init_RSS_Timer(False)
             End Sub)
    End Sub

End Class
