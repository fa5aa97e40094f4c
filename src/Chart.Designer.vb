Partial Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Chart))
        Dim Background1 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Element1 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue1 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line3 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot1 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry1 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background2 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line4 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot2 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line13 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line14 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label3 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot3 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow1 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation1 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim LegendBox1 As dotnetCHARTING.WinForms.LegendBox = New dotnetCHARTING.WinForms.LegendBox
        Dim Background3 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background4 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry2 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background5 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line15 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot4 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label4 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot5 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow2 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation2 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Background6 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim LegendEntry3 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background7 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line16 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot6 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Label5 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot7 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow3 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation3 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line17 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line18 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow4 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Line19 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow5 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box1 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background8 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background9 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label6 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot8 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow6 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation4 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line20 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label7 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot9 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow7 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation5 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line21 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow8 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Axis1 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick1 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line1 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line2 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced1 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange1 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line5 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced2 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick2 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line7 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line8 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis2 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick3 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line9 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line10 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced3 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange2 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line11 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced4 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick4 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line23 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line24 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Axis3 As dotnetCHARTING.WinForms.Axis = New dotnetCHARTING.WinForms.Axis
        Dim AxisTick5 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line25 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line26 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced5 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim ScaleRange3 As dotnetCHARTING.WinForms.ScaleRange = New dotnetCHARTING.WinForms.ScaleRange
        Dim Line27 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim TimeIntervalAdvanced6 As dotnetCHARTING.WinForms.TimeIntervalAdvanced = New dotnetCHARTING.WinForms.TimeIntervalAdvanced
        Dim AxisTick6 As dotnetCHARTING.WinForms.AxisTick = New dotnetCHARTING.WinForms.AxisTick
        Dim Line29 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line30 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Element2 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue2 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line6 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot10 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry4 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background10 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line28 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot11 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line12 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim SmartLabel1 As dotnetCHARTING.WinForms.SmartLabel = New dotnetCHARTING.WinForms.SmartLabel
        Dim Hotspot12 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line22 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow9 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation6 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Shadow10 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Hotspot13 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow11 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation7 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim ChartArea1 As dotnetCHARTING.WinForms.ChartArea = New dotnetCHARTING.WinForms.ChartArea
        Dim Element3 As dotnetCHARTING.WinForms.Element = New dotnetCHARTING.WinForms.Element
        Dim SubValue3 As dotnetCHARTING.WinForms.SubValue = New dotnetCHARTING.WinForms.SubValue
        Dim Line31 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot14 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim LegendEntry5 As dotnetCHARTING.WinForms.LegendEntry = New dotnetCHARTING.WinForms.LegendEntry
        Dim Background12 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Line32 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Hotspot15 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Line33 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Line34 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label8 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot16 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow12 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation8 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line35 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow13 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Box2 As dotnetCHARTING.WinForms.Box = New dotnetCHARTING.WinForms.Box
        Dim Background13 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Background14 As dotnetCHARTING.WinForms.Background = New dotnetCHARTING.WinForms.Background
        Dim Label9 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot17 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow14 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation9 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line36 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Label10 As dotnetCHARTING.WinForms.Label = New dotnetCHARTING.WinForms.Label
        Dim Hotspot18 As dotnetCHARTING.WinForms.Hotspot = New dotnetCHARTING.WinForms.Hotspot
        Dim Shadow15 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Dim Truncation10 As dotnetCHARTING.WinForms.Truncation = New dotnetCHARTING.WinForms.Truncation
        Dim Line37 As dotnetCHARTING.WinForms.Line = New dotnetCHARTING.WinForms.Line
        Dim Shadow16 As dotnetCHARTING.WinForms.Shadow = New dotnetCHARTING.WinForms.Shadow
        Me.HistTableAdapter = New QC1x.QCDataSetTableAdapters.HistTableAdapter
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem
        Me.BarEditItem6 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem
        Me.BarEditItem4 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemGridLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.QCviewBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.QCDataSet = New QC1x.QCDataSet
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.DepotsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDepotID1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colItem1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem
        Me.BarEditItem5 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem
        Me.BarMdiChildrenListItem1 = New DevExpress.XtraBars.BarMdiChildrenListItem
        Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem
        Me.RepositoryItemTrackBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemTrackBar
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarGroup1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarGroupControlContainer1 = New DevExpress.XtraNavBar.NavBarGroupControlContainer
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.ColorEdit1 = New DevExpress.XtraEditors.ColorEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ImageComboBoxEdit1 = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.Chart1 = New dotnetCHARTING.WinForms.Chart
        Me.QCviewTableAdapter = New QC1x.QCDataSetTableAdapters.QCviewTableAdapter
        Me.colDepotID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.DepotsTableAdapter = New QC1x.QCDataSetTableAdapters.DepotsTableAdapter
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QCviewBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavBarControl1.SuspendLayout()
        Me.NavBarGroupControlContainer1.SuspendLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HistTableAdapter
        '
        Me.HistTableAdapter.ClearBeforeFill = True
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageCollection1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarEditItem1, Me.BarEditItem2, Me.BarEditItem3, Me.BarSubItem1, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarSubItem2, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarStaticItem1, Me.BarStaticItem2, Me.BarButtonItem13, Me.BarButtonItem20, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarButtonItem16, Me.BarButtonItem17, Me.BarButtonItem18, Me.BarButtonItem19, Me.BarEditItem4, Me.BarButtonItem21, Me.BarEditItem5, Me.BarSubItem3, Me.BarMdiChildrenListItem1, Me.BarToolbarsListItem1, Me.BarEditItem6})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 66
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemTrackBar1, Me.RepositoryItemComboBox1, Me.RepositoryItemCheckEdit1, Me.RepositoryItemRadioGroup1, Me.RepositoryItemColorEdit1, Me.RepositoryItemButtonEdit1, Me.RepositoryItemRadioGroup2, Me.RepositoryItemComboBox2, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemGridLookUpEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemCheckEdit2})
        '
        'Bar2
        '
        Me.Bar2.BarName = "Custom 3"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarEditItem1, "", False, True, True, 95, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarEditItem3, "", False, True, True, 100, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarEditItem2, "", False, True, True, 96, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem16), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem18), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width Or DevExpress.XtraBars.BarLinkUserDefines.KeyTip, Me.BarEditItem6, "", False, True, True, 20, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, "", ""), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarEditItem4, "", True, True, True, 163, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableClose = True
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Custom 3"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "From"
        Me.BarEditItem1.Edit = Me.RepositoryItemDateEdit1
        Me.BarEditItem1.Id = 0
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.Width = 60
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'BarEditItem3
        '
        Me.BarEditItem3.Caption = "Time Range"
        Me.BarEditItem3.Edit = Me.RepositoryItemComboBox1
        Me.BarEditItem3.Id = 5
        Me.BarEditItem3.Name = "BarEditItem3"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.DropDownRows = 11
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "To"
        Me.BarEditItem2.Edit = Me.RepositoryItemDateEdit2
        Me.BarEditItem2.Id = 1
        Me.BarEditItem2.Name = "BarEditItem2"
        Me.BarEditItem2.Width = 60
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.BarButtonItem15.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem15.Caption = "Line"
        Me.BarButtonItem15.Id = 43
        Me.BarButtonItem15.ImageIndex = 5
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.BarButtonItem16.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem16.Caption = "HL"
        Me.BarButtonItem16.Id = 44
        Me.BarButtonItem16.ImageIndex = 6
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.BarButtonItem17.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem17.Caption = "Candle"
        Me.BarButtonItem17.Id = 45
        Me.BarButtonItem17.ImageIndex = 4
        Me.BarButtonItem17.Name = "BarButtonItem17"
        Me.BarButtonItem17.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.BarButtonItem18.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem18.Caption = "OCHL"
        Me.BarButtonItem18.Id = 46
        Me.BarButtonItem18.ImageIndex = 3
        Me.BarButtonItem18.Name = "BarButtonItem18"
        Me.BarButtonItem18.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'BarEditItem6
        '
        Me.BarEditItem6.Caption = "Log."
        Me.BarEditItem6.Edit = Me.RepositoryItemCheckEdit2
        Me.BarEditItem6.EditValue = False
        Me.BarEditItem6.Id = 64
        Me.BarEditItem6.Name = "BarEditItem6"
        Me.BarEditItem6.Tag = ""
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Caption = "Check "
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.BarSubItem1.Caption = "Ind"
        Me.BarSubItem1.Id = 7
        Me.BarSubItem1.ImageIndex = 0
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem19), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem21), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem5, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem4.Caption = "Volume"
        Me.BarButtonItem4.CloseSubMenuOnClick = False
        Me.BarButtonItem4.Id = 13
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem11.Caption = "Momentum"
        Me.BarButtonItem11.CloseSubMenuOnClick = False
        Me.BarButtonItem11.Id = 21
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem19.Caption = "Aroon"
        Me.BarButtonItem19.CloseSubMenuOnClick = False
        Me.BarButtonItem19.Id = 50
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem6.Caption = "Transactions"
        Me.BarButtonItem6.CloseSubMenuOnClick = False
        Me.BarButtonItem6.Id = 15
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem13.Caption = "SLSB"
        Me.BarButtonItem13.CloseSubMenuOnClick = False
        Me.BarButtonItem13.Id = 25
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem1.Caption = "MA 5"
        Me.BarButtonItem1.CloseSubMenuOnClick = False
        Me.BarButtonItem1.Id = 10
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem2.Caption = "MA 38"
        Me.BarButtonItem2.CloseSubMenuOnClick = False
        Me.BarButtonItem2.Id = 11
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem21.Caption = "MA 90"
        Me.BarButtonItem21.CloseSubMenuOnClick = False
        Me.BarButtonItem21.Id = 56
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem3.Caption = "MA 200"
        Me.BarButtonItem3.CloseSubMenuOnClick = False
        Me.BarButtonItem3.Id = 12
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem12.Caption = "BB"
        Me.BarButtonItem12.CloseSubMenuOnClick = False
        Me.BarButtonItem12.Id = 22
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Redraw"
        Me.BarButtonItem5.Id = 14
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.BarButtonItem14.Caption = "Reset"
        Me.BarButtonItem14.CloseSubMenuOnClick = False
        Me.BarButtonItem14.Id = 41
        Me.BarButtonItem14.ImageIndex = 2
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.BarSubItem2.Caption = "Ex"
        Me.BarSubItem2.Id = 16
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "To GIF"
        Me.BarButtonItem7.Id = 17
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "To JPG"
        Me.BarButtonItem8.Id = 18
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "To SVG"
        Me.BarButtonItem9.Id = 19
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "To PNG"
        Me.BarButtonItem10.Id = 20
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarEditItem4
        '
        Me.BarEditItem4.Caption = "Benchmark"
        Me.BarEditItem4.Edit = Me.RepositoryItemGridLookUpEdit1
        Me.BarEditItem4.Id = 54
        Me.BarEditItem4.Name = "BarEditItem4"
        '
        'RepositoryItemGridLookUpEdit1
        '
        Me.RepositoryItemGridLookUpEdit1.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemGridLookUpEdit1.DataSource = Me.QCviewBindingSource
        Me.RepositoryItemGridLookUpEdit1.DisplayMember = "Item"
        Me.RepositoryItemGridLookUpEdit1.Name = "RepositoryItemGridLookUpEdit1"
        Me.RepositoryItemGridLookUpEdit1.NullText = "No Benchmark"
        Me.RepositoryItemGridLookUpEdit1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit2})
        Me.RepositoryItemGridLookUpEdit1.ValueMember = "ID"
        Me.RepositoryItemGridLookUpEdit1.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'QCviewBindingSource
        '
        Me.QCviewBindingSource.DataMember = "QCview"
        Me.QCviewBindingSource.DataSource = Me.QCDataSet
        '
        'QCDataSet
        '
        Me.QCDataSet.DataSetName = "QCDataSet"
        Me.QCDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DepotName", "DepotName", 72, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.RepositoryItemLookUpEdit2.DataSource = Me.DepotsBindingSource
        Me.RepositoryItemLookUpEdit2.DisplayMember = "DepotName"
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        Me.RepositoryItemLookUpEdit2.NullText = ""
        Me.RepositoryItemLookUpEdit2.ValueMember = "DepotID"
        '
        'DepotsBindingSource
        '
        Me.DepotsBindingSource.DataMember = "Depots"
        Me.DepotsBindingSource.DataSource = Me.QCDataSet
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDepotID1, Me.colItem1})
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'colDepotID1
        '
        Me.colDepotID1.Caption = "DepotID"
        Me.colDepotID1.ColumnEdit = Me.RepositoryItemLookUpEdit2
        Me.colDepotID1.FieldName = "DepotID"
        Me.colDepotID1.MinWidth = 10
        Me.colDepotID1.Name = "colDepotID1"
        Me.colDepotID1.Visible = True
        Me.colDepotID1.VisibleIndex = 0
        Me.colDepotID1.Width = 20
        '
        'colItem1
        '
        Me.colItem1.Caption = "Item"
        Me.colItem1.FieldName = "Item"
        Me.colItem1.Name = "colItem1"
        Me.colItem1.Visible = True
        Me.colItem1.VisibleIndex = 1
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.BarStaticItem1.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.BarStaticItem1.Id = 23
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItem1.Width = 150
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.BarStaticItem2.Id = 24
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItem2.Width = 100
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "To PDF"
        Me.BarButtonItem20.Id = 38
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarEditItem5
        '
        Me.BarEditItem5.Caption = "MA x"
        Me.BarEditItem5.Edit = Me.RepositoryItemTextEdit2
        Me.BarEditItem5.Id = 57
        Me.BarEditItem5.Name = "BarEditItem5"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Caption = "Max"
        Me.BarSubItem3.Id = 58
        Me.BarSubItem3.Name = "BarSubItem3"
        '
        'BarMdiChildrenListItem1
        '
        Me.BarMdiChildrenListItem1.Caption = "Ma1"
        Me.BarMdiChildrenListItem1.Id = 59
        Me.BarMdiChildrenListItem1.Name = "BarMdiChildrenListItem1"
        '
        'BarToolbarsListItem1
        '
        Me.BarToolbarsListItem1.Caption = "Ma2"
        Me.BarToolbarsListItem1.Id = 60
        Me.BarToolbarsListItem1.Name = "BarToolbarsListItem1"
        '
        'RepositoryItemTrackBar1
        '
        Me.RepositoryItemTrackBar1.Name = "RepositoryItemTrackBar1"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'RepositoryItemColorEdit1
        '
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem()})
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "Id", 5, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DepotID", "DepotID", 10, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Item", "Item", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.RepositoryItemLookUpEdit1.DataSource = Me.QCviewBindingSource
        Me.RepositoryItemLookUpEdit1.DisplayMember = "Item"
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = "No Benchmark"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 30)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.NavBarControl1)
        Me.SplitContainerControl1.Panel1.Text = "SplitContainerControl1_Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.Chart1)
        Me.SplitContainerControl1.Panel2.Text = "SplitContainerControl1_Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1208, 499)
        Me.SplitContainerControl1.SplitterPosition = 152
        Me.SplitContainerControl1.TabIndex = 4
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'NavBarControl1
        '
        Me.NavBarControl1.ActiveGroup = Me.NavBarGroup1
        Me.NavBarControl1.ContentButtonHint = Nothing
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer1)
        Me.NavBarControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarGroup1})
        Me.NavBarControl1.Location = New System.Drawing.Point(0, 0)
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.OptionsNavPane.ExpandedWidth = 146
        Me.NavBarControl1.Size = New System.Drawing.Size(152, 290)
        Me.NavBarControl1.TabIndex = 0
        Me.NavBarControl1.Text = "NavBarControl1"
        Me.NavBarControl1.View = New DevExpress.XtraNavBar.ViewInfo.SkinExplorerBarViewInfoRegistrator
        '
        'NavBarGroup1
        '
        Me.NavBarGroup1.Caption = "Draw"
        Me.NavBarGroup1.ControlContainer = Me.NavBarGroupControlContainer1
        Me.NavBarGroup1.Expanded = True
        Me.NavBarGroup1.GroupClientHeight = 262
        Me.NavBarGroup1.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.NavBarGroup1.Name = "NavBarGroup1"
        '
        'NavBarGroupControlContainer1
        '
        Me.NavBarGroupControlContainer1.Controls.Add(Me.SimpleButton3)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.RadioGroup1)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.ColorEdit1)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.LabelControl3)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.SpinEdit1)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.LabelControl2)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.LabelControl1)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.ImageComboBoxEdit1)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.SimpleButton2)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.SimpleButton1)
        Me.NavBarGroupControlContainer1.Name = "NavBarGroupControlContainer1"
        Me.NavBarGroupControlContainer1.Size = New System.Drawing.Size(148, 260)
        Me.NavBarGroupControlContainer1.TabIndex = 0
        '
        'SimpleButton3
        '
        Me.SimpleButton3.ImageIndex = 15
        Me.SimpleButton3.ImageList = Me.ImageCollection1
        Me.SimpleButton3.Location = New System.Drawing.Point(106, 14)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(28, 23)
        Me.SimpleButton3.TabIndex = 10
        '
        'RadioGroup1
        '
        Me.RadioGroup1.EditValue = 0
        Me.RadioGroup1.Location = New System.Drawing.Point(8, 146)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Kein Text"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Koordinaten"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Individuell")})
        Me.RadioGroup1.Size = New System.Drawing.Size(126, 76)
        Me.RadioGroup1.TabIndex = 8
        '
        'ColorEdit1
        '
        Me.ColorEdit1.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit1.Location = New System.Drawing.Point(88, 107)
        Me.ColorEdit1.Name = "ColorEdit1"
        Me.ColorEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit1.Size = New System.Drawing.Size(46, 20)
        Me.ColorEdit1.TabIndex = 7
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 110)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Color"
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(88, 79)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(46, 20)
        Me.SpinEdit1.TabIndex = 5
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 82)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "Line Width" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 54)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Marker"
        '
        'ImageComboBoxEdit1
        '
        Me.ImageComboBoxEdit1.EditValue = 3
        Me.ImageComboBoxEdit1.Location = New System.Drawing.Point(88, 51)
        Me.ImageComboBoxEdit1.Name = "ImageComboBoxEdit1"
        Me.ImageComboBoxEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.ImageComboBoxEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ImageComboBoxEdit1.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.ImageComboBoxEdit1.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ImageComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ImageComboBoxEdit1.Properties.DropDownRows = 8
        Me.ImageComboBoxEdit1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 0, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 1, 8), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 2, 9), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 3, 10), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 4, 11), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 5, 12), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 6, 13), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 7, 14)})
        Me.ImageComboBoxEdit1.Properties.SmallImages = Me.ImageCollection1
        Me.ImageComboBoxEdit1.ShowToolTips = False
        Me.ImageComboBoxEdit1.Size = New System.Drawing.Size(46, 20)
        Me.ImageComboBoxEdit1.TabIndex = 2
        '
        'SimpleButton2
        '
        Me.SimpleButton2.ImageIndex = 16
        Me.SimpleButton2.ImageList = Me.ImageCollection1
        Me.SimpleButton2.Location = New System.Drawing.Point(42, 14)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(28, 23)
        Me.SimpleButton2.TabIndex = 1
        '
        'SimpleButton1
        '
        Me.SimpleButton1.ImageIndex = 7
        Me.SimpleButton1.ImageList = Me.ImageCollection1
        Me.SimpleButton1.Location = New System.Drawing.Point(8, 14)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(28, 23)
        Me.SimpleButton1.TabIndex = 0
        '
        'Chart1
        '
        Me.Chart1.Application = ""
        Me.Chart1.ApplicationDNC = ""
        Me.Chart1.Background.Color = System.Drawing.Color.White
        Me.Chart1.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Background1.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Me.Chart1.ChartArea.Background = Background1
        Me.Chart1.ChartArea.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        Line3.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue1.Line = Line3
        SubValue1.Name = ""
        Element1.DefaultSubValue = SubValue1
        Element1.Hotspot = Hotspot1
        Background2.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry1.Background = Background2
        Line4.Color = System.Drawing.Color.Empty
        LegendEntry1.DividerLine = Line4
        LegendEntry1.Hotspot = Hotspot2
        LegendEntry1.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element1.LegendEntry = LegendEntry1
        Element1.Outline = Line13
        Element1.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element1.XAxisTick = Nothing
        Element1.YAxisTick = Nothing
        Me.Chart1.ChartArea.DefaultElement = Element1
        Line14.Color = System.Drawing.Color.LightGray
        Me.Chart1.ChartArea.InteriorLine = Line14
        Label3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label3.GlowColor = System.Drawing.Color.Empty
        Label3.Hotspot = Hotspot3
        Label3.Shadow = Shadow1
        Label3.Truncation = Truncation1
        Label3.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Me.Chart1.ChartArea.Label = Label3
        Background3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background3.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox1.Background = Background3
        LegendBox1.CornerBottomRight = CType(1, dotnetCHARTING.WinForms.BoxCorner)
        Background4.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry2.Background = Background4
        Line15.Color = System.Drawing.Color.Empty
        LegendEntry2.DividerLine = Line15
        LegendEntry2.Hotspot = Hotspot4
        Label4.GlowColor = System.Drawing.Color.Empty
        Label4.Hotspot = Hotspot5
        Label4.Shadow = Shadow2
        Label4.Truncation = Truncation2
        Label4.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendEntry2.LabelStyle = Label4
        LegendEntry2.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendBox1.DefaultEntry = LegendEntry2
        Background5.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendBox1.HeaderBackground = Background5
        Background6.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry3.Background = Background6
        Line16.Color = System.Drawing.Color.Gray
        LegendEntry3.DividerLine = Line16
        LegendEntry3.Hotspot = Hotspot6
        LegendEntry3.Name = "Name"
        LegendEntry3.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendEntry3.SortOrder = -1
        LegendEntry3.Value = "Value"
        LegendEntry3.Visible = False
        LegendBox1.HeaderEntry = LegendEntry3
        Label5.GlowColor = System.Drawing.Color.Empty
        Label5.Hotspot = Hotspot7
        Label5.Shadow = Shadow3
        Label5.Truncation = Truncation3
        Label5.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendBox1.HeaderLabel = Label5
        Line17.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox1.InteriorLine = Line17
        LegendBox1.LabelStyle = Label4
        Line18.Color = System.Drawing.Color.Gray
        LegendBox1.Line = Line18
        LegendBox1.Padding = 4
        LegendBox1.Position = CType(0, dotnetCHARTING.WinForms.LegendBoxPosition)
        LegendBox1.Shadow = Shadow4
        LegendBox1.Visible = True
        Me.Chart1.ChartArea.LegendBox = LegendBox1
        Line19.Color = System.Drawing.Color.Gray
        Me.Chart1.ChartArea.Line = Line19
        Me.Chart1.ChartArea.Shadow = Shadow5
        Me.Chart1.ChartArea.StartDateOfYear = New Date(CType(0, Long))
        Background7.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background7.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box1.Background = Background7
        Background8.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box1.HeaderBackground = Background8
        Label6.GlowColor = System.Drawing.Color.Empty
        Label6.Hotspot = Hotspot8
        Label6.Shadow = Shadow6
        Label6.Truncation = Truncation4
        Label6.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box1.HeaderLabel = Label6
        Line20.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box1.InteriorLine = Line20
        Label7.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label7.GlowColor = System.Drawing.Color.Empty
        Label7.Hotspot = Hotspot9
        Label7.Shadow = Shadow7
        Label7.Truncation = Truncation5
        Label7.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box1.Label = Label7
        Line21.Color = System.Drawing.Color.Gray
        Box1.Line = Line21
        Box1.Position = Nothing
        Box1.Shadow = Shadow8
        Box1.Visible = True
        Me.Chart1.ChartArea.TitleBox = Box1
        Line1.Color = System.Drawing.Color.LightGray
        AxisTick1.GridLine = Line1
        Line2.Length = 3
        AxisTick1.Line = Line2
        Axis1.DefaultTick = AxisTick1
        Axis1.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis1.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis1.LabelMarker = Nothing
        TimeIntervalAdvanced1.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced1.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis1.MinorTimeIntervalAdvanced = TimeIntervalAdvanced1
        Axis1.ScaleRange = ScaleRange1
        Axis1.SmartScaleBreakLimit = 2
        Axis1.TickLabelSeparatorLine = Line5
        Axis1.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced2.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced2.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis1.TimeIntervalAdvanced = TimeIntervalAdvanced2
        Line7.Color = System.Drawing.Color.Red
        AxisTick2.GridLine = Line7
        Line8.Length = 3
        AxisTick2.Line = Line8
        Axis1.ZeroTick = AxisTick2
        Me.Chart1.ChartArea.XAxis = Axis1
        Line9.Color = System.Drawing.Color.LightGray
        AxisTick3.GridLine = Line9
        Line10.Length = 3
        AxisTick3.Line = Line10
        Axis2.DefaultTick = AxisTick3
        Axis2.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis2.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis2.LabelMarker = Nothing
        TimeIntervalAdvanced3.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced3.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis2.MinorTimeIntervalAdvanced = TimeIntervalAdvanced3
        Axis2.ScaleRange = ScaleRange2
        Axis2.SmartScaleBreakLimit = 2
        Axis2.TickLabelSeparatorLine = Line11
        Axis2.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced4.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced4.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis2.TimeIntervalAdvanced = TimeIntervalAdvanced4
        Line23.Color = System.Drawing.Color.Red
        AxisTick4.GridLine = Line23
        Line24.Length = 3
        AxisTick4.Line = Line24
        Axis2.ZeroTick = AxisTick4
        Me.Chart1.ChartArea.YAxis = Axis2
        Me.Chart1.DataGrid = Nothing
        Line25.Color = System.Drawing.Color.LightGray
        AxisTick5.GridLine = Line25
        Line26.Length = 3
        AxisTick5.Line = Line26
        Axis3.DefaultTick = AxisTick5
        Axis3.GaugeLabelMode = CType(0, dotnetCHARTING.WinForms.GaugeLabelMode)
        Axis3.GaugeNeedleType = CType(0, dotnetCHARTING.WinForms.GaugeNeedleType)
        Axis3.LabelMarker = Nothing
        TimeIntervalAdvanced5.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced5.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.MinorTimeIntervalAdvanced = TimeIntervalAdvanced5
        Axis3.ScaleRange = ScaleRange3
        Axis3.SmartScaleBreakLimit = 2
        Axis3.TickLabelSeparatorLine = Line27
        Axis3.TimeInterval = CType(0, dotnetCHARTING.WinForms.TimeInterval)
        TimeIntervalAdvanced6.Start = New Date(CType(0, Long))
        TimeIntervalAdvanced6.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Axis3.TimeIntervalAdvanced = TimeIntervalAdvanced6
        Line29.Color = System.Drawing.Color.Red
        AxisTick6.GridLine = Line29
        Line30.Length = 3
        AxisTick6.Line = Line30
        Axis3.ZeroTick = AxisTick6
        Me.Chart1.DefaultAxis = Axis3
        Me.Chart1.DefaultCultureName = ""
        Line6.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue2.Line = Line6
        SubValue2.Name = ""
        Element2.DefaultSubValue = SubValue2
        Element2.Hotspot = Hotspot10
        Background10.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry4.Background = Background10
        Line28.Color = System.Drawing.Color.Empty
        LegendEntry4.DividerLine = Line28
        LegendEntry4.Hotspot = Hotspot11
        LegendEntry4.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element2.LegendEntry = LegendEntry4
        Element2.Outline = Line12
        Element2.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        SmartLabel1.Color = System.Drawing.Color.Empty
        SmartLabel1.GlowColor = System.Drawing.Color.Empty
        SmartLabel1.Hotspot = Hotspot12
        SmartLabel1.Line = Line22
        SmartLabel1.Shadow = Shadow9
        SmartLabel1.Truncation = Truncation6
        SmartLabel1.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Element2.SmartLabel = SmartLabel1
        Element2.XAxisTick = Nothing
        Element2.YAxisTick = Nothing
        Me.Chart1.DefaultElement = Element2
        Me.Chart1.DefaultShadow = Shadow10
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.FunnelNozzleWidthPercentage = 35
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NoDataLabel.GlowColor = System.Drawing.Color.Empty
        Me.Chart1.NoDataLabel.Hotspot = Hotspot13
        Me.Chart1.NoDataLabel.Shadow = Shadow11
        Me.Chart1.NoDataLabel.Text = "No Data"
        Me.Chart1.NoDataLabel.Truncation = Truncation7
        Me.Chart1.NoDataLabel.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Me.Chart1.Palette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(206, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(148, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(99, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(49, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))}
        Me.Chart1.Size = New System.Drawing.Size(1050, 499)
        Me.Chart1.SmartLabelLine = Line22
        Me.Chart1.SpacingPercentageNested = 4
        Me.Chart1.StartDateOfYear = New Date(CType(0, Long))
        Me.Chart1.TabIndex = 2
        Me.Chart1.TempDirectory = "C:\Dokumente und Einstellungen\user\Lokale Einstellungen\Temp\"
        Me.Chart1.ToolTipTemplate = ""
        Background9.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background9.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        ChartArea1.Background = Background9
        ChartArea1.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        SubValue3.Line = Line31
        SubValue3.Name = ""
        Element3.DefaultSubValue = SubValue3
        Element3.Hotspot = Hotspot14
        Background12.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        LegendEntry5.Background = Background12
        Line32.Color = System.Drawing.Color.Empty
        LegendEntry5.DividerLine = Line32
        LegendEntry5.Hotspot = Hotspot15
        LegendEntry5.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element3.LegendEntry = LegendEntry5
        Element3.Outline = Line33
        Element3.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element3.XAxisTick = Nothing
        Element3.YAxisTick = Nothing
        ChartArea1.DefaultElement = Element3
        Line34.Color = System.Drawing.Color.LightGray
        ChartArea1.InteriorLine = Line34
        Label8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Label8.GlowColor = System.Drawing.Color.Empty
        Label8.Hotspot = Hotspot16
        Label8.Shadow = Shadow12
        Label8.Truncation = Truncation8
        Label8.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        ChartArea1.Label = Label8
        ChartArea1.LegendBox = Nothing
        Line35.Color = System.Drawing.Color.Gray
        ChartArea1.Line = Line35
        ChartArea1.Shadow = Shadow13
        ChartArea1.StartDateOfYear = New Date(CType(0, Long))
        Background13.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background13.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box2.Background = Background13
        Background14.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
        Box2.HeaderBackground = Background14
        Label9.GlowColor = System.Drawing.Color.Empty
        Label9.Hotspot = Hotspot17
        Label9.Shadow = Shadow14
        Label9.Truncation = Truncation9
        Label9.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box2.HeaderLabel = Label9
        Line36.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box2.InteriorLine = Line36
        Label10.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Label10.GlowColor = System.Drawing.Color.Empty
        Label10.Hotspot = Hotspot18
        Label10.Shadow = Shadow15
        Label10.Truncation = Truncation10
        Label10.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box2.Label = Label10
        Line37.Color = System.Drawing.Color.Gray
        Box2.Line = Line37
        Box2.Position = Nothing
        Box2.Shadow = Shadow16
        Box2.Visible = True
        ChartArea1.TitleBox = Box2
        Me.Chart1.VolumeArea = ChartArea1
        '
        'QCviewTableAdapter
        '
        Me.QCviewTableAdapter.ClearBeforeFill = True
        '
        'colDepotID
        '
        Me.colDepotID.Caption = "DepotID"
        Me.colDepotID.ColumnEdit = Me.RepositoryItemLookUpEdit2
        Me.colDepotID.FieldName = "DepotID"
        Me.colDepotID.Name = "colDepotID"
        Me.colDepotID.Visible = True
        Me.colDepotID.VisibleIndex = 0
        '
        'colItem
        '
        Me.colItem.Caption = "Item"
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.Visible = True
        Me.colItem.VisibleIndex = 1
        '
        'DepotsTableAdapter
        '
        Me.DepotsTableAdapter.ClearBeforeFill = True
        '
        'Chart
        '
        Me.ClientSize = New System.Drawing.Size(1208, 529)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Chart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Chart"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QCviewBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavBarControl1.ResumeLayout(False)
        Me.NavBarGroupControlContainer1.ResumeLayout(False)
        Me.NavBarGroupControlContainer1.PerformLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
