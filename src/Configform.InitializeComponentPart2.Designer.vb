Partial Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configform))
        ' 
        ' colSymbol1
        ' 
        Me.colSymbol1.VisibleIndex = 2
        ' 
        ' colServerID1
        ' 
        Me.colServerID1.Caption = "ServerID"
        Me.colServerID1.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.colServerID1.FieldName = "ServerID"
        Me.colServerID1.Name = "colServerID1"
        Me.colServerID1.Visible = True
        Me.colServerID1.VisibleIndex = 3
        Me.colServerID1.Width = 120
        ' 
        ' RepositoryItemLookUpEdit1
        ' 
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 39, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near)})
        Me.RepositoryItemLookUpEdit1.DataSource = Me.ServersBindingSource
        Me.RepositoryItemLookUpEdit1.DisplayMember = "Name"
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.ValueMember = "ServerID"
        ' 
        ' ServersBindingSource
        ' 
        Me.ServersBindingSource.DataMember = "Servers"
        Me.ServersBindingSource.DataSource = Me.QCDataSet
        ' 
        ' GridColumn2
        ' 
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemButtonEdit5
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 4
        Me.GridColumn2.Width = 25
        ' 
        ' colCurID
        ' 
        Me.colCurID.Caption = "CurID"
        Me.colCurID.FieldName = "CurID"
        Me.colCurID.Name = "colCurID"
        ' 
        ' XtraTabControl1
        ' 
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(814, 559)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage9, Me.XtraTabPage18, Me.XtraTabPage19, Me.XtraTabPage20, Me.XtraTabPage22, Me.XtraTabPage21})
        ' 
        ' XtraTabPage1
        ' 
        Me.XtraTabPage1.Controls.Add(Me.GroupControl18)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl13)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl12)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl11)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(812, 537)
        Me.XtraTabPage1.Text = "General"
        ' 
        ' GroupControl18
        ' 
        Me.GroupControl18.Controls.Add(Me.ComboBoxEdit21)
        Me.GroupControl18.Location = New System.Drawing.Point(9, 104)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(184, 52)
        Me.GroupControl18.TabIndex = 5
        Me.GroupControl18.Text = "Schema"
        ' 
        ' ComboBoxEdit21
        ' 
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(6, 26)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(173, 20)
        Me.ComboBoxEdit21.TabIndex = 0
        ' 
        ' GroupControl13
        ' 
        Me.GroupControl13.Controls.Add(Me.LabelControl4)
        Me.GroupControl13.Controls.Add(Me.LabelControl3)
        Me.GroupControl13.Controls.Add(Me.LabelControl2)
        Me.GroupControl13.Controls.Add(Me.RadioGroup5)
        Me.GroupControl13.Controls.Add(Me.ButtonEdit13)
        Me.GroupControl13.Location = New System.Drawing.Point(9, 320)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(790, 195)
        Me.GroupControl13.TabIndex = 6
        Me.GroupControl13.Text = "Backup Options"
        ' 
        ' LabelControl4
        ' 
        Me.LabelControl4.Location = New System.Drawing.Point(346, 134)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "None yet"
        ' 
        ' LabelControl3
        ' 
        Me.LabelControl3.Location = New System.Drawing.Point(346, 98)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Last Backup"
        ' 
        ' LabelControl2
        ' 
        Me.LabelControl2.Location = New System.Drawing.Point(18, 97)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Automatic Backup"
        ' 
        ' RadioGroup5
        ' 
        Me.RadioGroup5.Location = New System.Drawing.Point(18, 124)
        Me.RadioGroup5.Name = "RadioGroup5"
        Me.RadioGroup5.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroup5.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup5.Properties.Columns = 2
        Me.RadioGroup5.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CInt(0), "None"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CInt(1), "Daily"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CInt(2), "Weekly"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CInt(3), "Monthly")})
        Me.RadioGroup5.Size = New System.Drawing.Size(260, 52)
        Me.RadioGroup5.TabIndex = 1
        ' 
        ' ButtonEdit13
        ' 
        Me.ButtonEdit13.Location = New System.Drawing.Point(18, 48)
        Me.ButtonEdit13.Name = "ButtonEdit13"
        Me.ButtonEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit13.Properties.ReadOnly = True
        Me.ButtonEdit13.Size = New System.Drawing.Size(744, 20)
        Me.ButtonEdit13.TabIndex = 0
        ' 
        ' GroupControl12
        ' 
        Me.GroupControl12.Controls.Add(Me.ButtonEdit12)
        Me.GroupControl12.Location = New System.Drawing.Point(9, 193)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(790, 100)
        Me.GroupControl12.TabIndex = 5
        Me.GroupControl12.Text = "Data File Location"
        ' 
        ' ButtonEdit12
        ' 
        Me.ButtonEdit12.Location = New System.Drawing.Point(18, 48)
        Me.ButtonEdit12.Name = "ButtonEdit12"
        Me.ButtonEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit12.Properties.ReadOnly = True
        Me.ButtonEdit12.Size = New System.Drawing.Size(744, 20)
        Me.ButtonEdit12.TabIndex = 0
        ' 
        ' GroupControl11
        ' 
        Me.GroupControl11.Controls.Add(Me.TextEdit34)
        Me.GroupControl11.Controls.Add(Me.PictureBox1)
        Me.GroupControl11.Controls.Add(Me.Label87)
        Me.GroupControl11.Controls.Add(Me.Label86)
        Me.GroupControl11.Controls.Add(Me.DateEdit2)
        Me.GroupControl11.Location = New System.Drawing.Point(215, 26)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(584, 130)
        Me.GroupControl11.TabIndex = 4
        ' 
        ' TextEdit34
        ' 
        Me.TextEdit34.Location = New System.Drawing.Point(159, 82)
        Me.TextEdit34.Name = "TextEdit34"
        Me.TextEdit34.Size = New System.Drawing.Size(397, 20)
        Me.TextEdit34.TabIndex = 4
        ' 
        ' PictureBox1
        ' 
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(23, 86)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        ' 
        ' Label87
        ' 
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(45, 85)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(52, 13)
        Me.Label87.TabIndex = 2
        Me.Label87.Text = "URL Bank"
        ' 
        ' Label86
        ' 
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(20, 35)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(69, 13)
        Me.Label86.TabIndex = 1
        Me.Label86.Text = "MinMax Date"
        ' 
        ' DateEdit2
        ' 
        Me.DateEdit2.EditValue = Nothing
        Me.DateEdit2.Location = New System.Drawing.Point(159, 33)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit2.Size = New System.Drawing.Size(113, 20)
        Me.DateEdit2.TabIndex = 0
        ' 
        ' GroupControl1
        ' 
        Me.GroupControl1.Controls.Add(Me.ResultclickCheckEdit)
        Me.GroupControl1.Controls.Add(Me.KeyclickCheckEdit)
        Me.GroupControl1.Location = New System.Drawing.Point(9, 26)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(184, 72)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Sound"
        ' 
        ' ResultclickCheckEdit
        ' 
        Me.ResultclickCheckEdit.Location = New System.Drawing.Point(3, 48)
        Me.ResultclickCheckEdit.Name = "ResultclickCheckEdit"
        Me.ResultclickCheckEdit.Properties.Caption = "ResultClick"
        Me.ResultclickCheckEdit.Size = New System.Drawing.Size(175, 19)
        Me.ResultclickCheckEdit.TabIndex = 4
        ' 
        ' KeyclickCheckEdit
        ' 
        Me.KeyclickCheckEdit.Location = New System.Drawing.Point(3, 24)
        Me.KeyclickCheckEdit.Name = "KeyclickCheckEdit"
        Me.KeyclickCheckEdit.Properties.Caption = "KeyClick"
        Me.KeyclickCheckEdit.Size = New System.Drawing.Size(175, 19)
        Me.KeyclickCheckEdit.TabIndex = 3
        ' 
        ' XtraTabPage2
        ' 
        Me.XtraTabPage2.AutoScroll = True
        Me.XtraTabPage2.Controls.Add(Me.GroupControl17)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl14)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(808, 533)
        Me.XtraTabPage2.Text = "QuoteUpdate"
        ' 
        ' GroupControl17
        ' 
        Me.GroupControl17.Controls.Add(Me.LabelControl15)
        Me.GroupControl17.Controls.Add(Me.LabelControl14)
        Me.GroupControl17.Controls.Add(Me.LabelControl13)
        Me.GroupControl17.Controls.Add(Me.CheckEdit32)
        Me.GroupControl17.Controls.Add(Me.DateEdit4)
        Me.GroupControl17.Controls.Add(Me.DateEdit3)
        Me.GroupControl17.Controls.Add(Me.SimpleButton9)
        Me.GroupControl17.Location = New System.Drawing.Point(22, 392)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(776, 102)
        Me.GroupControl17.TabIndex = 3
        Me.GroupControl17.Text = "Historical Quotes"
        ' 
        ' LabelControl15
        ' 
        Me.LabelControl15.Location = New System.Drawing.Point(22, 71)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl15.TabIndex = 6
        Me.LabelControl15.Text = "Or"
        ' 
        ' LabelControl14
        ' 
        Me.LabelControl14.Location = New System.Drawing.Point(489, 71)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl14.TabIndex = 5
        Me.LabelControl14.Text = "To"
        ' 
        ' LabelControl13
        ' 
        Me.LabelControl13.Location = New System.Drawing.Point(275, 71)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl13.TabIndex = 4
        Me.LabelControl13.Text = "From"
        ' 
        ' CheckEdit32
        ' 
        Me.CheckEdit32.Location = New System.Drawing.Point(20, 35)
        Me.CheckEdit32.Name = "CheckEdit32"
        Me.CheckEdit32.Properties.Caption = "CheckEdit32"
        Me.CheckEdit32.Size = New System.Drawing.Size(729, 19)
        Me.CheckEdit32.TabIndex = 3
        ' 
        ' DateEdit4
        ' 
        Me.DateEdit4.EditValue = Nothing
        Me.DateEdit4.Location = New System.Drawing.Point(520, 68)
        Me.DateEdit4.Name = "DateEdit4"
        Me.DateEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit4.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit4.Size = New System.Drawing.Size(100, 20)
        Me.DateEdit4.TabIndex = 2
        ' 
        ' DateEdit3
        ' 
        Me.DateEdit3.EditValue = Nothing
        Me.DateEdit3.Location = New System.Drawing.Point(328, 68)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit3.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit3.Size = New System.Drawing.Size(100, 20)
        Me.DateEdit3.TabIndex = 1
        ' 
        ' SimpleButton9
        ' 
        Me.SimpleButton9.Location = New System.Drawing.Point(657, 65)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(92, 23)
        Me.SimpleButton9.TabIndex = 0
        Me.SimpleButton9.Text = "SimpleButton9"
        ' 
        ' GroupControl14
        ' 
        Me.GroupControl14.Controls.Add(Me.CheckEdit30)
        Me.GroupControl14.Location = New System.Drawing.Point(22, 302)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(776, 66)
        Me.GroupControl14.TabIndex = 2
        Me.GroupControl14.Text = "Options"
        ' 
        ' CheckEdit30
        ' 
        Me.CheckEdit30.Location = New System.Drawing.Point(18, 38)
        Me.CheckEdit30.Name = "CheckEdit30"
        Me.CheckEdit30.Properties.Caption = "Export after QuoteUpdate"
        Me.CheckEdit30.Size = New System.Drawing.Size(229, 19)
        Me.CheckEdit30.TabIndex = 2
        ' 
        ' GroupControl7
        ' 
        Me.GroupControl7.Controls.Add(Me.Label72)
        Me.GroupControl7.Controls.Add(Me.RadioGroup4)
        Me.GroupControl7.Controls.Add(Me.Label71)
        Me.GroupControl7.Controls.Add(Me.Label70)
        Me.GroupControl7.Controls.Add(Me.Label69)
        Me.GroupControl7.Controls.Add(Me.Label68)
        Me.GroupControl7.Controls.Add(Me.SpinEdit9)
        Me.GroupControl7.Controls.Add(Me.TimeEdit2)
        Me.GroupControl7.Controls.Add(Me.TimeEdit1)
        Me.GroupControl7.Controls.Add(Me.CheckEdit22)
        Me.GroupControl7.Location = New System.Drawing.Point(22, 13)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(776, 121)
        Me.GroupControl7.TabIndex = 1
        Me.GroupControl7.Text = "Auto Download"
        ' 
        ' Label72
        ' 
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(448, 45)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(28, 13)
        Me.Label72.TabIndex = 13
        Me.Label72.Text = "24 h"
        ' 
        ' RadioGroup4
        ' 
        Me.RadioGroup4.EditValue = True
        Me.RadioGroup4.Location = New System.Drawing.Point(417, 37)
        Me.RadioGroup4.Name = "RadioGroup4"
        Me.RadioGroup4.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroup4.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup4.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CBool(True), ""), New DevExpress.XtraEditors.Controls.RadioGroupItem(CBool(False), "")})
        Me.RadioGroup4.Size = New System.Drawing.Size(25, 61)
        Me.RadioGroup4.TabIndex = 12
        ' 
        ' Label71
        ' 
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(610, 72)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(19, 13)
        Me.Label71.TabIndex = 11
        Me.Label71.Text = "To"
        ' 
        ' Label70
        ' 
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(446, 72)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(31, 13)
        Me.Label70.TabIndex = 10
        Me.Label70.Text = "From"
        ' 
        ' Label69
        ' 
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(242, 72)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(44, 13)
        Me.Label69.TabIndex = 9
        Me.Label69.Text = "Minutes"
        ' 
        ' Label68
        ' 
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(13, 72)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(73, 13)
        Me.Label68.TabIndex = 8
        Me.Label68.Text = "Update every"
        ' 
        ' SpinEdit9
        ' 
        Me.SpinEdit9.EditValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.SpinEdit9.Location = New System.Drawing.Point(147, 69)
        Me.SpinEdit9.Name = "SpinEdit9"
        Me.SpinEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit9.Properties.MaxLength = 4
        Me.SpinEdit9.Properties.MaxValue = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.SpinEdit9.Properties.MinValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.SpinEdit9.Size = New System.Drawing.Size(89, 20)
        Me.SpinEdit9.TabIndex = 5
        ' 
        ' TimeEdit2
        ' 
        Me.TimeEdit2.EditValue = New Date(2006, 4, 22, 0, 0, 0, 0)
        Me.TimeEdit2.Location = New System.Drawing.Point(660, 69)
        Me.TimeEdit2.Name = "TimeEdit2"
        Me.TimeEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit2.Size = New System.Drawing.Size(89, 20)
        Me.TimeEdit2.TabIndex = 4
        ' 
        ' TimeEdit1
        ' 
        Me.TimeEdit1.EditValue = New Date(2006, 4, 22, 0, 0, 0, 0)
        Me.TimeEdit1.Location = New System.Drawing.Point(506, 69)
        Me.TimeEdit1.Name = "TimeEdit1"
        Me.TimeEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit1.Size = New System.Drawing.Size(89, 20)
        Me.TimeEdit1.TabIndex = 3
        ' 
        ' CheckEdit22
        ' 
        Me.CheckEdit22.Location = New System.Drawing.Point(16, 37)
        Me.CheckEdit22.Name = "CheckEdit22"
        Me.CheckEdit22.Properties.Caption = "Auto on/off"
        Me.CheckEdit22.Size = New System.Drawing.Size(143, 19)
        Me.CheckEdit22.TabIndex = 2
        ' 
        ' GroupControl2
        ' 
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.Label2)
        Me.GroupControl2.Controls.Add(Me.Label1)
        Me.GroupControl2.Controls.Add(Me.ProxyPasswordTextEdit)
        Me.GroupControl2.Controls.Add(Me.ProxyUsernameTextEdit)
        Me.GroupControl2.Controls.Add(Me.ProxyPortTextEdit)
        Me.GroupControl2.Controls.Add(Me.ProxyNameTextEdit)
        Me.GroupControl2.Controls.Add(Me.UseProxyCheckEdit)
        Me.GroupControl2.Location = New System.Drawing.Point(22, 156)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(776, 122)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "ProxySettings"
        ' 
        ' Label4
        ' 
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(565, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Password"
        ' 
        ' Label3
        ' 
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(565, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Username"
        ' 
        ' Label2
        ' 
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(163, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Proxy Port"
        ' 
        ' Label1
        ' 
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(163, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Proxy Name"
        ' 
        ' ProxyPasswordTextEdit
        ' 
        Me.ProxyPasswordTextEdit.Location = New System.Drawing.Point(651, 76)
        Me.ProxyPasswordTextEdit.Name = "ProxyPasswordTextEdit"
        Me.ProxyPasswordTextEdit.Size = New System.Drawing.Size(100, 20)
        Me.ProxyPasswordTextEdit.TabIndex = 5
        ' 
        ' ProxyUsernameTextEdit
        ' 
        Me.ProxyUsernameTextEdit.Location = New System.Drawing.Point(651, 37)
        Me.ProxyUsernameTextEdit.Name = "ProxyUsernameTextEdit"
        Me.ProxyUsernameTextEdit.Size = New System.Drawing.Size(100, 20)
        Me.ProxyUsernameTextEdit.TabIndex = 4
        ' 
        ' ProxyPortTextEdit
        ' 
        Me.ProxyPortTextEdit.Location = New System.Drawing.Point(253, 76)
        Me.ProxyPortTextEdit.Name = "ProxyPortTextEdit"
        Me.ProxyPortTextEdit.Size = New System.Drawing.Size(100, 20)
        Me.ProxyPortTextEdit.TabIndex = 3
        ' 
        ' ProxyNameTextEdit
        ' 
        Me.ProxyNameTextEdit.Location = New System.Drawing.Point(253, 39)
        Me.ProxyNameTextEdit.Name = "ProxyNameTextEdit"
        Me.ProxyNameTextEdit.Size = New System.Drawing.Size(234, 20)
        Me.ProxyNameTextEdit.TabIndex = 2
        ' 
        ' UseProxyCheckEdit
        ' 
        Me.UseProxyCheckEdit.Location = New System.Drawing.Point(18, 39)
        Me.UseProxyCheckEdit.Name = "UseProxyCheckEdit"
        Me.UseProxyCheckEdit.Properties.Caption = "Use Proxy"
        Me.UseProxyCheckEdit.Size = New System.Drawing.Size(143, 19)
        Me.UseProxyCheckEdit.TabIndex = 1
        ' 
        ' XtraTabPage3
        ' 
        Me.XtraTabPage3.AutoScroll = True
        Me.XtraTabPage3.Controls.Add(Me.TextEdit35)
        Me.XtraTabPage3.Controls.Add(Me.LabelControl8)
        Me.XtraTabPage3.Controls.Add(Me.Chart1)
        Me.XtraTabPage3.Controls.Add(Me.CurrenciesGridControl1)
        Me.XtraTabPage3.Controls.Add(Me.SimpleButton2)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(808, 533)
        Me.XtraTabPage3.Text = "Currencies"
        ' 
        ' TextEdit35
        ' 
        Me.TextEdit35.Location = New System.Drawing.Point(361, 23)
        Me.TextEdit35.Name = "TextEdit35"
        Me.TextEdit35.Properties.MaxLength = 3
        Me.TextEdit35.Size = New System.Drawing.Size(33, 20)
        Me.TextEdit35.TabIndex = 6
        ' 
        ' LabelControl8
        ' 
        Me.LabelControl8.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LabelControl8.Location = New System.Drawing.Point(263, 26)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl8.TabIndex = 5
        Me.LabelControl8.Text = "Base Currency"
        ' 
        ' Chart1
        ' 
        Me.Chart1.Application = ""
        Me.Chart1.ApplicationDNC = ""
        Me.Chart1.Background.Color = System.Drawing.Color.White
        Me.Chart1.Background.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Dim Background4 As New dotnetCHARTING.WinForms.Background()
        Background4.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Background4.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Me.Chart1.ChartArea.Background = Background4
        Me.Chart1.ChartArea.CornerTopLeft = CType(0, dotnetCHARTING.WinForms.BoxCorner)
        Dim Element6 As New dotnetCHARTING.WinForms.Element()
        Dim SubValue6 As New dotnetCHARTING.WinForms.SubValue()
        Dim Line111 As New dotnetCHARTING.WinForms.Line()
        Dim Hotspot8 As New dotnetCHARTING.WinForms.Hotspot()
        Dim LegendEntry6 As New dotnetCHARTING.WinForms.LegendEntry()
        Dim Background5 As New dotnetCHARTING.WinForms.Background()
        Dim Line112 As New dotnetCHARTING.WinForms.Line()
        Dim Hotspot9 As New dotnetCHARTING.WinForms.Hotspot()
        Dim Line113 As New dotnetCHARTING.WinForms.Line()
        Dim Line114 As New dotnetCHARTING.WinForms.Line()
        Line111.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        SubValue6.Line = Line111
        SubValue6.Name = ""
        Element6.DefaultSubValue = SubValue6
        Element6.Hotspot = Hotspot8
        Background5.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry6.Background = Background5
        Line112.Color = System.Drawing.Color.Empty
        LegendEntry6.DividerLine = Line112
        LegendEntry6.Hotspot = Hotspot9
        LegendEntry6.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element6.LegendEntry = LegendEntry6
        Element6.Outline = Line113
        Element6.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        Element6.XAxisTick = Nothing
        Element6.YAxisTick = Nothing
        Me.Chart1.ChartArea.DefaultElement = Element6
        Line114.Color = System.Drawing.Color.LightGray
        Me.Chart1.ChartArea.InteriorLine = Line114
        Dim ChartLabel1 As New dotnetCHARTING.WinForms.Label()
        Dim Hotspot10 As New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow8 As New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation8 As New dotnetCHARTING.WinForms.Truncation()
        ChartLabel1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        ChartLabel1.GlowColor = System.Drawing.Color.Empty
        ChartLabel1.Hotspot = Hotspot10
        ChartLabel1.Shadow = Shadow8
        ChartLabel1.Truncation = Truncation8
        ChartLabel1.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Me.Chart1.ChartArea.Label = ChartLabel1
        Dim LegendBox1 As New dotnetCHARTING.WinForms.LegendBox()
        Dim Background6 As New dotnetCHARTING.WinForms.Background()
        Dim LegendEntry7 As New dotnetCHARTING.WinForms.LegendEntry()
        Dim Background7 As New dotnetCHARTING.WinForms.Background()
        Dim Line115 As New dotnetCHARTING.WinForms.Line()
        Dim Hotspot11 As New dotnetCHARTING.WinForms.Hotspot()
        Dim ChartLabel2 As New dotnetCHARTING.WinForms.Label()
        Dim Hotspot12 As New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow9 As New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation9 As New dotnetCHARTING.WinForms.Truncation()
        Dim Background8 As New dotnetCHARTING.WinForms.Background()
        Dim LegendEntry8 As New dotnetCHARTING.WinForms.LegendEntry()
        Dim Background9 As New dotnetCHARTING.WinForms.Background()
        Dim Line116 As New dotnetCHARTING.WinForms.Line()
        Dim Hotspot13 As New dotnetCHARTING.WinForms.Hotspot()
        Dim ChartLabel3 As New dotnetCHARTING.WinForms.Label()
        Dim Hotspot14 As New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow10 As New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation10 As New dotnetCHARTING.WinForms.Truncation()
        Dim Line117 As New dotnetCHARTING.WinForms.Line()
        Dim Line118 As New dotnetCHARTING.WinForms.Line()
        Dim Shadow11 As New dotnetCHARTING.WinForms.Shadow()
        Dim Line119 As New dotnetCHARTING.WinForms.Line()
        Dim Shadow12 As New dotnetCHARTING.WinForms.Shadow()
        Background6.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background6.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendBox1.Background = Background6
        LegendBox1.CornerBottomRight = CType(1, dotnetCHARTING.WinForms.BoxCorner)
        Background7.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry7.Background = Background7
        Line115.Color = System.Drawing.Color.Empty
        LegendEntry7.DividerLine = Line115
        LegendEntry7.Hotspot = Hotspot11
        ChartLabel2.GlowColor = System.Drawing.Color.Empty
        ChartLabel2.Hotspot = Hotspot12
        ChartLabel2.Shadow = Shadow9
        ChartLabel2.Truncation = Truncation9
        ChartLabel2.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendEntry7.LabelStyle = ChartLabel2
        LegendEntry7.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendBox1.DefaultEntry = LegendEntry7
        Background8.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendBox1.HeaderBackground = Background8
        Background9.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        LegendEntry8.Background = Background9
        Line116.Color = System.Drawing.Color.Gray
        LegendEntry8.DividerLine = Line116
        LegendEntry8.Hotspot = Hotspot13
        LegendEntry8.Name = "Name"
        LegendEntry8.ShapeType = CType(0, dotnetCHARTING.WinForms.ShapeType)
        LegendEntry8.SortOrder = -1
        LegendEntry8.Value = "Value"
        LegendEntry8.Visible = False
        LegendBox1.HeaderEntry = LegendEntry8
        ChartLabel3.GlowColor = System.Drawing.Color.Empty
        ChartLabel3.Hotspot = Hotspot14
        ChartLabel3.Shadow = Shadow10
        ChartLabel3.Truncation = Truncation10
        ChartLabel3.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        LegendBox1.HeaderLabel = ChartLabel3
        Line117.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        LegendBox1.InteriorLine = Line117
        LegendBox1.LabelStyle = ChartLabel2
        Line118.Color = System.Drawing.Color.Gray
        LegendBox1.Line = Line118
        LegendBox1.Padding = 4
        LegendBox1.Position = CType(0, dotnetCHARTING.WinForms.LegendBoxPosition)
        LegendBox1.Shadow = Shadow11
        LegendBox1.Visible = True
        Me.Chart1.ChartArea.LegendBox = LegendBox1
        Line119.Color = System.Drawing.Color.Gray
        Me.Chart1.ChartArea.Line = Line119
        Me.Chart1.ChartArea.Shadow = Shadow12
        Me.Chart1.ChartArea.StartDateOfYear = New Date(0L)
        Dim Background10 As New dotnetCHARTING.WinForms.Background()
        Dim Box20 As New dotnetCHARTING.WinForms.Box()
        Dim Background11 As New dotnetCHARTING.WinForms.Background()
        Dim ChartLabel4 As New dotnetCHARTING.WinForms.Label()
        Dim Hotspot15 As New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow13 As New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation11 As New dotnetCHARTING.WinForms.Truncation()
        Dim Line120 As New dotnetCHARTING.WinForms.Line()
        Dim ChartLabel5 As New dotnetCHARTING.WinForms.Label()
        Dim Hotspot16 As New dotnetCHARTING.WinForms.Hotspot()
        Dim Shadow14 As New dotnetCHARTING.WinForms.Shadow()
        Dim Truncation12 As New dotnetCHARTING.WinForms.Truncation()
        Dim Line121 As New dotnetCHARTING.WinForms.Line()
        Dim Shadow15 As New dotnetCHARTING.WinForms.Shadow()
        Background10.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Background10.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box20.Background = Background10
        Background11.ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
        Box20.HeaderBackground = Background11
        ChartLabel4.GlowColor = System.Drawing.Color.Empty
        ChartLabel4.Hotspot = Hotspot15
        ChartLabel4.Shadow = Shadow13
        ChartLabel4.Truncation = Truncation11
        ChartLabel4.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box20.HeaderLabel = ChartLabel4
        Line120.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Box20.InteriorLine = Line120
        ChartLabel5.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        ChartLabel5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        ChartLabel5.GlowColor = System.Drawing.Color.Empty
        ChartLabel5.Hotspot = Hotspot16
        ChartLabel5.Shadow = Shadow14
        ChartLabel5.Truncation = Truncation12
        ChartLabel5.Type = CType(0, dotnetCHARTING.WinForms.LabelType)
        Box20.Label = ChartLabel5
        Line121.Color = System.Drawing.Color.Gray
        Box20.Line = Line121
        Box20.Position = Nothing
        Box20.Shadow = Shadow15
        Box20.Visible = True
        Me.Chart1.ChartArea.TitleBox = Box20
    End Sub

End Class
