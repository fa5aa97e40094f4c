' Menu and editor handlers of the Start form. They thin or copy instrument history in SQL Server,
' swap the order of depot tabs, and open chart, report, backup and import dialogs. They also store
' chart and diagram choices and redirect browser links. Database work opens a fresh SqlConnection
' from connectionString and closes it in Finally. Most handlers sound KeyClick before acting and
' ResultClick afterwards. Data-changing handlers reload the affected dataset tables and views
' (Fill_QC, Items, Depots and Tabs) so the grid and tabs show the new rows.
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports System.IO
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports System.ServiceProcess
Imports System.Deployment.Application

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Label1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GridView1.ClearSorting()
    End Sub

    Private Sub BarButtonItem36_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem36.ItemClick
        ' Intraday löschen
        Dim ID As Long
        ' A negative handle means no data row is focused (none, or a group row), so only the
        ' message q(442) is logged.
        If GridView1.FocusedRowHandle >= 0 Then
            ID = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID)
            Call Delete_Intraday(ID, GridView1.GetRowCellDisplayText(GridView1.FocusedRowHandle, colItem))
            FillQCID(ID)
        Else
            Call LogErr(q(442))
        End If
        ResultClick()

    End Sub

    Private Sub BarButtonItem38_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem38.ItemClick
        WaitOn()

        ' Intraday löschen
        Dim ID As Long
        Dim Name As String
        Dim Anz As Long
        Dim i As Long
        Dim l As Long = 0

        ' The first pass counts only data rows among the visible rows, so the progress maximum
        ' equals the number of Delete_Intraday calls in the second pass. For example, 3 group rows
        ' plus 10 data rows give RowCount 13 and l = 10.
        For i = 0 To GridView1.RowCount - 1
            If GridView1.IsGroupRow(GridView1.GetVisibleRowHandle(i)) = False Then
                l = l + 1
            End If
        Next

        Prog.Maximum = l
        ' The progress value starts at 1, rises once per deleted item and is reset to 0 after the
        ' refresh.
        BarEditItem1.EditValue = 1

        For i = 0 To GridView1.RowCount - 1
            If GridView1.IsGroupRow(GridView1.GetVisibleRowHandle(i)) = False Then
                ' The ID is read as display text and converted implicitly to Long, so it depends
                ' on colID showing a plain number.
                ID = GridView1.GetRowCellDisplayText(GridView1.GetVisibleRowHandle(i), colID)
                Name = GridView1.GetRowCellDisplayText(GridView1.GetVisibleRowHandle(i), colItem)
                Call Delete_Intraday(ID, Name)
                BarEditItem1.EditValue += 1
            End If
        Next

        ' The list is refreshed once after all items, not once per item.
        Fill_QC()

        ResultClick()
        WaitOff()

        BarEditItem1.EditValue = 0

    End Sub

    ''' <summary>
    ''' Reduces the Hist rows of one ID to the last quote of each calendar day. Those rows are
    ''' copied into TempTable, all of the ID's rows are deleted, and the copies are inserted back.
    ''' With 50 rows over 2 days, Anz = 50 and Anz2 = 2, so 48 is logged as removed.
    ''' </summary>
    Sub Delete_Intraday(ByVal ID As Long, ByVal Name As String)

        ' Intraday löschen
        Dim Anz As Long
        Dim Anz2 As Long

        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", cn)

        Try
            cn.Open()
            ' Temp. Tabelle herstellen

            cmd.CommandText = "if exists (select * from sysobjects where name = 'TempTable') drop table TempTable"                                           'Tabelle löschen
            cmd.ExecuteNonQuery()

            ' CONVERT style 112 gives yyyymmdd, so each group is one day and MAX picks that day's
            ' latest timestamp. A row is kept when its QuoteDate equals any of these maxima, so
            ' rows that share that exact timestamp all survive.
            cmd.CommandText = "SELECT ID, QuoteDate, Quote, High, Low, Open1, Close1, Volume INTO TempTable FROM Hist " & _
                "WHERE (ID =" & ID & ") AND (QuoteDate IN (SELECT MAX(QuoteDate) FROM Hist AS Hist_1 WHERE(ID =" & ID & ") GROUP BY CONVERT(char(8), QuoteDate, 112))) "
            cmd.ExecuteNonQuery()

            ' The transaction starts after TempTable is built. Only the delete, the reinsert and
            ' the drop are atomic, and a failure in either step rolls Hist back to its state
            ' before the delete.
            Dim tx As SqlTransaction = cn.BeginTransaction()
            cmd.Transaction = tx


            ' Items vorhanden
            ' vorhandene Intraday-Daten löschen
            Try
                cmd.CommandText = "DELETE FROM Hist WHERE ID=" & ID
                Anz = cmd.ExecuteNonQuery()
                If Anz > 0 Then
                    LogSQL(Anz, cmd.CommandText)
                    Log(Anz.ToString & " " & q(64))
                End If
            Catch err1 As Exception
                LogExc(err1)
                ' Return still runs the outer Finally, so the connection is closed. TempTable is
                ' then left in place until the next call drops it.
                tx.Rollback()
                Return
            End Try

            Try
                cmd.CommandText = "INSERT INTO Hist (ID, QuoteDate, Quote, High, Low, Open1, Close1, Volume) SELECT ID, QuoteDate, Quote, High, Low, Open1, Close1, Volume FROM TempTable"
                Anz2 = cmd.ExecuteNonQuery()
                If Anz2 > 0 Then
                    LogSQL(Anz2, cmd.CommandText)
                    Log(Anz2.ToString & " " & q(64))
                End If
            Catch err2 As Exception
                LogExc(err2)
                tx.Rollback()
                Return
            End Try

            cmd.CommandText = "if exists (select * from sysobjects where name = 'TempTable') drop table TempTable"                                           'Tabelle löschen
            cmd.ExecuteNonQuery()
            tx.Commit()

            ' Subtraction binds tighter than &, so Anz - Anz2, the number of removed rows, is
            ' computed before concatenation.
            Log(Name & " - " & Anz - Anz2 & " " & q(437) & " (" & Anz & "/" & Anz2 & ").")

        Catch ex As SqlException
            LogExc(ex)
        Catch Err As Exception
            LogExc(Err)
        Finally
            cn.Close()
        End Try
        ' Lets the form repaint between calls, which keeps the progress bar moving during the bulk
        ' loop.
        My.Application.DoEvents()

    End Sub

    Private Sub BarButtonItem39_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem39.ItemClick
        ' Item kopieren


        KeyClick()
        Application.DoEvents()
        Cursor = Cursors.WaitCursor

        Dim Anzahl As Long

        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", cn)
        Dim ID1, ID2 As Long
        Dim Name As String
        If GridView1.FocusedRowHandle >= 0 Then

            ' Item kopieren
            ID1 = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID)
            Name = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colItem)

            Try
                cn.Open()
                ' The copy is first named QC_Tmp until its new ID is known.
                cmd.CommandText = "INSERT INTO Items (Item, WKN, ISIN, TICKER,CurID,SL,SB,Comments,Hide,ExcludeFromExport,Skip,StockExchange,ServerID,CategoryTypeID,CategoryRegionID,CategorySectorID,CategoryCustomID,DepotID,Link,Link2) " & _
                    "Select 'QC_Tmp', WKN, ISIN, TICKER,CurID,SL,SB,Comments,Hide,ExcludeFromExport,Skip,StockExchange,ServerID,CategoryTypeID,CategoryRegionID,CategorySectorID,CategoryCustomID,DepotID, Link,Link2 from Items Where ID=" & ID1
                cmd.ExecuteNonQuery()

                ' SCOPE_IDENTITY is the ID of this connection's insert, whatever other rows carry
                ' 'QC_Tmp'.
                cmd.CommandText = "SELECT SCOPE_IDENTITY()"
                ' SCOPE_IDENTITY returns a numeric value that is converted implicitly to Long
                ' here.
                ID2 = cmd.ExecuteScalar

                ' The copy takes the source's Item name through a subquery, so both rows end up
                ' with the same name.
                cmd.CommandText = "Update Items Set Item=(Select Item from Items Where ID=" & ID1 & ") Where ID=" & ID2
                cmd.ExecuteNonQuery()

                ' The Hist copy and the Trans copy each have their own Try and no transaction. If
                ' one fails, it is logged while the new Items row and the other copy remain.
                Try
                    ' vorhandene Intraday-Daten kopieren
                    cmd.CommandText = "INSERT INTO Hist (ID, QuoteDate, Quote, High, Low, Open1, Close1, Volume) " & _
                        "SELECT " & ID2 & ", QuoteDate, Quote, High, Low, Open1, Close1, Volume FROM Hist Where ID=" & ID1

                    Anzahl = cmd.ExecuteNonQuery() 'insert Intraday ID
                Catch er As Exception
                    LogExc(er)
                End Try

                Try
                    cmd.CommandText = "INSERT INTO Trans (ID, TransDate, Type,Shares,Price,Fee) " & _
                        "SELECT " & ID2 & ", TransDate, Type,Shares,Price,Fee FROM Trans Where ID=" & ID1

                    Anzahl = cmd.ExecuteNonQuery() 'insert Transactions ID
                Catch es As Exception
                    LogExc(es)
                End Try

                Log(Name & " " & q(443) & " (" & ID1 & "/" & ID2 & ").")
                ' Items is reloaded before Fill_QC so that the new row is in the dataset the list
                ' is built from.
                ItemsTableAdapter.Fill(QCDataSet.Items)
                Fill_QC()

            Catch ex As SqlException
                LogExc(ex)
            Catch err As Exception
                LogExc(err)
            Finally
                cn.Close()
            End Try
        Else
            Call LogErr(q(442))
        End If
        Cursor = Cursors.Default
        ResultClick()

    End Sub

    ''' <summary>
    ''' Moves the selected depot one tab to the right by swapping its Pos with the tab at the next
    ''' index. The depot's DepotID is read from each tab's Tooltip. For example, at index 2 the
    ''' selected depot gets Pos 3, and the depot on tab 3 gets Pos 2.
    ''' </summary>
    Private Sub BarButtonItem40_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem40.ItemClick
        ' Depot One way

        Dim Position As Integer
        Dim Position_neu As Integer
        Dim Anz As Integer

        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", cn)

        KeyClick()

        Try
            Position = XtraTabControl1.SelectedTabPageIndex
            Position_neu = Position + 1

            ' Together with the guard in the left move, this keeps swaps within tab indices 1 to
            ' the Depots row count. Exit Sub inside Try still runs Finally but skips the reload
            ' below.
            If Position_neu > QCDataSet.Depots.Rows.Count Then Exit Sub

            cn.Open()
            ' This assumes each depot's Pos equals its tab index, which Tabs() is expected to
            ' restore after the reload.
            cmd.CommandText = "Update Depots SET Pos=" & Position_neu & " WHERE DepotID=" & CInt(XtraTabControl1.SelectedTabPage.Tooltip)
            Anz = cmd.ExecuteNonQuery

            cmd.CommandText = "Update Depots SET Pos=" & Position & " WHERE DepotID=" & CInt(XtraTabControl1.TabPages.Item(Position_neu).Tooltip)
            Anz = cmd.ExecuteNonQuery

            Log(q(450) & " (" & Position & "->" & Position_neu & ")")

        Catch ex As SqlException
            LogExc(ex)
        Catch Err As Exception
            LogExc(Err)
        Finally
            cn.Close()
        End Try

        ' The Depots table is reloaded and the tabs rebuilt in their new order, then the moved
        ' depot is selected again at its new index.
        DepotsTableAdapter.Fill(QCDataSet.Depots)
        Tabs()
        XtraTabControl1.SelectedTabPageIndex = Position_neu
        ResultClick()

    End Sub

    ''' <summary>
    ''' Mirror of the right move. The selected depot swaps Pos with the tab at the previous index.
    ''' </summary>
    Private Sub BarButtonItem41_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem41.ItemClick
        ' Depot One way

        Dim Position As Integer
        Dim Position_neu As Integer
        Dim Anz As Integer

        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", cn)

        KeyClick()

        Try
            Position = XtraTabControl1.SelectedTabPageIndex
            Position_neu = Position - 1

            ' Index 0 is never swapped, so the first depot tab cannot move left.
            If Position_neu < 1 Then Exit Sub

            cn.Open()
            cmd.CommandText = "Update Depots SET Pos=" & Position_neu & " WHERE DepotID=" & CInt(XtraTabControl1.SelectedTabPage.Tooltip)
            Anz = cmd.ExecuteNonQuery

            cmd.CommandText = "Update Depots SET Pos=" & Position & " WHERE DepotID=" & CInt(XtraTabControl1.TabPages.Item(Position_neu).Tooltip)
            Anz = cmd.ExecuteNonQuery

            Log(q(450) & " (" & Position & "->" & Position_neu & ")")

        Catch ex As SqlException
            LogExc(ex)
        Catch Err As Exception
            LogExc(Err)
        Finally
            cn.Close()
        End Try

        DepotsTableAdapter.Fill(QCDataSet.Depots)
        Tabs()
        XtraTabControl1.SelectedTabPageIndex = Position_neu
        ResultClick()

    End Sub

    Private Sub BarButtonItem42_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem42.ItemClick
        ' Chart
        If GridView1.FocusedRowHandle < 0 Then Exit Sub
        KeyClick()
        Dim ChartForm As New Chart ' New Chart
        ChartForm.SetData1(BindingContext, QCDataSet)
        ChartForm.ShowDialog()
    End Sub

    Private Sub BarButtonItem43_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem43.ItemClick
        ' WebLink Downloadmaster
        System.Diagnostics.Process.Start("http://evnomex.de/")
    End Sub

    Private Sub BarButtonItem44_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem44.ItemClick
        ' WebLink Forum
        System.Diagnostics.Process.Start("http://www.evnomex.de/index.php?id=16")
    End Sub

    Private Sub BarButtonItem35_ItemClick_1(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BarButtonItem35.ItemClick
        Try
            ' Opens whatever Config.Bank holds as a file, program or URL. An empty or invalid
            ' target is logged, not raised.
            Process.Start(Config.Bank)
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer3.Tick
        ' With the ticker on, Anzeige runs on each tick; otherwise getTickerText is called with
        ' the current TickerType and True.
        If Config.Ticker_on Then Call Anzeige() Else getTickerText(TickerType, True)
    End Sub

    Private Sub BarButtonItem46_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem46.ItemClick
        ' CSV-Import
        Configform.Import(2)
    End Sub

    Private Sub BarButtonItem48_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem48.ItemClick
        ' Backup
        KeyClick()
        QCbackup()
        ResultClick()
    End Sub

    Private Sub BarButtonItem49_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem49.ItemClick
        ' Restore
        KeyClick()
        QCrestore()
        ResultClick()
    End Sub

    Private Sub ComboBoxedit1_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.EditValueChanged
        ' Dropdown zoomfactor Chart
        On Error Resume Next
        KeyClick()
        Dim i, j As Integer
        ' Finds the index of the chosen entry by comparing it with items 0 to TimeRange; a later
        ' duplicate wins. If nothing matches, i stays 0. Choosing the third entry gives j = 2, so
        ' i = 2.
        For j = 0 To TimeRange
            If sender.editvalue = ComboBoxEdit1.Properties.Items(j) Then i = j
        Next
        Config.Chart_Range = i

        save_Configfile()
        Charting(GridView1.GetFocusedRowCellValue("ID"), i, False)
    End Sub

    Private Sub ComboBoxedit2_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit2.EditValueChanged
        ' Dropdown zoomfactor Value
        On Error Resume Next
        ' Changes made before Loaded is set, such as the initial selection, neither save the
        ' configuration nor redraw.
        If Loaded = False Then Exit Sub
        KeyClick()

        Dim i, j As Integer
        For j = 0 To TimeRange2
            If sender.editvalue = ComboBoxEdit2.Properties.Items(j) Then i = j
        Next
        Config.Chart_Range2 = i

        save_Configfile()
        ValueChart(Config.Diagram)

    End Sub

    Private Sub BarButtonItem50_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem50.ItemClick
        ' Reset Layout
        If System.IO.File.Exists(file_LayoutPanels_Default) Then
            DockManager1.RestoreLayoutFromXml(file_LayoutPanels_Default)
        End If
    End Sub

    ''' <summary>
    ''' Clears the clipboard first so stale text is not left behind. It then logs the text read back
    ''' from the clipboard, which shows what actually landed there.
    ''' </summary>
    Private Sub set_Clipboard(ByVal CellText As String)
        On Error Resume Next
        KeyClick()
        System.Windows.Forms.Clipboard.Clear()
        ' SetText throws on an empty string. On Error Resume Next then skips it, so an empty cell
        ' leaves the clipboard empty.
        System.Windows.Forms.Clipboard.SetText(CellText)
        Log(q(590) & ": " & System.Windows.Forms.Clipboard.GetText())
    End Sub

    Private Sub BarButtonItem51_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem51.ItemClick
        ' Copy Cell to Clipboard
        set_Clipboard(GridView1.GetRowCellDisplayText(GridView1.FocusedRowHandle, GridView1.FocusedColumn))
    End Sub

    Private Sub BarButtonItem52_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem52.ItemClick
        ' delete debug-files
        Update1.ShowDialog()
    End Sub

    Private Sub BarButtonItem53_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem53.ItemClick
        ' Report
        KeyClick()
        report.ShowDialog()
    End Sub

    Private Sub BarButtonItem54_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem54.ItemClick
        'Versions-Update
        Dim stDir As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Programs) & "\evnomex.de\QuoteCompiler QCfetcher.appref-ms"
        Process.Start(stDir)
        Me.Close()

    End Sub

    Private Sub GridControl1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub RepositoryItemGridLookUpEdit1_Enter(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub GridView6_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GridView6.DoubleClick
        Item.GET_Document(sender)
    End Sub

    Private Sub RepositoryItemHyperLinkEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemHyperLinkEdit1.Click

        Dim col As DevExpress.XtraGrid.Columns.GridColumn
        col = GridView1.FocusedColumn
        Dim s As String

        ' Only the two link columns react. Empty values are ignored, and a target that cannot be
        ' started is logged along with its text.
        If col Is colLink Or col Is colLink2 Then
            Try
                s = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, col)
                If s <> "" Then Process.Start(s)
            Catch ex As Exception
                LogExc(ex)
                LogErr(q(631) & ": " & s) ' unzulässige Adresse
            End Try
        End If
    End Sub

    Private Sub BarButtonItem55_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem55.ItemClick

        Configform.Load_Hist_Quotes(True, QCDataSet)

    End Sub

    ''' <summary>
    ''' Navi allows exactly one navigation inside the control and is reset after every event. Any
    ''' later navigation, such as a link click, is cancelled. The address shown in StatusText (the
    ''' hovered link) is opened by the default handler if it is an absolute http or https URI.
    ''' </summary>
    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating

        On Error Resume Next
        Dim myBrowser As System.Windows.Forms.WebBrowser = sender
        If Navi = True Then
            e.Cancel = False  ' navigation is allowed
        Else
            e.Cancel = True  'don't navigate to the page by this browser
            Dim target As Uri = Nothing
            If Uri.TryCreate(myBrowser.StatusText, UriKind.Absolute, target) AndAlso _
                (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) Then
                Process.Start(target.AbsoluteUri)  'navigate by another browser (Explorer)
            End If
        End If
        Navi = False
    End Sub

    Private Sub CheckEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.EditValueChanged
        ' Wahl chart/line
        Config.Chart_Linear = Not sender.editvalue
        save_Configfile()

        Init_Chart1()
        DrawChart()

    End Sub

    Private Sub BarEditItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEditItem2.ItemClick

    End Sub

    Private Sub ComboBoxEdit3_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit3.EditValueChanged
        ' Depots: Income / Performance / Value
        Config.Diagram = ComboBoxEdit3.SelectedIndex
        save_Configfile()
        ValueChart(Config.Diagram)

    End Sub


End Class
