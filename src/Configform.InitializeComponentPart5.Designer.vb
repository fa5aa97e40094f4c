Partial Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configform))
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.GroupControl9.Controls.Add(Me.SimpleButton4)
        Me.GroupControl9.Controls.Add(Me.SimpleButton3)
        Me.GroupControl9.Controls.Add(Me.Label80)
        Me.GroupControl9.Controls.Add(Me.Label79)
        Me.GroupControl9.Location = New System.Drawing.Point(336, 16)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(403, 97)
        Me.GroupControl9.TabIndex = 2
        Me.GroupControl9.Text = "Layout control"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.ImageIndex = 0
        Me.SimpleButton4.ImageList = Me.ImageCollection1
        Me.SimpleButton4.Location = New System.Drawing.Point(14, 65)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(31, 27)
        Me.SimpleButton4.TabIndex = 15
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'SimpleButton3
        '
        Me.SimpleButton3.ImageIndex = 0
        Me.SimpleButton3.ImageList = Me.ImageCollection1
        Me.SimpleButton3.Location = New System.Drawing.Point(14, 31)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(31, 27)
        Me.SimpleButton3.TabIndex = 14
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(51, 69)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(164, 13)
        Me.Label80.TabIndex = 13
        Me.Label80.Text = "Save current Layout as Layout 2"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(51, 35)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(164, 13)
        Me.Label79.TabIndex = 12
        Me.Label79.Text = "Save current Layout as Layout 1"
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.SpinEdit10)
        Me.GroupControl8.Controls.Add(Me.Label78)
        Me.GroupControl8.Controls.Add(Me.Label77)
        Me.GroupControl8.Controls.Add(Me.ColorEdit5)
        Me.GroupControl8.Controls.Add(Me.Label76)
        Me.GroupControl8.Controls.Add(Me.ColorEdit4)
        Me.GroupControl8.Controls.Add(Me.Label75)
        Me.GroupControl8.Controls.Add(Me.ColorEdit3)
        Me.GroupControl8.Controls.Add(Me.Label74)
        Me.GroupControl8.Controls.Add(Me.ColorEdit2)
        Me.GroupControl8.Controls.Add(Me.Label73)
        Me.GroupControl8.Controls.Add(Me.ColorEdit1)
        Me.GroupControl8.Location = New System.Drawing.Point(9, 16)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(300, 205)
        Me.GroupControl8.TabIndex = 1
        Me.GroupControl8.Text = "GroupControl8"
        '
        'SpinEdit10
        '
        Me.SpinEdit10.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit10.Location = New System.Drawing.Point(6, 174)
        Me.SpinEdit10.Name = "SpinEdit10"
        Me.SpinEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit10.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit10.Properties.EditFormat.FormatString = "n0"
        Me.SpinEdit10.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit10.Properties.Mask.EditMask = "n0"
        Me.SpinEdit10.Size = New System.Drawing.Size(60, 20)
        Me.SpinEdit10.TabIndex = 12
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(86, 176)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(44, 13)
        Me.Label78.TabIndex = 11
        Me.Label78.Text = "Label78"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(145, 147)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(44, 13)
        Me.Label77.TabIndex = 10
        Me.Label77.Text = "Label77"
        '
        'ColorEdit5
        '
        Me.ColorEdit5.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit5.Location = New System.Drawing.Point(5, 146)
        Me.ColorEdit5.Name = "ColorEdit5"
        Me.ColorEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit5.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit5.TabIndex = 9
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(145, 121)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(44, 13)
        Me.Label76.TabIndex = 8
        Me.Label76.Text = "Label76"
        '
        'ColorEdit4
        '
        Me.ColorEdit4.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit4.Location = New System.Drawing.Point(5, 120)
        Me.ColorEdit4.Name = "ColorEdit4"
        Me.ColorEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit4.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit4.TabIndex = 7
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(145, 95)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(44, 13)
        Me.Label75.TabIndex = 6
        Me.Label75.Text = "Label75"
        '
        'ColorEdit3
        '
        Me.ColorEdit3.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit3.Location = New System.Drawing.Point(5, 94)
        Me.ColorEdit3.Name = "ColorEdit3"
        Me.ColorEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit3.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit3.TabIndex = 5
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(145, 69)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(44, 13)
        Me.Label74.TabIndex = 4
        Me.Label74.Text = "Label74"
        '
        'ColorEdit2
        '
        Me.ColorEdit2.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit2.Location = New System.Drawing.Point(5, 68)
        Me.ColorEdit2.Name = "ColorEdit2"
        Me.ColorEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit2.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit2.TabIndex = 3
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(145, 43)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(44, 13)
        Me.Label73.TabIndex = 2
        Me.Label73.Text = "Label73"
        '
        'ColorEdit1
        '
        Me.ColorEdit1.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit1.Location = New System.Drawing.Point(5, 42)
        Me.ColorEdit1.Name = "ColorEdit1"
        Me.ColorEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit1.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit1.TabIndex = 1
        '
        'XtraTabPage19
        '
        Me.XtraTabPage19.AutoScroll = True
        Me.XtraTabPage19.Controls.Add(Me.CategoryRegionGridControl)
        Me.XtraTabPage19.Controls.Add(Me.CategoryTypeGridControl)
        Me.XtraTabPage19.Controls.Add(Me.CategoryCustomGridControl)
        Me.XtraTabPage19.Controls.Add(Me.CategorySectorGridControl)
        Me.XtraTabPage19.Name = "XtraTabPage19"
        Me.XtraTabPage19.Size = New System.Drawing.Size(808, 533)
        Me.XtraTabPage19.Text = "Categories"
        '
        'CategoryRegionGridControl
        '
        Me.CategoryRegionGridControl.DataSource = Me.CategoryRegionBindingSource
        Me.CategoryRegionGridControl.Location = New System.Drawing.Point(422, 33)
        Me.CategoryRegionGridControl.MainView = Me.GridView3
        Me.CategoryRegionGridControl.Name = "CategoryRegionGridControl"
        Me.CategoryRegionGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        Me.CategoryRegionGridControl.Size = New System.Drawing.Size(300, 200)
        Me.CategoryRegionGridControl.TabIndex = 8
        Me.CategoryRegionGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'CategoryRegionBindingSource
        '
        Me.CategoryRegionBindingSource.DataMember = "CategoryRegion"
        Me.CategoryRegionBindingSource.DataSource = Me.QCDataSet
        '
        'GridView3
        '
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCategoryRegion})
        Me.GridView3.GridControl = Me.CategoryRegionGridControl
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'colCategoryRegion
        '
        Me.colCategoryRegion.Caption = "CategoryRegion"
        Me.colCategoryRegion.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.colCategoryRegion.FieldName = "CategoryRegion"
        Me.colCategoryRegion.Name = "colCategoryRegion"
        Me.colCategoryRegion.Visible = True
        Me.colCategoryRegion.VisibleIndex = 0
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'CategoryTypeGridControl
        '
        Me.CategoryTypeGridControl.DataSource = Me.CategoryTypeBindingSource
        Me.CategoryTypeGridControl.Location = New System.Drawing.Point(64, 33)
        Me.CategoryTypeGridControl.MainView = Me.GridView2
        Me.CategoryTypeGridControl.Name = "CategoryTypeGridControl"
        Me.CategoryTypeGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2})
        Me.CategoryTypeGridControl.Size = New System.Drawing.Size(300, 200)
        Me.CategoryTypeGridControl.TabIndex = 7
        Me.CategoryTypeGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'CategoryTypeBindingSource
        '
        Me.CategoryTypeBindingSource.DataMember = "CategoryType"
        Me.CategoryTypeBindingSource.DataSource = Me.QCDataSet
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCategoryType})
        Me.GridView2.GridControl = Me.CategoryTypeGridControl
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'colCategoryType
        '
        Me.colCategoryType.Caption = "CategoryType"
        Me.colCategoryType.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.colCategoryType.FieldName = "CategoryType"
        Me.colCategoryType.Name = "colCategoryType"
        Me.colCategoryType.Visible = True
        Me.colCategoryType.VisibleIndex = 0
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'CategoryCustomGridControl
        '
        Me.CategoryCustomGridControl.DataSource = Me.CategoryCustomBindingSource
        GridLevelNode1.RelationName = "Level1"
        Me.CategoryCustomGridControl.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.CategoryCustomGridControl.Location = New System.Drawing.Point(422, 287)
        Me.CategoryCustomGridControl.MainView = Me.GridView5
        Me.CategoryCustomGridControl.Name = "CategoryCustomGridControl"
        Me.CategoryCustomGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit4})
        Me.CategoryCustomGridControl.Size = New System.Drawing.Size(300, 200)
        Me.CategoryCustomGridControl.TabIndex = 6
        Me.CategoryCustomGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        '
        'CategoryCustomBindingSource
        '
        Me.CategoryCustomBindingSource.DataMember = "CategoryCustom"
        Me.CategoryCustomBindingSource.DataSource = Me.QCDataSet
        '
        'GridView5
        '
        Me.GridView5.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCatID, Me.colCategoryCustom})
        Me.GridView5.GridControl = Me.CategoryCustomGridControl
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'colCatID
        '
        Me.colCatID.Caption = "CatID"
        Me.colCatID.FieldName = "CatID"
        Me.colCatID.Name = "colCatID"
        '
        'colCategoryCustom
        '
        Me.colCategoryCustom.Caption = "CategoryCustom"
        Me.colCategoryCustom.ColumnEdit = Me.RepositoryItemButtonEdit4
        Me.colCategoryCustom.FieldName = "CategoryCustom"
        Me.colCategoryCustom.Name = "colCategoryCustom"
        Me.colCategoryCustom.Visible = True
        Me.colCategoryCustom.VisibleIndex = 0
        '
        'RepositoryItemButtonEdit4
        '
        Me.RepositoryItemButtonEdit4.AutoHeight = False
        Me.RepositoryItemButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemButtonEdit4.Name = "RepositoryItemButtonEdit4"
        '
        'CategorySectorGridControl
        '
        Me.CategorySectorGridControl.DataSource = Me.CategorySectorBindingSource
        Me.CategorySectorGridControl.Location = New System.Drawing.Point(64, 287)
        Me.CategorySectorGridControl.MainView = Me.GridView4
        Me.CategorySectorGridControl.Name = "CategorySectorGridControl"
        Me.CategorySectorGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit3})
        Me.CategorySectorGridControl.Size = New System.Drawing.Size(300, 200)
        Me.CategorySectorGridControl.TabIndex = 5
        Me.CategorySectorGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'CategorySectorBindingSource
        '
        Me.CategorySectorBindingSource.DataMember = "CategorySector"
        Me.CategorySectorBindingSource.DataSource = Me.QCDataSet
        '
        'GridView4
        '
        Me.GridView4.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCategorySector})
        Me.GridView4.GridControl = Me.CategorySectorGridControl
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'colCategorySector
        '
        Me.colCategorySector.Caption = "CategorySector"
        Me.colCategorySector.ColumnEdit = Me.RepositoryItemButtonEdit3
        Me.colCategorySector.FieldName = "CategorySector"
        Me.colCategorySector.Name = "colCategorySector"
        Me.colCategorySector.Visible = True
        Me.colCategorySector.VisibleIndex = 0
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        '
        'XtraTabPage20
        '
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit34)
        Me.XtraTabPage20.Controls.Add(Me.Label88)
        Me.XtraTabPage20.Controls.Add(Me.SpinEdit13)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit33)
        Me.XtraTabPage20.Controls.Add(Me.SimpleButton5)
        Me.XtraTabPage20.Controls.Add(Me.Label85)
        Me.XtraTabPage20.Controls.Add(Me.Label84)
        Me.XtraTabPage20.Controls.Add(Me.SpinEdit12)
        Me.XtraTabPage20.Controls.Add(Me.SpinEdit11)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit10)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit33)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit27)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit9)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit32)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit26)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit8)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit31)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit25)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit7)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit30)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit24)
        Me.XtraTabPage20.Controls.Add(Me.Label83)
        Me.XtraTabPage20.Controls.Add(Me.Label82)
        Me.XtraTabPage20.Controls.Add(Me.Label81)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit6)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit29)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit23)
        Me.XtraTabPage20.Name = "XtraTabPage20"
        Me.XtraTabPage20.Size = New System.Drawing.Size(808, 533)
        Me.XtraTabPage20.Text = "Ticker"
        '
        'CheckEdit34
        '
        Me.CheckEdit34.Location = New System.Drawing.Point(85, 51)
        Me.CheckEdit34.Name = "CheckEdit34"
        Me.CheckEdit34.Properties.Caption = "Ticker on/off"
        Me.CheckEdit34.Size = New System.Drawing.Size(420, 19)
        Me.CheckEdit34.TabIndex = 27
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(163, 424)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(44, 13)
        Me.Label88.TabIndex = 26
        Me.Label88.Text = "Label88"
        '
        'SpinEdit13
        '
        Me.SpinEdit13.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit13.Location = New System.Drawing.Point(71, 421)
        Me.SpinEdit13.Name = "SpinEdit13"
        Me.SpinEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit13.Properties.IsFloatValue = False
        Me.SpinEdit13.Properties.Mask.EditMask = "N00"
        Me.SpinEdit13.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.SpinEdit13.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit13.Size = New System.Drawing.Size(70, 20)
        Me.SpinEdit13.TabIndex = 25
        '
        'CheckEdit33
        '
        Me.CheckEdit33.Location = New System.Drawing.Point(85, 27)
        Me.CheckEdit33.Name = "CheckEdit33"
        Me.CheckEdit33.Properties.Caption = "RSS Feeds on/off"
        Me.CheckEdit33.Size = New System.Drawing.Size(420, 19)
        Me.CheckEdit33.TabIndex = 23
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(87, 295)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(134, 23)
        Me.SimpleButton5.TabIndex = 22
        Me.SimpleButton5.Text = "Reset"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(163, 398)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(44, 13)
        Me.Label85.TabIndex = 21
        Me.Label85.Text = "Label85"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(163, 372)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(44, 13)
        Me.Label84.TabIndex = 20
        Me.Label84.Text = "Label84"
        '
        'SpinEdit12
        '
        Me.SpinEdit12.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit12.Location = New System.Drawing.Point(71, 395)
        Me.SpinEdit12.Name = "SpinEdit12"
        Me.SpinEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit12.Properties.IsFloatValue = False
        Me.SpinEdit12.Properties.Mask.EditMask = "N00"
        Me.SpinEdit12.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit12.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit12.Size = New System.Drawing.Size(70, 20)
        Me.SpinEdit12.TabIndex = 19
        '
        'SpinEdit11
        '
        Me.SpinEdit11.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.SpinEdit11.Location = New System.Drawing.Point(71, 369)
        Me.SpinEdit11.Name = "SpinEdit11"
        Me.SpinEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit11.Properties.IsFloatValue = False
        Me.SpinEdit11.Properties.Mask.EditMask = "N00"
        Me.SpinEdit11.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SpinEdit11.Properties.MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.SpinEdit11.Size = New System.Drawing.Size(70, 20)
        Me.SpinEdit11.TabIndex = 18
        '
        'ColorEdit10
        '
        Me.ColorEdit10.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit10.Location = New System.Drawing.Point(551, 258)
        Me.ColorEdit10.Name = "ColorEdit10"
        Me.ColorEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit10.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit10.TabIndex = 17
        '
        'TextEdit33
        '
        Me.TextEdit33.Location = New System.Drawing.Point(172, 258)
        Me.TextEdit33.Name = "TextEdit33"
        Me.TextEdit33.Size = New System.Drawing.Size(333, 20)
        Me.TextEdit33.TabIndex = 16
        '
        'CheckEdit27
        '
        Me.CheckEdit27.Location = New System.Drawing.Point(85, 259)
        Me.CheckEdit27.Name = "CheckEdit27"
        Me.CheckEdit27.Properties.Caption = ""
        Me.CheckEdit27.Size = New System.Drawing.Size(24, 19)
        Me.CheckEdit27.TabIndex = 15
        '
        'ColorEdit9
        '
        Me.ColorEdit9.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit9.Location = New System.Drawing.Point(551, 230)
        Me.ColorEdit9.Name = "ColorEdit9"
        Me.ColorEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit9.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit9.TabIndex = 14
        '
        'TextEdit32
        '
        Me.TextEdit32.Location = New System.Drawing.Point(172, 230)
        Me.TextEdit32.Name = "TextEdit32"
        Me.TextEdit32.Size = New System.Drawing.Size(333, 20)
        Me.TextEdit32.TabIndex = 13
        '
        'CheckEdit26
        '
        Me.CheckEdit26.Location = New System.Drawing.Point(85, 231)
        Me.CheckEdit26.Name = "CheckEdit26"
        Me.CheckEdit26.Properties.Caption = ""
        Me.CheckEdit26.Size = New System.Drawing.Size(24, 19)
        Me.CheckEdit26.TabIndex = 12
        '
        'ColorEdit8
        '
        Me.ColorEdit8.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit8.Location = New System.Drawing.Point(551, 202)
        Me.ColorEdit8.Name = "ColorEdit8"
        Me.ColorEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit8.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit8.TabIndex = 11
        '
        'TextEdit31
        '
        Me.TextEdit31.Location = New System.Drawing.Point(172, 202)
        Me.TextEdit31.Name = "TextEdit31"
        Me.TextEdit31.Size = New System.Drawing.Size(333, 20)
        Me.TextEdit31.TabIndex = 10
        '
        'CheckEdit25
        '
        Me.CheckEdit25.Location = New System.Drawing.Point(85, 203)
        Me.CheckEdit25.Name = "CheckEdit25"
        Me.CheckEdit25.Properties.Caption = ""
        Me.CheckEdit25.Size = New System.Drawing.Size(24, 19)
        Me.CheckEdit25.TabIndex = 9
        '
        'ColorEdit7
        '
        Me.ColorEdit7.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit7.Location = New System.Drawing.Point(551, 174)
        Me.ColorEdit7.Name = "ColorEdit7"
        Me.ColorEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit7.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit7.TabIndex = 8
        '
        'TextEdit30
        '
        Me.TextEdit30.Location = New System.Drawing.Point(172, 174)
        Me.TextEdit30.Name = "TextEdit30"
        Me.TextEdit30.Size = New System.Drawing.Size(333, 20)
        Me.TextEdit30.TabIndex = 7
        '
        'CheckEdit24
        '
        Me.CheckEdit24.Location = New System.Drawing.Point(85, 175)
        Me.CheckEdit24.Name = "CheckEdit24"
        Me.CheckEdit24.Properties.Caption = ""
        Me.CheckEdit24.Size = New System.Drawing.Size(24, 19)
        Me.CheckEdit24.TabIndex = 6
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(548, 106)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(44, 13)
        Me.Label83.TabIndex = 5
        Me.Label83.Text = "Label83"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(169, 106)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(44, 13)
        Me.Label82.TabIndex = 4
        Me.Label82.Text = "Label82"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(68, 106)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(44, 13)
        Me.Label81.TabIndex = 3
        Me.Label81.Text = "Label81"
        '
        'ColorEdit6
        '
        Me.ColorEdit6.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit6.Location = New System.Drawing.Point(551, 146)
        Me.ColorEdit6.Name = "ColorEdit6"
        Me.ColorEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit6.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit6.TabIndex = 2
        '
        'TextEdit29
        '
        Me.TextEdit29.Location = New System.Drawing.Point(172, 146)
        Me.TextEdit29.Name = "TextEdit29"
        Me.TextEdit29.Size = New System.Drawing.Size(333, 20)
        Me.TextEdit29.TabIndex = 1
        '
        'CheckEdit23
        '
        Me.CheckEdit23.Location = New System.Drawing.Point(85, 147)
        Me.CheckEdit23.Name = "CheckEdit23"
        Me.CheckEdit23.Properties.Caption = ""
        Me.CheckEdit23.Size = New System.Drawing.Size(24, 19)
        Me.CheckEdit23.TabIndex = 0
        '
        'XtraTabPage22
        '
        Me.XtraTabPage22.Controls.Add(Me.GroupControl16)
        Me.XtraTabPage22.Name = "XtraTabPage22"
        Me.XtraTabPage22.Size = New System.Drawing.Size(808, 533)
        Me.XtraTabPage22.Text = "Chart"
        '
        'GroupControl16
        '
        Me.GroupControl16.Controls.Add(Me.LabelControl18)
        Me.GroupControl16.Controls.Add(Me.TextEdit41)
        Me.GroupControl16.Controls.Add(Me.TextEdit40)
        Me.GroupControl16.Controls.Add(Me.LabelControl17)
        Me.GroupControl16.Controls.Add(Me.LabelControl16)
        Me.GroupControl16.Controls.Add(Me.TextEdit39)
        Me.GroupControl16.Controls.Add(Me.LabelControl12)
        Me.GroupControl16.Controls.Add(Me.TextEdit38)
        Me.GroupControl16.Controls.Add(Me.LabelControl11)
        Me.GroupControl16.Controls.Add(Me.TextEdit37)
        Me.GroupControl16.Controls.Add(Me.LabelControl10)
        Me.GroupControl16.Controls.Add(Me.TextEdit36)
        Me.GroupControl16.Controls.Add(Me.LabelControl9)
        Me.GroupControl16.Location = New System.Drawing.Point(33, 39)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(738, 190)
        Me.GroupControl16.TabIndex = 0
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(333, 44)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl18.TabIndex = 12
        Me.LabelControl18.Text = "LabelControl18"
        '
        'TextEdit41
        '
        Me.TextEdit41.Location = New System.Drawing.Point(475, 101)
        Me.TextEdit41.Name = "TextEdit41"
        Me.TextEdit41.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit41.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit41.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit41.TabIndex = 11
        '
        'TextEdit40
        '
        Me.TextEdit40.Location = New System.Drawing.Point(475, 71)
        Me.TextEdit40.Name = "TextEdit40"
        Me.TextEdit40.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit40.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit40.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit40.TabIndex = 10
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(333, 104)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl17.TabIndex = 9
        Me.LabelControl17.Text = "LabelControl17"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(333, 74)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl16.TabIndex = 8
        Me.LabelControl16.Text = "LabelControl16"
        '
        'TextEdit39
        '
        Me.TextEdit39.Location = New System.Drawing.Point(162, 134)
        Me.TextEdit39.Name = "TextEdit39"
        Me.TextEdit39.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit39.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit39.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit39.TabIndex = 7
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(25, 137)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl12.TabIndex = 6
        Me.LabelControl12.Text = "LabelControl12"
        '
        'TextEdit38
        '
        Me.TextEdit38.Location = New System.Drawing.Point(162, 103)
        Me.TextEdit38.Name = "TextEdit38"
        Me.TextEdit38.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit38.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit38.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit38.TabIndex = 5
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(25, 106)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl11.TabIndex = 4
        Me.LabelControl11.Text = "LabelControl11"
        '
        'TextEdit37
        '
        Me.TextEdit37.Location = New System.Drawing.Point(162, 71)
        Me.TextEdit37.Name = "TextEdit37"
        Me.TextEdit37.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit37.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit37.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit37.TabIndex = 3
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(25, 74)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl10.TabIndex = 2
        Me.LabelControl10.Text = "LabelControl10"
        '
        'TextEdit36
        '
        Me.TextEdit36.Location = New System.Drawing.Point(162, 41)
        Me.TextEdit36.Name = "TextEdit36"
        Me.TextEdit36.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit36.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit36.Size = New System.Drawing.Size(60, 20)
        Me.TextEdit36.TabIndex = 1
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(25, 44)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl9.TabIndex = 0
        Me.LabelControl9.Text = "LabelControl9"
        '
        'XtraTabPage21
        '
        Me.XtraTabPage21.Controls.Add(Me.LabelControl21)
        Me.XtraTabPage21.Controls.Add(Me.LabelControl20)
        Me.XtraTabPage21.Controls.Add(Me.DateEdit6)
        Me.XtraTabPage21.Controls.Add(Me.DateEdit5)
        Me.XtraTabPage21.Controls.Add(Me.SimpleButton10)
    End Sub
End Class
