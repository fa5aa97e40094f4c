Partial Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Dim EditorButton1 As DevExpress.XtraEditors.Controls.EditorButton = New DevExpress.XtraEditors.Controls.EditorButton
        Dim EditorButton2 As DevExpress.XtraEditors.Controls.EditorButton = New DevExpress.XtraEditors.Controls.EditorButton
        Me.QCDataSet = New QC1x.QCDataSet
        Me.QCviewBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DepotsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CurrenciesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ServersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TransBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DocsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryRegionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategorySectorBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryCustomBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ItemsTableAdapter = New QC1x.QCDataSetTableAdapters.ItemsTableAdapter
        Me.DepotsTableAdapter = New QC1x.QCDataSetTableAdapters.DepotsTableAdapter
        Me.HistTableAdapter = New QC1x.QCDataSetTableAdapters.HistTableAdapter
        Me.TransTableAdapter = New QC1x.QCDataSetTableAdapters.TransTableAdapter
        Me.ServersTableAdapter = New QC1x.QCDataSetTableAdapters.ServersTableAdapter
        Me.QCviewTableAdapter = New QC1x.QCDataSetTableAdapters.QCviewTableAdapter
        Me.CategoryTypeTableAdapter = New QC1x.QCDataSetTableAdapters.CategoryTypeTableAdapter
        Me.CategoryRegionTableAdapter = New QC1x.QCDataSetTableAdapters.CategoryRegionTableAdapter
        Me.CategorySectorTableAdapter = New QC1x.QCDataSetTableAdapters.CategorySectorTableAdapter
        Me.CategoryCustomTableAdapter = New QC1x.QCDataSetTableAdapters.CategoryCustomTableAdapter
        Me.CurrenciesTableAdapter = New QC1x.QCDataSetTableAdapters.CurrenciesTableAdapter
        Me.DocsTableAdapter1 = New QC1x.QCDataSetTableAdapters.DocsTableAdapter
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.Bar4 = New DevExpress.XtraBars.Bar
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem7 = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem8 = New DevExpress.XtraBars.BarSubItem
        Me.BarSubItem9 = New DevExpress.XtraBars.BarSubItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem32 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem33 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem34 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem35 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem36 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem38 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem39 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem40 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem41 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem42 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem43 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem44 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem45 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem46 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem48 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem49 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem50 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem51 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem52 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem53 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem54 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem55 = New DevExpress.XtraBars.BarButtonItem
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.panelContainer1 = New DevExpress.XtraBars.Docking.DockPanel
        Me.DockPanel2 = New DevExpress.XtraBars.Docking.DockPanel
        Me.DockPanel2_Container = New DevExpress.XtraBars.Docking.ControlContainer
        Me.Chart1 = New dotnetCHARTING.WinForms.Chart
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.DockPanel3 = New DevExpress.XtraBars.Docking.DockPanel
        Me.DockPanel3_Container = New DevExpress.XtraBars.Docking.ControlContainer
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.CardView1 = New DevExpress.XtraGrid.Views.Card.CardView
        Me.panelContainer2 = New DevExpress.XtraBars.Docking.DockPanel
        Me.DockPanel1 = New DevExpress.XtraBars.Docking.DockPanel
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer
        Me.Chart2 = New dotnetCHARTING.WinForms.Chart
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.NewsPanel = New DevExpress.XtraBars.Docking.DockPanel
        Me.NewsPanel_Container = New DevExpress.XtraBars.Docking.ControlContainer
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDepotID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colWKN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colISIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTICKER = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colQuote = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colQuoteDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLast = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLastx = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCurID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCurRate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colChange = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colChangeId = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIntraday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIntradayPro = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUpdated = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVolume = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colOpen1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colClose1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLow = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHigh = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colW52Low = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colW52High = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMin = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVolatility = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSL = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSB = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colQuantity = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPaid = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colInvest = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colInvestX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colValue = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colValueX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDividends = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDividendsX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFees = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFeesX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGainPro = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAPR = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPlusminus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPlusminusPro = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colStatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colServerID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colComments = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLink = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHide = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colExcludeFromExport = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSkip = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colStockExchange = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCategoryTypeID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCategoryRegionID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCategorySectorID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCategoryCustomID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDocs1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLink2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colShare = New DevExpress.XtraGrid.Columns.GridColumn
        Me.DepotLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.CurrencyLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.ServersLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.CategoryTypeLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.CategoryRegionLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.CategorySectorLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.CategoryCustomLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemHyperLinkEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colHistID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colID1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colQuoteDate1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colQuote1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVolume1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colOpen11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colClose11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLow1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHigh1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colTransID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colID2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTransDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colShares = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPrice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFee = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTotal = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolDepotID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolId = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolItem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolWKN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolISIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolTICKER = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolQuote = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolQuoteDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolLast = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolLastx = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolCurID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolCurRate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolChange = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolChangeId = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolIntraday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolIntradayPro = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolUpdated = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolVolume = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolOpen1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolClose1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolLow = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolHigh = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolW52Low = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolW52High = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolMin = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolMax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolVolatility = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolSL = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolSB = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolQuantity = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolPaid = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolInvest = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolInvestX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolValue = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolValueX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolDividends = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolDividendsX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolFees = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolFeesX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolGain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolGainPro = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolAPR = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolPlusminus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolPlusminusPro = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolStatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolServerID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolComments = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolLink = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolHide = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolExcludeFromExport = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolSkip = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolStockExchange = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolCategoryTypeID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolCategoryRegionID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolCategorySectorID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolCategoryCustomID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolDocs1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolLink2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ccolShare = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.DocsGridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDocID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDocDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colID3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFileName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFileType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QCviewBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocsGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelContainer1.SuspendLayout()
        Me.panelContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'QCDataSet
        '
        Me.QCDataSet.DataSetName = "QCDataSet"
        Me.QCDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'QCviewBindingSource
        '
        Me.QCviewBindingSource.DataMember = "QCview"
        Me.QCviewBindingSource.DataSource = Me.QCDataSet
        '
        'ItemsBindingSource
        '
        Me.ItemsBindingSource.DataMember = "Items"
        Me.ItemsBindingSource.DataSource = Me.QCDataSet
        '
        'DepotsBindingSource
        '
        Me.DepotsBindingSource.DataMember = "Depots"
        Me.DepotsBindingSource.DataSource = Me.QCDataSet
        '
        'CurrenciesBindingSource
        '
        Me.CurrenciesBindingSource.DataMember = "Currencies"
        Me.CurrenciesBindingSource.DataSource = Me.QCDataSet
        '
        'ServersBindingSource
        '
        Me.ServersBindingSource.DataMember = "Servers"
        Me.ServersBindingSource.DataSource = Me.QCDataSet
        '
        'TransBindingSource1
        '
        Me.TransBindingSource1.DataMember = "Trans"
        Me.TransBindingSource1.DataSource = Me.QCDataSet
        '
        'DocsBindingSource
        '
        Me.DocsBindingSource.DataMember = "Docs"
        Me.DocsBindingSource.DataSource = Me.QCDataSet
        '
        'CategoryTypeBindingSource
        '
        Me.CategoryTypeBindingSource.DataMember = "CategoryType"
        Me.CategoryTypeBindingSource.DataSource = Me.QCDataSet
        '
        'CategoryRegionBindingSource
        '
        Me.CategoryRegionBindingSource.DataMember = "CategoryRegion"
        Me.CategoryRegionBindingSource.DataSource = Me.QCDataSet
        '
        'CategorySectorBindingSource
        '
        Me.CategorySectorBindingSource.DataMember = "CategorySector"
        Me.CategorySectorBindingSource.DataSource = Me.QCDataSet
        '
        'CategoryCustomBindingSource
        '
        Me.CategoryCustomBindingSource.DataMember = "CategoryCustom"
        Me.CategoryCustomBindingSource.DataSource = Me.QCDataSet
        '
        'Table adapters
        '
        Me.ItemsTableAdapter.ClearBeforeFill = True
        Me.DepotsTableAdapter.ClearBeforeFill = True
        Me.HistTableAdapter.ClearBeforeFill = True
        Me.TransTableAdapter.ClearBeforeFill = True
        Me.ServersTableAdapter.ClearBeforeFill = True
        Me.QCviewTableAdapter.ClearBeforeFill = True
        Me.CategoryTypeTableAdapter.ClearBeforeFill = True
        Me.CategoryRegionTableAdapter.ClearBeforeFill = True
        Me.CategorySectorTableAdapter.ClearBeforeFill = True
        Me.CategoryCustomTableAdapter.ClearBeforeFill = True
        Me.CurrenciesTableAdapter.ClearBeforeFill = True
        Me.DocsTableAdapter1.ClearBeforeFill = True
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3, Me.Bar4})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageCollection1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarSubItem1, Me.BarSubItem2, Me.BarSubItem3, Me.BarSubItem4, Me.BarSubItem5, Me.BarSubItem6, Me.BarSubItem7, Me.BarSubItem8, Me.BarSubItem9, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarButtonItem17, Me.BarButtonItem18, Me.BarButtonItem20, Me.BarButtonItem21, Me.BarButtonItem22, Me.BarButtonItem23, Me.BarButtonItem24, Me.BarButtonItem25, Me.BarButtonItem28, Me.BarButtonItem29, Me.BarButtonItem31, Me.BarButtonItem32, Me.BarButtonItem33, Me.BarButtonItem34, Me.BarButtonItem35, Me.BarButtonItem36, Me.BarButtonItem38, Me.BarButtonItem39, Me.BarButtonItem40, Me.BarButtonItem41, Me.BarButtonItem42, Me.BarButtonItem43, Me.BarButtonItem44, Me.BarButtonItem45, Me.BarButtonItem46, Me.BarButtonItem48, Me.BarButtonItem49, Me.BarButtonItem50, Me.BarButtonItem51, Me.BarButtonItem52, Me.BarButtonItem53, Me.BarButtonItem54, Me.BarButtonItem55, Me.BarCheckItem1, Me.BarEditItem1, Me.BarEditItem2, Me.BarStaticItem2, Me.BarStaticItem3, Me.BarStaticItem6, Me.BarStaticItem11})
        Me.BarManager1.MainMenu = Me.Bar1
        Me.BarManager1.MaxItemId = 63
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemProgressBar1, Me.RepositoryItemButtonEdit1})
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Main menu"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7, True)})
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Main menu"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Tools"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 1
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem18), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem42, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem53), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem20, True)})
        Me.Bar2.Text = "Tools"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarEditItem1, "", False, True, True, 120, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarEditItem2, "", True, True, True, 450, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem11, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem3, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem6, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'Bar4
        '
        Me.Bar4.BarName = "News ticker"
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 2
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar4.OptionsBar.AllowQuickCustomization = False
        Me.Bar4.OptionsBar.DrawDragBorder = False
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.Text = "News ticker"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "File"
        Me.BarSubItem1.Id = 0
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem21), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem28), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem25), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem29), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem46), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem48, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem49), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem53, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8, True)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Caption = "Portfolio"
        Me.BarSubItem3.Id = 2
        Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem41, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem40)})
        Me.BarSubItem3.Name = "BarSubItem3"
        '
        'BarSubItem4
        '
        Me.BarSubItem4.Caption = "Item"
        Me.BarSubItem4.Id = 3
        Me.BarSubItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem39), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem42, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem55), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem36), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem51, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem13, True)})
        Me.BarSubItem4.Name = "BarSubItem4"
        '
        'BarSubItem6
        '
        Me.BarSubItem6.Caption = "Update"
        Me.BarSubItem6.Id = 5
        Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem18), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem38, True)})
        Me.BarSubItem6.Name = "BarSubItem6"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "Layout"
        Me.BarSubItem2.Id = 1
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem50, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem1, True)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarSubItem7
        '
        Me.BarSubItem7.Caption = "Export"
        Me.BarSubItem7.Id = 6
        Me.BarSubItem7.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem34), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem31, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem32), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem33)})
        Me.BarSubItem7.Name = "BarSubItem7"
        '
        'BarSubItem5
        '
        Me.BarSubItem5.Caption = "Tools"
        Me.BarSubItem5.Id = 4
        Me.BarSubItem5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem20), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem24), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem35, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem52, True)})
        Me.BarSubItem5.Name = "BarSubItem5"
        '
        'BarSubItem8
        '
        Me.BarSubItem8.Caption = "View"
        Me.BarSubItem8.Id = 7
        Me.BarSubItem8.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem22), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem23)})
        Me.BarSubItem8.Name = "BarSubItem8"
        '
        'BarSubItem9
        '
        Me.BarSubItem9.Caption = "Help"
        Me.BarSubItem9.Id = 8
        Me.BarSubItem9.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem43), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem44), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem54, True)})
        Me.BarSubItem9.Name = "BarSubItem9"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 9
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 10
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "BarButtonItem4"
        Me.BarButtonItem4.Id = 11
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Id = 12
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "BarButtonItem6"
        Me.BarButtonItem6.Id = 13
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "BarButtonItem7"
        Me.BarButtonItem7.Id = 14
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "BarButtonItem8"
        Me.BarButtonItem8.Id = 15
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "BarButtonItem9"
        Me.BarButtonItem9.Id = 16
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "BarButtonItem10"
        Me.BarButtonItem10.Id = 17
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "BarButtonItem11"
        Me.BarButtonItem11.Id = 18
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "BarButtonItem12"
        Me.BarButtonItem12.Id = 19
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "BarButtonItem13"
        Me.BarButtonItem13.Id = 20
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "BarButtonItem14"
        Me.BarButtonItem14.Id = 21
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "BarButtonItem15"
        Me.BarButtonItem15.Id = 22
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Caption = "BarButtonItem17"
        Me.BarButtonItem17.Id = 23
        Me.BarButtonItem17.Name = "BarButtonItem17"
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Caption = "BarButtonItem18"
        Me.BarButtonItem18.Id = 24
        Me.BarButtonItem18.Name = "BarButtonItem18"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "BarButtonItem20"
        Me.BarButtonItem20.Id = 25
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.Caption = "BarButtonItem21"
        Me.BarButtonItem21.Id = 26
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "BarButtonItem22"
        Me.BarButtonItem22.Id = 27
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "BarButtonItem23"
        Me.BarButtonItem23.Id = 28
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "BarButtonItem24"
        Me.BarButtonItem24.Id = 29
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'BarButtonItem25
        '
        Me.BarButtonItem25.Caption = "BarButtonItem25"
        Me.BarButtonItem25.Id = 30
        Me.BarButtonItem25.Name = "BarButtonItem25"
        '
        'BarButtonItem28
        '
        Me.BarButtonItem28.Caption = "BarButtonItem28"
        Me.BarButtonItem28.Id = 31
        Me.BarButtonItem28.Name = "BarButtonItem28"
        '
        'BarButtonItem29
        '
        Me.BarButtonItem29.Caption = "BarButtonItem29"
        Me.BarButtonItem29.Id = 32
        Me.BarButtonItem29.Name = "BarButtonItem29"
        '
        'BarButtonItem31
        '
        Me.BarButtonItem31.Caption = "BarButtonItem31"
        Me.BarButtonItem31.Id = 33
        Me.BarButtonItem31.Name = "BarButtonItem31"
        '
        'BarButtonItem32
        '
        Me.BarButtonItem32.Caption = "BarButtonItem32"
        Me.BarButtonItem32.Id = 34
        Me.BarButtonItem32.Name = "BarButtonItem32"
        '
        'BarButtonItem33
        '
        Me.BarButtonItem33.Caption = "BarButtonItem33"
        Me.BarButtonItem33.Id = 35
        Me.BarButtonItem33.Name = "BarButtonItem33"
        '
        'BarButtonItem34
        '
        Me.BarButtonItem34.Caption = "BarButtonItem34"
        Me.BarButtonItem34.Id = 36
        Me.BarButtonItem34.Name = "BarButtonItem34"
        '
        'BarButtonItem35
        '
        Me.BarButtonItem35.Caption = "BarButtonItem35"
        Me.BarButtonItem35.Id = 37
        Me.BarButtonItem35.Name = "BarButtonItem35"
        '
        'BarButtonItem36
        '
        Me.BarButtonItem36.Caption = "BarButtonItem36"
        Me.BarButtonItem36.Id = 38
        Me.BarButtonItem36.Name = "BarButtonItem36"
        '
        'BarButtonItem38
        '
        Me.BarButtonItem38.Caption = "BarButtonItem38"
        Me.BarButtonItem38.Id = 39
        Me.BarButtonItem38.Name = "BarButtonItem38"
        '
        'BarButtonItem39
        '
        Me.BarButtonItem39.Caption = "BarButtonItem39"
        Me.BarButtonItem39.Id = 40
        Me.BarButtonItem39.Name = "BarButtonItem39"
        '
        'BarButtonItem40
        '
        Me.BarButtonItem40.Caption = "BarButtonItem40"
        Me.BarButtonItem40.Id = 41
        Me.BarButtonItem40.Name = "BarButtonItem40"
        '
        'BarButtonItem41
        '
        Me.BarButtonItem41.Caption = "BarButtonItem41"
        Me.BarButtonItem41.Id = 42
        Me.BarButtonItem41.Name = "BarButtonItem41"
        '
        'BarButtonItem42
        '
        Me.BarButtonItem42.Caption = "BarButtonItem42"
        Me.BarButtonItem42.Id = 43
        Me.BarButtonItem42.Name = "BarButtonItem42"
        '
        'BarButtonItem43
        '
        Me.BarButtonItem43.Caption = "BarButtonItem43"
        Me.BarButtonItem43.Id = 44
        Me.BarButtonItem43.Name = "BarButtonItem43"
        '
        'BarButtonItem44
        '
        Me.BarButtonItem44.Caption = "BarButtonItem44"
        Me.BarButtonItem44.Id = 45
        Me.BarButtonItem44.Name = "BarButtonItem44"
        '
        'BarButtonItem45
        '
        Me.BarButtonItem45.Caption = "BarButtonItem45"
        Me.BarButtonItem45.Id = 46
        Me.BarButtonItem45.Name = "BarButtonItem45"
        '
        'BarButtonItem46
        '
        Me.BarButtonItem46.Caption = "BarButtonItem46"
        Me.BarButtonItem46.Id = 47
        Me.BarButtonItem46.Name = "BarButtonItem46"
        '
        'BarButtonItem48
        '
        Me.BarButtonItem48.Caption = "BarButtonItem48"
        Me.BarButtonItem48.Id = 48
        Me.BarButtonItem48.Name = "BarButtonItem48"
        '
        'BarButtonItem49
        '
        Me.BarButtonItem49.Caption = "BarButtonItem49"
        Me.BarButtonItem49.Id = 49
        Me.BarButtonItem49.Name = "BarButtonItem49"
        '
        'BarButtonItem50
        '
        Me.BarButtonItem50.Caption = "BarButtonItem50"
        Me.BarButtonItem50.Id = 50
        Me.BarButtonItem50.Name = "BarButtonItem50"
        '
        'BarButtonItem51
        '
        Me.BarButtonItem51.Caption = "BarButtonItem51"
        Me.BarButtonItem51.Id = 51
        Me.BarButtonItem51.Name = "BarButtonItem51"
        '
        'BarButtonItem52
        '
        Me.BarButtonItem52.Caption = "Update / debug files"
        Me.BarButtonItem52.Id = 52
        Me.BarButtonItem52.Name = "BarButtonItem52"
        '
        'BarButtonItem53
        '
        Me.BarButtonItem53.Caption = "BarButtonItem53"
        Me.BarButtonItem53.Id = 53
        Me.BarButtonItem53.Name = "BarButtonItem53"
        '
        'BarButtonItem54
        '
        Me.BarButtonItem54.Caption = "Program update"
        Me.BarButtonItem54.Id = 54
        Me.BarButtonItem54.Name = "BarButtonItem54"
        '
        'BarButtonItem55
        '
        Me.BarButtonItem55.Caption = "BarButtonItem55"
        Me.BarButtonItem55.Id = 55
        Me.BarButtonItem55.Name = "BarButtonItem55"
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "BarCheckItem1"
        Me.BarCheckItem1.Id = 56
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Id = 57
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemProgressBar1
        Me.BarEditItem1.EditValue = 0
        Me.BarEditItem1.Width = 120
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Id = 58
        Me.BarEditItem2.Name = "BarEditItem2"
        Me.BarEditItem2.Edit = Me.RepositoryItemButtonEdit1
        Me.BarEditItem2.EditValue = ""
        Me.BarEditItem2.Width = 450
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "BarStaticItem2"
        Me.BarStaticItem2.Id = 59
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "BarStaticItem3"
        Me.BarStaticItem3.Id = 60
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Caption = "BarStaticItem6"
        Me.BarStaticItem6.Id = 61
        Me.BarStaticItem6.Name = "BarStaticItem6"
        Me.BarStaticItem6.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem11
        '
        Me.BarStaticItem11.Caption = "BarStaticItem11"
        Me.BarStaticItem11.Id = 62
        Me.BarStaticItem11.Name = "BarStaticItem11"
        Me.BarStaticItem11.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        Me.RepositoryItemProgressBar1.ShowTitle = True
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        EditorButton1.Caption = "Log"
        EditorButton2.Caption = "Stop"
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {EditorButton1, EditorButton2})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.ReadOnly = True
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem39), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem42), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem36), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem51, True)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem41, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem40)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'DockManager1
        '
        Me.DockManager1.Controller = Me.BarAndDockingController1
        Me.DockManager1.Form = Me
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.panelContainer1, Me.panelContainer2})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "System.Windows.Forms.StatusBar"})
        '
        'panelContainer1
        '
        Me.panelContainer1.Controls.Add(Me.DockPanel2)
        Me.panelContainer1.Controls.Add(Me.DockPanel3)
        Me.panelContainer1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.panelContainer1.ID = New System.Guid("5f1f8a59-7d23-4a3e-9c55-0b1d2f3a4c01")
        Me.panelContainer1.Location = New System.Drawing.Point(652, 75)
        Me.panelContainer1.Name = "panelContainer1"
        Me.panelContainer1.Size = New System.Drawing.Size(360, 430)
        Me.panelContainer1.Text = "panelContainer1"
        '
        'DockPanel2
        '
        Me.DockPanel2.Controls.Add(Me.DockPanel2_Container)
        Me.DockPanel2.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockPanel2.ID = New System.Guid("5f1f8a59-7d23-4a3e-9c55-0b1d2f3a4c02")
        Me.DockPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DockPanel2.Name = "DockPanel2"
        Me.DockPanel2.Size = New System.Drawing.Size(360, 260)
        Me.DockPanel2.Text = "Chart"
        '
        'DockPanel2_Container
        '
        Me.DockPanel2_Container.Controls.Add(Me.Chart1)
        Me.DockPanel2_Container.Controls.Add(Me.PanelControl1)
        Me.DockPanel2_Container.Location = New System.Drawing.Point(3, 25)
        Me.DockPanel2_Container.Name = "DockPanel2_Container"
        Me.DockPanel2_Container.Size = New System.Drawing.Size(354, 232)
        Me.DockPanel2_Container.TabIndex = 0
        '
        'Chart1
        '
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.Location = New System.Drawing.Point(0, 26)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(354, 206)
        Me.Chart1.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.CheckEdit1)
        Me.PanelControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(354, 26)
        Me.PanelControl1.TabIndex = 0
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxEdit1.TabIndex = 0
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(119, 3)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Size = New System.Drawing.Size(60, 19)
        Me.CheckEdit1.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(185, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl1.TabIndex = 2
        '
        'DockPanel3
        '
        Me.DockPanel3.Controls.Add(Me.DockPanel3_Container)
        Me.DockPanel3.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockPanel3.ID = New System.Guid("5f1f8a59-7d23-4a3e-9c55-0b1d2f3a4c03")
        Me.DockPanel3.Location = New System.Drawing.Point(0, 260)
        Me.DockPanel3.Name = "DockPanel3"
        Me.DockPanel3.Size = New System.Drawing.Size(360, 170)
        Me.DockPanel3.Text = "Item"
        '
        'DockPanel3_Container
        '
        Me.DockPanel3_Container.Controls.Add(Me.GridControl2)
        Me.DockPanel3_Container.Location = New System.Drawing.Point(3, 25)
        Me.DockPanel3_Container.Name = "DockPanel3_Container"
        Me.DockPanel3_Container.Size = New System.Drawing.Size(354, 142)
        Me.DockPanel3_Container.TabIndex = 0
        '
        'GridControl2
        '
        Me.GridControl2.DataSource = Me.QCviewBindingSource
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.CardView1
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(354, 142)
        Me.GridControl2.TabIndex = 0
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CardView1})
        '
        'CardView1
        '
        Me.CardView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ccolDepotID, Me.ccolId, Me.ccolItem, Me.ccolWKN, Me.ccolISIN, Me.ccolTICKER, Me.ccolQuote, Me.ccolQuoteDate, Me.ccolLast, Me.ccolLastx, Me.ccolCurID, Me.ccolCurRate, Me.ccolChange, Me.ccolChangeId, Me.ccolIntraday, Me.ccolIntradayPro, Me.ccolUpdated, Me.ccolVolume, Me.ccolOpen1, Me.ccolClose1, Me.ccolLow, Me.ccolHigh, Me.ccolW52Low, Me.ccolW52High, Me.ccolMin, Me.ccolMax, Me.ccolVolatility, Me.ccolSL, Me.ccolSB, Me.ccolQuantity, Me.ccolPaid, Me.ccolInvest, Me.ccolInvestX, Me.ccolValue, Me.ccolValueX, Me.ccolDividends, Me.ccolDividendsX, Me.ccolFees, Me.ccolFeesX, Me.ccolGain, Me.ccolGainPro, Me.ccolAPR, Me.ccolPlusminus, Me.ccolPlusminusPro, Me.ccolStatus, Me.ccolServerID, Me.ccolComments, Me.ccolLink, Me.ccolHide, Me.ccolExcludeFromExport, Me.ccolSkip, Me.ccolStockExchange, Me.ccolCategoryTypeID, Me.ccolCategoryRegionID, Me.ccolCategorySectorID, Me.ccolCategoryCustomID, Me.ccolDocs1, Me.ccolLink2, Me.ccolShare})
        Me.CardView1.GridControl = Me.GridControl2
        Me.CardView1.Name = "CardView1"
        Me.CardView1.OptionsBehavior.Editable = False
        '
        'ccolDepotID
        '
        Me.ccolDepotID.FieldName = "DepotID"
        Me.ccolDepotID.Name = "ccolDepotID"
        '
        'ccolId
        '
        Me.ccolId.FieldName = "ID"
        Me.ccolId.Name = "ccolId"
        '
        'ccolItem
        '
        Me.ccolItem.FieldName = "Item"
        Me.ccolItem.Name = "ccolItem"
        Me.ccolItem.Visible = True
        Me.ccolItem.VisibleIndex = 0
        '
        'ccolWKN
        '
        Me.ccolWKN.FieldName = "WKN"
        Me.ccolWKN.Name = "ccolWKN"
        Me.ccolWKN.Visible = True
        Me.ccolWKN.VisibleIndex = 1
        '
        'ccolISIN
        '
        Me.ccolISIN.FieldName = "ISIN"
        Me.ccolISIN.Name = "ccolISIN"
        '
        'ccolTICKER
        '
        Me.ccolTICKER.FieldName = "TICKER"
        Me.ccolTICKER.Name = "ccolTICKER"
        '
        'ccolQuote
        '
        Me.ccolQuote.FieldName = "Quote"
        Me.ccolQuote.Name = "ccolQuote"
        Me.ccolQuote.Visible = True
        Me.ccolQuote.VisibleIndex = 2
        '
        'ccolQuoteDate
        '
        Me.ccolQuoteDate.FieldName = "QuoteDate"
        Me.ccolQuoteDate.Name = "ccolQuoteDate"
        Me.ccolQuoteDate.Visible = True
        Me.ccolQuoteDate.VisibleIndex = 3
        '
        'ccolLast
        '
        Me.ccolLast.FieldName = "Last"
        Me.ccolLast.Name = "ccolLast"
        '
        'ccolLastx
        '
        Me.ccolLastx.FieldName = "Lastx"
        Me.ccolLastx.Name = "ccolLastx"
        '
        'ccolCurID
        '
        Me.ccolCurID.FieldName = "CurID"
        Me.ccolCurID.Name = "ccolCurID"
        Me.ccolCurID.Visible = True
        Me.ccolCurID.VisibleIndex = 4
        '
        'ccolCurRate
        '
        Me.ccolCurRate.FieldName = "CurRate"
        Me.ccolCurRate.Name = "ccolCurRate"
        '
        'ccolChange
        '
        Me.ccolChange.FieldName = "Change"
        Me.ccolChange.Name = "ccolChange"
        '
        'ccolChangeId
        '
        Me.ccolChangeId.FieldName = "ChangeId"
        Me.ccolChangeId.Name = "ccolChangeId"
        '
        'ccolIntraday
        '
        Me.ccolIntraday.FieldName = "Intraday"
        Me.ccolIntraday.Name = "ccolIntraday"
        '
        'ccolIntradayPro
        '
        Me.ccolIntradayPro.FieldName = "IntradayPro"
        Me.ccolIntradayPro.Name = "ccolIntradayPro"
        Me.ccolIntradayPro.Visible = True
        Me.ccolIntradayPro.VisibleIndex = 5
        '
        'ccolUpdated
        '
        Me.ccolUpdated.FieldName = "Updated"
        Me.ccolUpdated.Name = "ccolUpdated"
        '
        'ccolVolume
        '
        Me.ccolVolume.FieldName = "Volume"
        Me.ccolVolume.Name = "ccolVolume"
        '
        'ccolOpen1
        '
        Me.ccolOpen1.FieldName = "Open1"
        Me.ccolOpen1.Name = "ccolOpen1"
        '
        'ccolClose1
        '
        Me.ccolClose1.FieldName = "Close1"
        Me.ccolClose1.Name = "ccolClose1"
        '
        'ccolLow
        '
        Me.ccolLow.FieldName = "Low"
        Me.ccolLow.Name = "ccolLow"
        '
        'ccolHigh
        '
        Me.ccolHigh.FieldName = "High"
        Me.ccolHigh.Name = "ccolHigh"
        '
        'ccolW52Low
        '
        Me.ccolW52Low.FieldName = "W52Low"
        Me.ccolW52Low.Name = "ccolW52Low"
        '
        'ccolW52High
        '
        Me.ccolW52High.FieldName = "W52High"
        Me.ccolW52High.Name = "ccolW52High"
        '
        'ccolMin
        '
        Me.ccolMin.FieldName = "Min"
        Me.ccolMin.Name = "ccolMin"
        '
        'ccolMax
        '
        Me.ccolMax.FieldName = "Max"
        Me.ccolMax.Name = "ccolMax"
        '
        'ccolVolatility
        '
        Me.ccolVolatility.FieldName = "Volatility"
        Me.ccolVolatility.Name = "ccolVolatility"
        '
        'ccolSL
        '
        Me.ccolSL.FieldName = "SL"
        Me.ccolSL.Name = "ccolSL"
        '
        'ccolSB
        '
        Me.ccolSB.FieldName = "SB"
        Me.ccolSB.Name = "ccolSB"
        '
        'ccolQuantity
        '
        Me.ccolQuantity.FieldName = "Quantity"
        Me.ccolQuantity.Name = "ccolQuantity"
        Me.ccolQuantity.Visible = True
        Me.ccolQuantity.VisibleIndex = 6
        '
        'ccolPaid
        '
        Me.ccolPaid.FieldName = "Paid"
        Me.ccolPaid.Name = "ccolPaid"
        '
        'ccolInvest
        '
        Me.ccolInvest.FieldName = "Invest"
        Me.ccolInvest.Name = "ccolInvest"
        Me.ccolInvest.Visible = True
        Me.ccolInvest.VisibleIndex = 7
        '
        'ccolInvestX
        '
        Me.ccolInvestX.FieldName = "InvestX"
        Me.ccolInvestX.Name = "ccolInvestX"
        '
        'ccolValue
        '
        Me.ccolValue.FieldName = "Value"
        Me.ccolValue.Name = "ccolValue"
        Me.ccolValue.Visible = True
        Me.ccolValue.VisibleIndex = 8
        '
        'ccolValueX
        '
        Me.ccolValueX.FieldName = "ValueX"
        Me.ccolValueX.Name = "ccolValueX"
        '
        'ccolDividends
        '
        Me.ccolDividends.FieldName = "Dividends"
        Me.ccolDividends.Name = "ccolDividends"
        '
        'ccolDividendsX
        '
        Me.ccolDividendsX.FieldName = "DividendsX"
        Me.ccolDividendsX.Name = "ccolDividendsX"
        '
        'ccolFees
        '
        Me.ccolFees.FieldName = "Fees"
        Me.ccolFees.Name = "ccolFees"
        '
        'ccolFeesX
        '
        Me.ccolFeesX.FieldName = "FeesX"
        Me.ccolFeesX.Name = "ccolFeesX"
        '
        'ccolGain
        '
        Me.ccolGain.FieldName = "Gain"
        Me.ccolGain.Name = "ccolGain"
        Me.ccolGain.Visible = True
        Me.ccolGain.VisibleIndex = 9
        '
        'ccolGainPro
        '
        Me.ccolGainPro.FieldName = "GainPro"
        Me.ccolGainPro.Name = "ccolGainPro"
        Me.ccolGainPro.Visible = True
        Me.ccolGainPro.VisibleIndex = 10
        '
        'ccolAPR
        '
        Me.ccolAPR.FieldName = "APR"
        Me.ccolAPR.Name = "ccolAPR"
        '
        'ccolPlusminus
        '
        Me.ccolPlusminus.FieldName = "Plusminus"
        Me.ccolPlusminus.Name = "ccolPlusminus"
        '
        'ccolPlusminusPro
        '
        Me.ccolPlusminusPro.FieldName = "PlusminusPro"
        Me.ccolPlusminusPro.Name = "ccolPlusminusPro"
        '
        'ccolStatus
        '
        Me.ccolStatus.FieldName = "Status"
        Me.ccolStatus.Name = "ccolStatus"
        Me.ccolStatus.Visible = True
        Me.ccolStatus.VisibleIndex = 11
        '
        'ccolServerID
        '
        Me.ccolServerID.FieldName = "ServerID"
        Me.ccolServerID.Name = "ccolServerID"
        '
        'ccolComments
        '
        Me.ccolComments.FieldName = "Comments"
        Me.ccolComments.Name = "ccolComments"
        '
        'ccolLink
        '
        Me.ccolLink.FieldName = "Link"
        Me.ccolLink.Name = "ccolLink"
        '
        'ccolHide
        '
        Me.ccolHide.FieldName = "Hide"
        Me.ccolHide.Name = "ccolHide"
        '
        'ccolExcludeFromExport
        '
        Me.ccolExcludeFromExport.FieldName = "ExcludeFromExport"
        Me.ccolExcludeFromExport.Name = "ccolExcludeFromExport"
        '
        'ccolSkip
        '
        Me.ccolSkip.FieldName = "Skip"
        Me.ccolSkip.Name = "ccolSkip"
        '
        'ccolStockExchange
        '
        Me.ccolStockExchange.FieldName = "StockExchange"
        Me.ccolStockExchange.Name = "ccolStockExchange"
        '
        'ccolCategoryTypeID
        '
        Me.ccolCategoryTypeID.FieldName = "CategoryTypeID"
        Me.ccolCategoryTypeID.Name = "ccolCategoryTypeID"
        '
        'ccolCategoryRegionID
        '
        Me.ccolCategoryRegionID.FieldName = "CategoryRegionID"
        Me.ccolCategoryRegionID.Name = "ccolCategoryRegionID"
        '
        'ccolCategorySectorID
        '
        Me.ccolCategorySectorID.FieldName = "CategorySectorID"
        Me.ccolCategorySectorID.Name = "ccolCategorySectorID"
        '
        'ccolCategoryCustomID
        '
        Me.ccolCategoryCustomID.FieldName = "CategoryCustomID"
        Me.ccolCategoryCustomID.Name = "ccolCategoryCustomID"
        '
        'ccolDocs1
        '
        Me.ccolDocs1.FieldName = "Docs1"
        Me.ccolDocs1.Name = "ccolDocs1"
        Me.ccolDocs1.UnboundType = DevExpress.Data.UnboundColumnType.Integer
        Me.ccolDocs1.Visible = True
        Me.ccolDocs1.VisibleIndex = 12
        '
        'ccolLink2
        '
        Me.ccolLink2.FieldName = "Link2"
        Me.ccolLink2.Name = "ccolLink2"
        '
        'ccolShare
        '
        Me.ccolShare.FieldName = "Share"
        Me.ccolShare.Name = "ccolShare"
        Me.ccolShare.UnboundType = DevExpress.Data.UnboundColumnType.Decimal
        Me.ccolShare.Visible = True
        Me.ccolShare.VisibleIndex = 13
        '
        'panelContainer2
        '
        Me.panelContainer2.Controls.Add(Me.DockPanel1)
        Me.panelContainer2.Controls.Add(Me.NewsPanel)
        Me.panelContainer2.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.panelContainer2.ID = New System.Guid("5f1f8a59-7d23-4a3e-9c55-0b1d2f3a4c04")
        Me.panelContainer2.Location = New System.Drawing.Point(0, 505)
        Me.panelContainer2.Name = "panelContainer2"
        Me.panelContainer2.Size = New System.Drawing.Size(1012, 200)
        Me.panelContainer2.Text = "panelContainer2"
        '
        'DockPanel1
        '
        Me.DockPanel1.Controls.Add(Me.DockPanel1_Container)
        Me.DockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockPanel1.ID = New System.Guid("5f1f8a59-7d23-4a3e-9c55-0b1d2f3a4c05")
        Me.DockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.Size = New System.Drawing.Size(600, 200)
        Me.DockPanel1.Text = "Value"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.Chart2)
        Me.DockPanel1_Container.Controls.Add(Me.PanelControl2)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(3, 25)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(594, 172)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'Chart2
        '
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart2.Location = New System.Drawing.Point(0, 26)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(594, 146)
        Me.Chart2.TabIndex = 1
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.ComboBoxEdit3)
        Me.PanelControl2.Controls.Add(Me.ComboBoxEdit2)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(594, 26)
        Me.PanelControl2.TabIndex = 0
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxEdit2.TabIndex = 0
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(119, 3)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(160, 20)
        Me.ComboBoxEdit3.TabIndex = 1
        '
        'NewsPanel
        '
        Me.NewsPanel.Controls.Add(Me.NewsPanel_Container)
        Me.NewsPanel.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.NewsPanel.ID = New System.Guid("5f1f8a59-7d23-4a3e-9c55-0b1d2f3a4c06")
        Me.NewsPanel.Location = New System.Drawing.Point(600, 0)
        Me.NewsPanel.Name = "NewsPanel"
        Me.NewsPanel.Size = New System.Drawing.Size(412, 200)
        Me.NewsPanel.Text = "News"
        '
        'NewsPanel_Container
        '
        Me.NewsPanel_Container.Controls.Add(Me.WebBrowser1)
        Me.NewsPanel_Container.Location = New System.Drawing.Point(3, 25)
        Me.NewsPanel_Container.Name = "NewsPanel_Container"
        Me.NewsPanel_Container.Size = New System.Drawing.Size(406, 172)
        Me.NewsPanel_Container.TabIndex = 0
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(406, 172)
        Me.WebBrowser1.TabIndex = 0
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Images = Me.ImageCollection1
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 75)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(652, 24)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(650, 0)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        Me.XtraTabPage1.Tooltip = "0"
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.QCviewBindingSource
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        GridLevelNode1.LevelTemplate = Me.GridView2
        GridLevelNode1.RelationName = "FK__Hist__ID__703EA55A"
        GridLevelNode2.LevelTemplate = Me.GridView3
        GridLevelNode2.RelationName = "FK__Trans__ID__6D6238AF"
        Me.GridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1, GridLevelNode2})
        Me.GridControl1.Location = New System.Drawing.Point(0, 99)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.DepotLookUpEdit, Me.CurrencyLookUpEdit, Me.ServersLookUpEdit, Me.CategoryTypeLookUpEdit, Me.CategoryRegionLookUpEdit, Me.CategorySectorLookUpEdit, Me.CategoryCustomLookUpEdit, Me.RepositoryItemHyperLinkEdit1, Me.RepositoryItemPopupContainerEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(652, 406)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2, Me.GridView3})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDepotID, Me.colID, Me.colItem, Me.colWKN, Me.colISIN, Me.colTICKER, Me.colQuote, Me.colQuoteDate, Me.colLast, Me.colLastx, Me.colCurID, Me.colCurRate, Me.colChange, Me.colChangeId, Me.colIntraday, Me.colIntradayPro, Me.colUpdated, Me.colVolume, Me.colOpen1, Me.colClose1, Me.colLow, Me.colHigh, Me.colW52Low, Me.colW52High, Me.colMin, Me.colMax, Me.colVolatility, Me.colSL, Me.colSB, Me.colQuantity, Me.colPaid, Me.colInvest, Me.colInvestX, Me.colValue, Me.colValueX, Me.colDividends, Me.colDividendsX, Me.colFees, Me.colFeesX, Me.colGain, Me.colGainPro, Me.colAPR, Me.colPlusminus, Me.colPlusminusPro, Me.colStatus, Me.colServerID, Me.colComments, Me.colLink, Me.colHide, Me.colExcludeFromExport, Me.colSkip, Me.colStockExchange, Me.colCategoryTypeID, Me.colCategoryRegionID, Me.colCategorySectorID, Me.colCategoryCustomID, Me.colDocs1, Me.colLink2, Me.colShare})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsPrint.AutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = True
        '
        'colDepotID
        '
        Me.colDepotID.ColumnEdit = Me.DepotLookUpEdit
        Me.colDepotID.FieldName = "DepotID"
        Me.colDepotID.Name = "colDepotID"
        Me.colDepotID.OptionsColumn.AllowEdit = False
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowEdit = False
        '
        'colItem
        '
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.OptionsColumn.AllowEdit = False
        Me.colItem.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        Me.colItem.Visible = True
        Me.colItem.VisibleIndex = 0
        '
        'colWKN
        '
        Me.colWKN.FieldName = "WKN"
        Me.colWKN.Name = "colWKN"
        Me.colWKN.OptionsColumn.AllowEdit = False
        Me.colWKN.Visible = True
        Me.colWKN.VisibleIndex = 1
        '
        'colISIN
        '
        Me.colISIN.FieldName = "ISIN"
        Me.colISIN.Name = "colISIN"
        Me.colISIN.OptionsColumn.AllowEdit = False
        '
        'colTICKER
        '
        Me.colTICKER.FieldName = "TICKER"
        Me.colTICKER.Name = "colTICKER"
        Me.colTICKER.OptionsColumn.AllowEdit = False
        '
        'colQuote
        '
        Me.colQuote.DisplayFormat.FormatString = "n3"
        Me.colQuote.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colQuote.FieldName = "Quote"
        Me.colQuote.Name = "colQuote"
        Me.colQuote.OptionsColumn.AllowEdit = False
        Me.colQuote.Visible = True
        Me.colQuote.VisibleIndex = 2
        '
        'colQuoteDate
        '
        Me.colQuoteDate.DisplayFormat.FormatString = "g"
        Me.colQuoteDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colQuoteDate.FieldName = "QuoteDate"
        Me.colQuoteDate.Name = "colQuoteDate"
        Me.colQuoteDate.OptionsColumn.AllowEdit = False
        Me.colQuoteDate.Visible = True
        Me.colQuoteDate.VisibleIndex = 3
        '
        'colLast
        '
        Me.colLast.DisplayFormat.FormatString = "n3"
        Me.colLast.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colLast.FieldName = "Last"
        Me.colLast.Name = "colLast"
        Me.colLast.OptionsColumn.AllowEdit = False
        '
        'colLastx
        '
        Me.colLastx.DisplayFormat.FormatString = "n3"
        Me.colLastx.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colLastx.FieldName = "Lastx"
        Me.colLastx.Name = "colLastx"
        Me.colLastx.OptionsColumn.AllowEdit = False
        '
        'colCurID
        '
        Me.colCurID.ColumnEdit = Me.CurrencyLookUpEdit
        Me.colCurID.FieldName = "CurID"
        Me.colCurID.Name = "colCurID"
        Me.colCurID.OptionsColumn.AllowEdit = False
        Me.colCurID.Visible = True
        Me.colCurID.VisibleIndex = 4
        '
        'colCurRate
        '
        Me.colCurRate.DisplayFormat.FormatString = "n4"
        Me.colCurRate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCurRate.FieldName = "CurRate"
        Me.colCurRate.Name = "colCurRate"
        Me.colCurRate.OptionsColumn.AllowEdit = False
        '
        'colChange
        '
        Me.colChange.DisplayFormat.FormatString = "n2"
        Me.colChange.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChange.FieldName = "Change"
        Me.colChange.Name = "colChange"
        Me.colChange.OptionsColumn.AllowEdit = False
        '
        'colChangeId
        '
        Me.colChangeId.DisplayFormat.FormatString = "n2"
        Me.colChangeId.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colChangeId.FieldName = "ChangeId"
        Me.colChangeId.Name = "colChangeId"
        Me.colChangeId.OptionsColumn.AllowEdit = False
        '
        'colIntraday
        '
        Me.colIntraday.DisplayFormat.FormatString = "n3"
        Me.colIntraday.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIntraday.FieldName = "Intraday"
        Me.colIntraday.Name = "colIntraday"
        Me.colIntraday.OptionsColumn.AllowEdit = False
        '
        'colIntradayPro
        '
        Me.colIntradayPro.DisplayFormat.FormatString = "n2"
        Me.colIntradayPro.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIntradayPro.FieldName = "IntradayPro"
        Me.colIntradayPro.Name = "colIntradayPro"
        Me.colIntradayPro.OptionsColumn.AllowEdit = False
        Me.colIntradayPro.Visible = True
        Me.colIntradayPro.VisibleIndex = 5
        '
        'colUpdated
        '
        Me.colUpdated.FieldName = "Updated"
        Me.colUpdated.Name = "colUpdated"
        Me.colUpdated.OptionsColumn.AllowEdit = False
        '
        'colVolume
        '
        Me.colVolume.DisplayFormat.FormatString = "n0"
        Me.colVolume.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colVolume.FieldName = "Volume"
        Me.colVolume.Name = "colVolume"
        Me.colVolume.OptionsColumn.AllowEdit = False
        '
        'colOpen1
        '
        Me.colOpen1.DisplayFormat.FormatString = "n3"
        Me.colOpen1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colOpen1.FieldName = "Open1"
        Me.colOpen1.Name = "colOpen1"
        Me.colOpen1.OptionsColumn.AllowEdit = False
        '
        'colClose1
        '
        Me.colClose1.DisplayFormat.FormatString = "n3"
        Me.colClose1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colClose1.FieldName = "Close1"
        Me.colClose1.Name = "colClose1"
        Me.colClose1.OptionsColumn.AllowEdit = False
        '
        'colLow
        '
        Me.colLow.DisplayFormat.FormatString = "n3"
        Me.colLow.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colLow.FieldName = "Low"
        Me.colLow.Name = "colLow"
        Me.colLow.OptionsColumn.AllowEdit = False
        '
        'colHigh
        '
        Me.colHigh.DisplayFormat.FormatString = "n3"
        Me.colHigh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colHigh.FieldName = "High"
        Me.colHigh.Name = "colHigh"
        Me.colHigh.OptionsColumn.AllowEdit = False
        '
        'colW52Low
        '
        Me.colW52Low.DisplayFormat.FormatString = "n3"
        Me.colW52Low.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colW52Low.FieldName = "W52Low"
        Me.colW52Low.Name = "colW52Low"
        Me.colW52Low.OptionsColumn.AllowEdit = False
        '
        'colW52High
        '
        Me.colW52High.DisplayFormat.FormatString = "n3"
        Me.colW52High.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colW52High.FieldName = "W52High"
        Me.colW52High.Name = "colW52High"
        Me.colW52High.OptionsColumn.AllowEdit = False
        '
        'colMin
        '
        Me.colMin.DisplayFormat.FormatString = "n3"
        Me.colMin.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colMin.FieldName = "Min"
        Me.colMin.Name = "colMin"
        Me.colMin.OptionsColumn.AllowEdit = False
        '
        'colMax
        '
        Me.colMax.DisplayFormat.FormatString = "n3"
        Me.colMax.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colMax.FieldName = "Max"
        Me.colMax.Name = "colMax"
        Me.colMax.OptionsColumn.AllowEdit = False
        '
        'colVolatility
        '
        Me.colVolatility.DisplayFormat.FormatString = "n2"
        Me.colVolatility.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colVolatility.FieldName = "Volatility"
        Me.colVolatility.Name = "colVolatility"
        Me.colVolatility.OptionsColumn.AllowEdit = False
        '
        'colSL
        '
        Me.colSL.DisplayFormat.FormatString = "n3"
        Me.colSL.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSL.FieldName = "SL"
        Me.colSL.Name = "colSL"
        Me.colSL.OptionsColumn.AllowEdit = False
        '
        'colSB
        '
        Me.colSB.DisplayFormat.FormatString = "n3"
        Me.colSB.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSB.FieldName = "SB"
        Me.colSB.Name = "colSB"
        Me.colSB.OptionsColumn.AllowEdit = False
        '
        'colQuantity
        '
        Me.colQuantity.DisplayFormat.FormatString = "n2"
        Me.colQuantity.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colQuantity.FieldName = "Quantity"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.OptionsColumn.AllowEdit = False
        Me.colQuantity.Visible = True
        Me.colQuantity.VisibleIndex = 6
        '
        'colPaid
        '
        Me.colPaid.DisplayFormat.FormatString = "n3"
        Me.colPaid.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPaid.FieldName = "Paid"
        Me.colPaid.Name = "colPaid"
        Me.colPaid.OptionsColumn.AllowEdit = False
        '
        'colInvest
        '
        Me.colInvest.DisplayFormat.FormatString = "n2"
        Me.colInvest.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colInvest.FieldName = "Invest"
        Me.colInvest.Name = "colInvest"
        Me.colInvest.OptionsColumn.AllowEdit = False
        Me.colInvest.SummaryItem.DisplayFormat = "{0:n2}"
        Me.colInvest.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.colInvest.Visible = True
        Me.colInvest.VisibleIndex = 7
        '
        'colInvestX
        '
        Me.colInvestX.DisplayFormat.FormatString = "n2"
        Me.colInvestX.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colInvestX.FieldName = "InvestX"
        Me.colInvestX.Name = "colInvestX"
        Me.colInvestX.OptionsColumn.AllowEdit = False
        '
        'colValue
        '
        Me.colValue.DisplayFormat.FormatString = "n2"
        Me.colValue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colValue.FieldName = "Value"
        Me.colValue.Name = "colValue"
        Me.colValue.OptionsColumn.AllowEdit = False
        Me.colValue.SummaryItem.DisplayFormat = "{0:n2}"
        Me.colValue.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.colValue.Visible = True
        Me.colValue.VisibleIndex = 8
        '
        'colValueX
        '
        Me.colValueX.DisplayFormat.FormatString = "n2"
        Me.colValueX.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colValueX.FieldName = "ValueX"
        Me.colValueX.Name = "colValueX"
        Me.colValueX.OptionsColumn.AllowEdit = False
        '
        'colDividends
        '
        Me.colDividends.DisplayFormat.FormatString = "n2"
        Me.colDividends.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDividends.FieldName = "Dividends"
        Me.colDividends.Name = "colDividends"
        Me.colDividends.OptionsColumn.AllowEdit = False
        '
        'colDividendsX
        '
        Me.colDividendsX.DisplayFormat.FormatString = "n2"
        Me.colDividendsX.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDividendsX.FieldName = "DividendsX"
        Me.colDividendsX.Name = "colDividendsX"
        Me.colDividendsX.OptionsColumn.AllowEdit = False
        '
        'colFees
        '
        Me.colFees.DisplayFormat.FormatString = "n2"
        Me.colFees.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFees.FieldName = "Fees"
        Me.colFees.Name = "colFees"
        Me.colFees.OptionsColumn.AllowEdit = False
        '
        'colFeesX
        '
        Me.colFeesX.DisplayFormat.FormatString = "n2"
        Me.colFeesX.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFeesX.FieldName = "FeesX"
        Me.colFeesX.Name = "colFeesX"
        Me.colFeesX.OptionsColumn.AllowEdit = False
        '
        'colGain
        '
        Me.colGain.DisplayFormat.FormatString = "n2"
        Me.colGain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colGain.FieldName = "Gain"
        Me.colGain.Name = "colGain"
        Me.colGain.OptionsColumn.AllowEdit = False
        Me.colGain.SummaryItem.DisplayFormat = "{0:n2}"
        Me.colGain.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.colGain.Visible = True
        Me.colGain.VisibleIndex = 9
        '
        'colGainPro
        '
        Me.colGainPro.DisplayFormat.FormatString = "n2"
        Me.colGainPro.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colGainPro.FieldName = "GainPro"
        Me.colGainPro.Name = "colGainPro"
        Me.colGainPro.OptionsColumn.AllowEdit = False
        Me.colGainPro.SummaryItem.DisplayFormat = "{0:n2}"
        Me.colGainPro.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Custom
        Me.colGainPro.Visible = True
        Me.colGainPro.VisibleIndex = 10
        '
        'colAPR
        '
        Me.colAPR.DisplayFormat.FormatString = "n2"
        Me.colAPR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAPR.FieldName = "APR"
        Me.colAPR.Name = "colAPR"
        Me.colAPR.OptionsColumn.AllowEdit = False
        '
        'colPlusminus
        '
        Me.colPlusminus.DisplayFormat.FormatString = "n2"
        Me.colPlusminus.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPlusminus.FieldName = "Plusminus"
        Me.colPlusminus.Name = "colPlusminus"
        Me.colPlusminus.OptionsColumn.AllowEdit = False
        '
        'colPlusminusPro
        '
        Me.colPlusminusPro.DisplayFormat.FormatString = "n2"
        Me.colPlusminusPro.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPlusminusPro.FieldName = "PlusminusPro"
        Me.colPlusminusPro.Name = "colPlusminusPro"
        Me.colPlusminusPro.OptionsColumn.AllowEdit = False
        '
        'colStatus
        '
        Me.colStatus.FieldName = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.OptionsColumn.AllowEdit = False
        Me.colStatus.Visible = True
        Me.colStatus.VisibleIndex = 11
        '
        'colServerID
        '
        Me.colServerID.ColumnEdit = Me.ServersLookUpEdit
        Me.colServerID.FieldName = "ServerID"
        Me.colServerID.Name = "colServerID"
        Me.colServerID.OptionsColumn.AllowEdit = False
        '
        'colComments
        '
        Me.colComments.FieldName = "Comments"
        Me.colComments.Name = "colComments"
        Me.colComments.OptionsColumn.AllowEdit = False
        '
        'colLink
        '
        Me.colLink.ColumnEdit = Me.RepositoryItemHyperLinkEdit1
        Me.colLink.FieldName = "Link"
        Me.colLink.Name = "colLink"
        Me.colLink.OptionsColumn.AllowEdit = False
        '
        'colHide
        '
        Me.colHide.FieldName = "Hide"
        Me.colHide.Name = "colHide"
        Me.colHide.OptionsColumn.AllowEdit = False
        '
        'colExcludeFromExport
        '
        Me.colExcludeFromExport.FieldName = "ExcludeFromExport"
        Me.colExcludeFromExport.Name = "colExcludeFromExport"
        Me.colExcludeFromExport.OptionsColumn.AllowEdit = False
        '
        'colSkip
        '
        Me.colSkip.FieldName = "Skip"
        Me.colSkip.Name = "colSkip"
        Me.colSkip.OptionsColumn.AllowEdit = False
        '
        'colStockExchange
        '
        Me.colStockExchange.FieldName = "StockExchange"
        Me.colStockExchange.Name = "colStockExchange"
        Me.colStockExchange.OptionsColumn.AllowEdit = False
        '
        'colCategoryTypeID
        '
        Me.colCategoryTypeID.ColumnEdit = Me.CategoryTypeLookUpEdit
        Me.colCategoryTypeID.FieldName = "CategoryTypeID"
        Me.colCategoryTypeID.Name = "colCategoryTypeID"
        Me.colCategoryTypeID.OptionsColumn.AllowEdit = False
        '
        'colCategoryRegionID
        '
        Me.colCategoryRegionID.ColumnEdit = Me.CategoryRegionLookUpEdit
        Me.colCategoryRegionID.FieldName = "CategoryRegionID"
        Me.colCategoryRegionID.Name = "colCategoryRegionID"
        Me.colCategoryRegionID.OptionsColumn.AllowEdit = False
        '
        'colCategorySectorID
        '
        Me.colCategorySectorID.ColumnEdit = Me.CategorySectorLookUpEdit
        Me.colCategorySectorID.FieldName = "CategorySectorID"
        Me.colCategorySectorID.Name = "colCategorySectorID"
        Me.colCategorySectorID.OptionsColumn.AllowEdit = False
        '
        'colCategoryCustomID
        '
        Me.colCategoryCustomID.ColumnEdit = Me.CategoryCustomLookUpEdit
        Me.colCategoryCustomID.FieldName = "CategoryCustomID"
        Me.colCategoryCustomID.Name = "colCategoryCustomID"
        Me.colCategoryCustomID.OptionsColumn.AllowEdit = False
        '
        'colDocs1
        '
        Me.colDocs1.ColumnEdit = Me.RepositoryItemPopupContainerEdit1
        Me.colDocs1.FieldName = "Docs1"
        Me.colDocs1.Name = "colDocs1"
        Me.colDocs1.UnboundType = DevExpress.Data.UnboundColumnType.Integer
        Me.colDocs1.Visible = True
        Me.colDocs1.VisibleIndex = 12
        '
        'colLink2
        '
        Me.colLink2.ColumnEdit = Me.RepositoryItemHyperLinkEdit1
        Me.colLink2.FieldName = "Link2"
        Me.colLink2.Name = "colLink2"
        Me.colLink2.OptionsColumn.AllowEdit = False
        '
        'colShare
        '
        Me.colShare.DisplayFormat.FormatString = "n2"
        Me.colShare.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colShare.FieldName = "Share"
        Me.colShare.Name = "colShare"
        Me.colShare.OptionsColumn.AllowEdit = False
        Me.colShare.UnboundType = DevExpress.Data.UnboundColumnType.Decimal
        Me.colShare.Visible = True
        Me.colShare.VisibleIndex = 13
        '
        'DepotLookUpEdit
        '
        Me.DepotLookUpEdit.AutoHeight = False
        Me.DepotLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DepotLookUpEdit.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DepotName", "DepotName", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.DepotLookUpEdit.DataSource = Me.DepotsBindingSource
        Me.DepotLookUpEdit.DisplayMember = "DepotName"
        Me.DepotLookUpEdit.Name = "DepotLookUpEdit"
        Me.DepotLookUpEdit.NullText = ""
        Me.DepotLookUpEdit.ValueMember = "DepotID"
        '
        'CurrencyLookUpEdit
        '
        Me.CurrencyLookUpEdit.AutoHeight = False
        Me.CurrencyLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CurrencyLookUpEdit.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Currency", "Currency", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.CurrencyLookUpEdit.DataSource = Me.CurrenciesBindingSource
        Me.CurrencyLookUpEdit.DisplayMember = "Currency"
        Me.CurrencyLookUpEdit.Name = "CurrencyLookUpEdit"
        Me.CurrencyLookUpEdit.NullText = ""
        Me.CurrencyLookUpEdit.ValueMember = "CurID"
        '
        'ServersLookUpEdit
        '
        Me.ServersLookUpEdit.AutoHeight = False
        Me.ServersLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ServersLookUpEdit.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.ServersLookUpEdit.DataSource = Me.ServersBindingSource
        Me.ServersLookUpEdit.DisplayMember = "Name"
        Me.ServersLookUpEdit.Name = "ServersLookUpEdit"
        Me.ServersLookUpEdit.NullText = ""
        Me.ServersLookUpEdit.ValueMember = "ServerID"
        '
        'CategoryTypeLookUpEdit
        '
        Me.CategoryTypeLookUpEdit.AutoHeight = False
        Me.CategoryTypeLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryTypeLookUpEdit.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CategoryType", "CategoryType", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.CategoryTypeLookUpEdit.DataSource = Me.CategoryTypeBindingSource
        Me.CategoryTypeLookUpEdit.DisplayMember = "CategoryType"
        Me.CategoryTypeLookUpEdit.Name = "CategoryTypeLookUpEdit"
        Me.CategoryTypeLookUpEdit.NullText = ""
        Me.CategoryTypeLookUpEdit.ValueMember = "CatID"
        '
        'CategoryRegionLookUpEdit
        '
        Me.CategoryRegionLookUpEdit.AutoHeight = False
        Me.CategoryRegionLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryRegionLookUpEdit.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CategoryRegion", "CategoryRegion", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.CategoryRegionLookUpEdit.DataSource = Me.CategoryRegionBindingSource
        Me.CategoryRegionLookUpEdit.DisplayMember = "CategoryRegion"
        Me.CategoryRegionLookUpEdit.Name = "CategoryRegionLookUpEdit"
        Me.CategoryRegionLookUpEdit.NullText = ""
        Me.CategoryRegionLookUpEdit.ValueMember = "CatID"
        '
        'CategorySectorLookUpEdit
        '
        Me.CategorySectorLookUpEdit.AutoHeight = False
        Me.CategorySectorLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategorySectorLookUpEdit.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CategorySector", "CategorySector", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.CategorySectorLookUpEdit.DataSource = Me.CategorySectorBindingSource
        Me.CategorySectorLookUpEdit.DisplayMember = "CategorySector"
        Me.CategorySectorLookUpEdit.Name = "CategorySectorLookUpEdit"
        Me.CategorySectorLookUpEdit.NullText = ""
        Me.CategorySectorLookUpEdit.ValueMember = "CatID"
        '
        'CategoryCustomLookUpEdit
        '
        Me.CategoryCustomLookUpEdit.AutoHeight = False
        Me.CategoryCustomLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryCustomLookUpEdit.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CategoryCustom", "CategoryCustom", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.CategoryCustomLookUpEdit.DataSource = Me.CategoryCustomBindingSource
        Me.CategoryCustomLookUpEdit.DisplayMember = "CategoryCustom"
        Me.CategoryCustomLookUpEdit.Name = "CategoryCustomLookUpEdit"
        Me.CategoryCustomLookUpEdit.NullText = ""
        Me.CategoryCustomLookUpEdit.ValueMember = "CatID"
        '
        'RepositoryItemHyperLinkEdit1
        '
        Me.RepositoryItemHyperLinkEdit1.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit1.Name = "RepositoryItemHyperLinkEdit1"
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        Me.RepositoryItemPopupContainerEdit1.PopupControl = Me.PopupContainerControl1
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colHistID, Me.colID1, Me.colQuoteDate1, Me.colQuote1, Me.colVolume1, Me.colOpen11, Me.colClose11, Me.colLow1, Me.colHigh1})
        Me.GridView2.GridControl = Me.GridControl1
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'colHistID
        '
        Me.colHistID.FieldName = "HistID"
        Me.colHistID.Name = "colHistID"
        '
        'colID1
        '
        Me.colID1.FieldName = "ID"
        Me.colID1.Name = "colID1"
        '
        'colQuoteDate1
        '
        Me.colQuoteDate1.DisplayFormat.FormatString = "g"
        Me.colQuoteDate1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colQuoteDate1.FieldName = "QuoteDate"
        Me.colQuoteDate1.Name = "colQuoteDate1"
        Me.colQuoteDate1.Visible = True
        Me.colQuoteDate1.VisibleIndex = 0
        '
        'colQuote1
        '
        Me.colQuote1.FieldName = "Quote"
        Me.colQuote1.Name = "colQuote1"
        Me.colQuote1.Visible = True
        Me.colQuote1.VisibleIndex = 1
        '
        'colVolume1
        '
        Me.colVolume1.FieldName = "Volume"
        Me.colVolume1.Name = "colVolume1"
        Me.colVolume1.Visible = True
        Me.colVolume1.VisibleIndex = 2
        '
        'colOpen11
        '
        Me.colOpen11.FieldName = "Open1"
        Me.colOpen11.Name = "colOpen11"
        Me.colOpen11.Visible = True
        Me.colOpen11.VisibleIndex = 3
        '
        'colClose11
        '
        Me.colClose11.FieldName = "Close1"
        Me.colClose11.Name = "colClose11"
        Me.colClose11.Visible = True
        Me.colClose11.VisibleIndex = 4
        '
        'colLow1
        '
        Me.colLow1.FieldName = "Low"
        Me.colLow1.Name = "colLow1"
        Me.colLow1.Visible = True
        Me.colLow1.VisibleIndex = 5
        '
        'colHigh1
        '
        Me.colHigh1.FieldName = "High"
        Me.colHigh1.Name = "colHigh1"
        Me.colHigh1.Visible = True
        Me.colHigh1.VisibleIndex = 6
        '
        'GridView3
        '
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTransID, Me.colID2, Me.colTransDate, Me.colType, Me.colShares, Me.colPrice, Me.colFee, Me.colTotal})
        Me.GridView3.GridControl = Me.GridControl1
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'colTransID
        '
        Me.colTransID.FieldName = "TransID"
        Me.colTransID.Name = "colTransID"
        '
        'colID2
        '
        Me.colID2.FieldName = "ID"
        Me.colID2.Name = "colID2"
        '
        'colTransDate
        '
        Me.colTransDate.DisplayFormat.FormatString = "g"
        Me.colTransDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colTransDate.FieldName = "TransDate"
        Me.colTransDate.Name = "colTransDate"
        Me.colTransDate.Visible = True
        Me.colTransDate.VisibleIndex = 0
        '
        'colType
        '
        Me.colType.FieldName = "Type"
        Me.colType.Name = "colType"
        Me.colType.Visible = True
        Me.colType.VisibleIndex = 1
        '
        'colShares
        '
        Me.colShares.FieldName = "Shares"
        Me.colShares.Name = "colShares"
        Me.colShares.Visible = True
        Me.colShares.VisibleIndex = 2
        '
        'colPrice
        '
        Me.colPrice.FieldName = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.Visible = True
        Me.colPrice.VisibleIndex = 3
        '
        'colFee
        '
        Me.colFee.FieldName = "Fee"
        Me.colFee.Name = "colFee"
        Me.colFee.Visible = True
        Me.colFee.VisibleIndex = 4
        '
        'colTotal
        '
        Me.colTotal.FieldName = "Total"
        Me.colTotal.Name = "colTotal"
        Me.colTotal.Visible = True
        Me.colTotal.VisibleIndex = 5
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.DocsGridControl)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(120, 200)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(420, 160)
        Me.PopupContainerControl1.TabIndex = 7
        '
        'DocsGridControl
        '
        Me.DocsGridControl.DataSource = Me.DocsBindingSource
        Me.DocsGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DocsGridControl.Location = New System.Drawing.Point(0, 0)
        Me.DocsGridControl.MainView = Me.GridView6
        Me.DocsGridControl.Name = "DocsGridControl"
        Me.DocsGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemImageComboBox1})
        Me.DocsGridControl.Size = New System.Drawing.Size(420, 160)
        Me.DocsGridControl.TabIndex = 0
        Me.DocsGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView6})
        '
        'GridView6
        '
        Me.GridView6.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDocID, Me.colDocDate, Me.colID3, Me.colFileType, Me.colName, Me.colFileName})
        Me.GridView6.GridControl = Me.DocsGridControl
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsBehavior.Editable = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'colDocID
        '
        Me.colDocID.FieldName = "DocID"
        Me.colDocID.Name = "colDocID"
        '
        'colDocDate
        '
        Me.colDocDate.DisplayFormat.FormatString = "d"
        Me.colDocDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colDocDate.FieldName = "DocDate"
        Me.colDocDate.Name = "colDocDate"
        Me.colDocDate.Visible = True
        Me.colDocDate.VisibleIndex = 0
        '
        'colID3
        '
        Me.colID3.FieldName = "ID"
        Me.colID3.Name = "colID3"
        '
        'colFileType
        '
        Me.colFileType.ColumnEdit = Me.RepositoryItemImageComboBox1
        Me.colFileType.FieldName = "FileType"
        Me.colFileType.Name = "colFileType"
        Me.colFileType.Visible = True
        Me.colFileType.VisibleIndex = 1
        '
        'colName
        '
        Me.colName.FieldName = "Name"
        Me.colName.Name = "colName"
        Me.colName.Visible = True
        Me.colName.VisibleIndex = 2
        '
        'colFileName
        '
        Me.colFileName.FieldName = "FileName"
        Me.colFileName.Name = "colFileName"
        Me.colFileName.Visible = True
        Me.colFileName.VisibleIndex = 3
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1012, 23)
        Me.Label2.TabIndex = 8
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 60000
        '
        'Timer3
        '
        Me.Timer3.Interval = 15000
        '
        'Timer4
        '
        Me.Timer4.Interval = 300
        '
        'Timer5
        '
        Me.Timer5.Interval = 60000
        '
        'Timer6
        '
        Me.Timer6.Interval = 500
        '
        'Start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 730)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "Start"
        Me.Text = "QC1x"
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QCviewBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocsGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelContainer1.ResumeLayout(False)
        Me.panelContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
