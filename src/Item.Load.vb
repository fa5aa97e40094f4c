' Partial form class that shows and edits one item chosen in the Start form, with its history,
' transactions and documents. SetData must be called before the form loads, because Item_Load
' reads the dataset, binding context and tab page that it stores. On load, the item's detail
' controls are bound to the shared Items table. Its Hist, Trans and Docs rows are filled by the
' focused ID, and the three grids are configured. Closing the form runs UpdateTrans, UpdateHist
' and UpdateItems, then refreshes the Start form's documents, its data for the item (via FillQCID)
' and its chart.
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Stores the caller's binding context, dataset and starting tab index for Item_Load. Nothing
    ''' is checked here, so a Nothing dataset or context only fails later inside Item_Load's Try
    ''' block.
    ''' </summary>
    Public Sub SetData(ByVal bmb As BindingContext, ByVal data As DataSet, ByVal P As Integer)
        QCDataset_BindingContext = bmb
        I_QCDataset = data
        Page = P
    End Sub

    ''' <summary>
    ''' Runs UpdateTrans, UpdateHist and UpdateItems before the Start form is touched. Then it
    ''' refills Start's Docs table, calls FillQCID with the same Index this form loaded, and redraws
    ''' the chart.
    ''' </summary>
    Private Sub Item_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        UpdateTrans()
        UpdateHist()
        UpdateItems()
        Start.DocsTableAdapter1.Fill(Start.QCDataSet.Docs)
        Start.FillQCID(Index)
        Start.DrawChartNow()
    End Sub

    Private Sub Item_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form only when neither the history grid nor the transaction grid has
        ' an open cell editor. A user can therefore press Escape to leave a cell edit without
        ' closing the whole form. And evaluates all three operands, which is harmless here.
        If e.KeyCode = Keys.Escape And GridView1.IsEditing = False And GridView3.IsEditing = False Then Me.Close()
    End Sub

    Private Sub Item_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every adapter gets the shared connection string before any Fill or FillBy call below
        ' uses it.
        CategoryTypeTableAdapter.Connection.ConnectionString = connectionString
        CategoryRegionTableAdapter.Connection.ConnectionString = connectionString
        CategorySectorTableAdapter.Connection.ConnectionString = connectionString
        CategoryCustomTableAdapter.Connection.ConnectionString = connectionString
        HistTableAdapter.Connection.ConnectionString = connectionString
        TransTableAdapter.Connection.ConnectionString = connectionString
        DocsTableAdapter.Connection.ConnectionString = connectionString
        Try
            ' The four category tables are refilled in full because the category lookup edits
            ' further down use them as their lists.
            CategoryTypeTableAdapter.Fill(I_QCDataset.CategoryType)
            CategoryRegionTableAdapter.Fill(I_QCDataset.CategoryRegion)
            CategoryCustomTableAdapter.Fill(I_QCDataset.CategoryCustom)
            CategorySectorTableAdapter.Fill(I_QCDataset.CategorySector)

            ' The title and Index both come from the row focused in Start's GridView1. Int
            ' truncates the ID cell value, so the item shown is whichever row was focused when
            ' this form was opened.
            Me.Text = Start.GridView1.GetFocusedRowCellValue("Item").ToString
            Index = Int(Start.GridView1.GetFocusedRowCellValue(Start.colID))
            ' FillBy with Index loads only this item's history, transaction and document rows into
            ' the shared dataset's tables. The three grids bound below therefore show a single
            ' item.
            HistTableAdapter.FillBy(I_QCDataset.Hist, CInt(Index))
            TransTableAdapter.FillBy(I_QCDataset.Trans, CInt(Index))
            DocsTableAdapter.FillBy(I_QCDataset.Docs, CInt(Index))
            ' Moves Start's Items binding source onto the same ID, so the Start form points at the
            ' item being edited.
            Start.ItemsBindingSource.Position = Start.ItemsBindingSource.Find("ID", Index)
            ' The binding context is replaced before any binding is added. Every binding to
            ' I_QCDataset.Items then uses the currency manager held by the context passed to
            ' SetData, instead of a new one created for this form.
            Me.BindingContext = QCDataset_BindingContext
            ' Each Binding is created with formatting enabled, so values are converted between the
            ' column type and the control's Text or EditValue. All of them bind to the current row
            ' of the Items table.
            ItemTextBox.DataBindings.Add(New Binding("Text", I_QCDataset.Items, "Item", True))
            WKNTextBox.DataBindings.Add(New Binding("Text", I_QCDataset.Items, "WKN", True))
            ISINTextBox.DataBindings.Add(New Binding("Text", I_QCDataset.Items, "ISIN", True))
            TICKERTextBox.DataBindings.Add(New Binding("Text", I_QCDataset.Items, "Ticker", True))
            ' Lookup edits store the ID column in EditValue (ValueMember) and show the matching
            ' name (DisplayMember). For example, a DepotID held in the item row appears as that
            ' depot's DepotName.
            DepotIDLookUpEdit.DataBindings.Add(New Binding("EditValue", I_QCDataset.Items, "DepotID", True))
            DepotIDLookUpEdit.Properties.DataSource = I_QCDataset.Depots
            DepotIDLookUpEdit.Properties.ValueMember = "DepotID"
            DepotIDLookUpEdit.Properties.DisplayMember = "DepotName"
            CurIDLookUpEdit.DataBindings.Add(New Binding("EditValue", I_QCDataset.Items, "CurID", True))
            CurIDLookUpEdit.Properties.DataSource = I_QCDataset.Currencies
            CurIDLookUpEdit.Properties.ValueMember = "CurID"
            CurIDLookUpEdit.Properties.DisplayMember = "Currency"
            HideCheckEdit.DataBindings.Add(New Binding("Editvalue", I_QCDataset.Items, "Hide", True))
            SkipCheckEdit.DataBindings.Add(New Binding("Editvalue", I_QCDataset.Items, "Skip", True))
            ExcludeFromExportCheckEdit.DataBindings.Add(New Binding("Editvalue", I_QCDataset.Items, "ExcludeFromExport", True))
            ServerIDLookUpEdit.DataBindings.Add(New Binding("EditValue", I_QCDataset.Items, "ServerID", True))
            ServerIDLookUpEdit.Properties.DataSource = I_QCDataset.Servers
            ServerIDLookUpEdit.Properties.ValueMember = "ServerID"
            ServerIDLookUpEdit.Properties.DisplayMember = "Name"
            ' All four category lookups use CatID as the stored value. Each one lists its own
            ' category table, which was filled at the top of this method.
            CategoryTypeIDLookUpEdit.DataBindings.Add(New Binding("EditValue", I_QCDataset.Items, "CategoryTypeID", True))
            CategoryTypeIDLookUpEdit.Properties.DataSource = I_QCDataset.CategoryType
            CategoryTypeIDLookUpEdit.Properties.ValueMember = "CatID"
            CategoryTypeIDLookUpEdit.Properties.DisplayMember = "CategoryType"
            CategoryRegionIDLookUpEdit.DataBindings.Add(New Binding("EditValue", I_QCDataset.Items, "CategoryRegionID", True))
            CategoryRegionIDLookUpEdit.Properties.DataSource = I_QCDataset.CategoryRegion
            CategoryRegionIDLookUpEdit.Properties.ValueMember = "CatID"
            CategoryRegionIDLookUpEdit.Properties.DisplayMember = "CategoryRegion"
            CategorySectorIDLookUpEdit.DataBindings.Add(New Binding("EditValue", I_QCDataset.Items, "CategorySectorID", True))
            CategorySectorIDLookUpEdit.Properties.DataSource = I_QCDataset.CategorySector
            CategorySectorIDLookUpEdit.Properties.ValueMember = "CatID"
            CategorySectorIDLookUpEdit.Properties.DisplayMember = "CategorySector"
            CategoryCustomIDLookUpEdit.DataBindings.Add(New Binding("EditValue", I_QCDataset.Items, "CategoryCustomID", True))
            CategoryCustomIDLookUpEdit.Properties.DataSource = I_QCDataset.CategoryCustom
            CategoryCustomIDLookUpEdit.Properties.ValueMember = "CatID"
            CategoryCustomIDLookUpEdit.Properties.DisplayMember = "CategoryCustom"
            SLTextEdit.DataBindings.Add(New Binding("Text", I_QCDataset.Items, "SL", True))
            SBTextEdit.DataBindings.Add(New Binding("Text", I_QCDataset.Items, "SB", True))
            CommentsMemoEdit.DataBindings.Add(New Binding("Text", I_QCDataset.Items, "Comments", True))
            TextEdit1.DataBindings.Add(New Binding("Text", I_QCDataset.Items, "Link", True))
            TextEdit3.DataBindings.Add(New Binding("Text", I_QCDataset.Items, "Link2", True))

            ' Each grid uses the whole dataset as its source and selects one table by DataMember.
            ' It shows only the rows that FillBy loaded for Index.
            GridControl1.DataSource = I_QCDataset
            GridControl1.DataMember = "Hist"
            GridControl2.DataSource = I_QCDataset
            GridControl2.DataMember = "Trans"
            DocsGridControl.DataSource = I_QCDataset
            DocsGridControl.DataMember = "Docs"
            ' Uses the row index found in Start's Items binding source as the position of the
            ' Items currency manager. This selects the row that the detail controls above display.
            ItemTextBox.DataBindings.Item("Text").BindingManagerBase.Position = Start.ItemsBindingSource.Find("ID", Index)

            ' Texts for tabs, labels and buttons come from q with fixed numbers. Controls given
            ' the same number get the same text, as with SimpleButton5 and SimpleButton6.
            XtraTabPage1.Text = q(77)
            XtraTabPage2.Text = q(398)
            XtraTabPage3.Text = q(399)
            XtraTabPage4.Text = q(400)
            XtraTabPage5.Text = q(618)
            SimpleButton1.Text = q(12)
            Label1.Text = q(77)
            Label2.Text = q(78)
            Label3.Text = q(79)
            Label4.Text = q(80)
            Label5.Text = q(127)
            Label6.Text = q(128)
            Label7.Text = q(102)
            Label8.Text = q(103)
            Label9.Text = q(121)
            Label12.Text = q(129)
            Label13.Text = q(130)
            HideCheckEdit.Text = q(123)
            ExcludeFromExportCheckEdit.Text = q(124)
            SkipCheckEdit.Text = q(125)
            SimpleButton2.Text = q(169)
            SimpleButton3.Text = q(170)
            SimpleButton4.Text = q(171)
            SimpleButton5.Text = q(8)
            SimpleButton6.Text = q(8)
            SimpleButton7.Text = q(392)
            SimpleButton5.ToolTip = q(358)
            SimpleButton6.ToolTip = q(358)
            SimpleButton16.Text = q(439)
            SimpleButton16.ToolTip = q(439)
            SimpleButton17.Text = q(566)
            SimpleButton17.ToolTip = q(566)
            Label10.Text = q(75)
            Label11.Text = q(85)
            SimpleButton8.ToolTip = q(403)
            SimpleButton9.ToolTip = q(404)
            SimpleButton10.ToolTip = q(405)
            SimpleButton13.ToolTip = q(403)
            SimpleButton12.ToolTip = q(404)
            SimpleButton11.ToolTip = q(405)
            GroupControl2.Text = q(423)
            SimpleButton14.Text = q(424)
            Label14.Text = q(425)
            Label15.Text = q(426)
            Label16.Text = q(427)
            Label17.Text = q(644)
            LabelControl1.Text = q(593) & " 1"
            LabelControl6.Text = q(593) & " 2"
            LabelControl2.Text = q(614)
            LabelControl3.Text = q(615)
            LabelControl4.Text = q(617)
            LabelControl5.Text = ""
            ' The date editor starts at the current date and time. The memo and button editors are
            ' hidden, and SimpleButton18 stays disabled until other code turns it on.
            DateEdit3.EditValue = Now
            MemoExEdit1.Visible = False
            ButtonEdit1.Visible = False
            SimpleButton18.Enabled = False
            SimpleButton18.Text = q(621)
            GroupControl3.Text = q(632)
            ButtonEdit1.Properties.ReadOnly = True
            setHistDates()

            colDocID.Caption = q(613)
            colDocDate.Caption = q(614)
            colFileType.Caption = q(615)
            colFileName.Caption = q(616)
            colName.Caption = q(617)
            ' GridView4 is editable in general, but the AllowEdit and AllowFocus settings below
            ' lock every column except colX. There is no new-item row, so documents cannot be
            ' added as grid rows.
            GridView4.OptionsBehavior.Editable = True

            GridView4.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
            GridView4.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
            GridView4.OptionsView.ShowGroupPanel = False

            colDocID.Visible = False
            colDocDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDocID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colFileName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
            colFileType.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
            colX.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

            colDocDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            ' "d" formats the document date with the short date pattern of the current culture.
            colDocDate.DisplayFormat.FormatString = "d"
            GridView4.Appearance.FooterPanel.Font = New Font("Tahoma", 6.8F, FontStyle.Bold)
            GridView4.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8F, FontStyle.Bold)
            GridView4.Appearance.HeaderPanel.ForeColor = Color.Black
            GridView4.Appearance.FooterPanel.ForeColor = Color.Black
            GridView4.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

            colDocID.OptionsColumn.AllowEdit = False
            colDocID.OptionsColumn.AllowFocus = False
            colName.OptionsColumn.AllowEdit = False
            colName.OptionsColumn.AllowFocus = False
            colFileType.OptionsColumn.AllowEdit = False
            colFileType.OptionsColumn.AllowFocus = False
            colFileName.OptionsColumn.AllowEdit = False
            colFileName.OptionsColumn.AllowFocus = False
            colDocDate.OptionsColumn.AllowEdit = False
            colDocDate.OptionsColumn.AllowFocus = False


            ' colX is fixed at 22 pixels and cannot be resized or grouped by.
            colX.Width = 22
            colX.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.False
            colX.OptionsColumn.AllowSize = False

            ' Both image combo editors are built here by helper calls, after the grid columns are
            ' set up.
            Build_Imagecombobox(ImageComboBoxEdit1)
            Build_RepositoryImagecombobox(RepositoryItemImageComboBox1)


            colQuoteDate.Caption = q(82)
            colQuote.Caption = q(81)
            colVolume.Caption = q(92)
            colOpen1.Caption = q(93)
            colClose1.Caption = q(94)
            colLow.Caption = q(95)
            colHigh.Caption = q(96)

            GridView1.OptionsBehavior.Editable = True
            ' With the new-item row at the bottom, history rows can be entered straight into
            ' GridView1.
            GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
            GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
            GridView1.OptionsView.ShowGroupPanel = False

            colQuoteDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colQuote.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colVolume.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colOpen1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colClose1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colLow.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colHigh.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colVolume.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' "n0" shows volume with group separators and no decimals, so 1234567.8 appears as
            ' 1,234,568 in an English culture.
            colVolume.DisplayFormat.FormatString = "n0"

            colQuoteDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            ' "G" shows the quote date as the general date plus long time of the current culture.
            colQuoteDate.DisplayFormat.FormatString = "G"

            GridView1.Appearance.FooterPanel.Font = New Font("Tahoma", 6.8F, FontStyle.Bold)
            GridView1.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8F, FontStyle.Bold)
            GridView1.Appearance.HeaderPanel.ForeColor = Color.Black
            GridView1.Appearance.FooterPanel.ForeColor = Color.Black
            GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

            XtraTabControl1.Appearance.Font = New Font("Tahoma", 6.8F, FontStyle.Bold)

            colTransDate.Caption = q(161)
            colType.Caption = q(162)
            colShares.Caption = q(163)
            colFee.Caption = q(164)
            colPrice.Caption = q(165)
            colTotal.Caption = q(166)
            colCurrencyRate.Caption = q(594)

            colTransDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colType.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colShares.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colFee.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTotal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colCurrencyRate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

            colTransDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            colTransDate.DisplayFormat.FormatString = "G"
            GridView3.Appearance.FooterPanel.Font = New Font("Tahoma", 6.8F, FontStyle.Bold)
            GridView3.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8F, FontStyle.Bold)
            GridView3.Appearance.HeaderPanel.ForeColor = Color.Black
            GridView3.Appearance.FooterPanel.ForeColor = Color.Black
            GridView3.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

            ' The footer must be shown for the Sum summaries below to be visible.
            GridView3.OptionsView.ShowFooter = True

            ' The footer shows column sums with two decimals. For example, Total values of 100.5
            ' and 49.5 show as 150.00.
            GridView3.Columns("Total").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView3.Columns("Total").SummaryItem.DisplayFormat = "{0:n2}"
            GridView3.Columns("Fee").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView3.Columns("Fee").SummaryItem.DisplayFormat = "{0:n2}"
            GridView3.Columns("Shares").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView3.Columns("Shares").SummaryItem.DisplayFormat = "{0:n2}"

            colTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' "n" without a precision uses the culture's default number of decimals, typically
            ' two.
            colTotal.DisplayFormat.FormatString = "n"
            colFee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            colFee.DisplayFormat.FormatString = "n"
            colCurrencyRate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            colCurrencyRate.DisplayFormat.FormatString = "n"

            ' A CurID of 0 hides the currency-rate column and makes it read-only. Any other CurID
            ' shows it and allows editing. If FindByID finds no row, the exception is caught here.
            ' The column then keeps its designer settings and the rest of Item_Load still runs.
            Try
                If I_QCDataset.Items.FindByID(CInt(Index)).CurID = 0 Then
                    colCurrencyRate.Visible = False
                Else
                    colCurrencyRate.Visible = True
                End If

                If I_QCDataset.Items.FindByID(CInt(Index)).CurID = 0 Then
                    colCurrencyRate.OptionsColumn.ReadOnly = True
                Else
                    colCurrencyRate.OptionsColumn.ReadOnly = False
                End If
            Catch ex As Exception

            End Try

            LookUpEdit1.DataBindings.Add(New Binding("EditValue", I_QCDataset.Items, "StockExchange", True))
            ' Stock exchange and history source choices come from tables in TypeDS1. They are
            ' stored by Nr and displayed by Name.
            LookUpEdit1.Properties.DataSource = TypeDS1.Tables("StockExchangeTable")
            LookUpEdit1.Properties.DisplayMember = "Name"
            LookUpEdit1.Properties.ValueMember = "Nr"
            ' A single Name column is added, with its header text taken from q. Columns.Add runs
            ' on every load, and a load happens once per form instance.
            LookUpEdit1.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", q(425), 0))
            ' DropDownRows equals the row count, so the whole list opens without scrolling.
            LookUpEdit1.Properties.DropDownRows = TypeDS1.Tables("StockExchangeTable").Rows.Count

            LookUpEdit2.DataBindings.Add(New Binding("EditValue", I_QCDataset.Items, "HistSource", True))
            LookUpEdit2.Properties.DataSource = TypeDS1.Tables("HistSourceTable")
            LookUpEdit2.Properties.DisplayMember = "Name"
            LookUpEdit2.Properties.ValueMember = "Nr"
            LookUpEdit2.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", q(644), 0))
            LookUpEdit2.Properties.DropDownRows = TypeDS1.Tables("HistSourceTable").Rows.Count

            ' Builds a local table that pairs type codes 1 to 4 with texts from q(177) to q(180).
            ' Its two column names also come from q, and later lines look them up by the same q
            ' numbers.
            Dim TypeDS As New DataSet
            Dim TypeTable As DataTable
            Dim Row As DataRow
            TypeTable = TypeDS.Tables.Add("TypeTable")
            TypeTable.Columns.Add(q(175), GetType(Byte))
            TypeTable.Columns.Add(q(176))
            Row = TypeTable.NewRow()
            ' CStr(1) is stored in a Byte column, and the DataRow converts the string "1" to the
            ' byte value 1.
            Row(0) = CStr(1)
            Row(1) = q(177)
            TypeTable.Rows.Add(Row)
            Row = TypeTable.NewRow()
            Row(0) = CStr(2)
            Row(1) = q(178)
            TypeTable.Rows.Add(Row)
            Row = TypeTable.NewRow()
            Row(0) = CStr(3)
            Row(1) = q(179)
            TypeTable.Rows.Add(Row)
            Row = TypeTable.NewRow()
            Row(0) = CStr(4)
            Row(1) = q(180)
            TypeTable.Rows.Add(Row)

            RepositoryItemLookUpEdit1.DataSource = TypeDS.Tables("TypeTable")

            RepositoryItemLookUpEdit1.DisplayMember = q(176)
            RepositoryItemLookUpEdit1.ValueMember = q(175)
            ' Null input is refused, and the text box is hidden. A grid cell using this editor can
            ' only take one of the four codes from the list.
            RepositoryItemLookUpEdit1.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
            RepositoryItemLookUpEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            ' Four drop-down rows match the four rows added above.
            RepositoryItemLookUpEdit1.DropDownRows = 4
            RepositoryItemLookUpEdit1.ShowPopupShadow = True
            ' PopulateColumns creates one column per table column, and the code column is then
            ' hidden. Users see only the text, while the cell stores the byte code.
            RepositoryItemLookUpEdit1.PopulateColumns()
            RepositoryItemLookUpEdit1.Columns(q(175)).Visible = False
            ' Both grids have their widths best-fitted after the captions and formats are set, so
            ' the widths reflect the final text.
            GridView1.BestFitColumns()
            GridView3.BestFitColumns()


            ' Scrolls so that about the last ten rows are visible, then focuses the last row. With
            ' 25 rows the top row index becomes 15. With 6 rows, Math.Max keeps it at 0 instead of
            ' going negative.
            GridView1.TopRowIndex = Math.Max(GridView1.RowCount - 10, 0)
            GridView1.MoveLast()
            GridView3.TopRowIndex = Math.Max(GridView3.RowCount - 10, 0)
            GridView3.MoveLast()
            ' Opens the tab given by Page, as passed to SetData. Focus then moves to
            ' SimpleButton15, away from the grids and editors.
            XtraTabControl1.SelectedTabPageIndex = Page
            SimpleButton15.Select()
        Catch ex As Exception
            ' An exception at any earlier step skips every remaining step and passes the exception
            ' to LogExc. The form can then open with only part of its setup done.
            LogExc(ex)
        End Try
    End Sub

End Class
