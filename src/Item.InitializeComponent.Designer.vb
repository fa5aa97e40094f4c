Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress
Imports dotnetCHARTING
Imports dotnetCHARTING.BarChart
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Item))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.CategoryCustomIDLookUpEdit = New DevExpress.XtraEditors.LookUpEdit
        Me.CategorySectorIDLookUpEdit = New DevExpress.XtraEditors.LookUpEdit
        Me.CategoryRegionIDLookUpEdit = New DevExpress.XtraEditors.LookUpEdit
        Me.CategoryTypeIDLookUpEdit = New DevExpress.XtraEditors.LookUpEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.CurIDLookUpEdit = New DevExpress.XtraEditors.LookUpEdit
        Me.ExcludeFromExportCheckEdit = New DevExpress.XtraEditors.CheckEdit
        Me.SkipCheckEdit = New DevExpress.XtraEditors.CheckEdit
        Me.HideCheckEdit = New DevExpress.XtraEditors.CheckEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.DepotIDLookUpEdit = New DevExpress.XtraEditors.LookUpEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton17 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.ServerIDLookUpEdit = New DevExpress.XtraEditors.LookUpEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TICKERTextBox = New System.Windows.Forms.TextBox
        Me.ISINTextBox = New System.Windows.Forms.TextBox
        Me.WKNTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ItemTextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.SBTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.SLTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.CommentsMemoEdit = New DevExpress.XtraEditors.MemoEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MemoExEdit1 = New DevExpress.XtraEditors.MemoExEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton18 = New DevExpress.XtraEditors.SimpleButton
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit
        Me.ImageComboBoxEdit1 = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.DocsGridControl = New DevExpress.XtraGrid.GridControl
        Me.DocsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.QCDataSet = New QC1x.QCDataSet
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDocID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDocDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFileType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.colName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFileName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.TransBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colTransDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.colType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colShares = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPrice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFee = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTotal = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCurrencyRate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.SimpleButton16 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.LookUpEdit2 = New DevExpress.XtraEditors.LookUpEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.LookUpEdit1 = New DevExpress.XtraEditors.LookUpEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.SimpleButton14 = New DevExpress.XtraEditors.SimpleButton
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.HistBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colQuoteDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.colQuote = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVolume = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colOpen1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colClose1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLow = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHigh = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.HistTableAdapter = New QC1x.QCDataSetTableAdapters.HistTableAdapter
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TransTableAdapter = New QC1x.QCDataSetTableAdapters.TransTableAdapter
        Me.CategoryCustomBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryCustomTableAdapter = New QC1x.QCDataSetTableAdapters.CategoryCustomTableAdapter
        Me.CategoryRegionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryRegionTableAdapter = New QC1x.QCDataSetTableAdapters.CategoryRegionTableAdapter
        Me.CategorySectorBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategorySectorTableAdapter = New QC1x.QCDataSetTableAdapters.CategorySectorTableAdapter
        Me.CategoryTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryTypeTableAdapter = New QC1x.QCDataSetTableAdapters.CategoryTypeTableAdapter
        Me.DocsTableAdapter = New QC1x.QCDataSetTableAdapters.DocsTableAdapter
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.SimpleButton15 = New DevExpress.XtraEditors.SimpleButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.CategoryCustomIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategorySectorIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryRegionIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryTypeIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExcludeFromExportCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SkipCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HideCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DepotIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ServerIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.SBTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SLTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentsMemoEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoExEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocsGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.LookUpEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryCustomBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryRegionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategorySectorBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(760, 432)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage5, Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.AutoScroll = True
        Me.XtraTabPage1.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage1.Controls.Add(Me.CurIDLookUpEdit)
        Me.XtraTabPage1.Controls.Add(Me.ExcludeFromExportCheckEdit)
        Me.XtraTabPage1.Controls.Add(Me.SkipCheckEdit)
        Me.XtraTabPage1.Controls.Add(Me.HideCheckEdit)
        Me.XtraTabPage1.Controls.Add(Me.Label11)
        Me.XtraTabPage1.Controls.Add(Me.Label10)
        Me.XtraTabPage1.Controls.Add(Me.DepotIDLookUpEdit)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.Label4)
        Me.XtraTabPage1.Controls.Add(Me.Label3)
        Me.XtraTabPage1.Controls.Add(Me.TICKERTextBox)
        Me.XtraTabPage1.Controls.Add(Me.ISINTextBox)
        Me.XtraTabPage1.Controls.Add(Me.WKNTextBox)
        Me.XtraTabPage1.Controls.Add(Me.Label2)
        Me.XtraTabPage1.Controls.Add(Me.ItemTextBox)
        Me.XtraTabPage1.Controls.Add(Me.Label1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(758, 410)
        Me.XtraTabPage1.Text = "Item"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.CategoryCustomIDLookUpEdit)
        Me.PanelControl1.Controls.Add(Me.CategorySectorIDLookUpEdit)
        Me.PanelControl1.Controls.Add(Me.CategoryRegionIDLookUpEdit)
        Me.PanelControl1.Controls.Add(Me.CategoryTypeIDLookUpEdit)
        Me.PanelControl1.Controls.Add(Me.Label6)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.Label12)
        Me.PanelControl1.Controls.Add(Me.Label13)
        Me.PanelControl1.Location = New System.Drawing.Point(9, 286)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(728, 74)
        Me.PanelControl1.TabIndex = 2234
        '
        'CategoryCustomIDLookUpEdit
        '
        Me.CategoryCustomIDLookUpEdit.Location = New System.Drawing.Point(523, 39)
        Me.CategoryCustomIDLookUpEdit.Name = "CategoryCustomIDLookUpEdit"
        Me.CategoryCustomIDLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryCustomIDLookUpEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CategoryCustom", "CategoryCustom", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.CategoryCustomIDLookUpEdit.Properties.DisplayMember = "CategoryCustom"
        Me.CategoryCustomIDLookUpEdit.Properties.NullText = ""
        Me.CategoryCustomIDLookUpEdit.Properties.ValueMember = "CatID"
        Me.CategoryCustomIDLookUpEdit.Size = New System.Drawing.Size(171, 20)
        Me.CategoryCustomIDLookUpEdit.TabIndex = 2228
        '
        'CategorySectorIDLookUpEdit
        '
        Me.CategorySectorIDLookUpEdit.Location = New System.Drawing.Point(313, 39)
        Me.CategorySectorIDLookUpEdit.Name = "CategorySectorIDLookUpEdit"
        Me.CategorySectorIDLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategorySectorIDLookUpEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CategorySector", "CategorySector", 94, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.CategorySectorIDLookUpEdit.Properties.DisplayMember = "CategorySector"
        Me.CategorySectorIDLookUpEdit.Properties.NullText = ""
        Me.CategorySectorIDLookUpEdit.Properties.ValueMember = "CatID"
        Me.CategorySectorIDLookUpEdit.Size = New System.Drawing.Size(200, 20)
        Me.CategorySectorIDLookUpEdit.TabIndex = 2227
        '
        'CategoryRegionIDLookUpEdit
        '
        Me.CategoryRegionIDLookUpEdit.Location = New System.Drawing.Point(168, 39)
        Me.CategoryRegionIDLookUpEdit.Name = "CategoryRegionIDLookUpEdit"
        Me.CategoryRegionIDLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryRegionIDLookUpEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CategoryRegion", "CategoryRegion", 96, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.CategoryRegionIDLookUpEdit.Properties.DisplayMember = "CategoryRegion"
        Me.CategoryRegionIDLookUpEdit.Properties.NullText = ""
        Me.CategoryRegionIDLookUpEdit.Properties.ValueMember = "CatID"
        Me.CategoryRegionIDLookUpEdit.Size = New System.Drawing.Size(135, 20)
        Me.CategoryRegionIDLookUpEdit.TabIndex = 2226
        '
        'CategoryTypeIDLookUpEdit
        '
        Me.CategoryTypeIDLookUpEdit.Location = New System.Drawing.Point(23, 39)
        Me.CategoryTypeIDLookUpEdit.Name = "CategoryTypeIDLookUpEdit"
        Me.CategoryTypeIDLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryTypeIDLookUpEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CategoryType", "CategoryType", 85, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.CategoryTypeIDLookUpEdit.Properties.DisplayMember = "CategoryType"
        Me.CategoryTypeIDLookUpEdit.Properties.NullText = ""
        Me.CategoryTypeIDLookUpEdit.Properties.ValueMember = "CatID"
        Me.CategoryTypeIDLookUpEdit.Size = New System.Drawing.Size(135, 20)
        Me.CategoryTypeIDLookUpEdit.TabIndex = 2225
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(167, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 20)
        Me.Label6.TabIndex = 2224
        Me.Label6.Text = "Category Region"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(23, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 20)
        Me.Label5.TabIndex = 2223
        Me.Label5.Text = "Category Type"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(312, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(137, 20)
        Me.Label12.TabIndex = 2229
        Me.Label12.Text = "Category Type"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(522, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(137, 20)
        Me.Label13.TabIndex = 2230
        Me.Label13.Text = "Category Type"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CurIDLookUpEdit
        '
        Me.CurIDLookUpEdit.Location = New System.Drawing.Point(388, 59)
        Me.CurIDLookUpEdit.Name = "CurIDLookUpEdit"
        Me.CurIDLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CurIDLookUpEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Currency", "Currency", 50, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Rate", "Rate", 29, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.Far)})
        Me.CurIDLookUpEdit.Properties.DisplayMember = "Currency"
        Me.CurIDLookUpEdit.Properties.NullText = ""
        Me.CurIDLookUpEdit.Properties.ValueMember = "CurID"
        Me.CurIDLookUpEdit.Size = New System.Drawing.Size(65, 20)
        Me.CurIDLookUpEdit.TabIndex = 2232
        '
        'ExcludeFromExportCheckEdit
        '
        Me.ExcludeFromExportCheckEdit.Location = New System.Drawing.Point(517, 156)
        Me.ExcludeFromExportCheckEdit.Name = "ExcludeFromExportCheckEdit"
        Me.ExcludeFromExportCheckEdit.Properties.Caption = "Exclude from Export"
        Me.ExcludeFromExportCheckEdit.Size = New System.Drawing.Size(159, 19)
        Me.ExcludeFromExportCheckEdit.TabIndex = 2231
        '
        'SkipCheckEdit
        '
        Me.SkipCheckEdit.Location = New System.Drawing.Point(517, 132)
        Me.SkipCheckEdit.Name = "SkipCheckEdit"
        Me.SkipCheckEdit.Properties.Caption = "Skip"
        Me.SkipCheckEdit.Size = New System.Drawing.Size(134, 19)
        Me.SkipCheckEdit.TabIndex = 2230
        '
        'HideCheckEdit
        '
        Me.HideCheckEdit.Location = New System.Drawing.Point(517, 108)
        Me.HideCheckEdit.Name = "HideCheckEdit"
        Me.HideCheckEdit.Properties.Caption = "Hide"
        Me.HideCheckEdit.Size = New System.Drawing.Size(134, 19)
        Me.HideCheckEdit.TabIndex = 2229
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(317, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 2228
        Me.Label11.Text = "Currency"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 2226
        Me.Label10.Text = "Portfolio"
        '
        'DepotIDLookUpEdit
        '
        Me.DepotIDLookUpEdit.Location = New System.Drawing.Point(92, 59)
        Me.DepotIDLookUpEdit.Name = "DepotIDLookUpEdit"
        Me.DepotIDLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DepotIDLookUpEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DepotName", "DepotName", 62, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.DepotIDLookUpEdit.Properties.DisplayMember = "DepotName"
        Me.DepotIDLookUpEdit.Properties.NullText = ""
        Me.DepotIDLookUpEdit.Properties.ValueMember = "DepotID"
        Me.DepotIDLookUpEdit.Size = New System.Drawing.Size(168, 20)
        Me.DepotIDLookUpEdit.TabIndex = 2225
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.SimpleButton17)
        Me.GroupControl1.Controls.Add(Me.SimpleButton4)
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Controls.Add(Me.SimpleButton2)
        Me.GroupControl1.Controls.Add(Me.ServerIDLookUpEdit)
        Me.GroupControl1.Location = New System.Drawing.Point(21, 109)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(432, 154)
        Me.GroupControl1.TabIndex = 2224
        Me.GroupControl1.Text = "Server"
        '
        'SimpleButton17
        '
        Me.SimpleButton17.Location = New System.Drawing.Point(22, 112)
        Me.SimpleButton17.Name = "SimpleButton17"
        Me.SimpleButton17.Size = New System.Drawing.Size(120, 23)
        Me.SimpleButton17.TabIndex = 5
        Me.SimpleButton17.Text = "Serverdefinition"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(286, 67)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(120, 24)
        Me.SimpleButton4.TabIndex = 4
        Me.SimpleButton4.Text = "Sourcetext <>"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(154, 67)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(120, 24)
        Me.SimpleButton3.TabIndex = 3
        Me.SimpleButton3.Text = "Sourcetext"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(22, 67)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(120, 24)
        Me.SimpleButton2.TabIndex = 2
        Me.SimpleButton2.Text = "Open in Browser"
        '
        'ServerIDLookUpEdit
        '
        Me.ServerIDLookUpEdit.Location = New System.Drawing.Point(22, 28)
        Me.ServerIDLookUpEdit.Name = "ServerIDLookUpEdit"
        Me.ServerIDLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ServerIDLookUpEdit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 39, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.ServerIDLookUpEdit.Properties.DisplayMember = "Name"
        Me.ServerIDLookUpEdit.Properties.NullText = ""
        Me.ServerIDLookUpEdit.Properties.ValueMember = "ServerID"
        Me.ServerIDLookUpEdit.Size = New System.Drawing.Size(384, 20)
        Me.ServerIDLookUpEdit.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(514, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 16)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Ticker"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(514, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 16)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "ISIN"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TICKERTextBox
        '
        Me.TICKERTextBox.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TICKERTextBox.Location = New System.Drawing.Point(577, 62)
        Me.TICKERTextBox.MaxLength = 16
        Me.TICKERTextBox.Name = "TICKERTextBox"
        Me.TICKERTextBox.Size = New System.Drawing.Size(100, 20)
        Me.TICKERTextBox.TabIndex = 15
        '
        'ISINTextBox
        '
        Me.ISINTextBox.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ISINTextBox.Location = New System.Drawing.Point(577, 38)
        Me.ISINTextBox.MaxLength = 16
        Me.ISINTextBox.Name = "ISINTextBox"
        Me.ISINTextBox.Size = New System.Drawing.Size(100, 20)
        Me.ISINTextBox.TabIndex = 13
        '
        'WKNTextBox
        '
        Me.WKNTextBox.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WKNTextBox.Location = New System.Drawing.Point(577, 14)
        Me.WKNTextBox.MaxLength = 16
        Me.WKNTextBox.Name = "WKNTextBox"
        Me.WKNTextBox.Size = New System.Drawing.Size(100, 20)
        Me.WKNTextBox.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(514, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "WKN"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemTextBox
        '
        Me.ItemTextBox.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemTextBox.Location = New System.Drawing.Point(92, 27)
        Me.ItemTextBox.MaxLength = 64
        Me.ItemTextBox.Name = "ItemTextBox"
        Me.ItemTextBox.Size = New System.Drawing.Size(361, 20)
        Me.ItemTextBox.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Item"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.TextEdit3)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl6)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit1)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage2.Controls.Add(Me.CommentsMemoEdit)
        Me.XtraTabPage2.Controls.Add(Me.Label9)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(758, 410)
        Me.XtraTabPage2.Text = "SL/SB"
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(25, 176)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(697, 20)
        Me.TextEdit3.TabIndex = 14
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(30, 157)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl6.TabIndex = 13
        Me.LabelControl6.Text = "Url"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(25, 131)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(697, 20)
        Me.TextEdit1.TabIndex = 12
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(30, 112)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Url"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.Label8)
        Me.PanelControl2.Controls.Add(Me.Label7)
        Me.PanelControl2.Controls.Add(Me.SBTextEdit)
        Me.PanelControl2.Controls.Add(Me.SLTextEdit)
        Me.PanelControl2.Location = New System.Drawing.Point(25, 21)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(697, 65)
        Me.PanelControl2.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(223, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 20)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "S/B"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(15, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 20)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "S/L"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SBTextEdit
        '
        Me.SBTextEdit.Location = New System.Drawing.Point(307, 22)
        Me.SBTextEdit.Name = "SBTextEdit"
        Me.SBTextEdit.Size = New System.Drawing.Size(100, 20)
        Me.SBTextEdit.TabIndex = 9
        '
        'SLTextEdit
        '
        Me.SLTextEdit.Location = New System.Drawing.Point(99, 21)
        Me.SLTextEdit.Name = "SLTextEdit"
        Me.SLTextEdit.Size = New System.Drawing.Size(100, 20)
        Me.SLTextEdit.TabIndex = 8
        '
        'CommentsMemoEdit
        '
        Me.CommentsMemoEdit.Location = New System.Drawing.Point(25, 251)
        Me.CommentsMemoEdit.Name = "CommentsMemoEdit"
        Me.CommentsMemoEdit.Properties.AcceptsTab = True
        Me.CommentsMemoEdit.Size = New System.Drawing.Size(697, 121)
        Me.CommentsMemoEdit.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(27, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(649, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Comment"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage5.Controls.Add(Me.DocsGridControl)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(758, 410)
        Me.XtraTabPage5.Text = "Docs"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.PictureBox1)
        Me.GroupControl3.Controls.Add(Me.MemoExEdit1)
        Me.GroupControl3.Controls.Add(Me.LabelControl5)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Controls.Add(Me.LabelControl3)
        Me.GroupControl3.Controls.Add(Me.LabelControl2)
        Me.GroupControl3.Controls.Add(Me.SimpleButton18)
        Me.GroupControl3.Controls.Add(Me.ButtonEdit1)
        Me.GroupControl3.Controls.Add(Me.ImageComboBoxEdit1)
        Me.GroupControl3.Controls.Add(Me.TextEdit2)
        Me.GroupControl3.Controls.Add(Me.DateEdit3)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(0, 311)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(758, 99)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = " Upload"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(525, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(117, 58)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'MemoExEdit1
        '
        Me.MemoExEdit1.Location = New System.Drawing.Point(428, 52)
        Me.MemoExEdit1.Name = "MemoExEdit1"
        Me.MemoExEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.MemoExEdit1.Size = New System.Drawing.Size(188, 20)
        Me.MemoExEdit1.TabIndex = 9
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(428, 30)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "LabelControl5"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(208, 30)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "LabelControl4"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(111, 30)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "LabelControl3"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 30)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "LabelControl2"
        '
        'SimpleButton18
        '
        Me.SimpleButton18.Location = New System.Drawing.Point(649, 50)
        Me.SimpleButton18.Name = "SimpleButton18"
        Me.SimpleButton18.Size = New System.Drawing.Size(88, 22)
        Me.SimpleButton18.TabIndex = 4
        Me.SimpleButton18.Text = "Upload"
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(428, 52)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Size = New System.Drawing.Size(214, 20)
        Me.ButtonEdit1.TabIndex = 3
        '
        'ImageComboBoxEdit1
        '
        Me.ImageComboBoxEdit1.Location = New System.Drawing.Point(111, 52)
        Me.ImageComboBoxEdit1.Name = "ImageComboBoxEdit1"
        Me.ImageComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ImageComboBoxEdit1.Properties.DropDownRows = 8
        Me.ImageComboBoxEdit1.Size = New System.Drawing.Size(79, 20)
        Me.ImageComboBoxEdit1.TabIndex = 2
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(208, 52)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(214, 20)
        Me.TextEdit2.TabIndex = 1
        '
        'DateEdit3
        '
        Me.DateEdit3.EditValue = Nothing
        Me.DateEdit3.Location = New System.Drawing.Point(5, 52)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit3.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit3.Size = New System.Drawing.Size(100, 20)
        Me.DateEdit3.TabIndex = 0
        '
        'DocsGridControl
        '
        Me.DocsGridControl.DataSource = Me.DocsBindingSource
        Me.DocsGridControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.DocsGridControl.Location = New System.Drawing.Point(0, 0)
        Me.DocsGridControl.MainView = Me.GridView4
        Me.DocsGridControl.Name = "DocsGridControl"
        Me.DocsGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemImageComboBox1})
        Me.DocsGridControl.Size = New System.Drawing.Size(758, 311)
        Me.DocsGridControl.TabIndex = 0
        Me.DocsGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'DocsBindingSource
        '
        Me.DocsBindingSource.DataMember = "Docs"
        Me.DocsBindingSource.DataSource = Me.QCDataSet
        '
        'QCDataSet
        '
        Me.QCDataSet.DataSetName = "QCDataSet"
        Me.QCDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridView4
        '
        Me.GridView4.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDocID, Me.colDocDate, Me.colFileType, Me.colName, Me.colFileName, Me.colX})
        Me.GridView4.GridControl = Me.DocsGridControl
        Me.GridView4.Name = "GridView4"
        '
        'colDocID
        '
        Me.colDocID.Caption = "DocID"
        Me.colDocID.FieldName = "DocID"
        Me.colDocID.Name = "colDocID"
        Me.colDocID.OptionsColumn.ReadOnly = True
        Me.colDocID.Visible = True
        Me.colDocID.VisibleIndex = 0
        Me.colDocID.Width = 141
        '
        'colDocDate
        '
        Me.colDocDate.Caption = "DocDate"
        Me.colDocDate.FieldName = "DocDate"
        Me.colDocDate.Name = "colDocDate"
        Me.colDocDate.OptionsColumn.AllowSize = False
        Me.colDocDate.OptionsColumn.FixedWidth = True
        Me.colDocDate.Visible = True
        Me.colDocDate.VisibleIndex = 1
        Me.colDocDate.Width = 139
        '
        'colFileType
        '
        Me.colFileType.Caption = "FileType"
        Me.colFileType.ColumnEdit = Me.RepositoryItemImageComboBox1
        Me.colFileType.FieldName = "FileType"
        Me.colFileType.Name = "colFileType"
        Me.colFileType.OptionsColumn.AllowSize = False
        Me.colFileType.OptionsColumn.FixedWidth = True
        Me.colFileType.Visible = True
        Me.colFileType.VisibleIndex = 2
        Me.colFileType.Width = 22
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.DropDownRows = 1
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        Me.RepositoryItemImageComboBox1.SmallImages = Me.ImageCollection1
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'colName
        '
        Me.colName.Caption = "Name"
        Me.colName.FieldName = "Name"
        Me.colName.Name = "colName"
        Me.colName.Visible = True
        Me.colName.VisibleIndex = 3
        Me.colName.Width = 209
        '
        'colFileName
        '
        Me.colFileName.Caption = "FileName"
        Me.colFileName.FieldName = "FileName"
        Me.colFileName.Name = "colFileName"
        Me.colFileName.Visible = True
        Me.colFileName.VisibleIndex = 4
        Me.colFileName.Width = 197
        '
        'colX
        '
        Me.colX.Caption = "X"
        Me.colX.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.colX.Name = "colX"
        Me.colX.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colX.OptionsColumn.AllowSize = False
        Me.colX.OptionsColumn.FixedWidth = True
        Me.colX.Visible = True
        Me.colX.VisibleIndex = 5
        Me.colX.Width = 22
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemButtonEdit1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK)})
        Me.RepositoryItemButtonEdit1.HideSelection = False
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.SimpleButton11)
        Me.XtraTabPage3.Controls.Add(Me.SimpleButton12)
        Me.XtraTabPage3.Controls.Add(Me.SimpleButton13)
        Me.XtraTabPage3.Controls.Add(Me.SimpleButton6)
        Me.XtraTabPage3.Controls.Add(Me.GridControl2)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(758, 410)
        Me.XtraTabPage3.Text = "Transactions"
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Image = CType(resources.GetObject("SimpleButton11.Image"), System.Drawing.Image)
        Me.SimpleButton11.Location = New System.Drawing.Point(713, 360)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(24, 24)
        Me.SimpleButton11.TabIndex = 14
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Image = CType(resources.GetObject("SimpleButton12.Image"), System.Drawing.Image)
        Me.SimpleButton12.Location = New System.Drawing.Point(687, 360)
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(24, 24)
        Me.SimpleButton12.TabIndex = 13
        '
        'SimpleButton13
        '
        Me.SimpleButton13.Image = CType(resources.GetObject("SimpleButton13.Image"), System.Drawing.Image)
        Me.SimpleButton13.Location = New System.Drawing.Point(661, 360)
        Me.SimpleButton13.Name = "SimpleButton13"
        Me.SimpleButton13.Size = New System.Drawing.Size(24, 24)
        Me.SimpleButton13.TabIndex = 12
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(9, 360)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(100, 22)
        Me.SimpleButton6.TabIndex = 2
        Me.SimpleButton6.Text = "Delete"
        '
        'GridControl2
        '
        Me.GridControl2.DataSource = Me.TransBindingSource
        Me.GridControl2.Location = New System.Drawing.Point(9, 12)
        Me.GridControl2.MainView = Me.GridView3
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit1, Me.RepositoryItemLookUpEdit2, Me.RepositoryItemDateEdit2})
        Me.GridControl2.Size = New System.Drawing.Size(728, 342)
        Me.GridControl2.TabIndex = 0
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'TransBindingSource
        '
        Me.TransBindingSource.DataMember = "Trans"
        Me.TransBindingSource.DataSource = Me.QCDataSet
        '
        'GridView3
        '
        Me.GridView3.Appearance.FocusedRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colTransDate, Me.colType, Me.colShares, Me.colPrice, Me.colFee, Me.colTotal, Me.colCurrencyRate})
        Me.GridView3.GridControl = Me.GridControl2
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.MultiSelect = True
        Me.GridView3.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.ColumnEdit = Me.RepositoryItemLookUpEdit2
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Item", "Item", 28, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.RepositoryItemLookUpEdit2.DisplayMember = "Item"
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        Me.RepositoryItemLookUpEdit2.NullText = ""
        Me.RepositoryItemLookUpEdit2.ReadOnly = True
        Me.RepositoryItemLookUpEdit2.ValueMember = "ID"
        '
        'colTransDate
        '
        Me.colTransDate.Caption = "TransDate"
        Me.colTransDate.ColumnEdit = Me.RepositoryItemDateEdit2
        Me.colTransDate.FieldName = "TransDate"
        Me.colTransDate.Name = "colTransDate"
        Me.colTransDate.Visible = True
        Me.colTransDate.VisibleIndex = 0
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Mask.EditMask = "G"
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'colType
        '
        Me.colType.Caption = "Type"
        Me.colType.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.colType.FieldName = "Type"
        Me.colType.Name = "colType"
        Me.colType.Visible = True
        Me.colType.VisibleIndex = 1
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        '
        'colShares
        '
        Me.colShares.Caption = "Shares"
        Me.colShares.FieldName = "Shares"
        Me.colShares.Name = "colShares"
        Me.colShares.Visible = True
        Me.colShares.VisibleIndex = 2
        '
        'colPrice
        '
        Me.colPrice.Caption = "Price"
        Me.colPrice.FieldName = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.Visible = True
        Me.colPrice.VisibleIndex = 3
        '
        'colFee
        '
        Me.colFee.Caption = "Fee"
        Me.colFee.FieldName = "Fee"
        Me.colFee.Name = "colFee"
        Me.colFee.Visible = True
        Me.colFee.VisibleIndex = 4
        '
        'colTotal
        '
        Me.colTotal.Caption = "Total"
        Me.colTotal.FieldName = "Total"
        Me.colTotal.Name = "colTotal"
        Me.colTotal.OptionsColumn.ReadOnly = True
        Me.colTotal.Visible = True
        Me.colTotal.VisibleIndex = 5
        '
        'colCurrencyRate
        '
        Me.colCurrencyRate.Caption = "CurrencyRate"
        Me.colCurrencyRate.FieldName = "CurrencyRate"
        Me.colCurrencyRate.Name = "colCurrencyRate"
        Me.colCurrencyRate.Visible = True
        Me.colCurrencyRate.VisibleIndex = 6
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.SimpleButton16)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage4.Controls.Add(Me.SimpleButton10)
        Me.XtraTabPage4.Controls.Add(Me.SimpleButton9)
        Me.XtraTabPage4.Controls.Add(Me.SimpleButton8)
        Me.XtraTabPage4.Controls.Add(Me.SimpleButton7)
        Me.XtraTabPage4.Controls.Add(Me.SimpleButton5)
        Me.XtraTabPage4.Controls.Add(Me.GridControl1)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(758, 410)
        Me.XtraTabPage4.Text = "Historical Quotes"
        '
        'SimpleButton16
        '
        Me.SimpleButton16.Location = New System.Drawing.Point(273, 276)
        Me.SimpleButton16.Name = "SimpleButton16"
        Me.SimpleButton16.Size = New System.Drawing.Size(174, 22)
        Me.SimpleButton16.TabIndex = 13
        Me.SimpleButton16.Text = "Delete Intraday Quotes"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.LookUpEdit2)
        Me.GroupControl2.Controls.Add(Me.Label17)
        Me.GroupControl2.Controls.Add(Me.LookUpEdit1)
        Me.GroupControl2.Controls.Add(Me.Label16)
        Me.GroupControl2.Controls.Add(Me.Label15)
        Me.GroupControl2.Controls.Add(Me.Label14)
        Me.GroupControl2.Controls.Add(Me.SimpleButton14)
        Me.GroupControl2.Controls.Add(Me.DateEdit2)
        Me.GroupControl2.Controls.Add(Me.DateEdit1)
        Me.GroupControl2.Location = New System.Drawing.Point(10, 314)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(727, 100)
        Me.GroupControl2.TabIndex = 12
        Me.GroupControl2.Text = "Historical Quotes"
        '
        'LookUpEdit2
        '
        Me.LookUpEdit2.Location = New System.Drawing.Point(165, 49)
        Me.LookUpEdit2.Name = "LookUpEdit2"
        Me.LookUpEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LookUpEdit2.Properties.NullText = ""
        Me.LookUpEdit2.Size = New System.Drawing.Size(111, 20)
        Me.LookUpEdit2.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(164, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Source"
        '
        'LookUpEdit1
        '
        Me.LookUpEdit1.Location = New System.Drawing.Point(19, 49)
        Me.LookUpEdit1.Name = "LookUpEdit1"
        Me.LookUpEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LookUpEdit1.Properties.NullText = ""
        Me.LookUpEdit1.Size = New System.Drawing.Size(111, 20)
        Me.LookUpEdit1.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(464, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "To"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(317, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "From"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Stock Exchange"
        '
        'SimpleButton14
        '
        Me.SimpleButton14.Location = New System.Drawing.Point(626, 48)
        Me.SimpleButton14.Name = "SimpleButton14"
        Me.SimpleButton14.Size = New System.Drawing.Size(86, 23)
        Me.SimpleButton14.TabIndex = 3
        Me.SimpleButton14.Text = "Go"
        '
        'DateEdit2
        '
        Me.DateEdit2.EditValue = Nothing
        Me.DateEdit2.Location = New System.Drawing.Point(467, 49)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit2.Size = New System.Drawing.Size(125, 20)
        Me.DateEdit2.TabIndex = 2
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Location = New System.Drawing.Point(320, 49)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit1.Size = New System.Drawing.Size(125, 20)
        Me.DateEdit1.TabIndex = 1
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Image = CType(resources.GetObject("SimpleButton10.Image"), System.Drawing.Image)
        Me.SimpleButton10.Location = New System.Drawing.Point(713, 274)
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(24, 24)
        Me.SimpleButton10.TabIndex = 11
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Image = CType(resources.GetObject("SimpleButton9.Image"), System.Drawing.Image)
        Me.SimpleButton9.Location = New System.Drawing.Point(687, 274)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(24, 24)
        Me.SimpleButton9.TabIndex = 10
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Image = CType(resources.GetObject("SimpleButton8.Image"), System.Drawing.Image)
        Me.SimpleButton8.Location = New System.Drawing.Point(661, 274)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(24, 24)
        Me.SimpleButton8.TabIndex = 9
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(139, 276)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(100, 22)
        Me.SimpleButton7.TabIndex = 3
        Me.SimpleButton7.Text = "Split"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(9, 276)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(100, 22)
        Me.SimpleButton5.TabIndex = 2
        Me.SimpleButton5.Text = "Delete"
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.HistBindingSource
        Me.GridControl1.Location = New System.Drawing.Point(9, 12)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit3, Me.RepositoryItemDateEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(728, 257)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FocusedRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView1.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID1, Me.colQuoteDate, Me.colQuote, Me.colVolume, Me.colOpen1, Me.colClose1, Me.colLow, Me.colHigh})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colID1
        '
        Me.colID1.Caption = "ID"
        Me.colID1.ColumnEdit = Me.RepositoryItemLookUpEdit3
        Me.colID1.FieldName = "ID"
        Me.colID1.Name = "colID1"
        '
        'RepositoryItemLookUpEdit3
        '
        Me.RepositoryItemLookUpEdit3.AutoHeight = False
        Me.RepositoryItemLookUpEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit3.DisplayMember = "Item"
        Me.RepositoryItemLookUpEdit3.Name = "RepositoryItemLookUpEdit3"
        Me.RepositoryItemLookUpEdit3.NullText = ""
        Me.RepositoryItemLookUpEdit3.ReadOnly = True
        Me.RepositoryItemLookUpEdit3.ValueMember = "ID"
        '
        'colQuoteDate
        '
        Me.colQuoteDate.Caption = "QuoteDate"
        Me.colQuoteDate.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.colQuoteDate.DisplayFormat.FormatString = "g"
        Me.colQuoteDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colQuoteDate.FieldName = "QuoteDate"
        Me.colQuoteDate.Name = "colQuoteDate"
        Me.colQuoteDate.Visible = True
        Me.colQuoteDate.VisibleIndex = 0
        Me.colQuoteDate.Width = 133
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Mask.EditMask = "G"
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'colQuote
        '
        Me.colQuote.Caption = "Quote"
        Me.colQuote.FieldName = "Quote"
        Me.colQuote.Name = "colQuote"
        Me.colQuote.Visible = True
        Me.colQuote.VisibleIndex = 1
        '
        'colVolume
        '
        Me.colVolume.Caption = "Volume"
        Me.colVolume.FieldName = "Volume"
        Me.colVolume.Name = "colVolume"
        Me.colVolume.Visible = True
        Me.colVolume.VisibleIndex = 2
        '
        'colOpen1
        '
        Me.colOpen1.Caption = "Open1"
        Me.colOpen1.FieldName = "Open1"
        Me.colOpen1.Name = "colOpen1"
        Me.colOpen1.Visible = True
        Me.colOpen1.VisibleIndex = 3
        '
        'colClose1
        '
        Me.colClose1.Caption = "Close1"
        Me.colClose1.FieldName = "Close1"
        Me.colClose1.Name = "colClose1"
        Me.colClose1.Visible = True
        Me.colClose1.VisibleIndex = 4
        '
        'colLow
        '
        Me.colLow.Caption = "Low"
        Me.colLow.FieldName = "Low"
        Me.colLow.Name = "colLow"
        Me.colLow.Visible = True
        Me.colLow.VisibleIndex = 5
        '
        'colHigh
        '
        Me.colHigh.Caption = "High"
        Me.colHigh.FieldName = "High"
        Me.colHigh.Name = "colHigh"
        Me.colHigh.Visible = True
        Me.colHigh.VisibleIndex = 6
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl1
        Me.GridView2.Name = "GridView2"
        '
        'HistTableAdapter
        '
        Me.HistTableAdapter.ClearBeforeFill = True
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(660, 443)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(80, 20)
        Me.SimpleButton1.TabIndex = 1
        Me.SimpleButton1.Text = "OK"
        '
        'TransTableAdapter
        '
        Me.TransTableAdapter.ClearBeforeFill = True
        '
        'CategoryCustomBindingSource
        '
        Me.CategoryCustomBindingSource.DataMember = "CategoryCustom"
        Me.CategoryCustomBindingSource.DataSource = Me.QCDataSet
        '
        'CategoryCustomTableAdapter
        '
        Me.CategoryCustomTableAdapter.ClearBeforeFill = True
        '
        'CategoryRegionBindingSource
        '
        Me.CategoryRegionBindingSource.DataMember = "CategoryRegion"
        Me.CategoryRegionBindingSource.DataSource = Me.QCDataSet
        '
        'CategoryRegionTableAdapter
        '
        Me.CategoryRegionTableAdapter.ClearBeforeFill = True
        '
        'CategorySectorBindingSource
        '
        Me.CategorySectorBindingSource.DataMember = "CategorySector"
        Me.CategorySectorBindingSource.DataSource = Me.QCDataSet
        '
        'CategorySectorTableAdapter
        '
        Me.CategorySectorTableAdapter.ClearBeforeFill = True
        '
        'CategoryTypeBindingSource
        '
        Me.CategoryTypeBindingSource.DataMember = "CategoryType"
        Me.CategoryTypeBindingSource.DataSource = Me.QCDataSet
        '
        'CategoryTypeTableAdapter
        '
        Me.CategoryTypeTableAdapter.ClearBeforeFill = True
        '
        'DocsTableAdapter
        '
        Me.DocsTableAdapter.ClearBeforeFill = True
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'SimpleButton15
        '
        Me.SimpleButton15.Location = New System.Drawing.Point(24, 443)
        Me.SimpleButton15.Name = "SimpleButton15"
        Me.SimpleButton15.Size = New System.Drawing.Size(80, 20)
        Me.SimpleButton15.TabIndex = 2
        Me.SimpleButton15.Text = "Chart"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Item
        '
        Me.ClientSize = New System.Drawing.Size(760, 483)
        Me.Controls.Add(Me.SimpleButton15)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.CategoryCustomIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategorySectorIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryRegionIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryTypeIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExcludeFromExportCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SkipCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HideCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DepotIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.ServerIDLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.SBTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SLTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentsMemoEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoExEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocsGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.LookUpEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryCustomBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryRegionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategorySectorBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
