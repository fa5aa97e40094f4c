Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.PanelControl4.Controls.Add(Me.ButtonEdit6)
        Me.PanelControl4.Controls.Add(Me.CheckEdit9)
        Me.PanelControl4.Location = New System.Drawing.Point(17, 192)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(593, 63)
        Me.PanelControl4.TabIndex = 17
        '
        'CheckEdit10
        '
        Me.CheckEdit10.Location = New System.Drawing.Point(6, 36)
        Me.CheckEdit10.Name = "CheckEdit10"
        Me.CheckEdit10.Properties.Caption = "Export Filename as Parameter"
        Me.CheckEdit10.Size = New System.Drawing.Size(572, 19)
        Me.CheckEdit10.TabIndex = 8
        '
        'ButtonEdit6
        '
        Me.ButtonEdit6.Location = New System.Drawing.Point(219, 8)
        Me.ButtonEdit6.Name = "ButtonEdit6"
        Me.ButtonEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit6.Properties.ReadOnly = True
        Me.ButtonEdit6.Size = New System.Drawing.Size(359, 20)
        Me.ButtonEdit6.TabIndex = 7
        '
        'CheckEdit9
        '
        Me.CheckEdit9.Location = New System.Drawing.Point(6, 9)
        Me.CheckEdit9.Name = "CheckEdit9"
        Me.CheckEdit9.Properties.Caption = "Start Program after Export"
        Me.CheckEdit9.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit9.TabIndex = 6
        '
        'ComboBoxEdit7
        '
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(468, 145)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit7.TabIndex = 16
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(468, 40)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit8.TabIndex = 13
        '
        'RadioGroup1
        '
        Me.RadioGroup1.EditValue = 0
        Me.RadioGroup1.Location = New System.Drawing.Point(15, 57)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Quicken"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Custom 1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Custom 2"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Custom 3")})
        Me.RadioGroup1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioGroup1.Size = New System.Drawing.Size(96, 107)
        Me.RadioGroup1.TabIndex = 4
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.DateEdit7)
        Me.GroupControl3.Controls.Add(Me.Label89)
        Me.GroupControl3.Controls.Add(Me.CheckEdit4)
        Me.GroupControl3.Controls.Add(Me.CheckEdit3)
        Me.GroupControl3.Controls.Add(Me.CheckEdit2)
        Me.GroupControl3.Controls.Add(Me.CheckEdit1)
        Me.GroupControl3.Controls.Add(Me.DateEdit1)
        Me.GroupControl3.Controls.Add(Me.Label5)
        Me.GroupControl3.Controls.Add(Me.ButtonEdit1)
        Me.GroupControl3.Controls.Add(Me.Label67)
        Me.GroupControl3.Location = New System.Drawing.Point(9, 9)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(781, 112)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "Export Details"
        '
        'DateEdit7
        '
        Me.DateEdit7.EditValue = Nothing
        Me.DateEdit7.Location = New System.Drawing.Point(297, 82)
        Me.DateEdit7.Name = "DateEdit7"
        Me.DateEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit7.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit7.Size = New System.Drawing.Size(149, 20)
        Me.DateEdit7.TabIndex = 17
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(294, 66)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(55, 13)
        Me.Label89.TabIndex = 16
        Me.Label89.Text = "Quotes to"
        '
        'CheckEdit4
        '
        Me.CheckEdit4.Location = New System.Drawing.Point(542, 83)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Caption = "Export into Separate Files"
        Me.CheckEdit4.Size = New System.Drawing.Size(222, 19)
        Me.CheckEdit4.TabIndex = 14
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(542, 66)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Caption = "Export Intraday Quotes"
        Me.CheckEdit3.Size = New System.Drawing.Size(222, 19)
        Me.CheckEdit3.TabIndex = 13
        '
        'CheckEdit2
        '
        Me.CheckEdit2.Location = New System.Drawing.Point(542, 48)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Caption = "Export also historical Quotes"
        Me.CheckEdit2.Size = New System.Drawing.Size(222, 19)
        Me.CheckEdit2.TabIndex = 12
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(542, 30)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "Ask before Overwrite"
        Me.CheckEdit1.Size = New System.Drawing.Size(222, 19)
        Me.CheckEdit1.TabIndex = 11
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Location = New System.Drawing.Point(103, 82)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit1.Size = New System.Drawing.Size(149, 20)
        Me.DateEdit1.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Filename"
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(103, 33)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Properties.ReadOnly = True
        Me.ButtonEdit1.Size = New System.Drawing.Size(415, 20)
        Me.ButtonEdit1.TabIndex = 0
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(100, 66)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(69, 13)
        Me.Label67.TabIndex = 15
        Me.Label67.Text = "Quotes after"
        '
        'XtraTabPage9
        '
        Me.XtraTabPage9.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage9.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage9.Name = "XtraTabPage9"
        Me.XtraTabPage9.Size = New System.Drawing.Size(808, 533)
        Me.XtraTabPage9.Text = "Import"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.Label66)
        Me.GroupControl6.Controls.Add(Me.XtraTabControl4)
        Me.GroupControl6.Controls.Add(Me.Label49)
        Me.GroupControl6.Controls.Add(Me.RichTextBox3)
        Me.GroupControl6.Controls.Add(Me.RadioGroup3)
        Me.GroupControl6.Location = New System.Drawing.Point(9, 108)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(784, 367)
        Me.GroupControl6.TabIndex = 2
        Me.GroupControl6.Text = "Import Format"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(22, 344)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(733, 17)
        Me.Label66.TabIndex = 15
        Me.Label66.Tag = " "
        Me.Label66.Text = "Status"
        '
        'XtraTabControl4
        '
        Me.XtraTabControl4.Location = New System.Drawing.Point(130, 30)
        Me.XtraTabControl4.Name = "XtraTabControl4"
        Me.XtraTabControl4.SelectedTabPage = Me.XtraTabPage14
        Me.XtraTabControl4.Size = New System.Drawing.Size(639, 245)
        Me.XtraTabControl4.TabIndex = 14
        Me.XtraTabControl4.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage14, Me.XtraTabPage15, Me.XtraTabPage16, Me.XtraTabPage17})
        '
        'XtraTabPage14
        '
        Me.XtraTabPage14.Controls.Add(Me.Label59)
        Me.XtraTabPage14.Controls.Add(Me.Label58)
        Me.XtraTabPage14.Controls.Add(Me.SpinEdit2)
        Me.XtraTabPage14.Controls.Add(Me.SpinEdit1)
        Me.XtraTabPage14.Controls.Add(Me.Label50)
        Me.XtraTabPage14.Controls.Add(Me.TextEdit25)
        Me.XtraTabPage14.Controls.Add(Me.Label51)
        Me.XtraTabPage14.Controls.Add(Me.ComboBoxEdit17)
        Me.XtraTabPage14.Name = "XtraTabPage14"
        Me.XtraTabPage14.Size = New System.Drawing.Size(637, 223)
        Me.XtraTabPage14.Text = "Quicken"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(89, 128)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(516, 17)
        Me.Label59.TabIndex = 18
        Me.Label59.Tag = ""
        Me.Label59.Text = "Footer Lines"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(89, 102)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(516, 17)
        Me.Label58.TabIndex = 17
        Me.Label58.Tag = ""
        Me.Label58.Text = "Header Lines"
        '
        'SpinEdit2
        '
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit2.Location = New System.Drawing.Point(12, 125)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit2.Properties.EditFormat.FormatString = "n0"
        Me.SpinEdit2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit2.Properties.Mask.EditMask = "n0"
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SpinEdit2.Size = New System.Drawing.Size(71, 20)
        Me.SpinEdit2.TabIndex = 16
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(12, 99)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit1.Properties.EditFormat.FormatString = "n0"
        Me.SpinEdit1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit1.Properties.Mask.EditMask = "n0"
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(71, 20)
        Me.SpinEdit1.TabIndex = 15
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(348, 49)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(109, 17)
        Me.Label50.TabIndex = 14
        Me.Label50.Tag = ""
        Me.Label50.Text = "Import Tags"
        '
        'TextEdit25
        '
        Me.TextEdit25.Location = New System.Drawing.Point(92, 20)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit25.TabIndex = 11
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(9, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(89, 17)
        Me.Label51.TabIndex = 13
        Me.Label51.Tag = ""
        Me.Label51.Text = "Import Format"
        '
        'ComboBoxEdit17
        '
        Me.ComboBoxEdit17.Location = New System.Drawing.Point(463, 46)
        Me.ComboBoxEdit17.Name = "ComboBoxEdit17"
        Me.ComboBoxEdit17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit17.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit17.TabIndex = 12
        '
        'XtraTabPage15
        '
        Me.XtraTabPage15.Controls.Add(Me.Label60)
        Me.XtraTabPage15.Controls.Add(Me.Label61)
        Me.XtraTabPage15.Controls.Add(Me.SpinEdit3)
        Me.XtraTabPage15.Controls.Add(Me.SpinEdit4)
        Me.XtraTabPage15.Controls.Add(Me.ComboBoxEdit18)
        Me.XtraTabPage15.Controls.Add(Me.Label55)
        Me.XtraTabPage15.Controls.Add(Me.TextEdit26)
        Me.XtraTabPage15.Controls.Add(Me.Label52)
        Me.XtraTabPage15.Name = "XtraTabPage15"
        Me.XtraTabPage15.Size = New System.Drawing.Size(633, 219)
        Me.XtraTabPage15.Text = "Custom1"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(89, 128)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(516, 17)
        Me.Label60.TabIndex = 22
        Me.Label60.Tag = ""
        Me.Label60.Text = "Footer Lines"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(89, 102)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(516, 17)
        Me.Label61.TabIndex = 21
        Me.Label61.Tag = ""
        Me.Label61.Text = "Header Lines"
        '
        'SpinEdit3
        '
        Me.SpinEdit3.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit3.Location = New System.Drawing.Point(12, 125)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit3.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit3.Properties.EditFormat.FormatString = "n0"
        Me.SpinEdit3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit3.Properties.Mask.EditMask = "n0"
        Me.SpinEdit3.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SpinEdit3.Size = New System.Drawing.Size(71, 20)
        Me.SpinEdit3.TabIndex = 20
        '
        'SpinEdit4
        '
        Me.SpinEdit4.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit4.Location = New System.Drawing.Point(12, 99)
        Me.SpinEdit4.Name = "SpinEdit4"
        Me.SpinEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit4.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit4.Properties.EditFormat.FormatString = "n0"
        Me.SpinEdit4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit4.Properties.Mask.EditMask = "n0"
        Me.SpinEdit4.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SpinEdit4.Size = New System.Drawing.Size(71, 20)
        Me.SpinEdit4.TabIndex = 19
        '
        'ComboBoxEdit18
        '
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(463, 46)
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit18.TabIndex = 17
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(348, 49)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(109, 17)
        Me.Label55.TabIndex = 16
        Me.Label55.Tag = ""
        Me.Label55.Text = "Import Tags"
        '
        'TextEdit26
        '
        Me.TextEdit26.Location = New System.Drawing.Point(92, 20)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit26.TabIndex = 15
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(9, 23)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(89, 17)
        Me.Label52.TabIndex = 14
        Me.Label52.Tag = ""
        Me.Label52.Text = "Import Format"
        '
        'XtraTabPage16
        '
        Me.XtraTabPage16.Controls.Add(Me.Label62)
        Me.XtraTabPage16.Controls.Add(Me.Label63)
        Me.XtraTabPage16.Controls.Add(Me.SpinEdit5)
        Me.XtraTabPage16.Controls.Add(Me.SpinEdit6)
        Me.XtraTabPage16.Controls.Add(Me.ComboBoxEdit19)
        Me.XtraTabPage16.Controls.Add(Me.Label56)
        Me.XtraTabPage16.Controls.Add(Me.TextEdit27)
        Me.XtraTabPage16.Controls.Add(Me.Label53)
        Me.XtraTabPage16.Name = "XtraTabPage16"
        Me.XtraTabPage16.Size = New System.Drawing.Size(633, 219)
        Me.XtraTabPage16.Text = "Custom2"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(89, 128)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(516, 17)
        Me.Label62.TabIndex = 22
        Me.Label62.Tag = ""
        Me.Label62.Text = "Footer Lines"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(89, 102)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(516, 17)
        Me.Label63.TabIndex = 21
        Me.Label63.Tag = ""
        Me.Label63.Text = "Header Lines"
        '
        'SpinEdit5
        '
        Me.SpinEdit5.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit5.Location = New System.Drawing.Point(12, 125)
        Me.SpinEdit5.Name = "SpinEdit5"
        Me.SpinEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit5.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit5.Properties.EditFormat.FormatString = "n0"
        Me.SpinEdit5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit5.Properties.Mask.EditMask = "n0"
        Me.SpinEdit5.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SpinEdit5.Size = New System.Drawing.Size(71, 20)
        Me.SpinEdit5.TabIndex = 20
        '
        'SpinEdit6
        '
        Me.SpinEdit6.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit6.Location = New System.Drawing.Point(12, 99)
        Me.SpinEdit6.Name = "SpinEdit6"
        Me.SpinEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit6.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit6.Properties.EditFormat.FormatString = "n0"
        Me.SpinEdit6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit6.Properties.Mask.EditMask = "n0"
        Me.SpinEdit6.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SpinEdit6.Size = New System.Drawing.Size(71, 20)
        Me.SpinEdit6.TabIndex = 19
        '
        'ComboBoxEdit19
        '
        Me.ComboBoxEdit19.Location = New System.Drawing.Point(463, 46)
        Me.ComboBoxEdit19.Name = "ComboBoxEdit19"
        Me.ComboBoxEdit19.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit19.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit19.TabIndex = 17
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(348, 49)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(109, 17)
        Me.Label56.TabIndex = 16
        Me.Label56.Tag = ""
        Me.Label56.Text = "Import Tags"
        '
        'TextEdit27
        '
        Me.TextEdit27.Location = New System.Drawing.Point(92, 20)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit27.TabIndex = 15
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(9, 23)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(89, 17)
        Me.Label53.TabIndex = 14
        Me.Label53.Tag = ""
        Me.Label53.Text = "Import Format"
        '
        'XtraTabPage17
        '
        Me.XtraTabPage17.Controls.Add(Me.Label64)
        Me.XtraTabPage17.Controls.Add(Me.Label65)
        Me.XtraTabPage17.Controls.Add(Me.SpinEdit7)
        Me.XtraTabPage17.Controls.Add(Me.SpinEdit8)
        Me.XtraTabPage17.Controls.Add(Me.ComboBoxEdit20)
        Me.XtraTabPage17.Controls.Add(Me.Label57)
        Me.XtraTabPage17.Controls.Add(Me.TextEdit28)
        Me.XtraTabPage17.Controls.Add(Me.Label54)
        Me.XtraTabPage17.Name = "XtraTabPage17"
        Me.XtraTabPage17.Size = New System.Drawing.Size(633, 219)
        Me.XtraTabPage17.Text = "Custom3"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(89, 128)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(516, 17)
        Me.Label64.TabIndex = 22
        Me.Label64.Tag = ""
        Me.Label64.Text = "Footer Lines"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(89, 102)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(516, 17)
        Me.Label65.TabIndex = 21
        Me.Label65.Tag = ""
        Me.Label65.Text = "Header Lines"
        '
        'SpinEdit7
        '
        Me.SpinEdit7.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit7.Location = New System.Drawing.Point(12, 125)
        Me.SpinEdit7.Name = "SpinEdit7"
        Me.SpinEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit7.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit7.Properties.EditFormat.FormatString = "n0"
        Me.SpinEdit7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit7.Properties.Mask.EditMask = "n0"
        Me.SpinEdit7.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SpinEdit7.Size = New System.Drawing.Size(71, 20)
        Me.SpinEdit7.TabIndex = 20
        '
        'SpinEdit8
        '
        Me.SpinEdit8.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit8.Location = New System.Drawing.Point(12, 99)
        Me.SpinEdit8.Name = "SpinEdit8"
        Me.SpinEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit8.Properties.DisplayFormat.FormatString = "n0"
        Me.SpinEdit8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit8.Properties.EditFormat.FormatString = "n0"
        Me.SpinEdit8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.SpinEdit8.Properties.Mask.EditMask = "n0"
        Me.SpinEdit8.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.SpinEdit8.Size = New System.Drawing.Size(71, 20)
        Me.SpinEdit8.TabIndex = 19
        '
        'ComboBoxEdit20
        '
        Me.ComboBoxEdit20.Location = New System.Drawing.Point(463, 46)
        Me.ComboBoxEdit20.Name = "ComboBoxEdit20"
        Me.ComboBoxEdit20.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit20.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit20.TabIndex = 17
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(348, 49)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(109, 17)
        Me.Label57.TabIndex = 16
        Me.Label57.Tag = ""
        Me.Label57.Text = "Import Tags"
        '
        'TextEdit28
        '
        Me.TextEdit28.Location = New System.Drawing.Point(92, 20)
        Me.TextEdit28.Name = "TextEdit28"
        Me.TextEdit28.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit28.TabIndex = 15
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(9, 23)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(89, 17)
        Me.Label54.TabIndex = 14
        Me.Label54.Tag = ""
        Me.Label54.Text = "Import Format"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(22, 278)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(733, 17)
        Me.Label49.TabIndex = 13
        Me.Label49.Tag = " "
        Me.Label49.Text = "Import Format"
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Location = New System.Drawing.Point(16, 298)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(753, 40)
        Me.RichTextBox3.TabIndex = 12
        Me.RichTextBox3.Text = ""
        '
        'RadioGroup3
        '
        Me.RadioGroup3.EditValue = 0
        Me.RadioGroup3.Location = New System.Drawing.Point(15, 57)
        Me.RadioGroup3.Name = "RadioGroup3"
        Me.RadioGroup3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Quicken"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Custom 1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Custom 2"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Custom 3")})
        Me.RadioGroup3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioGroup3.Size = New System.Drawing.Size(96, 107)
        Me.RadioGroup3.TabIndex = 5
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.Label27)
        Me.GroupControl5.Controls.Add(Me.ButtonEdit7)
        Me.GroupControl5.Location = New System.Drawing.Point(9, 18)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(531, 66)
        Me.GroupControl5.TabIndex = 1
        Me.GroupControl5.Text = "Import File"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(22, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Filename"
        '
        'ButtonEdit7
        '
        Me.ButtonEdit7.Location = New System.Drawing.Point(103, 33)
        Me.ButtonEdit7.Name = "ButtonEdit7"
        Me.ButtonEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit7.Properties.ReadOnly = True
        Me.ButtonEdit7.Size = New System.Drawing.Size(415, 20)
        Me.ButtonEdit7.TabIndex = 0
        '
        'XtraTabPage18
        '
        Me.XtraTabPage18.Controls.Add(Me.GroupControl15)
        Me.XtraTabPage18.Controls.Add(Me.GroupControl10)
        Me.XtraTabPage18.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage18.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage18.Name = "XtraTabPage18"
        Me.XtraTabPage18.Size = New System.Drawing.Size(808, 533)
        Me.XtraTabPage18.Text = "Layout"
        '
        'GroupControl15
        '
        Me.GroupControl15.Controls.Add(Me.LabelControl7)
        Me.GroupControl15.Controls.Add(Me.LabelControl6)
        Me.GroupControl15.Controls.Add(Me.CheckEdit31)
        Me.GroupControl15.Controls.Add(Me.ColorEdit12)
        Me.GroupControl15.Controls.Add(Me.ColorEdit11)
        Me.GroupControl15.Location = New System.Drawing.Point(9, 255)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(300, 153)
        Me.GroupControl15.TabIndex = 4
        Me.GroupControl15.Text = "GroupControl15"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(148, 108)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl7.TabIndex = 4
        Me.LabelControl7.Text = "LabelControl7"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(148, 79)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl6.TabIndex = 3
        Me.LabelControl6.Text = "LabelControl6"
        '
        'CheckEdit31
        '
        Me.CheckEdit31.Location = New System.Drawing.Point(6, 37)
        Me.CheckEdit31.Name = "CheckEdit31"
        Me.CheckEdit31.Properties.Caption = "CheckEdit31"
        Me.CheckEdit31.Size = New System.Drawing.Size(289, 19)
        Me.CheckEdit31.TabIndex = 2
        '
        'ColorEdit12
        '
        Me.ColorEdit12.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit12.Location = New System.Drawing.Point(5, 105)
        Me.ColorEdit12.Name = "ColorEdit12"
        Me.ColorEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit12.Size = New System.Drawing.Size(134, 20)
        Me.ColorEdit12.TabIndex = 1
        '
        'ColorEdit11
        '
        Me.ColorEdit11.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit11.Location = New System.Drawing.Point(5, 76)
        Me.ColorEdit11.Name = "ColorEdit11"
        Me.ColorEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit11.Size = New System.Drawing.Size(133, 20)
        Me.ColorEdit11.TabIndex = 0
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.CheckEdit29)
        Me.GroupControl10.Controls.Add(Me.CheckEdit28)
        Me.GroupControl10.Location = New System.Drawing.Point(336, 142)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(403, 79)
        Me.GroupControl10.TabIndex = 3
        Me.GroupControl10.Text = "Features"
        '
        'CheckEdit29
        '
        Me.CheckEdit29.Location = New System.Drawing.Point(19, 51)
        Me.CheckEdit29.Name = "CheckEdit29"
        Me.CheckEdit29.Properties.Caption = "Show Filter"
        Me.CheckEdit29.Size = New System.Drawing.Size(276, 19)
        Me.CheckEdit29.TabIndex = 1
        '
        'CheckEdit28
        '
        Me.CheckEdit28.Location = New System.Drawing.Point(19, 28)
        Me.CheckEdit28.Name = "CheckEdit28"
        Me.CheckEdit28.Properties.Caption = "Autosize"
        Me.CheckEdit28.Size = New System.Drawing.Size(260, 19)
        Me.CheckEdit28.TabIndex = 0
    End Sub

End Class
