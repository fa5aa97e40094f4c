' Loads the QCview rows from SQL Server into the form's QCDataSet, either all at once or one row
' by Id, and works out each holding's annual return from its Trans records. Fill_QC and FillQCID
' both pass each filled row to Rendite. Rendite opens its own connection and overwrites APR only
' when the row has a nonzero Quantity and usable transactions. The rest of the code builds the tab
' strip: Tabs creates tab 0 plus one tab per depot and stores each depot ID in the tab's Tooltip.
' FilterTab reads that Tooltip to filter the grid's DepotID column and to enable or disable
' toolbar buttons. Tab changes and the layout buttons lead back into FilterTab, the charts and
' ResultClick.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Replaces the whole QCview table with a fresh read of QCview. The GetValue ordinals must
    ''' follow the SELECT list exactly, so adding or reordering a column means renumbering every
    ''' line below. The connection is opened before the Try, so a failed Open reaches the caller
    ''' instead of LogExc.
    ''' </summary>
    Sub Fill_QC()
        Dim cmd As SqlCommand
        Dim myData As SqlDataReader
        Dim myConnection As SqlConnection = New SqlConnection(connectionString)

        cmd = New SqlCommand("", myConnection)
        myConnection.Open()
        ' Clearing first makes each call a full replacement rather than an append.
        QCDataSet.QCview.Clear()

        Try
            cmd.CommandText = "SELECT ID, Item, WKN, ISIN, TICKER, Quote, Last, Lastx, " & _
                "Volume, Open1, Close1, Low, High, W52Low, W52High, Min, Max, Volatility, SL, SB, APR, Comments, Hide, ExcludeFromExport, Skip, StockExchange, ServerID, CategoryTypeID, CategoryRegionID, DepotID, QuoteDate, CurID, CurRate, " & _
                " CategorySectorID, CategoryCustomID, FeesX, Quantity, InvestX, DividendsX, Link, Link2, Fees, Dividends, Invest, Docs1 " & _
                " FROM QCview"
            myData = cmd.ExecuteReader()
            Do While myData.Read()
                Dim newrow As QCDataSet.QCviewRow = CType(QCDataSet.QCview.NewRow, QCDataSet.QCviewRow)
                newrow.Id = CInt(myData.GetValue(0))
                newrow.Item = CStr(myData.GetValue(1))
                newrow.WKN = CStr(myData.GetValue(2))
                newrow.ISIN = CStr(myData.GetValue(3))
                newrow.TICKER = CStr(myData.GetValue(4))
                ' Nullable numeric columns become 0 rather than DBNull.
                If Not myData.IsDBNull(5) Then newrow.Quote = CDbl(myData.GetValue(5)) Else newrow.Quote = 0
                If Not myData.IsDBNull(6) Then newrow.Last = CDbl(myData.GetValue(6)) Else newrow.Last = 0
                If Not myData.IsDBNull(7) Then newrow.Lastx = CDbl(myData.GetValue(7)) Else newrow.Lastx = 0
                If Not myData.IsDBNull(8) Then newrow.Volume = CLng(myData.GetValue(8)) Else newrow.Volume = 0
                If Not myData.IsDBNull(9) Then newrow.Open1 = CDbl(myData.GetValue(9)) Else newrow.Open1 = 0
                If Not myData.IsDBNull(10) Then newrow.Close1 = CDbl(myData.GetValue(10)) Else newrow.Close1 = 0
                If Not myData.IsDBNull(11) Then newrow.Low = CDbl(myData.GetValue(11)) Else newrow.Low = 0
                If Not myData.IsDBNull(12) Then newrow.High = CDbl(myData.GetValue(12)) Else newrow.High = 0
                If Not myData.IsDBNull(13) Then newrow.W52Low = CDbl(myData.GetValue(13)) Else newrow.W52Low = 0
                If Not myData.IsDBNull(14) Then newrow.W52High = CDbl(myData.GetValue(14)) Else newrow.W52High = 0
                If Not myData.IsDBNull(15) Then newrow.Min = CDbl(myData.GetValue(15)) Else newrow.Min = 0
                If Not myData.IsDBNull(16) Then newrow.Max = CDbl(myData.GetValue(16)) Else newrow.Max = 0
                If Not myData.IsDBNull(17) Then newrow.Volatility = CDbl(myData.GetValue(17)) Else newrow.Volatility = 0
                If Not myData.IsDBNull(18) Then newrow.SL = CDbl(myData.GetValue(18)) Else newrow.SL = 0
                If Not myData.IsDBNull(19) Then newrow.SB = CDbl(myData.GetValue(19)) Else newrow.SB = 0
                ' APR, Comments, Hide, ExcludeFromExport, Skip, DepotID, CurID, CurRate, Link and
                ' Link2 have no DBNull check, and neither do the first five columns. A NULL in any
                ' of them throws, the Catch logs it, and the loop stops with only the rows added
                ' so far.
                newrow.APR = CDbl(myData.GetValue(20))
                newrow.Comments = CStr(myData.GetValue(21))
                newrow.Hide = CBool(myData.GetValue(22))
                newrow.ExcludeFromExport = CBool(myData.GetValue(23))
                newrow.Skip = CBool(myData.GetValue(24))
                If Not myData.IsDBNull(25) Then newrow.StockExchange = CInt(myData.GetValue(25)) Else newrow.StockExchange = 0
                If Not myData.IsDBNull(26) Then newrow.ServerID = CInt(myData.GetValue(26)) Else newrow.ServerID = 0
                ' When CategoryTypeID or CategoryRegionID is NULL the property is not set, so the
                ' row keeps its column default instead of 0. The sector and custom IDs further
                ' down behave the same way.
                If Not myData.IsDBNull(27) Then newrow.CategoryTypeID = CInt(myData.GetValue(27))
                If Not myData.IsDBNull(28) Then newrow.CategoryRegionID = CInt(myData.GetValue(28))
                newrow.DepotID = CInt(myData.GetValue(29))
                ' Assigning Nothing to a Date gives DateTime.MinValue, so a missing quote date
                ' becomes 1 January of year 1.
                If Not myData.IsDBNull(30) Then newrow.QuoteDate = CDate(myData.GetValue(30)) Else newrow.QuoteDate = Nothing
                newrow.CurID = CInt(myData.GetValue(31))
                newrow.CurRate = CDbl(myData.GetValue(32))
                If Not myData.IsDBNull(33) Then newrow.CategorySectorID = CInt(myData.GetValue(33))
                If Not myData.IsDBNull(34) Then newrow.CategoryCustomID = CInt(myData.GetValue(34))
                If Not myData.IsDBNull(35) Then newrow.FeesX = CDbl(myData.GetValue(35)) Else newrow.FeesX = 0
                If Not myData.IsDBNull(36) Then newrow.Quantity = CDbl(myData.GetValue(36)) Else newrow.Quantity = 0
                If Not myData.IsDBNull(37) Then newrow.InvestX = CDbl(myData.GetValue(37)) Else newrow.InvestX = 0
                If Not myData.IsDBNull(38) Then newrow.DividendsX = CDbl(myData.GetValue(38)) Else newrow.DividendsX = 0
                newrow.Link = CStr(myData.GetValue(39))
                newrow.Link2 = CStr(myData.GetValue(40))
                If Not myData.IsDBNull(41) Then newrow.Fees = CDbl(myData.GetValue(41)) Else newrow.Fees = 0
                If Not myData.IsDBNull(42) Then newrow.Dividends = CDbl(myData.GetValue(42)) Else newrow.Dividends = 0
                If Not myData.IsDBNull(43) Then newrow.Invest = CDbl(myData.GetValue(43)) Else newrow.Invest = 0
                If Not myData.IsDBNull(44) Then newrow.Docs1 = CInt(myData.GetValue(44)) Else newrow.Docs1 = 0
                QCDataSet.QCview.AddQCviewRow(newrow)
                ' Rendite runs after the row is added and while this reader is still open. It
                ' needs its own SqlConnection because, without MARS, one connection cannot run a
                ' second command while a reader is open on it.
                Rendite(newrow, newrow.Id)
            Loop
        Catch Excep As System.Exception
            LogExc(Excep)
        Finally
            If myData IsNot Nothing Then myData.Close()
        End Try
        myConnection.Close()

    End Sub

    ''' <summary>
    ''' Refreshes one existing QCview row in place from the database, then recomputes its APR. The
    ''' row must already be in QCDataSet.QCview, because nothing is added here. If the ID has no
    ''' database row, Read returns False, the first GetValue throws and is logged, and the row keeps
    ''' its old values.
    ''' </summary>
    Public Sub FillQCID(ByVal ID As Integer)
        Dim cmd As SqlCommand
        Dim myData As SqlDataReader
        Dim myConnection As SqlConnection = New SqlConnection(connectionString)
        Dim newrow As QCDataSet.QCviewRow
        cmd = New SqlCommand("", myConnection)
        myConnection.Open()

        Try
            newrow = Me.QCDataSet.QCview.FindById(ID)
            cmd.CommandText = "SELECT ID, Item, WKN, ISIN, TICKER, Quote, Last, Lastx, " & _
                " Volume, Open1, Close1, Low, High, W52Low, W52High, Min, Max, Volatility, SL, SB, APR, Comments, Hide, ExcludeFromExport, Skip, StockExchange, ServerID, CategoryTypeID, CategoryRegionID, DepotID, QuoteDate, CurID, CurRate, " & _
                " CategorySectorID, CategoryCustomID, Feesx, Quantity, InvestX, DividendsX, Link,Link2, Fees, Dividends, Invest,Docs1 " & _
                " FROM QCview WHERE ID=@ID"
            cmd.Parameters.AddWithValue("@ID", ID)
            myData = cmd.ExecuteReader()
            ' Only the first row is read, since the Id filter is expected to match at most one.
            myData.Read()
            ' Uses the same ordinals and null rules as Fill_QC, so the two field lists must be
            ' changed together.
            newrow.Id = CInt(myData.GetValue(0))
            newrow.Item = CStr(myData.GetValue(1))
            newrow.WKN = CStr(myData.GetValue(2))
            newrow.ISIN = CStr(myData.GetValue(3))
            newrow.TICKER = CStr(myData.GetValue(4))
            If Not myData.IsDBNull(5) Then newrow.Quote = CDbl(myData.GetValue(5)) Else newrow.Quote = 0
            If Not myData.IsDBNull(6) Then newrow.Last = CDbl(myData.GetValue(6)) Else newrow.Last = 0
            If Not myData.IsDBNull(7) Then newrow.Lastx = CDbl(myData.GetValue(7)) Else newrow.Lastx = 0
            If Not myData.IsDBNull(8) Then newrow.Volume = CLng(myData.GetValue(8)) Else newrow.Volume = 0
            If Not myData.IsDBNull(9) Then newrow.Open1 = CDbl(myData.GetValue(9)) Else newrow.Open1 = 0
            If Not myData.IsDBNull(10) Then newrow.Close1 = CDbl(myData.GetValue(10)) Else newrow.Close1 = 0
            If Not myData.IsDBNull(11) Then newrow.Low = CDbl(myData.GetValue(11)) Else newrow.Low = 0
            If Not myData.IsDBNull(12) Then newrow.High = CDbl(myData.GetValue(12)) Else newrow.High = 0
            If Not myData.IsDBNull(13) Then newrow.W52Low = CDbl(myData.GetValue(13)) Else newrow.W52Low = 0
            If Not myData.IsDBNull(14) Then newrow.W52High = CDbl(myData.GetValue(14)) Else newrow.W52High = 0
            If Not myData.IsDBNull(15) Then newrow.Min = CDbl(myData.GetValue(15)) Else newrow.Min = 0
            If Not myData.IsDBNull(16) Then newrow.Max = CDbl(myData.GetValue(16)) Else newrow.Max = 0
            If Not myData.IsDBNull(17) Then newrow.Volatility = CDbl(myData.GetValue(17)) Else newrow.Volatility = 0
            If Not myData.IsDBNull(18) Then newrow.SL = CDbl(myData.GetValue(18)) Else newrow.SL = 0
            If Not myData.IsDBNull(19) Then newrow.SB = CDbl(myData.GetValue(19)) Else newrow.SB = 0
            newrow.APR = CDbl(myData.GetValue(20))
            newrow.Comments = CStr(myData.GetValue(21))
            newrow.Hide = CBool(myData.GetValue(22))
            newrow.ExcludeFromExport = CBool(myData.GetValue(23))
            newrow.Skip = CBool(myData.GetValue(24))
            If Not myData.IsDBNull(25) Then newrow.StockExchange = CInt(myData.GetValue(25)) Else newrow.StockExchange = 0
            If Not myData.IsDBNull(26) Then newrow.ServerID = CInt(myData.GetValue(26)) Else newrow.ServerID = 0
            If Not myData.IsDBNull(27) Then newrow.CategoryTypeID = CInt(myData.GetValue(27))
            If Not myData.IsDBNull(28) Then newrow.CategoryRegionID = CInt(myData.GetValue(28))
            newrow.DepotID = CInt(myData.GetValue(29))
            If Not myData.IsDBNull(30) Then newrow.QuoteDate = CDate(myData.GetValue(30)) Else newrow.QuoteDate = Nothing
            newrow.CurID = CInt(myData.GetValue(31))
            newrow.CurRate = CDbl(myData.GetValue(32))
            If Not myData.IsDBNull(33) Then newrow.CategorySectorID = CInt(myData.GetValue(33))
            If Not myData.IsDBNull(34) Then newrow.CategoryCustomID = CInt(myData.GetValue(34))
            If Not myData.IsDBNull(35) Then newrow.FeesX = CDbl(myData.GetValue(35)) Else newrow.FeesX = 0
            If Not myData.IsDBNull(36) Then newrow.Quantity = CDbl(myData.GetValue(36)) Else newrow.Quantity = 0
            If Not myData.IsDBNull(37) Then newrow.InvestX = CDbl(myData.GetValue(37)) Else newrow.InvestX = 0
            If Not myData.IsDBNull(38) Then newrow.DividendsX = CDbl(myData.GetValue(38)) Else newrow.DividendsX = 0
            newrow.Link = CStr(myData.GetValue(39))
            newrow.Link2 = CStr(myData.GetValue(40))
            If Not myData.IsDBNull(41) Then newrow.Fees = CDbl(myData.GetValue(41)) Else newrow.Fees = 0
            If Not myData.IsDBNull(42) Then newrow.Dividends = CDbl(myData.GetValue(42)) Else newrow.Dividends = 0
            If Not myData.IsDBNull(43) Then newrow.Invest = CDbl(myData.GetValue(43)) Else newrow.Invest = 0
            If Not myData.IsDBNull(44) Then newrow.Docs1 = CInt(myData.GetValue(44)) Else newrow.Docs1 = 0

        Catch Excep As System.Exception
            LogExc(Excep)
        Finally
            If myData IsNot Nothing Then myData.Close()
        End Try
        myConnection.Close()
        ' Runs after the connection closes and outside the Try, so APR is recomputed even when the
        ' read above failed.
        Rendite(newrow, ID)
    End Sub

    ''' <summary>
    ''' Computes the annual return of one holding from its Trans rows and writes it to rowi.APR. The
    ''' first transaction is the starting capital, valueinv. Each later transaction is a cash flow:
    ''' it is added in full to valueCF and added to sumTw weighted by the share of the holding
    ''' period left after it. The gain value0 - valueinv - valueCF is divided by valueinv + sumTw
    ''' and then annualised. Holdings with Quantity 0 return before any database work, so APR keeps
    ''' its loaded value.
    ''' </summary>
    Private Sub Rendite(ByRef rowi As QCDataSet.QCviewRow, ByVal id As Integer)
        Dim cmd As SqlCommand
        Dim myData As SqlDataReader
        Dim myConnection As SqlConnection = New SqlConnection(connectionString)

        cmd = New SqlCommand("", myConnection)
        If rowi.Quantity = 0 Then Exit Sub
        Try
            Dim dateEnd As Date
            Dim dateInt As Date
            Dim dMin As Long
            Dim valueinv As Double
            Dim totiempo As Double
            myConnection.Open()
            dateEnd = Now
            ' value0 is the row's current value, taken from ValueX, which the fill methods here do
            ' not assign.
            Dim value0 As Double = rowi.ValueX
            Dim valueCF As Double = 0
            Dim sumTw As Double = 0
            Dim i As Double
            ' Type 3 rows count as minus their Price, and all other rows as Shares*Price+Fee. The
            ' ORDER BY makes the earliest trade the start of the period.
            cmd.CommandText = "Select TransDate, Shares*Price+Fee, Price, Type from Trans WHERE ID=@ID ORDER BY TransDate"
            cmd.Parameters.AddWithValue("@ID", id)
            myData = cmd.ExecuteReader()
            ' With no transactions, Exit Try still runs the Finally block, and APR keeps its
            ' loaded value.
            If Not myData.HasRows Then Exit Try
            myData.Read()
            ' If the first row has no amount, dateInt, valueinv and dMin stay zero, and APR keeps
            ' its loaded value.
            If Not myData.IsDBNull(1) Then
                dateInt = CDate(myData.GetValue(0))
                If myData.GetValue(3) = 3 Then
                    valueinv = -myData.GetValue(2)
                Else
                    valueinv = CDbl(myData.GetValue(1))
                End If
                ' Example: a first trade 730 days before now gives dMin 730 and totiempo 2.
                dMin = DateDiff(DateInterval.Day, dateInt, dateEnd)
                totiempo = dMin / 365
            End If
            ' A first trade dated today gives dMin 0. Leaving here keeps the weights from dividing
            ' 0 by 0 and keeps the exponent 1 / totiempo finite, either of which would put NaN or
            ' Infinity into APR.
            If dMin = 0 Then Exit Try
            Do While myData.Read()
                If Not myData.IsDBNull(1) Then
                    ' DateDiff(Day, dateInt, date) counts the days after the first trade, so the
                    ' weight is the share of the span left: with dMin 365 and a trade 100 days ago
                    ' the weight is 100 / 365, about 0.27.
                    Dim timeweight As Double = (dMin - DateDiff(DateInterval.Day, dateInt, CDate(myData.GetValue(0)))) / dMin
                    If myData.GetValue(3) = 3 Then
                        i = -myData.GetValue(2)
                    Else
                        i = CDbl(myData.GetValue(1))
                    End If
                    sumTw += i * timeweight
                    valueCF += i
                End If
            Loop
            ' Example: valueinv 1000, one later flow of 200 with weight 0.5 and value0 1400 give
            ' sumTw 100 and valueCF 200, so i = (1400 - 1000 - 200) / 1100, about 0.18. With no
            ' later flows the formula reduces to value0 / valueinv - 1.
            i = (value0 - valueinv - valueCF) / (valueinv + sumTw)
            ' Annualises over the years since the first transaction: i = 0.21 over 2 years gives
            ' (1.21 ^ 0.5 - 1) * 100 = 10. This is Double arithmetic, so zero capital yields
            ' Infinity or NaN rather than an exception.
            rowi.APR = ((i + 1) ^ (1 / totiempo) - 1) * 100
        Catch Excep As System.Exception
            LogExc(Excep)
        Finally
            ' myData is still Nothing when ExecuteReader fails, hence the Nothing check before
            ' closing.
            If myData IsNot Nothing AndAlso Not myData.IsClosed Then myData.Close()
        End Try
        myConnection.Close()
    End Sub

    Private Sub Start_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ResizeForm()
    End Sub

    Private Sub Start_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
    End Sub

    ''' <summary>
    ''' Docks Label2 to the top for a moment so that the layout reports a docked Top, then undocks
    ''' it and places it 23 pixels above that point at the full form width. SendToBack puts it
    ''' behind the other controls before it is docked.
    ''' </summary>
    Public Sub ResizeForm()

        Label2.SendToBack()
        Label2.Dock = DockStyle.Top
        Dim novo_y As Integer = Label2.Top
        Label2.Dock = DockStyle.None
        Label2.Top = novo_y - 23
        Label2.Width = Width
    End Sub

    ''' <summary>
    ''' Filters the grid to the depot of the selected tab and enables the depot-only toolbar buttons
    ''' to match.
    ''' </summary>
    Private Sub FilterTab()
        colDepotID.ClearFilter()
        ' Tab 0 is the overview and has no filter. Every other tab carries its depot ID in
        ' Tooltip, set by Tabs, and CInt turns that into the filter value.
        If XtraTabControl1.SelectedTabPageIndex > 0 Then
            colDepotID.FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(colDepotID, CInt(XtraTabControl1.SelectedTabPage.Tooltip))
            BarButtonItem10.Enabled = True
            BarButtonItem11.Enabled = True
            BarButtonItem12.Enabled = True
            BarButtonItem40.Enabled = True
            BarButtonItem41.Enabled = True
        Else
            BarButtonItem10.Enabled = False
            BarButtonItem11.Enabled = False
            BarButtonItem12.Enabled = False
            BarButtonItem40.Enabled = False
            BarButtonItem41.Enabled = False
        End If
        ' Tab 1 is the first depot tab, and BarButtonItem41 is turned off there. The tab whose
        ' index equals the depot count is the last one, and it loses BarButtonItem40. With a
        ' single depot, both rules apply to tab 1.
        If XtraTabControl1.SelectedTabPageIndex = 1 Then
            BarButtonItem41.Enabled = False
        End If

        If XtraTabControl1.SelectedTabPageIndex = Me.QCDataSet.Depots.Rows.Count Then
            BarButtonItem40.Enabled = False
        End If

        ' The item count and the value chart are refreshed after the filter has changed.
        ItemCount()
        DrawValueChart()
    End Sub

    ''' <summary>
    ''' Rebuilds the tab strip from the Depots table. With On Error Resume Next, any failing
    ''' statement is skipped and the next one runs, so an error leaves a partial tab set instead of
    ''' raising an exception.
    ''' </summary>
    Private Sub Tabs()
        On Error Resume Next
        Dim row() As QCDataSet.DepotsRow
        XtraTabControl1.TabPages.Clear()
        XtraTabControl1.TabPages.Add()
        XtraTabControl1.TabPages(0).Text = q(52) '= Gesamtübersicht
        ' A Tooltip of 0 is what FilterTab treats as the unfiltered overview.
        XtraTabControl1.TabPages(0).Tooltip = 0
        XtraTabControl1.TabPages(0).ImageIndex = 6
        XtraTabControl1.TabPages(0).Appearance.Header.Font = New System.Drawing.Font("Tahoma", 6.8!, System.Drawing.FontStyle.Bold)

        Dim i, Dnr As Long
        ' Each Pos from 1 to the depot count must match exactly one depot. A gap or a duplicate
        ' calls Reset_DepotPos, and the loop keeps checking the remaining positions afterwards.
        For i = 1 To Me.QCDataSet.Depots.Rows.Count
            row = CType(Me.QCDataSet.Depots.Select("Pos = " & i), QCDataSet.DepotsRow())
            If row.Length <> 1 Then Reset_DepotPos()
        Next
        ' Tab index i is given to the depot whose Pos is i, so the on-screen tab order follows
        ' Pos.
        For i = 1 To Me.QCDataSet.Depots.Rows.Count
            row = CType(Me.QCDataSet.Depots.Select("Pos = " & i), QCDataSet.DepotsRow())
            Dnr = row(0).DepotID
            XtraTabControl1.TabPages.Add()
            XtraTabControl1.TabPages(i).Text = row(0).DepotName
            XtraTabControl1.TabPages(i).Tooltip = row(0).DepotID
            XtraTabControl1.TabPages(i).ImageIndex = 3
            XtraTabControl1.TabPages(i).Appearance.Header.Font = New System.Drawing.Font("Tahoma", 6.8!, System.Drawing.FontStyle.Bold)
        Next
        ItemCount()

        If Config.AutoSize Then GridView1.BestFitColumns()
        ' After the For loop, i is the depot count plus one, so a saved Config.Portfolio from 0 to
        ' the count is kept. For example, with 3 depots i is 4: Portfolio 3 opens the last depot
        ' tab, while Portfolio 5 falls back to tab 0.
        If Config.Portfolio < i Then
            ' Setting the index raises SelectedPageChanged, which does nothing until Loaded is
            ' True.
            XtraTabControl1.SelectedTabPageIndex = Config.Portfolio
        Else
            XtraTabControl1.SelectedTabPageIndex = 0
        End If
    End Sub

    Private Sub XtraTabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraTabControl1.Click
        KeyClick()
    End Sub

    Private Sub XtraTabControl1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XtraTabControl1.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            PopupMenu2.ShowPopup(Control.MousePosition)
        End If
    End Sub

    ''' <summary>
    ''' Tab changes are ignored until Loaded is set, so the changes Tabs makes while building the
    ''' strip do not filter or draw. Because of On Error Resume Next, an error raised inside
    ''' FilterTab is skipped and DrawChart still runs.
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        On Error Resume Next
        If Not Loaded Then Exit Sub
        FilterTab()
        DrawChart()
    End Sub

    ''' <summary>
    ''' Saves the current grid layout to file_LayoutCustom, which BarButtonItem6 restores.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Try
            GridView1.SaveLayoutToXml(file_LayoutCustom)
            Log(q(56) & " " & file_LayoutCustom)
            ResultClick()
        Catch Excep As System.Exception
            LogExc(Excep)
        End Try
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Try
            ' A restored layout can bring its own column filters, so FilterTab runs straight
            ' afterwards to reapply the selected tab's depot filter. set_Showhidden and the
            ' optional best fit follow.
            GridView1.RestoreLayoutFromXml(file_LayoutCustom)
            FilterTab()
            Log(q(57) & " " & file_LayoutCustom)
            set_Showhidden()
            If Config.AutoSize Then GridView1.BestFitColumns()
            ResultClick()
        Catch Excep As System.Exception
            LogExc(Excep)
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            ' Follows the same sequence as BarButtonItem6, but reads file_Layout1.
            GridView1.RestoreLayoutFromXml(file_Layout1)
            FilterTab()
            Log(q(57) & " " & file_Layout1)
            set_Showhidden()
            If Config.AutoSize Then GridView1.BestFitColumns()
            ' colLink and then colLink2 each take the visible position that Item holds at that
            ' moment, so both end up beside the Item column.
            colLink.VisibleIndex = colItem.VisibleIndex
            colLink2.VisibleIndex = colItem.VisibleIndex
            ResultClick()
        Catch Excep As System.Exception
            LogExc(Excep)
        End Try
    End Sub

End Class
