Partial Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Dim GridLevelNode3 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Dim GridLevelNode4 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDepotID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.DepotsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.QCDataSet = New QC1x.QCDataSet
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.CurrenciesGridControl1 = New DevExpress.XtraGrid.GridControl
        Me.CurrenciesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colQuoteDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.colQuote = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colCurrency1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAutoUpdate1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSymbol1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colServerID1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.ServersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCurID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl18 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GroupControl13 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.RadioGroup5 = New DevExpress.XtraEditors.RadioGroup
        Me.ButtonEdit13 = New DevExpress.XtraEditors.ButtonEdit
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl
        Me.ButtonEdit12 = New DevExpress.XtraEditors.ButtonEdit
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit34 = New DevExpress.XtraEditors.TextEdit
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.ResultclickCheckEdit = New DevExpress.XtraEditors.CheckEdit
        Me.KeyclickCheckEdit = New DevExpress.XtraEditors.CheckEdit
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl17 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEdit32 = New DevExpress.XtraEditors.CheckEdit
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl
        Me.CheckEdit30 = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.Label72 = New System.Windows.Forms.Label
        Me.RadioGroup4 = New DevExpress.XtraEditors.RadioGroup
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.SpinEdit9 = New DevExpress.XtraEditors.SpinEdit
        Me.TimeEdit2 = New DevExpress.XtraEditors.TimeEdit
        Me.TimeEdit1 = New DevExpress.XtraEditors.TimeEdit
        Me.CheckEdit22 = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProxyPasswordTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.ProxyUsernameTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.ProxyPortTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.ProxyNameTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.UseProxyCheckEdit = New DevExpress.XtraEditors.CheckEdit
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.TextEdit35 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.Chart1 = New dotnetCHARTING.WinForms.Chart
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton
        Me.Label26 = New System.Windows.Forms.Label
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.CheckEdit11 = New DevExpress.XtraEditors.CheckEdit
        Me.ButtonEdit2 = New DevExpress.XtraEditors.ButtonEdit
        Me.CheckEdit5 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.CheckEdit12 = New DevExpress.XtraEditors.CheckEdit
        Me.ButtonEdit3 = New DevExpress.XtraEditors.ButtonEdit
        Me.CheckEdit6 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.CheckEdit13 = New DevExpress.XtraEditors.CheckEdit
        Me.ButtonEdit5 = New DevExpress.XtraEditors.ButtonEdit
        Me.CheckEdit8 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage8 = New DevExpress.XtraTab.XtraTabPage
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit
        Me.Label25 = New System.Windows.Forms.Label
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.CheckEdit10 = New DevExpress.XtraEditors.CheckEdit
        Me.ButtonEdit6 = New DevExpress.XtraEditors.ButtonEdit
        Me.CheckEdit9 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.DateEdit7 = New DevExpress.XtraEditors.DateEdit
        Me.Label89 = New System.Windows.Forms.Label
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit
        Me.Label67 = New System.Windows.Forms.Label
        Me.XtraTabPage9 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.Label66 = New System.Windows.Forms.Label
        Me.XtraTabControl4 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage14 = New DevExpress.XtraTab.XtraTabPage
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit
        Me.Label50 = New System.Windows.Forms.Label
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit
        Me.Label51 = New System.Windows.Forms.Label
        Me.ComboBoxEdit17 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage15 = New DevExpress.XtraTab.XtraTabPage
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit
        Me.SpinEdit4 = New DevExpress.XtraEditors.SpinEdit
        Me.ComboBoxEdit18 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label55 = New System.Windows.Forms.Label
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit
        Me.Label52 = New System.Windows.Forms.Label
        Me.XtraTabPage16 = New DevExpress.XtraTab.XtraTabPage
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.SpinEdit5 = New DevExpress.XtraEditors.SpinEdit
        Me.SpinEdit6 = New DevExpress.XtraEditors.SpinEdit
        Me.ComboBoxEdit19 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label56 = New System.Windows.Forms.Label
        Me.TextEdit27 = New DevExpress.XtraEditors.TextEdit
        Me.Label53 = New System.Windows.Forms.Label
        Me.XtraTabPage17 = New DevExpress.XtraTab.XtraTabPage
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.SpinEdit7 = New DevExpress.XtraEditors.SpinEdit
        Me.SpinEdit8 = New DevExpress.XtraEditors.SpinEdit
        Me.ComboBoxEdit20 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextEdit28 = New DevExpress.XtraEditors.TextEdit
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox
        Me.RadioGroup3 = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.Label27 = New System.Windows.Forms.Label
        Me.ButtonEdit7 = New DevExpress.XtraEditors.ButtonEdit
        Me.XtraTabPage18 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl15 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEdit31 = New DevExpress.XtraEditors.CheckEdit
        Me.ColorEdit12 = New DevExpress.XtraEditors.ColorEdit
        Me.ColorEdit11 = New DevExpress.XtraEditors.ColorEdit
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl
        Me.CheckEdit29 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit28 = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.SpinEdit10 = New DevExpress.XtraEditors.SpinEdit
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.ColorEdit5 = New DevExpress.XtraEditors.ColorEdit
        Me.Label76 = New System.Windows.Forms.Label
        Me.ColorEdit4 = New DevExpress.XtraEditors.ColorEdit
        Me.Label75 = New System.Windows.Forms.Label
        Me.ColorEdit3 = New DevExpress.XtraEditors.ColorEdit
        Me.Label74 = New System.Windows.Forms.Label
        Me.ColorEdit2 = New DevExpress.XtraEditors.ColorEdit
        Me.Label73 = New System.Windows.Forms.Label
        Me.ColorEdit1 = New DevExpress.XtraEditors.ColorEdit
        Me.XtraTabPage19 = New DevExpress.XtraTab.XtraTabPage
        Me.CategoryRegionGridControl = New DevExpress.XtraGrid.GridControl
        Me.CategoryRegionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colCategoryRegion = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.CategoryTypeGridControl = New DevExpress.XtraGrid.GridControl
        Me.CategoryTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colCategoryType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.CategoryCustomGridControl = New DevExpress.XtraGrid.GridControl
        Me.CategoryCustomBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colCatID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCategoryCustom = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.CategorySectorGridControl = New DevExpress.XtraGrid.GridControl
        Me.CategorySectorBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colCategorySector = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.XtraTabPage20 = New DevExpress.XtraTab.XtraTabPage
        Me.CheckEdit34 = New DevExpress.XtraEditors.CheckEdit
        Me.Label88 = New System.Windows.Forms.Label
        Me.SpinEdit13 = New DevExpress.XtraEditors.SpinEdit
        Me.CheckEdit33 = New DevExpress.XtraEditors.CheckEdit
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.SpinEdit12 = New DevExpress.XtraEditors.SpinEdit
        Me.SpinEdit11 = New DevExpress.XtraEditors.SpinEdit
        Me.ColorEdit10 = New DevExpress.XtraEditors.ColorEdit
        Me.TextEdit33 = New DevExpress.XtraEditors.TextEdit
        Me.CheckEdit27 = New DevExpress.XtraEditors.CheckEdit
        Me.ColorEdit9 = New DevExpress.XtraEditors.ColorEdit
        Me.TextEdit32 = New DevExpress.XtraEditors.TextEdit
        Me.CheckEdit26 = New DevExpress.XtraEditors.CheckEdit
        Me.ColorEdit8 = New DevExpress.XtraEditors.ColorEdit
        Me.TextEdit31 = New DevExpress.XtraEditors.TextEdit
        Me.CheckEdit25 = New DevExpress.XtraEditors.CheckEdit
        Me.ColorEdit7 = New DevExpress.XtraEditors.ColorEdit
        Me.TextEdit30 = New DevExpress.XtraEditors.TextEdit
        Me.CheckEdit24 = New DevExpress.XtraEditors.CheckEdit
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.ColorEdit6 = New DevExpress.XtraEditors.ColorEdit
        Me.TextEdit29 = New DevExpress.XtraEditors.TextEdit
        Me.CheckEdit23 = New DevExpress.XtraEditors.CheckEdit
        Me.XtraTabPage22 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl16 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit41 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit40 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit39 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit38 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit37 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit36 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabPage21 = New DevExpress.XtraTab.XtraTabPage
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit6 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit5 = New DevExpress.XtraEditors.DateEdit
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.CurHistBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ButtonEdit4 = New DevExpress.XtraEditors.ButtonEdit
        Me.CheckEdit7 = New DevExpress.XtraEditors.CheckEdit
        Me.Label28 = New System.Windows.Forms.Label
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.XtraTabControl3 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage10 = New DevExpress.XtraTab.XtraTabPage
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit
        Me.Label33 = New System.Windows.Forms.Label
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.CheckEdit14 = New DevExpress.XtraEditors.CheckEdit
        Me.ButtonEdit8 = New DevExpress.XtraEditors.ButtonEdit
        Me.CheckEdit15 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage11 = New DevExpress.XtraTab.XtraTabPage
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit
        Me.Label36 = New System.Windows.Forms.Label
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit
        Me.Label38 = New System.Windows.Forms.Label
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.CheckEdit16 = New DevExpress.XtraEditors.CheckEdit
        Me.ButtonEdit9 = New DevExpress.XtraEditors.ButtonEdit
        Me.CheckEdit17 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage12 = New DevExpress.XtraTab.XtraTabPage
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit
        Me.Label41 = New System.Windows.Forms.Label
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit
        Me.Label42 = New System.Windows.Forms.Label
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.Label43 = New System.Windows.Forms.Label
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.CheckEdit18 = New DevExpress.XtraEditors.CheckEdit
        Me.ButtonEdit10 = New DevExpress.XtraEditors.ButtonEdit
        Me.CheckEdit19 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit13 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit14 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage13 = New DevExpress.XtraTab.XtraTabPage
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit
        Me.Label46 = New System.Windows.Forms.Label
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit
        Me.Label47 = New System.Windows.Forms.Label
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit
        Me.Label48 = New System.Windows.Forms.Label
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.CheckEdit20 = New DevExpress.XtraEditors.CheckEdit
        Me.ButtonEdit11 = New DevExpress.XtraEditors.ButtonEdit
        Me.CheckEdit21 = New DevExpress.XtraEditors.CheckEdit
        Me.ComboBoxEdit15 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit16 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.CategoryCustomTableAdapter = New QC1x.QCDataSetTableAdapters.CategoryCustomTableAdapter
        Me.CategoryRegionTableAdapter = New QC1x.QCDataSetTableAdapters.CategoryRegionTableAdapter
        Me.CategorySectorTableAdapter = New QC1x.QCDataSetTableAdapters.CategorySectorTableAdapter
        Me.CategoryTypeTableAdapter = New QC1x.QCDataSetTableAdapters.CategoryTypeTableAdapter
        Me.CurrenciesTableAdapter = New QC1x.QCDataSetTableAdapters.CurrenciesTableAdapter
        Me.CurHistTableAdapter = New QC1x.QCDataSetTableAdapters.CurHistTableAdapter
        Me.ServersTableAdapter = New QC1x.QCDataSetTableAdapters.ServersTableAdapter
        Me.DepotsTableAdapter = New QC1x.QCDataSetTableAdapters.DepotsTableAdapter
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrenciesGridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrenciesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl18.SuspendLayout()
        CType(Me.ComboBoxEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl13.SuspendLayout()
        CType(Me.RadioGroup5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl12.SuspendLayout()
        CType(Me.ButtonEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl11.SuspendLayout()
        CType(Me.TextEdit34.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ResultclickCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyclickCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl17.SuspendLayout()
        CType(Me.CheckEdit32.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit4.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl14.SuspendLayout()
        CType(Me.CheckEdit30.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.RadioGroup4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.ProxyPasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProxyUsernameTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProxyPortTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProxyNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UseProxyCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.TextEdit35.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.CheckEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.CheckEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage7.SuspendLayout()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.CheckEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage8.SuspendLayout()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.CheckEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.DateEdit7.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage9.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.XtraTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl4.SuspendLayout()
        Me.XtraTabPage14.SuspendLayout()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage15.SuspendLayout()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage16.SuspendLayout()
        CType(Me.SpinEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage17.SuspendLayout()
        CType(Me.SpinEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.ButtonEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage18.SuspendLayout()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl15.SuspendLayout()
        CType(Me.CheckEdit31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.CheckEdit29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.SpinEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage19.SuspendLayout()
        CType(Me.CategoryRegionGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryRegionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryTypeGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryCustomGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryCustomBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategorySectorGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategorySectorBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage20.SuspendLayout()
        CType(Me.CheckEdit34.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit33.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit33.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit32.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit30.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage22.SuspendLayout()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl16.SuspendLayout()
        CType(Me.TextEdit41.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit40.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit39.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit38.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit37.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit36.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage21.SuspendLayout()
        CType(Me.DateEdit6.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit5.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurHistBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl3.SuspendLayout()
        Me.XtraTabPage10.SuspendLayout()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.CheckEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage11.SuspendLayout()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.CheckEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage12.SuspendLayout()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.CheckEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage13.SuspendLayout()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.CheckEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridView8
        '
        Me.GridView8.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDepotID, Me.colItem})
        Me.GridView8.GridControl = Me.CurrenciesGridControl1
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsBehavior.Editable = False
        Me.GridView8.OptionsDetail.AllowZoomDetail = False
        Me.GridView8.OptionsDetail.EnableMasterViewMode = False
        Me.GridView8.OptionsDetail.ShowDetailTabs = False
        Me.GridView8.OptionsView.ColumnAutoWidth = False
        Me.GridView8.OptionsView.ShowDetailButtons = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        Me.GridView8.ViewCaption = "Verwendung"
        '
        'colDepotID
        '
        Me.colDepotID.Caption = "DepotID"
        Me.colDepotID.ColumnEdit = Me.RepositoryItemLookUpEdit2
        Me.colDepotID.FieldName = "DepotID"
        Me.colDepotID.Name = "colDepotID"
        Me.colDepotID.Visible = True
        Me.colDepotID.VisibleIndex = 0
        Me.colDepotID.Width = 100
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.DataSource = Me.DepotsBindingSource
        Me.RepositoryItemLookUpEdit2.DisplayMember = "DepotName"
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        Me.RepositoryItemLookUpEdit2.ValueMember = "DepotID"
        '
        'DepotsBindingSource
        '
        Me.DepotsBindingSource.DataMember = "Depots"
        Me.DepotsBindingSource.DataSource = Me.QCDataSet
        '
        'QCDataSet
        '
        Me.QCDataSet.DataSetName = "QCDataSet"
        Me.QCDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'colItem
        '
        Me.colItem.Caption = "Item"
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.Visible = True
        Me.colItem.VisibleIndex = 1
        Me.colItem.Width = 150
        '
        'CurrenciesGridControl1
        '
        Me.CurrenciesGridControl1.DataSource = Me.CurrenciesBindingSource
        GridLevelNode1.LevelTemplate = Me.GridView8
        GridLevelNode2.RelationName = "FK__Hist__ID__703EA55A"
        GridLevelNode3.RelationName = "FK__Trans__ID__6D6238AF"
        GridLevelNode1.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2, GridLevelNode3})
        GridLevelNode1.RelationName = "FK__Items__CurID__7DB89C09"
        GridLevelNode4.LevelTemplate = Me.GridView7
        GridLevelNode4.RelationName = "FK__CurHist__CurID__0662F0A3"
        Me.CurrenciesGridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1, GridLevelNode4})
        Me.CurrenciesGridControl1.Location = New System.Drawing.Point(9, 61)
        Me.CurrenciesGridControl1.MainView = Me.GridView6
        Me.CurrenciesGridControl1.Name = "CurrenciesGridControl1"
        Me.CurrenciesGridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit1, Me.RepositoryItemLookUpEdit2, Me.RepositoryItemDateEdit1, Me.RepositoryItemButtonEdit5})
        Me.CurrenciesGridControl1.Size = New System.Drawing.Size(385, 406)
        Me.CurrenciesGridControl1.TabIndex = 3
        Me.CurrenciesGridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView7, Me.GridView6, Me.GridView8})
        '
        'CurrenciesBindingSource
        '
        Me.CurrenciesBindingSource.DataMember = "Currencies"
        Me.CurrenciesBindingSource.DataSource = Me.QCDataSet
        '
        'GridView7
        '
        Me.GridView7.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colQuoteDate, Me.colQuote, Me.GridColumn1})
        Me.GridView7.GridControl = Me.CurrenciesGridControl1
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsView.ColumnAutoWidth = False
        Me.GridView7.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.GridView7.OptionsView.ShowGroupPanel = False
        Me.GridView7.ViewCaption = "Kurse"
        '
        'colQuoteDate
        '
        Me.colQuoteDate.Caption = "QuoteDate"
        Me.colQuoteDate.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.colQuoteDate.DisplayFormat.FormatString = "d"
        Me.colQuoteDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colQuoteDate.FieldName = "QuoteDate"
        Me.colQuoteDate.Name = "colQuoteDate"
        Me.colQuoteDate.Visible = True
        Me.colQuoteDate.VisibleIndex = 0
        Me.colQuoteDate.Width = 120
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'colQuote
        '
        Me.colQuote.Caption = "Quote"
        Me.colQuote.FieldName = "Quote"
        Me.colQuote.Name = "colQuote"
        Me.colQuote.Visible = True
        Me.colQuote.VisibleIndex = 1
        '
        'GridColumn1
        '
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemButtonEdit5
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 2
        Me.GridColumn1.Width = 25
        '
        'RepositoryItemButtonEdit5
        '
        Me.RepositoryItemButtonEdit5.AutoHeight = False
        Me.RepositoryItemButtonEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.RepositoryItemButtonEdit5.Name = "RepositoryItemButtonEdit5"
        Me.RepositoryItemButtonEdit5.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'GridView6
        '
        Me.GridView6.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCurrency1, Me.colAutoUpdate1, Me.colSymbol1, Me.colServerID1, Me.GridColumn2, Me.colCurID})
        Me.GridView6.GridControl = Me.CurrenciesGridControl1
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsDetail.AllowExpandEmptyDetails = True
        Me.GridView6.OptionsDetail.EnableDetailToolTip = True
        Me.GridView6.OptionsDetail.SmartDetailExpandButtonMode = DevExpress.XtraGrid.Views.Grid.DetailExpandButtonMode.CheckDefaultDetail
        Me.GridView6.OptionsView.ColumnAutoWidth = False
        Me.GridView6.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'colCurrency1
        '
        Me.colCurrency1.Caption = "Currency"
        Me.colCurrency1.FieldName = "Currency"
        Me.colCurrency1.Name = "colCurrency1"
        Me.colCurrency1.Visible = True
        Me.colCurrency1.VisibleIndex = 0
        Me.colCurrency1.Width = 61
        '
        'colAutoUpdate1
        '
        Me.colAutoUpdate1.Caption = "AutoUpdate"
        Me.colAutoUpdate1.FieldName = "AutoUpdate"
        Me.colAutoUpdate1.Name = "colAutoUpdate1"
        Me.colAutoUpdate1.Visible = True
        Me.colAutoUpdate1.VisibleIndex = 1
        Me.colAutoUpdate1.Width = 61
        '
        'colSymbol1
        '
        Me.colSymbol1.Caption = "Symbol"
        Me.colSymbol1.FieldName = "Symbol"
        Me.colSymbol1.Name = "colSymbol1"
        Me.colSymbol1.Visible = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

End Class
