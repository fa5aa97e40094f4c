Partial Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configform))
        Me.XtraTabPage21.Controls.Add(Me.LabelControl19)
        Me.XtraTabPage21.Controls.Add(Me.SimpleButton7)
        Me.XtraTabPage21.Controls.Add(Me.LabelControl5)
        Me.XtraTabPage21.Controls.Add(Me.SimpleButton6)
        Me.XtraTabPage21.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage21.Name = "XtraTabPage21"
        Me.XtraTabPage21.Size = New System.Drawing.Size(808, 533)
        Me.XtraTabPage21.Text = "Maintenance"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(229, 129)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl21.TabIndex = 10
        Me.LabelControl21.Text = "To"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(76, 129)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl20.TabIndex = 9
        Me.LabelControl20.Text = "From"
        '
        'DateEdit6
        '
        Me.DateEdit6.EditValue = Nothing
        Me.DateEdit6.Location = New System.Drawing.Point(259, 126)
        Me.DateEdit6.Name = "DateEdit6"
        Me.DateEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit6.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit6.Size = New System.Drawing.Size(77, 20)
        Me.DateEdit6.TabIndex = 8
        '
        'DateEdit5
        '
        Me.DateEdit5.EditValue = Nothing
        Me.DateEdit5.Location = New System.Drawing.Point(123, 126)
        Me.DateEdit5.Name = "DateEdit5"
        Me.DateEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit5.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit5.Size = New System.Drawing.Size(79, 20)
        Me.DateEdit5.TabIndex = 7
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Location = New System.Drawing.Point(37, 103)
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(24, 24)
        Me.SimpleButton10.TabIndex = 6
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(76, 107)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(117, 13)
        Me.LabelControl19.TabIndex = 5
        Me.LabelControl19.Text = "Delete Quotes between "
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(37, 182)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(24, 24)
        Me.SimpleButton7.TabIndex = 4
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(76, 186)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl5.TabIndex = 3
        Me.LabelControl5.Text = "Defragment Database"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(37, 52)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(24, 24)
        Me.SimpleButton6.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(76, 57)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Delete Quotes in Future"
        '
        'CurHistBindingSource
        '
        Me.CurHistBindingSource.DataMember = "CurHist"
        Me.CurHistBindingSource.DataSource = Me.QCDataSet
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(682, 575)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(92, 22)
        Me.SimpleButton1.TabIndex = 1
        Me.SimpleButton1.Text = "OK"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "csv"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ButtonEdit4
        '
        Me.ButtonEdit4.Location = New System.Drawing.Point(219, 8)
        Me.ButtonEdit4.Name = "ButtonEdit4"
        Me.ButtonEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit4.Properties.ReadOnly = True
        Me.ButtonEdit4.Size = New System.Drawing.Size(359, 20)
        Me.ButtonEdit4.TabIndex = 7
        '
        'CheckEdit7
        '
        Me.CheckEdit7.Location = New System.Drawing.Point(6, 9)
        Me.CheckEdit7.Name = "CheckEdit7"
        Me.CheckEdit7.Properties.Caption = "Start Program after Export"
        Me.CheckEdit7.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit7.TabIndex = 6
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(23, 339)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(733, 17)
        Me.Label28.TabIndex = 11
        Me.Label28.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label28.Text = "Export Format"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(26, 359)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(736, 40)
        Me.RichTextBox2.TabIndex = 10
        Me.RichTextBox2.Text = ""
        '
        'XtraTabControl3
        '
        Me.XtraTabControl3.Location = New System.Drawing.Point(128, 25)
        Me.XtraTabControl3.Name = "XtraTabControl3"
        Me.XtraTabControl3.SelectedTabPage = Me.XtraTabPage10
        Me.XtraTabControl3.Size = New System.Drawing.Size(634, 291)
        Me.XtraTabControl3.TabIndex = 6
        Me.XtraTabControl3.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage10, Me.XtraTabPage11, Me.XtraTabPage12, Me.XtraTabPage13})
        '
        'XtraTabPage10
        '
        Me.XtraTabPage10.Controls.Add(Me.Label29)
        Me.XtraTabPage10.Controls.Add(Me.Label30)
        Me.XtraTabPage10.Controls.Add(Me.TextEdit13)
        Me.XtraTabPage10.Controls.Add(Me.Label31)
        Me.XtraTabPage10.Controls.Add(Me.TextEdit14)
        Me.XtraTabPage10.Controls.Add(Me.Label32)
        Me.XtraTabPage10.Controls.Add(Me.TextEdit15)
        Me.XtraTabPage10.Controls.Add(Me.Label33)
        Me.XtraTabPage10.Controls.Add(Me.PanelControl5)
        Me.XtraTabPage10.Controls.Add(Me.ComboBoxEdit9)
        Me.XtraTabPage10.Controls.Add(Me.ComboBoxEdit10)
        Me.XtraTabPage10.Name = "XtraTabPage10"
        Me.XtraTabPage10.Size = New System.Drawing.Size(625, 261)
        Me.XtraTabPage10.Text = "Quicken"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(353, 148)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(109, 17)
        Me.Label29.TabIndex = 11
        Me.Label29.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label29.Text = "Export Tags"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(353, 43)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(109, 17)
        Me.Label30.TabIndex = 10
        Me.Label30.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label30.Text = "Export Tags"
        '
        'TextEdit13
        '
        Me.TextEdit13.Location = New System.Drawing.Point(97, 119)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit13.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(14, 122)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(89, 17)
        Me.Label31.TabIndex = 9
        Me.Label31.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label31.Text = "Footer Format"
        '
        'TextEdit14
        '
        Me.TextEdit14.Location = New System.Drawing.Point(97, 93)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit14.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(14, 96)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 17)
        Me.Label32.TabIndex = 8
        Me.Label32.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label32.Text = "Header Format"
        '
        'TextEdit15
        '
        Me.TextEdit15.Location = New System.Drawing.Point(97, 14)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit15.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(14, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(89, 17)
        Me.Label33.TabIndex = 7
        Me.Label33.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label33.Text = "Export Format"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.CheckEdit14)
        Me.PanelControl5.Controls.Add(Me.ButtonEdit8)
        Me.PanelControl5.Controls.Add(Me.CheckEdit15)
        Me.PanelControl5.Location = New System.Drawing.Point(17, 192)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(593, 63)
        Me.PanelControl5.TabIndex = 6
        '
        'CheckEdit14
        '
        Me.CheckEdit14.Location = New System.Drawing.Point(6, 36)
        Me.CheckEdit14.Name = "CheckEdit14"
        Me.CheckEdit14.Properties.Caption = "Export Filename as Parameter"
        Me.CheckEdit14.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit14.TabIndex = 9
        '
        'ButtonEdit8
        '
        Me.ButtonEdit8.Location = New System.Drawing.Point(219, 8)
        Me.ButtonEdit8.Name = "ButtonEdit8"
        Me.ButtonEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit8.Properties.ReadOnly = True
        Me.ButtonEdit8.Size = New System.Drawing.Size(359, 20)
        Me.ButtonEdit8.TabIndex = 7
        '
        'CheckEdit15
        '
        Me.CheckEdit15.Location = New System.Drawing.Point(6, 9)
        Me.CheckEdit15.Name = "CheckEdit15"
        Me.CheckEdit15.Properties.Caption = "Start Program after Export"
        Me.CheckEdit15.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit15.TabIndex = 6
        '
        'ComboBoxEdit9
        '
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(468, 145)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit9.TabIndex = 4
        '
        'ComboBoxEdit10
        '
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(468, 40)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit10.TabIndex = 1
        '
        'XtraTabPage11
        '
        Me.XtraTabPage11.Controls.Add(Me.Label34)
        Me.XtraTabPage11.Controls.Add(Me.Label35)
        Me.XtraTabPage11.Controls.Add(Me.TextEdit16)
        Me.XtraTabPage11.Controls.Add(Me.Label36)
        Me.XtraTabPage11.Controls.Add(Me.TextEdit17)
        Me.XtraTabPage11.Controls.Add(Me.Label37)
        Me.XtraTabPage11.Controls.Add(Me.TextEdit18)
        Me.XtraTabPage11.Controls.Add(Me.Label38)
        Me.XtraTabPage11.Controls.Add(Me.PanelControl6)
        Me.XtraTabPage11.Controls.Add(Me.ComboBoxEdit11)
        Me.XtraTabPage11.Controls.Add(Me.ComboBoxEdit12)
        Me.XtraTabPage11.Name = "XtraTabPage11"
        Me.XtraTabPage11.Size = New System.Drawing.Size(625, 261)
        Me.XtraTabPage11.Text = "Custom 1"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(353, 148)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(109, 17)
        Me.Label34.TabIndex = 22
        Me.Label34.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label34.Text = "Export Tags"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(353, 43)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(109, 17)
        Me.Label35.TabIndex = 21
        Me.Label35.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label35.Text = "Export Tags"
        '
        'TextEdit16
        '
        Me.TextEdit16.Location = New System.Drawing.Point(97, 119)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit16.TabIndex = 15
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(14, 122)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(89, 17)
        Me.Label36.TabIndex = 20
        Me.Label36.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label36.Text = "Footer Format"
        '
        'TextEdit17
        '
        Me.TextEdit17.Location = New System.Drawing.Point(97, 93)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit17.TabIndex = 14
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(14, 96)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 17)
        Me.Label37.TabIndex = 19
        Me.Label37.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label37.Text = "Header Format"
        '
        'TextEdit18
        '
        Me.TextEdit18.Location = New System.Drawing.Point(97, 14)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit18.TabIndex = 12
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(14, 17)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, 17)
        Me.Label38.TabIndex = 18
        Me.Label38.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label38.Text = "Export Format"
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.CheckEdit16)
        Me.PanelControl6.Controls.Add(Me.ButtonEdit9)
        Me.PanelControl6.Controls.Add(Me.CheckEdit17)
        Me.PanelControl6.Location = New System.Drawing.Point(17, 192)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(593, 63)
        Me.PanelControl6.TabIndex = 17
        '
        'CheckEdit16
        '
        Me.CheckEdit16.Location = New System.Drawing.Point(6, 36)
        Me.CheckEdit16.Name = "CheckEdit16"
        Me.CheckEdit16.Properties.Caption = "Export Filename as Parameter"
        Me.CheckEdit16.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit16.TabIndex = 9
        '
        'ButtonEdit9
        '
        Me.ButtonEdit9.Location = New System.Drawing.Point(219, 8)
        Me.ButtonEdit9.Name = "ButtonEdit9"
        Me.ButtonEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit9.Properties.ReadOnly = True
        Me.ButtonEdit9.Size = New System.Drawing.Size(359, 20)
        Me.ButtonEdit9.TabIndex = 7
        '
        'CheckEdit17
        '
        Me.CheckEdit17.Location = New System.Drawing.Point(6, 9)
        Me.CheckEdit17.Name = "CheckEdit17"
        Me.CheckEdit17.Properties.Caption = "Start Program after Export"
        Me.CheckEdit17.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit17.TabIndex = 6
        '
        'ComboBoxEdit11
        '
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(468, 145)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit11.TabIndex = 16
        '
        'ComboBoxEdit12
        '
        Me.ComboBoxEdit12.Location = New System.Drawing.Point(468, 40)
        Me.ComboBoxEdit12.Name = "ComboBoxEdit12"
        Me.ComboBoxEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit12.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit12.TabIndex = 13
        '
        'XtraTabPage12
        '
        Me.XtraTabPage12.Controls.Add(Me.Label39)
        Me.XtraTabPage12.Controls.Add(Me.Label40)
        Me.XtraTabPage12.Controls.Add(Me.TextEdit19)
        Me.XtraTabPage12.Controls.Add(Me.Label41)
        Me.XtraTabPage12.Controls.Add(Me.TextEdit20)
        Me.XtraTabPage12.Controls.Add(Me.Label42)
        Me.XtraTabPage12.Controls.Add(Me.TextEdit21)
        Me.XtraTabPage12.Controls.Add(Me.Label43)
        Me.XtraTabPage12.Controls.Add(Me.PanelControl7)
        Me.XtraTabPage12.Controls.Add(Me.ComboBoxEdit13)
        Me.XtraTabPage12.Controls.Add(Me.ComboBoxEdit14)
        Me.XtraTabPage12.Name = "XtraTabPage12"
        Me.XtraTabPage12.Size = New System.Drawing.Size(625, 261)
        Me.XtraTabPage12.Text = "Custom 2"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(353, 148)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(109, 17)
        Me.Label39.TabIndex = 22
        Me.Label39.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label39.Text = "Export Tags"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(353, 43)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(109, 17)
        Me.Label40.TabIndex = 21
        Me.Label40.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label40.Text = "Export Tags"
        '
        'TextEdit19
        '
        Me.TextEdit19.Location = New System.Drawing.Point(97, 119)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit19.TabIndex = 15
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(14, 122)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(89, 17)
        Me.Label41.TabIndex = 20
        Me.Label41.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label41.Text = "Footer Format"
        '
        'TextEdit20
        '
        Me.TextEdit20.Location = New System.Drawing.Point(97, 93)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit20.TabIndex = 14
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(14, 96)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(89, 17)
        Me.Label42.TabIndex = 19
        Me.Label42.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label42.Text = "Header Format"
        '
        'TextEdit21
        '
        Me.TextEdit21.Location = New System.Drawing.Point(97, 14)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit21.TabIndex = 12
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(14, 17)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 17)
        Me.Label43.TabIndex = 18
        Me.Label43.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label43.Text = "Export Format"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.CheckEdit18)
        Me.PanelControl7.Controls.Add(Me.ButtonEdit10)
        Me.PanelControl7.Controls.Add(Me.CheckEdit19)
        Me.PanelControl7.Location = New System.Drawing.Point(17, 192)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(593, 63)
        Me.PanelControl7.TabIndex = 17
        '
        'CheckEdit18
        '
        Me.CheckEdit18.Location = New System.Drawing.Point(6, 36)
        Me.CheckEdit18.Name = "CheckEdit18"
        Me.CheckEdit18.Properties.Caption = "Export Filename as Parameter"
        Me.CheckEdit18.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit18.TabIndex = 9
        '
        'ButtonEdit10
        '
        Me.ButtonEdit10.Location = New System.Drawing.Point(219, 8)
        Me.ButtonEdit10.Name = "ButtonEdit10"
        Me.ButtonEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit10.Properties.ReadOnly = True
        Me.ButtonEdit10.Size = New System.Drawing.Size(359, 20)
        Me.ButtonEdit10.TabIndex = 7
        '
        'CheckEdit19
        '
        Me.CheckEdit19.Location = New System.Drawing.Point(6, 9)
        Me.CheckEdit19.Name = "CheckEdit19"
        Me.CheckEdit19.Properties.Caption = "Start Program after Export"
        Me.CheckEdit19.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit19.TabIndex = 6
        '
        'ComboBoxEdit13
        '
        Me.ComboBoxEdit13.Location = New System.Drawing.Point(468, 145)
        Me.ComboBoxEdit13.Name = "ComboBoxEdit13"
        Me.ComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit13.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit13.TabIndex = 16
        '
        'ComboBoxEdit14
        '
        Me.ComboBoxEdit14.Location = New System.Drawing.Point(468, 40)
        Me.ComboBoxEdit14.Name = "ComboBoxEdit14"
        Me.ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit14.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit14.TabIndex = 13
        '
        'XtraTabPage13
        '
        Me.XtraTabPage13.Controls.Add(Me.Label44)
        Me.XtraTabPage13.Controls.Add(Me.Label45)
        Me.XtraTabPage13.Controls.Add(Me.TextEdit22)
        Me.XtraTabPage13.Controls.Add(Me.Label46)
        Me.XtraTabPage13.Controls.Add(Me.TextEdit23)
        Me.XtraTabPage13.Controls.Add(Me.Label47)
        Me.XtraTabPage13.Controls.Add(Me.TextEdit24)
        Me.XtraTabPage13.Controls.Add(Me.Label48)
        Me.XtraTabPage13.Controls.Add(Me.PanelControl8)
        Me.XtraTabPage13.Controls.Add(Me.ComboBoxEdit15)
        Me.XtraTabPage13.Controls.Add(Me.ComboBoxEdit16)
        Me.XtraTabPage13.Name = "XtraTabPage13"
        Me.XtraTabPage13.Size = New System.Drawing.Size(625, 261)
        Me.XtraTabPage13.Text = "Custom 3"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(353, 148)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(109, 17)
        Me.Label44.TabIndex = 22
        Me.Label44.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label44.Text = "Export Tags"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(353, 43)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(109, 17)
        Me.Label45.TabIndex = 21
        Me.Label45.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label45.Text = "Export Tags"
        '
        'TextEdit22
        '
        Me.TextEdit22.Location = New System.Drawing.Point(97, 119)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit22.TabIndex = 15
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(14, 122)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(89, 17)
        Me.Label46.TabIndex = 20
        Me.Label46.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label46.Text = "Footer Format"
        '
        'TextEdit23
        '
        Me.TextEdit23.Location = New System.Drawing.Point(97, 93)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit23.TabIndex = 14
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(14, 96)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(89, 17)
        Me.Label47.TabIndex = 19
        Me.Label47.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label47.Text = "Header Format"
        '
        'TextEdit24
        '
        Me.TextEdit24.Location = New System.Drawing.Point(97, 14)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Size = New System.Drawing.Size(513, 20)
        Me.TextEdit24.TabIndex = 12
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(14, 17)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 17)
        Me.Label48.TabIndex = 18
        Me.Label48.Tag = " SaveFileDialog1.FileName = ButtonEdit1.Text"
        Me.Label48.Text = "Export Format"
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.CheckEdit20)
        Me.PanelControl8.Controls.Add(Me.ButtonEdit11)
        Me.PanelControl8.Controls.Add(Me.CheckEdit21)
        Me.PanelControl8.Location = New System.Drawing.Point(17, 192)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(593, 63)
        Me.PanelControl8.TabIndex = 17
        '
        'CheckEdit20
        '
        Me.CheckEdit20.Location = New System.Drawing.Point(6, 36)
        Me.CheckEdit20.Name = "CheckEdit20"
        Me.CheckEdit20.Properties.Caption = "Export Filename as Parameter"
        Me.CheckEdit20.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit20.TabIndex = 8
        '
        'ButtonEdit11
        '
        Me.ButtonEdit11.Location = New System.Drawing.Point(219, 8)
        Me.ButtonEdit11.Name = "ButtonEdit11"
        Me.ButtonEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit11.Properties.ReadOnly = True
        Me.ButtonEdit11.Size = New System.Drawing.Size(359, 20)
        Me.ButtonEdit11.TabIndex = 7
        '
        'CheckEdit21
        '
        Me.CheckEdit21.Location = New System.Drawing.Point(6, 9)
        Me.CheckEdit21.Name = "CheckEdit21"
        Me.CheckEdit21.Properties.Caption = "Start Program after Export"
        Me.CheckEdit21.Size = New System.Drawing.Size(207, 19)
        Me.CheckEdit21.TabIndex = 6
        '
        'ComboBoxEdit15
        '
        Me.ComboBoxEdit15.Location = New System.Drawing.Point(468, 145)
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit15.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit15.TabIndex = 16
        '
        'ComboBoxEdit16
        '
        Me.ComboBoxEdit16.Location = New System.Drawing.Point(468, 40)
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        Me.ComboBoxEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit16.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit16.TabIndex = 13
        '
        'RadioGroup2
        '
        Me.RadioGroup2.EditValue = 0
        Me.RadioGroup2.Location = New System.Drawing.Point(14, 52)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Quicken"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Custom 1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Custom 2"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Custom 3")})
        Me.RadioGroup2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioGroup2.Size = New System.Drawing.Size(96, 107)
        Me.RadioGroup2.TabIndex = 4
        '
        'CategoryCustomTableAdapter
        '
        Me.CategoryCustomTableAdapter.ClearBeforeFill = True
        '
        'CategoryRegionTableAdapter
        '
        Me.CategoryRegionTableAdapter.ClearBeforeFill = True
        '
        'CategorySectorTableAdapter
        '
        Me.CategorySectorTableAdapter.ClearBeforeFill = True
        '
        'CategoryTypeTableAdapter
        '
        Me.CategoryTypeTableAdapter.ClearBeforeFill = True
        '
        'CurrenciesTableAdapter
        '
        Me.CurrenciesTableAdapter.ClearBeforeFill = True
        '
        'CurHistTableAdapter
        '
        Me.CurHistTableAdapter.ClearBeforeFill = True
        '
        'ServersTableAdapter
        '
        Me.ServersTableAdapter.ClearBeforeFill = True
        '
        'DepotsTableAdapter
        '
        Me.DepotsTableAdapter.ClearBeforeFill = True
        '
        'Configform
        '
        Me.ClientSize = New System.Drawing.Size(814, 609)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Configform"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration"
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrenciesGridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrenciesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl18.ResumeLayout(False)
        CType(Me.ComboBoxEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        Me.GroupControl13.PerformLayout()
        CType(Me.RadioGroup5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl12.ResumeLayout(False)
        CType(Me.ButtonEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        Me.GroupControl11.PerformLayout()
        CType(Me.TextEdit34.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.ResultclickCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyclickCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl17.ResumeLayout(False)
        Me.GroupControl17.PerformLayout()
        CType(Me.CheckEdit32.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit4.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        CType(Me.CheckEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.RadioGroup4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.ProxyPasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProxyUsernameTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProxyPortTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProxyNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UseProxyCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage3.PerformLayout()
        CType(Me.TextEdit35.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.CheckEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
