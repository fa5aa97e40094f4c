' Builds dated portfolio figures for charts from SQL queries, and drives the computed columns,
' summaries and row actions of the main holdings grid. valueCalc runs one of three queries chosen
' by Type. It sums the per-item results for one depot, or for all depots when the id is 0, while
' honouring Config.ShowHidden, and appends one element for that date to the series passed in.
' firstTransaction returns the earliest transaction date under the same depot and hidden filters.
' The grid handlers derive percentages from column summaries and count documents per item. They
' open the Item dialog on double-click or Enter, and on a focus change they restart Timer4 and
' filter GridView6 to the focused item's ID.
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Type 0 adds market value to s. Type 1 adds market value to s and invested amount to s1. Type
    ''' 2 adds value minus invest plus dividends to s. An item's value is its latest quote before
    ''' Date1, times the latest currency quote before Date1 (1 if there is none), times the shares
    ''' summed before Date1. For example, a quote of 10, a rate of 1.1 and 50 shares give 550.
    ''' </summary>
    Public Sub valueCalc(ByVal Date1 As Date, ByVal depotId As Long, ByRef s As dotnetCHARTING.WinForms.Series, ByRef s1 As dotnetCHARTING.WinForms.Series, ByVal Type As Integer)
        Dim oConnection As New SqlClient.SqlConnection(QC1x.Module1.connectionString)
        Dim oCommand As New SqlClient.SqlCommand("", oConnection)
        Dim oReader As SqlClient.SqlDataReader = Nothing
        Try
            oConnection.Open()
            Select Case Type
                Case 0
                    ' The right outer join matches each item with its newest Hist row. Items with
                    ' no quotes pass the filter through the COALESCE to 0, so every item yields a
                    ' row and its Value is then null.
                    oCommand.CommandText = "SELECT  Items.depotid,items.hide, (SELECT Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate =(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate <  @Date1)))) * COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND (QuoteDate = (SELECT MAX(QuoteDate) AS Expr1 FROM CurHist AS CurHist_1 WHERE (CurID = Items.CurID) AND (QuoteDate <  @Date1)))),1) * (SELECT SUM(Shares) AS Expr1 FROM Trans AS Trans_5 WHERE (ID = Items.ID) AND (TransDate <  @Date1)) AS Value FROM Hist AS Hist_2 RIGHT OUTER JOIN Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = (SELECT COALESCE (MAX(QuoteDate), 0) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID)))"
                Case 1
                    ' Invest sums Shares*Price*CurrencyRate plus Fee*CurrencyRate over transaction
                    ' types 1 and 2. For example, 10 shares at 20 with rate 1 and fee 5 give 205.
                    oCommand.CommandText = "SELECT  Items.depotid,items.hide, (SELECT Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate =(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate <  @Date1)))) * COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND (QuoteDate = (SELECT MAX(QuoteDate) AS Expr1 FROM CurHist AS CurHist_1 WHERE (CurID = Items.CurID) AND (QuoteDate <  @Date1)))),1) * (SELECT SUM(Shares) AS Expr1 FROM Trans AS Trans_5 WHERE (ID = Items.ID) AND (TransDate <  @Date1)) AS Value, (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (TransDate <  @Date1) AND (Type=" & 1 & " OR Type=" & 2 & ")) AS Invest FROM Hist AS Hist_2 RIGHT OUTER JOIN Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = (SELECT COALESCE (MAX(QuoteDate), 0) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID)))"
                Case 2
                    ' Dividends sums Price*CurrencyRate over type 3 transactions. The column order
                    ' 0 to 4 here is what the reader loop indexes by position.
                    oCommand.CommandText = "SELECT  Items.depotid,items.hide, (SELECT Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate =(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate <  @Date1)))) * COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND (QuoteDate = (SELECT MAX(QuoteDate) AS Expr1 FROM CurHist AS CurHist_1 WHERE (CurID = Items.CurID) AND (QuoteDate <  @Date1)))),1) * (SELECT SUM(Shares) AS Expr1 FROM Trans AS Trans_5 WHERE (ID = Items.ID) AND (TransDate <  @Date1)) AS Value, (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (TransDate <  @Date1) AND (Type=" & 1 & " OR Type=" & 2 & ")) AS Invest, " & " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (TransDate <  @Date1) AND (Type=" & 3 & ")) AS Dividends " & " FROM Hist AS Hist_2 RIGHT OUTER JOIN Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = (SELECT COALESCE (MAX(QuoteDate), 0) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID)))"
            End Select
            ' The date goes in as a formatted string including the time, so every comparison is
            ' strictly before that moment.
            oCommand.Parameters.AddWithValue("@Date1", Format(Date1, "yyyyMMdd HH:mm:ss"))
            Dim value As Double = 0
            Dim invest As Double = 0
            Dim Dividends As Double = 0
            oReader = oCommand.ExecuteReader()
            Do While oReader.Read()
                ' Column 0 is the depot id and column 1 the hide flag. Hidden items count only
                ' when Config.ShowHidden is set.
                If oReader.Item(0) = depotId Or depotId = 0 Then
                    If Config.ShowHidden Or oReader.Item(1) = False Then
                        Select Case Type
                            Case 0
                                ' Null columns, for example from an item without quotes or
                                ' transactions, are skipped, so they add nothing instead of
                                ' failing the sum.
                                If Not oReader.IsDBNull(2) Then value += oReader.Item(2)
                            Case 1
                                If Not oReader.IsDBNull(2) Then value += oReader.Item(2)
                                If Not oReader.IsDBNull(3) Then invest += oReader.Item(3)
                            Case 2
                                If Not oReader.IsDBNull(2) Then value += oReader.Item(2)
                                If Not oReader.IsDBNull(3) Then invest += oReader.Item(3)
                                If Not oReader.IsDBNull(4) Then Dividends += oReader.Item(4)
                        End Select
                    End If
                End If
            Loop
            ' ele1 is only filled and added for Type 1.
            Dim ele As New dotnetCHARTING.WinForms.Element
            Dim ele1 As New dotnetCHARTING.WinForms.Element
            Select Case Type
                Case 0
                    ele.XDateTime = Date1.Date
                    ele.Close = value
                    s.Elements.Add(ele)
                Case 1
                    ele.XDateTime = Date1.Date
                    ele.Close = value
                    s.Elements.Add(ele)

                    ele1.XDateTime = Date1.Date
                    ele1.Close = invest
                    s1.Elements.Add(ele1)
                Case 2
                    ele.XDateTime = Date1.Date
                    ' For example, a value of 1200, an invest of 1000 and dividends of 50 plot as
                    ' 250.
                    ele.Close = value - invest + Dividends
                    s.Elements.Add(ele)
            End Select
        Catch ex As Exception
            ' On any error nothing is added to the series for this date. The Finally block still
            ' closes the reader and the connection.
            LogExc(ex)
        Finally
            If oReader IsNot Nothing Then oReader.Close()
            oConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The query text depends on whether a depot is given (0 means all) and on Config.ShowHidden,
    ''' matching the filters that valueCalc applies.
    ''' </summary>
    Function firstTransaction(ByVal depotid As Int64) As Date
        Dim oConnection As New SqlClient.SqlConnection(QC1x.Module1.connectionString)
        Dim oCommand As New SqlClient.SqlCommand("", oConnection)
        Try
            oConnection.Open()
            If depotid = 0 Then
                If Config.ShowHidden Then
                    oCommand.CommandText = "SELECT MIN(Trans.TransDate) FROM  Items INNER JOIN Trans ON Items.ID = Trans.ID"
                Else
                    oCommand.CommandText = "SELECT MIN(Trans.TransDate) FROM  Items INNER JOIN Trans ON Items.ID = Trans.ID WHERE Items.Hide=0"
                End If
            Else
                ' The parameter is only needed by the two depot-filtered statements.
                oCommand.Parameters.AddWithValue("@DepotID", depotid)
                If Config.ShowHidden Then
                    oCommand.CommandText = "SELECT MIN(Trans.TransDate) FROM  Items INNER JOIN Trans ON Items.ID = Trans.ID WHERE  (Items.DepotID = @DepotID)"
                Else
                    oCommand.CommandText = "SELECT MIN(Trans.TransDate) FROM  Items INNER JOIN Trans ON Items.ID = Trans.ID WHERE  (Items.DepotID = @DepotID) AND Items.Hide=0"
                End If
            End If
            ' Now is preset so that it remains the result when the query throws, or when it yields
            ' DBNull, which cannot convert to Date. The empty Catch swallows that exception.
            firstTransaction = Now
            firstTransaction = oCommand.ExecuteScalar
        Catch ex As Exception
        Finally
            oConnection.Close()
        End Try
    End Function
    ''' <summary>
    ''' The result is set only in the Finalize stage and defaults to 0. The total is gain divided by
    ''' invest times 100, so a gain of 150 on an invest of 1000 shows 15.
    ''' </summary>
    Private Sub GridView1_CustomSummaryCalculate(ByVal sender As Object, ByVal e As DevExpress.Data.CustomSummaryEventArgs) Handles GridView1.CustomSummaryCalculate
        On Error Resume Next
        If e.SummaryProcess = DevExpress.Data.CustomSummaryProcess.Finalize Then
            e.TotalValue = 0
            If e.IsTotalSummary And e.RowHandle <> 0 Then
                If colInvest.SummaryItem.SummaryValue <> 0 Then
                    e.TotalValue = colGain.SummaryItem.SummaryValue / colInvest.SummaryItem.SummaryValue * 100
                End If
            End If
            If e.IsGroupSummary Then
                ' Group rows use their own group summaries of value, invest and gain. Both value
                ' and invest must be nonzero.
                If (GridView1.GetRowSummaryItem(e.GroupRowHandle, colValue).Value <> 0) And (GridView1.GetRowSummaryItem(e.GroupRowHandle, colInvest).Value <> 0) Then
                    e.TotalValue = GridView1.GetRowSummaryItem(e.GroupRowHandle, colGain).Value / GridView1.GetRowSummaryItem(e.GroupRowHandle, colInvest).Value * 100
                End If
            End If
        End If
    End Sub

    Private Sub GridView1_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GridView1.CustomUnboundColumnData
        On Error Resume Next
        ' A row's share is its value over the value column's total times 100, so 250 of 1000 gives
        ' 25. A null value leaves the cell empty.
        If e.Column Is colShare And e.IsGetData Then
            If IsDBNull(GridView1.GetRowCellValue(e.RowHandle, colValue)) Then
            Else
                If colValue.SummaryItem.SummaryValue <> 0 Then
                    e.Value = GridView1.GetRowCellValue(e.RowHandle, colValue) / colValue.SummaryItem.SummaryValue * 100
                End If
            End If
        End If
        If e.Column Is colDocs1 And e.IsGetData Then
            Dim c As Object = 0
            If e.RowHandle >= 0 Then
                ' The count runs over the in-memory Docs table for the row's ID. Group rows
                ' (negative handles) keep 0.
                c = QCDataSet.Docs.Compute("count(DocID)", "ID = " & GridView1.GetRowCellValue(e.RowHandle, colID))
            End If
            ' Only positive counts are shown, so an item without documents stays blank.
            If c > 0 Then
                e.Value = c
            End If
        End If
    End Sub
    ''' <summary>
    ''' A negative handle is a group or special row, so only data rows open the dialog, and never
    ''' during a download.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        If GridView1.FocusedRowHandle >= 0 And Not DownLoading Then
            KeyClick()
            Dim nfm As New Item
            ' The dialog receives the form's BindingContext and dataset, so it works on the same
            ' data.
            nfm.SetData(Me.BindingContext, QCDataSet, 0)
            nfm.ShowDialog()
        End If
    End Sub
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        DrawChart()

        ' GridView6 is limited to rows whose ID equals the focused item's ID.
        Dim idWert As Integer = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID)
        GridView6.ActiveFilter.Clear()
        GridView6.ActiveFilter.Add(GridView6.Columns("ID"), New DevExpress.XtraGrid.Columns.ColumnFilterInfo("[ID]='" & idWert & "'"))
    End Sub
    ''' <summary>
    ''' Toggling Enabled restarts the timer's interval. Repeated calls within the interval therefore
    ''' lead to a single tick after the last call.
    ''' </summary>
    Sub DrawChart()
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub
    ''' <summary>
    ''' Same restart pattern as DrawChart, applied to Timer6.
    ''' </summary>
    Sub DrawValueChart()
        Timer6.Enabled = False
        Timer6.Enabled = True
    End Sub
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        ' Enter behaves like a double-click under the same row and download conditions.
        If e.KeyCode = Keys.Enter And GridView1.FocusedRowHandle >= 0 And Not DownLoading Then
            KeyClick()
            Dim nfm As New Item
            nfm.SetData(Me.BindingContext, QCDataSet, 0)
            nfm.ShowDialog()
        End If
    End Sub
    Private Sub GridView1_Layout(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.Layout
        ' ItemCount runs after every layout change of the grid, such as filtering, grouping or
        ' sorting.
        ItemCount()
    End Sub
End Class
