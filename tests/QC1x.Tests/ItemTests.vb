Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports QC1x

' The item editor's jobs, run through the program's own code: the Item dialog is opened from the
' main window (edit item) on the shared StartFixture, and the job is done while it is shown.
Public Class WebFixture
    Implements IDisposable

    Public Const Port As Integer = 8129
    Private ReadOnly web As Process

    Public Sub New()
        Dim root As String = Path.GetDirectoryName(GetType(Start).Assembly.Location)
        Do Until Directory.Exists(Path.Combine(root, "stubs"))
            root = Path.GetDirectoryName(root)
        Loop
        web = Process.Start(New ProcessStartInfo("dotnet", """" & Path.Combine(root, "stubs/WebSites/bin/Debug/net10.0/WebSites.dll") & """ --port " & Port) With {.UseShellExecute = False})
        For i As Integer = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As Exception
                Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            web.Kill()
            web.WaitForExit(5000)
        Catch ex As Exception
        End Try
    End Sub
End Class

<Collection("Start")>
Public Class ItemTests
    Implements IClassFixture(Of WebFixture)

    Private ReadOnly f As StartFixture

    Public Sub New(fixture As StartFixture, web As WebFixture)
        f = fixture
        f.Answer = Nothing
        ' The click sound calls kernel32, which Mono does not have.
        Config.KeyClick = False
    End Sub

    Private Shared Function M(form As Object, name As String) As Object
        Return GetType(Item).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form)
    End Function

    Private Shared Function CallItem(form As Object, name As String, ParamArray args As Object()) As Object
        Return GetType(Item).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(form, args)
    End Function

    ''' <summary>Shows a page: 0 item, 1 SL/SB, 2 documents, 3 transactions, 4 historical quotes.</summary>
    Private Shared Sub Page(form As Object, index As Integer)
        CType(M(form, "XtraTabControl1"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex = index
    End Sub

    Private Shared Sub Press(form As Object, button As String)
        CType(M(form, button), Button).PerformClick()
    End Sub

    Private Function NewItem(name As String, Optional extra As String = "") As Integer
        f.Answer = StartFixture.Accept("D" & name)
        f.Click("BarButtonItem9")
        f.Answer = Nothing
        Dim depot As Integer = CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots"))
        f.Exec("INSERT Items (DepotID,Item,WKN,ISIN,TICKER,CurID,Hide,Skip,ExcludeFromExport" & If(extra = "", "", ",HistSource,StockExchange") & ") VALUES (" &
               depot & ",'" & name & "','W" & name & "','I" & name & "','T" & name & "',0,0,0,0" & If(extra = "", "", "," & extra) & ")")
        Dim id As Integer = CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
        f.Ui(Sub() f.Form.Fill_Tables())
        f.SelectDepot(depot)
        Return id
    End Function

    ''' <summary>A new item with two closing quotes: 10 on 2 January 2024, 11 on 3 January.</summary>
    Private Function NewItemWithQuotes(name As String) As Integer
        Dim id As Integer = NewItem(name)
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",10,'20240102 17:30:00')")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",11,'20240103 17:30:00')")
        Return id
    End Function

    ''' <summary>Opens the item dialog on the item, runs job while it is shown, then closes it
    ''' (other dialogs opened meanwhile go to answer, or are closed).</summary>
    Private Sub Edit(id As Integer, job As Action(Of Form), Optional answer As Action(Of Form) = Nothing)
        f.FocusItem(id)
        Dim done As Boolean = False
        Dim failed As Exception = Nothing
        f.Answer = Sub(dlg As Form)
                       If TypeOf dlg Is Item Then
                           If done Then Return
                           done = True
                           ' Run from the dialog's own message loop, not inside the timer that
                           ' answers dialogs, so that dialogs the job opens are answered too.
                           dlg.BeginInvoke(Sub()
                                               Try
                                                   job(dlg)
                                               Catch ex As Exception
                                                   failed = ex
                                               Finally
                                                   dlg.Close()
                                               End Try
                                           End Sub)
                       ElseIf answer IsNot Nothing Then
                           answer(dlg)
                       Else
                           dlg.Close()
                       End If
                   End Sub
        f.Click("BarButtonItem14")
        f.Answer = Nothing
        Assert.True(done)
        If failed IsNot Nothing Then Throw New Exception("in the item dialog", failed)
    End Sub

    Private Shared Function Grid(form As Object, name As String) As DevExpress.XtraGrid.Views.Grid.GridView
        Return M(form, name)
    End Function

    Private Shared Sub Focus(view As DevExpress.XtraGrid.Views.Grid.GridView, column As String, value As Object)
        For r As Integer = 0 To view.RowCount - 1
            If Object.Equals(view.GetRowCellValue(r, column), value) Then view.FocusedRowHandle = r
        Next
    End Sub

    ''' <summary>Types text into the first text box of a dialog (a VB InputBox) and presses its OK button.</summary>
    Private Shared Function Typing(text As String) As Action(Of Form)
        Return Sub(dlg As Form)
                   Dim box As TextBox = All(dlg).OfType(Of TextBox)().FirstOrDefault()
                   If box IsNot Nothing Then box.Text = text
                   If dlg.AcceptButton IsNot Nothing Then dlg.AcceptButton.PerformClick() Else dlg.Close()
               End Sub
    End Function

    Private Shared Function All(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) New Control() {x}.Concat(All(x)))
    End Function

    ' ---- Item fields ----

    <Fact>
    Public Sub Edited_fields_are_saved_to_the_item()
        Dim id As Integer = NewItem("Fields")
        Edit(id, Sub(dlg)
                     Dim wkn As TextBox = M(dlg, "WKNTextBox")
                     Dim isin As TextBox = M(dlg, "ISINTextBox")
                     wkn.Focus()
                     wkn.Text = "NEWWKN"
                     isin.Focus()
                     isin.Text = "DE0001"
                     wkn.Focus()
                 End Sub)
        Assert.Equal("NEWWKN", f.Scalar("SELECT WKN FROM Items WHERE ID=" & id))
        Assert.Equal("DE0001", f.Scalar("SELECT ISIN FROM Items WHERE ID=" & id))
    End Sub

    <Fact>
    Public Sub Stop_loss_and_stop_buy_are_saved_to_the_item()
        Dim id As Integer = NewItem("Stops")
        Edit(id, Sub(dlg)
                     Page(dlg, 1)
                     Dim sl As DevExpress.XtraEditors.TextEdit = M(dlg, "SLTextEdit")
                     Dim sb As DevExpress.XtraEditors.TextEdit = M(dlg, "SBTextEdit")
                     sl.Focus()
                     sl.Text = (12.5).ToString()
                     sb.Focus()
                     sb.Text = (30.25).ToString()
                     sl.Focus()
                 End Sub)
        Assert.Equal(12.5, CDbl(f.Scalar("SELECT SL FROM Items WHERE ID=" & id)))
        Assert.Equal(30.25, CDbl(f.Scalar("SELECT SB FROM Items WHERE ID=" & id)))
        Assert.Equal(12.5, f.Form.QCDataSet.Items.FindByID(id).SL)
    End Sub

    ' ---- Transactions and historical quotes ----

    <Fact>
    Public Sub Transactions_added_edited_and_deleted_are_saved_on_close()
        Dim id As Integer = NewItem("Trans")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240102 10:00:00',1,5,10,1)")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240103 10:00:00',1,6,11,1)")
        Edit(id, Sub(dlg)
                     Page(dlg, 3)
                     Dim view = Grid(dlg, "GridView3")
                     Focus(view, "Shares", 5.0)
                     view.SetRowCellValue(view.FocusedRowHandle, M(dlg, "colShares"), 7.0)
                     Focus(view, "Shares", 6.0)
                     Press(dlg, "SimpleButton6")
                     Dim t As QCDataSet.TransDataTable = f.Form.QCDataSet.Trans
                     Dim r As QCDataSet.TransRow = t.NewTransRow()
                     r.ID = 0 : r.TransDate = #2/1/2024# : r.Type = 2 : r.Shares = -3 : r.Price = 12
                     t.AddTransRow(r)
                 End Sub)
        Assert.Equal(7.0, CDbl(f.Scalar("SELECT Shares FROM Trans WHERE ID=" & id & " AND TransDate='20240102 10:00:00'")))
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Trans WHERE ID=" & id & " AND Shares=6")))
        Assert.Equal(-3.0, CDbl(f.Scalar("SELECT Shares FROM Trans WHERE ID=" & id & " AND Type=2")))
    End Sub

    <Fact>
    Public Sub Historical_quotes_added_edited_and_deleted_are_saved_on_close()
        Dim id As Integer = NewItemWithQuotes("Hist")
        Edit(id, Sub(dlg)
                     Page(dlg, 4)
                     Dim view = Grid(dlg, "GridView1")
                     Focus(view, "Quote", 10.0)
                     view.SetRowCellValue(view.FocusedRowHandle, M(dlg, "colQuote"), 10.5)
                     Focus(view, "Quote", 11.0)
                     Press(dlg, "SimpleButton5")
                     Dim h As QCDataSet.HistDataTable = f.Form.QCDataSet.Hist
                     Dim r As QCDataSet.HistRow = h.NewHistRow()
                     r.ID = 0 : r.QuoteDate = #1/4/2024 5:30:00 PM# : r.Quote = 12
                     h.AddHistRow(r)
                 End Sub)
        Assert.Equal(10.5, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id & " AND QuoteDate<'20240103 00:00:00'")))
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & id & " AND Quote=11")))
        Assert.Equal(12.0, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id & " AND QuoteDate>'20240104 00:00:00'")))
    End Sub

    <Fact>
    Public Sub New_transaction_is_typed_cell_by_cell_and_saved_when_its_row_is_left()
        Dim id As Integer = NewItem("Typed")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240102 10:00:00',1,5,10,1)")
        Edit(id, Sub(dlg)
                     Page(dlg, 3)
                     Dim cells As DataGridView = StartFixture.Grids(M(dlg, "GridControl2")).First()
                     cells.CurrentCell = cells(StartFixture.Column(cells, M(dlg, "colShares")), cells.NewRowIndex)
                     StartFixture.TypeRow(cells, "8", (12.5).ToString(), "2")
                 End Sub)
        Assert.Equal(12.5, CDbl(f.Scalar("SELECT Price FROM Trans WHERE ID=" & id & " AND Shares=8 AND Fee=2")))
    End Sub

    <Fact>
    Public Sub Click_on_another_row_after_a_new_transaction_keeps_the_clicked_cell()
        Dim id As Integer = NewItem("Clicked")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240102 10:00:00',1,5,10,1)")
        Edit(id, Sub(dlg)
                     Page(dlg, 3)
                     Dim cells As DataGridView = StartFixture.Grids(M(dlg, "GridControl2")).First()
                     Dim shares As Integer = StartFixture.Column(cells, M(dlg, "colShares"))
                     StartFixture.Click(cells, shares, cells.NewRowIndex)
                     cells.BeginEdit(True)
                     cells.EditingControl.Text = "8"
                     StartFixture.Click(cells, shares, 0)
                     Assert.Equal(shares, cells.CurrentCell.ColumnIndex)
                     Assert.Equal(5.0, CDbl(cells.CurrentCell.Value))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Refused_date_in_a_new_transaction_then_a_click_on_another_row_stores_nothing()
        Dim id As Integer = NewItem("Refused")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240102 10:00:00',1,5,10,1)")
        Edit(id, Sub(dlg)
                     Page(dlg, 3)
                     Dim cells As DataGridView = StartFixture.Grids(M(dlg, "GridControl2")).First()
                     Dim dates As Integer = StartFixture.Column(cells, M(dlg, "colTransDate"))
                     StartFixture.Click(cells, dates, cells.NewRowIndex)
                     cells.BeginEdit(True)
                     cells.EditingControl.Text = "32.13.2024"
                     StartFixture.Click(cells, dates, 0)
                     Assert.Equal(2, cells.Rows.GetRowCount(DataGridViewElementStates.Visible))
                     GetType(Control).GetMethod("ProcessDialogKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(cells.EditingControl, {Keys.Escape})
                     Application.DoEvents()
                     Assert.Equal(1, Grid(dlg, "GridView3").DataRowCount)
                 End Sub)
        Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM Trans WHERE ID=" & id)))
    End Sub

    <Fact>
    Public Sub Cleared_price_is_stored_empty_and_a_cleared_date_is_refused_by_the_row_check()
        Dim id As Integer = NewItem("Cleared")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240102 10:00:00',1,5,10,1)")
        Edit(id, Sub(dlg)
                     Page(dlg, 3)
                     Dim cells As DataGridView = StartFixture.Grids(M(dlg, "GridControl2")).First()
                     Dim dates As Integer = StartFixture.Column(cells, M(dlg, "colTransDate"))
                     cells.CurrentCell = cells(StartFixture.Column(cells, M(dlg, "colPrice")), 0)
                     cells.BeginEdit(True)
                     cells.EditingControl.Text = ""
                     StartFixture.Click(cells, dates, cells.NewRowIndex)
                     cells.BeginEdit(True)
                     cells.EditingControl.Text = ""
                     StartFixture.Click(cells, dates, 0)
                     Assert.Equal(1, cells.CurrentCell.RowIndex)
                     Assert.Equal(q(602), cells.CurrentRow.ErrorText)
                 End Sub)
        Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM Trans WHERE ID=" & id & " AND Price IS NULL")))
        Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM Trans WHERE ID=" & id)))
    End Sub

    <Fact>
    Public Sub Escape_on_an_edited_transaction_gives_its_stored_value_back()
        Dim id As Integer = NewItem("Restored")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240102 10:00:00',1,5,10,1)")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240103 10:00:00',1,6,11,1)")
        Dim shares As Object = Nothing
        Edit(id, Sub(dlg)
                     Page(dlg, 3)
                     Dim cells As DataGridView = StartFixture.Grids(M(dlg, "GridControl2")).First()
                     Dim view = Grid(dlg, "GridView3")
                     Dim row As Integer = If(CDbl(view.GetRowCellValue(0, "Shares")) = 6, 0, 1)
                     ' The row the grid did not start on: its edit begins with the click.
                     StartFixture.Click(cells, StartFixture.Column(cells, M(dlg, "colShares")), 1 - row)
                     StartFixture.Click(cells, StartFixture.Column(cells, M(dlg, "colShares")), row)
                     cells.BeginEdit(True)
                     cells.EditingControl.Text = "7"
                     StartFixture.Key(cells, Keys.Tab)
                     GetType(Control).GetMethod("ProcessDialogKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(cells, {Keys.Escape})
                     shares = view.GetRowCellValue(row, "Shares")
                 End Sub)
        Assert.Equal(6.0, CDbl(shares))
        Assert.Equal(6.0, CDbl(f.Scalar("SELECT Shares FROM Trans WHERE ID=" & id & " AND TransDate='20240103 10:00:00'")))
    End Sub

    <Fact>
    Public Sub Quote_typed_after_Tab_off_the_last_cell_of_the_row_before_is_stored()
        Dim id As Integer = NewItem("Tabbed")
        Dim focused As Boolean = False
        Edit(id, Sub(dlg)
                     Page(dlg, 4)
                     Dim cells As DataGridView = StartFixture.Grids(M(dlg, "GridControl1")).First()
                     Dim dates As Integer = StartFixture.Column(cells, M(dlg, "colQuoteDate"))
                     cells.Focus()
                     cells.CurrentCell = cells(dates, cells.NewRowIndex)
                     Dim texts As String() = {Format(#4/2/2024#, "d"), "160", "12345", "158", "160", "158", "161"}
                     For i As Integer = 0 To texts.Length - 1
                         If i > 0 Then StartFixture.Key(cells, Keys.Tab)
                         cells.BeginEdit(True)
                         cells.EditingControl.Text = texts(i)
                         cells.EditingControl.Focus()
                     Next
                     ' Tab off High, the last cell: the editor hands the key on and the dialog moves the focus.
                     GetType(Control).GetMethod("ProcessDialogKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(cells.EditingControl, {Keys.Tab})
                     Application.DoEvents()
                     focused = dlg.ActiveControl.ContainsFocus
                     cells.CurrentCell = cells(dates, cells.NewRowIndex)
                     StartFixture.TypeRow(cells, Format(#4/3/2024#, "d"), "161")
                 End Sub)
        Assert.True(focused)
        Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
    End Sub

    <Fact>
    Public Sub Untouched_new_quote_row_is_dropped_when_left_or_deleted()
        Dim id As Integer = NewItemWithQuotes("Untouched")
        Edit(id, Sub(dlg)
                     Page(dlg, 4)
                     Dim cells As DataGridView = StartFixture.Grids(M(dlg, "GridControl1")).First()
                     Dim view = Grid(dlg, "GridView1")
                     StartFixture.Click(cells, 1, cells.NewRowIndex)
                     StartFixture.Click(cells, 1, 0)
                     Assert.Equal(2, view.DataRowCount)
                     Assert.Equal(0, view.FocusedRowHandle)
                     Assert.Equal(0, cells.CurrentCell.RowIndex)
                     StartFixture.Click(cells, 1, cells.NewRowIndex)
                     Press(dlg, "SimpleButton5")
                     Application.DoEvents()
                     Assert.Equal(2, cells.NewRowIndex)
                 End Sub)
        Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
    End Sub

    <Fact>
    Public Sub Source_look_up_shows_all_four_entries()
        Dim id As Integer = NewItem("Src")
        Dim shown As Boolean = False
        Edit(id, Sub(dlg)
                     Page(dlg, 4)
                     Dim src As DevExpress.XtraEditors.LookUpEdit = M(dlg, "LookUpEdit2")
                     src.ShowPopup()
                     Dim dropDown As ToolStripDropDown = GetType(DevExpress.XtraEditors.PopupBaseEdit).GetField("dropDown", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(src)
                     Dim list As ListView = CType(dropDown.Items(0), ToolStripControlHost).Control
                     shown = list.Items.Count = 4 AndAlso list.GetItemRect(3).Bottom <= list.ClientSize.Height
                     src.ClosePopup()
                 End Sub)
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub Item_editor_opened_and_closed_many_times_leaves_no_control_host_to_the_finalizer()
        Dim id As Integer = NewItem("Gc")
        For i As Integer = 1 To 5
            Edit(id, Sub(dlg)
                         Page(dlg, 4)
                         For Each name As String In {"LookUpEdit2", "DateEdit1"}
                             CType(M(dlg, name), DevExpress.XtraEditors.PopupBaseEdit).ShowPopup()
                             CType(M(dlg, name), DevExpress.XtraEditors.PopupBaseEdit).ClosePopup()
                         Next
                     End Sub)
        Next
        ' Mono disposes a control host's control on the finalizer thread, which kills the process.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Edit(id, Sub(dlg) Page(dlg, 4))
    End Sub

    <Fact>
    Public Sub Delete_intraday_keeps_the_last_quote_of_each_day_and_refills_the_grid()
        Dim id As Integer = NewItem("Intraday")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",10,'20240102 10:00:00')")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",11,'20240102 17:30:00')")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",12,'20240103 09:00:00')")
        Dim rows As Integer
        Edit(id, Sub(dlg)
                     Page(dlg, 4)
                     Press(dlg, "SimpleButton16")
                     rows = Grid(dlg, "GridView1").RowCount
                 End Sub)
        Assert.Equal(2, rows)
        Assert.Equal(11.0, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id & " AND QuoteDate<'20240103 00:00:00'")))
    End Sub

    <Fact>
    Public Sub Historical_quotes_are_downloaded_for_the_chosen_range()
        ' BASF on Ariva (HistSource 2), Xetra (exchange 0), as the web stand-in's data has it.
        Dim id As Integer = NewItem("BASF", "2,0")
        f.Exec("UPDATE Items SET WKN='BASF11', ISIN='DE000BASF111', TICKER='BAS' WHERE ID=" & id)
        f.Ui(Sub() f.Form.Fill_Tables())
        Config.UseProxy = True
        Config.ProxyName = "127.0.0.1"
        Config.ProxyPort = WebFixture.Port
        Edit(id, Sub(dlg)
                     Page(dlg, 4)
                     CType(M(dlg, "DateEdit1"), DevExpress.XtraEditors.DateEdit).EditValue = #1/2/2024#
                     CType(M(dlg, "DateEdit2"), DevExpress.XtraEditors.DateEdit).EditValue = #1/5/2024#
                     Press(dlg, "SimpleButton14")
                 End Sub)
        Assert.Equal(44.11, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id & " AND QuoteDate>='20240102 00:00:00' AND QuoteDate<'20240103 00:00:00'")), 2)
        Assert.True(CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & id)) >= 3)
    End Sub

    <Fact>
    Public Sub Split_divides_the_quotes_before_the_focused_one()
        Dim id As Integer = NewItem("Split")
        f.Exec("INSERT Hist (ID,Quote,Volume,QuoteDate) VALUES (" & id & ",100,10,'20240102 17:30:00')")
        f.Exec("INSERT Hist (ID,Quote,Volume,QuoteDate) VALUES (" & id & ",52,30,'20240103 17:30:00')")
        Edit(id, Sub(dlg)
                     Page(dlg, 4)
                     Focus(Grid(dlg, "GridView1"), "Quote", 52.0)
                     Press(dlg, "SimpleButton7")
                 End Sub, Typing("2"))
        Assert.Equal(50.0, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id & " AND QuoteDate<'20240103 00:00:00'")))
        Assert.Equal(20L, CLng(f.Scalar("SELECT Volume FROM Hist WHERE ID=" & id & " AND QuoteDate<'20240103 00:00:00'")))
        Assert.Equal(52.0, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id & " AND QuoteDate>'20240103 12:00:00'")))
    End Sub

    <Fact>
    Public Sub Each_grid_is_exported_as_xls_txt_and_htm()
        Dim id As Integer = NewItem("Export")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",77.25,'20240102 17:30:00')")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240102 10:00:00',1,4321,10,1)")
        Config.exportfile = Path.Combine(f.Data, "itemexport.csv")
        Dim found As New List(Of String)
        Edit(id, Sub(dlg)
                     For Each b In {"SimpleButton8", "SimpleButton9", "SimpleButton10", "SimpleButton13", "SimpleButton12", "SimpleButton11"}
                         Page(dlg, If(b = "SimpleButton8" Or b = "SimpleButton9" Or b = "SimpleButton10", 4, 3))
                         Press(dlg, b)
                         Dim ext As String = If(b = "SimpleButton8" Or b = "SimpleButton13", "xls", If(b = "SimpleButton9" Or b = "SimpleButton12", "txt", "htm"))
                         found.Add(File.ReadAllText(Path.Combine(f.Data, "itemexport." & ext)))
                     Next
                 End Sub)
        For i As Integer = 0 To 2
            Assert.Contains("77", found(i))
            Assert.DoesNotContain("4321", found(i))
        Next
        For i As Integer = 3 To 5
            Assert.Contains("4321", found(i))
        Next
    End Sub

    <Fact>
    Public Sub Money_weighted_return_of_the_entered_transactions()
        ' Bought 10 at 100 two years ago, worth 121 now: 21 % in two years is 10 % a year.
        Dim id As Integer = NewItem("Return")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",121,'" & Format(Now, "yyyyMMdd HH:mm:ss") & "')")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'" & Format(Now.AddDays(-730), "yyyyMMdd HH:mm:ss") & "',1,10,100,0)")
        f.Ui(Sub() f.Form.Fill_Tables())
        Dim text As String = ""
        Edit(id, Sub(dlg)
                     CType(dlg, Item).Rendite1()
                     text = CType(f.Member("LabelControl1"), Control).Text
                 End Sub)
        Dim line As String = text.Split({vbNewLine}, StringSplitOptions.None).First(Function(l) l.StartsWith("Rendite = "))
        Assert.Equal(10.0, CDbl(line.Substring(10)), 6)
        Assert.Contains("BMV = 1000", text)

        ' 10 more bought at 110 a year ago, half way through the two years: its 1100 counts half,
        ' so R = (2420 - 1000 - 1100) / (1000 + 550).
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'" & Format(Now.AddDays(-365), "yyyyMMdd HH:mm:ss") & "',1,10,110,0)")
        f.Ui(Sub() f.Form.Fill_Tables())
        Edit(id, Sub(dlg)
                     CType(dlg, Item).Rendite1()
                     text = CType(f.Member("LabelControl1"), Control).Text
                 End Sub)
        line = text.Split({vbNewLine}, StringSplitOptions.None).First(Function(l) l.StartsWith("Rendite = "))
        Assert.Equal(((1 + 320 / 1550) ^ 0.5 - 1) * 100, CDbl(line.Substring(10)), 6)
    End Sub

    ' ---- Documents ----

    Private Shared Sub ChooseType(dlg As Object, type As Integer)
        Page(dlg, 2)
        CType(M(dlg, "ImageComboBoxEdit1"), DevExpress.XtraEditors.ImageComboBoxEdit).EditValue = type
    End Sub

    <Fact>
    Public Sub File_is_uploaded_as_a_document_and_opened()
        Dim id As Integer = NewItem("DocFile")
        Dim file As String = Path.Combine(f.Data, "report.txt")
        System.IO.File.WriteAllText(file, "quarterly report")
        ' Where GET_Document writes it (the InternetCache folder, "\" and the name).
        Dim opened As String = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache) & "\report.txt"
        If System.IO.File.Exists(opened) Then System.IO.File.Delete(opened)
        Edit(id, Sub(dlg)
                     ChooseType(dlg, 1)
                     CType(M(dlg, "TextEdit2"), DevExpress.XtraEditors.TextEdit).Text = "Q report"
                     CallItem(dlg, "ButtonEdit1_ButtonClick", M(dlg, "ButtonEdit1"), Nothing)
                     Press(dlg, "SimpleButton18")
                     Dim view = Grid(dlg, "GridView4")
                     Focus(view, "Name", "Q report")
                     CType(dlg, Item).GET_Document(view)
                 End Sub, StartFixture.OpenFile(file))
        Assert.Equal("report.txt", f.Scalar("SELECT FileName FROM Docs WHERE ID=" & id & " AND Name='Q report' AND FileType=1"))
        Assert.Equal("quarterly report", System.IO.File.ReadAllText(opened))
        System.IO.File.Delete(opened)
    End Sub

    <Fact>
    Public Sub Clipboard_picture_is_uploaded_as_a_document()
        Dim id As Integer = NewItem("DocPic")
        ' Mono 6.8's X11 clipboard gives the format "Bitmap" the atom XA_BITMAP and never reads a
        ' reply under that atom (the image case is left open there), so ContainsImage is True while
        ' GetImage is Nothing. Under an atom of its own the picture goes through the X selection
        ' like any serializable format; the format's atom is put back afterwards.
        Dim format As DataFormats.Format = DataFormats.GetFormat(DataFormats.Bitmap)
        Dim atom As FieldInfo = If(Type.GetType("Mono.Runtime") Is Nothing, Nothing,
                                   GetType(DataFormats.Format).GetField("id", BindingFlags.Instance Or BindingFlags.NonPublic))
        Dim old As Integer = format.Id
        Dim picture As New Drawing.Bitmap(4, 3)
        picture.SetPixel(1, 1, Drawing.Color.Red)
        Dim shown As Boolean
        Try
            If atom IsNot Nothing Then atom.SetValue(format, DataFormats.GetFormat("QC1x.Tests.Bitmap").Id)
            Edit(id, Sub(dlg)
                         Clipboard.SetImage(picture)
                         ChooseType(dlg, 6)
                         shown = CType(M(dlg, "PictureBox1"), PictureBox).Image IsNot Nothing
                         CType(M(dlg, "TextEdit2"), DevExpress.XtraEditors.TextEdit).Text = "Shot"
                         Press(dlg, "SimpleButton18")
                     End Sub)
        Finally
            If atom IsNot Nothing Then atom.SetValue(format, old)
        End Try
        Assert.True(shown)
        Assert.Equal("Screenshot.bmp", f.Scalar("SELECT FileName FROM Docs WHERE ID=" & id & " AND Name='Shot' AND FileType=6"))
        Using stored As New Drawing.Bitmap(New MemoryStream(CType(f.Scalar("SELECT Doc FROM Docs WHERE ID=" & id), Byte())))
            Assert.Equal(4, stored.Width)
            Assert.Equal(Drawing.Color.Red.ToArgb(), stored.GetPixel(1, 1).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub Text_is_uploaded_as_a_note()
        Dim id As Integer = NewItem("DocText")
        Edit(id, Sub(dlg)
                     ChooseType(dlg, 7)
                     CType(M(dlg, "TextEdit2"), DevExpress.XtraEditors.TextEdit).Text = "Note"
                     CType(M(dlg, "MemoExEdit1"), DevExpress.XtraEditors.MemoExEdit).EditValue = "Buy more" & vbCrLf & "at 40"
                     Press(dlg, "SimpleButton18")
                 End Sub)
        Assert.Equal("Buy moreat.txt", f.Scalar("SELECT FileName FROM Docs WHERE ID=" & id & " AND FileType=7"))
        Assert.Equal("Buy more" & vbCrLf & "at 40", System.Text.Encoding.Default.GetString(f.Scalar("SELECT Doc FROM Docs WHERE ID=" & id)))
    End Sub

    <Fact>
    Public Sub Documents_stay_counted_in_the_main_grid_after_another_items_editor_closes()
        Dim id As Integer = NewItem("DocKept")
        f.Exec("INSERT Items (DepotID,Item,WKN,CurID,Hide,Skip,ExcludeFromExport) SELECT DepotID,'DocOther','WDocOther',0,0,0,0 FROM Items WHERE ID=" & id)
        Dim other As Integer = CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
        f.Ui(Sub() f.Form.Fill_Tables())
        f.SelectDepot(CInt(f.Scalar("SELECT DepotID FROM Items WHERE ID=" & id)))
        Edit(id, Sub(dlg)
                     ChooseType(dlg, 7)
                     CType(M(dlg, "TextEdit2"), DevExpress.XtraEditors.TextEdit).Text = "Kept"
                     CType(M(dlg, "MemoExEdit1"), DevExpress.XtraEditors.MemoExEdit).EditValue = "Hold"
                     Press(dlg, "SimpleButton18")
                 End Sub)
        Edit(other, Sub(dlg)
                    End Sub)
        f.FocusItem(id)
        Dim count As Object = Nothing
        f.Ui(Sub() count = CType(f.Member("GridView1"), DevExpress.XtraGrid.Views.Grid.GridView).GetFocusedRowCellValue(f.Member("colDocs1")))
        Assert.Equal(1, CInt(count))
    End Sub

    <Fact>
    Public Sub Link_is_uploaded_and_the_document_deleted()
        Dim id As Integer = NewItem("DocLink")
        Dim count As Integer
        Edit(id, Sub(dlg)
                     ChooseType(dlg, 8)
                     CType(M(dlg, "TextEdit2"), DevExpress.XtraEditors.TextEdit).Text = "Home"
                     CType(M(dlg, "ButtonEdit1"), DevExpress.XtraEditors.ButtonEdit).EditValue = "http://www.example.com/basf"
                     Press(dlg, "SimpleButton18")
                     count = CInt(f.Scalar("SELECT COUNT(*) FROM Docs WHERE ID=" & id & " AND FileName='http://www.example.com/basf'"))
                     Dim view = Grid(dlg, "GridView4")
                     Focus(view, "Name", "Home")
                     CallItem(dlg, "RepositoryItemButtonEdit1_ButtonClick", M(dlg, "RepositoryItemButtonEdit1"), Nothing)
                 End Sub, StartFixture.Accept())
        Assert.Equal(1, count)
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Docs WHERE ID=" & id)))
    End Sub

    ' ---- Error paths ----

    <Fact>
    Public Sub Quote_of_zero_or_none_is_refused_with_its_message()
        Dim id As Integer = NewItem("Valid")
        Dim zero As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs = Nothing
        Dim none As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs = Nothing
        Edit(id, Sub(dlg)
                     Dim h As QCDataSet.HistDataTable = f.Form.QCDataSet.Hist
                     Dim v As New DataView(h)
                     Dim r As DataRowView = v.AddNew()
                     r("ID") = id : r("Quote") = 0
                     zero = New DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs(r)
                     CallItem(dlg, "GridView1_ValidateRow", M(dlg, "GridView1"), zero)
                     r("Quote") = DBNull.Value
                     none = New DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs(r)
                     CallItem(dlg, "GridView1_ValidateRow", M(dlg, "GridView1"), none)
                     r.CancelEdit()
                 End Sub)
        Assert.False(zero.Valid)
        Assert.Equal(q(603) & " " & q(604), zero.ErrorText)
        Assert.False(none.Valid)
    End Sub

    <Fact>
    Public Sub File_over_one_MiB_is_refused()
        Dim id As Integer = NewItem("BigFile")
        Dim file As String = Path.Combine(f.Data, "big.pdf")
        System.IO.File.WriteAllBytes(file, New Byte(1024 * 1024) {})
        Dim enabled As Boolean = True
        Edit(id, Sub(dlg)
                     ChooseType(dlg, 2)
                     CallItem(dlg, "ButtonEdit1_ButtonClick", M(dlg, "ButtonEdit1"), Nothing)
                     enabled = CType(M(dlg, "SimpleButton18"), Control).Enabled
                 End Sub, StartFixture.OpenFile(file))
        Assert.False(enabled)
        Assert.Contains(q(625), System.IO.File.ReadAllText(Module1.file_Log))
    End Sub

    <Fact>
    Public Sub Invalid_link_is_not_saved()
        Dim id As Integer = NewItem("BadLink")
        Edit(id, Sub(dlg)
                     ChooseType(dlg, 8)
                     CType(M(dlg, "ButtonEdit1"), DevExpress.XtraEditors.ButtonEdit).EditValue = "no address here"
                     Press(dlg, "SimpleButton18")
                 End Sub)
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Docs WHERE ID=" & id)))
        Assert.Contains(q(631) & ": no address here", File.ReadAllText(Module1.file_Log))
    End Sub

    <Fact>
    Public Sub Type_picked_from_the_cell_list_gives_the_keys_back_to_the_grid()
        Dim id As Integer = NewItem("Picked")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & id & ",'20240102 10:00:00',1,5,10,1)")
        Dim focused As Boolean = False
        Edit(id, Sub(dlg)
                     Page(dlg, 3)
                     Dim cells As DataGridView = StartFixture.Grids(M(dlg, "GridControl2")).First()
                     cells.CurrentCell = cells(StartFixture.Column(cells, M(dlg, "colType")), 0)
                     cells.BeginEdit(True)
                     Dim dropDown As ToolStripDropDown = GetType(DevExpress.XtraGrid.Views.Base.ColumnView).GetField("choicesDropDown", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Grid(dlg, "GridView3"))
                     Dim list As ListBox = CType(dropDown.Items(0), ToolStripControlHost).Control
                     list.SelectedIndex = 1
                     GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(list, {EventArgs.Empty})
                     Application.DoEvents()
                     focused = cells.Focused
                 End Sub)
        Assert.True(focused)
    End Sub

    <Fact>
    Public Sub Escape_in_a_cell_gives_the_keys_back_to_the_grid()
        Dim id As Integer = NewItemWithQuotes("Escaped")
        Dim focused As Boolean = False
        Edit(id, Sub(dlg)
                     Page(dlg, 4)
                     Dim cells As DataGridView = StartFixture.Grids(M(dlg, "GridControl1")).First()
                     cells.CurrentCell = cells(StartFixture.Column(cells, M(dlg, "colQuote")), 0)
                     cells.BeginEdit(True)
                     cells.EditingControl.Text = "50"
                     ' The editor gets the key first and hands it to the grid.
                     GetType(Control).GetMethod("ProcessDialogKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(cells.EditingControl, {Keys.Escape})
                     focused = cells.Focused
                 End Sub)
        Assert.True(focused)
    End Sub

End Class
