' Rules of the typed DataSet QCDataSet itself: the Trans Total expression, the relations the
' grids name, the Find methods and the typed Select results the program relies on.
Public Class DataSetTests

    Private Shared Function NewTrans(ds As QC1x.QCDataSet, type As Byte, shares As Double, price As Double, fee As Double) As QC1x.QCDataSet.TransRow
        Dim t As QC1x.QCDataSet.TransRow = ds.Trans.NewTransRow()
        t.ID = 1
        t.TransDate = #1/2/2020#
        t.Type = type
        t.Shares = shares
        t.Price = price
        t.Fee = fee
        ds.Trans.AddTransRow(t)
        Return t
    End Function

    <Fact>
    Public Sub Total_of_a_buy_is_shares_times_price_plus_fee()
        Dim ds As New QC1x.QCDataSet()
        Assert.Equal(205.0, NewTrans(ds, 1, 10, 20, 5).Total)
    End Sub

    <Fact>
    Public Sub Total_of_a_dividend_is_the_negative_amount()
        Dim ds As New QC1x.QCDataSet()
        Assert.Equal(-12.5, NewTrans(ds, 3, 0, 12.5, 0).Total)
    End Sub

    <Fact>
    Public Sub New_trans_row_takes_the_schema_defaults_for_fee_and_rate()
        Dim ds As New QC1x.QCDataSet()
        Dim t As QC1x.QCDataSet.TransRow = ds.Trans.NewTransRow()
        Assert.Equal(0.0, t.Fee)
        Assert.Equal(1.0, t.CurrencyRate)
    End Sub

    Private Shared Function NewItem(ds As QC1x.QCDataSet, id As Integer, depot As Integer) As DataRow
        Dim r As DataRow = ds.Items.NewRow()
        r("ID") = id : r("Item") = "Item " & id : r("WKN") = "" : r("ISIN") = "" : r("TICKER") = ""
        r("Comments") = "" : r("Link") = "" : r("Link2") = ""
        r("Hide") = False : r("ExcludeFromExport") = False : r("Skip") = False : r("HistSource") = 0
        r("DepotID") = depot
        ds.Items.Rows.Add(r)
        Return r
    End Function

    <Fact>
    Public Sub Items_load_before_their_depots_and_join_them_afterwards()
        ' Fill_Tables fills Items before Depots, so the relation must not act as a constraint.
        Dim ds As New QC1x.QCDataSet()
        NewItem(ds, 1, 7)
        NewItem(ds, 2, 8)
        NewItem(ds, 3, 7)
        Dim d As DataRow = ds.Depots.NewRow()
        d("DepotID") = 7 : d("DepotName") = "Main" : d("Pos") = 1
        ds.Depots.Rows.Add(d)

        Dim children = ds.Depots.FindByDepotID(7).GetItemsRows()
        Assert.Equal(New Integer() {1, 3}, children.Select(Function(i) i.ID).OrderBy(Function(i) i).ToArray())
        Assert.Equal("Main", ds.Items.FindByID(1).DepotsRow.DepotName)
        Assert.Null(ds.Items.FindByID(2).DepotsRow)
    End Sub

    <Fact>
    Public Sub Hist_rows_find_their_item_through_the_named_relation()
        Dim ds As New QC1x.QCDataSet()
        NewItem(ds, 5, 0)
        Dim h As QC1x.QCDataSet.HistRow = CType(ds.Hist.NewRow(), QC1x.QCDataSet.HistRow)
        h.ID = 5 : h.QuoteDate = #3/4/2021# : h.Quote = 10.5 : h.Volume = 5000000000L
        ds.Hist.Rows.Add(h)
        Assert.Equal(5, h.ItemsRow.ID)
        Assert.NotNull(ds.Relations("FK__Hist__ID__703EA55A"))
        Assert.Equal(5000000000L, h.Volume)
    End Sub

    <Fact>
    Public Sub Depots_select_returns_typed_rows()
        ' Start.Tabs assigns the result of Depots.Select to a DepotsRow array.
        Dim ds As New QC1x.QCDataSet()
        For i As Integer = 1 To 3
            Dim d As DataRow = ds.Depots.NewRow()
            d("DepotID") = 10 + i : d("DepotName") = "D" & i : d("Pos") = i
            ds.Depots.Rows.Add(d)
        Next
        Dim rows() As QC1x.QCDataSet.DepotsRow = ds.Depots.Select("Pos = 2")
        Assert.Single(rows)
        Assert.Equal("D2", rows(0).DepotName)
    End Sub

    <Fact>
    Public Sub Category_names_may_be_as_long_as_the_database_column()
        Dim ds As New QC1x.QCDataSet()
        Dim name As String = New String("x"c, 64)
        ds.CategorySector.AddCategorySectorRow(name)
        ds.CategoryCustom.AddCategoryCustomRow(name)
        Assert.Equal(name, ds.CategorySector(0).CategorySector)
        Assert.Equal(name, ds.CategoryCustom(0).CategoryCustom)
    End Sub

    <Fact>
    Public Sub Currency_without_server_reports_a_null_server()
        Dim ds As New QC1x.QCDataSet()
        Dim c As DataRow = ds.Currencies.NewRow()
        c("CurID") = 1 : c("Currency") = "USD"
        ds.Currencies.Rows.Add(c)
        Dim row As QC1x.QCDataSet.CurrenciesRow = ds.Currencies.FindByCurID(1)
        Assert.False(row.AutoUpdate)
        Assert.True(row.IsServerIDNull())
        Assert.Null(ds.Currencies.FindByCurID(2))
    End Sub

    <Fact>
    Public Sub QCview_gain_counts_dividends()
        Dim ds As New QC1x.QCDataSet()
        Dim q As QC1x.QCDataSet.QCviewRow = CType(ds.QCview.NewRow(), QC1x.QCDataSet.QCviewRow)
        q.Id = 1 : q.Item = "A" : q.WKN = "" : q.ISIN = "" : q.TICKER = "" : q.Comments = "" : q.Link = "" : q.Link2 = ""
        q.Hide = False : q.ExcludeFromExport = False : q.Skip = False
        q.Quote = 12 : q.Quantity = 10 : q.CurRate = 1 : q.Invest = 100 : q.InvestX = 100 : q.Dividends = 5
        ds.QCview.AddQCviewRow(q)
        Assert.Equal(120.0, ds.QCview.FindById(1).Value)
        Assert.Equal(25.0, ds.QCview.FindById(1).Gain)
    End Sub

End Class
