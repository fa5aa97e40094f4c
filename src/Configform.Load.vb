' Prepares the configuration form when it loads. It points the table adapters at connectionString
' and fills the C_QCDataset tables behind the grids and lookup editors. It then captions the
' controls through q(n), copies saved Config values into the editors, and builds three token
' tables (DT1, DT2, DT3) whose texts fill the pick-only combo boxes. Adapters must get their
' connection string before Fill, and the grids read their data through the BindingSources wired at
' the start. A scalar query on DBstatus seeds DateEdit2, and the last steps fix GridView6's filter
' and focus.
Imports System.Data.SqlClient

Imports dotnetCHARTING.WinForms
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls


Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub Configform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every statement below runs under this handler. A statement that raises an error is
        ' abandoned and execution resumes at the next one, so a missing Config value, a failed
        ' Fill or an unreachable database leaves the affected control or table as it was instead
        ' of stopping the load.
        On Error Resume Next

        OptLine = 1

        ' Assigning the shared context makes this form's bindings use the currency managers held
        ' in QCDataset_BindingContext. Current-row positions for C_QCDataset tables therefore come
        ' from that context rather than from a fresh one created for this form.
        Me.BindingContext = QCDataset_BindingContext

        ' The BindingSources (DataMember set by the designer) are pointed at C_QCDataset and the
        ' grids bound through them, so their EndEdit in the Update* savers commits the grid edits.
        CurrenciesBindingSource.DataSource = C_QCDataset
        CurrenciesGridControl1.DataSource = CurrenciesBindingSource
        CategoryTypeBindingSource.DataSource = C_QCDataset
        CategoryTypeGridControl.DataSource = CategoryTypeBindingSource
        CategoryRegionBindingSource.DataSource = C_QCDataset
        CategoryRegionGridControl.DataSource = CategoryRegionBindingSource
        CategorySectorBindingSource.DataSource = C_QCDataset
        CategorySectorGridControl.DataSource = CategorySectorBindingSource
        CategoryCustomBindingSource.DataSource = C_QCDataset
        CategoryCustomGridControl.DataSource = CategoryCustomBindingSource
        CurHistBindingSource.DataSource = C_QCDataset

        ' The lookup editors keep the ID column in the cell but display the name column. For
        ' example, a cell holding ServerID 2 shows the Name of the Servers row whose ServerID is
        ' 2. They are bound to the tables before Fill runs further down, so the lists show
        ' whatever rows Fill later loads.
        RepositoryItemLookUpEdit1.DataSource = C_QCDataset.Servers
        RepositoryItemLookUpEdit1.ValueMember = "ServerID"
        RepositoryItemLookUpEdit1.DisplayMember = "Name"

        RepositoryItemLookUpEdit2.DataSource = C_QCDataset.Depots
        RepositoryItemLookUpEdit2.ValueMember = "DepotID"
        RepositoryItemLookUpEdit2.DisplayMember = "DepotName"

        ' cn and cm are used only near the end of the method for the DBstatus query. cm starts
        ' with empty command text, which is replaced there before it runs.
        Dim cn As New System.Data.SqlClient.SqlConnection(connectionString)
        Dim cm As New System.Data.SqlClient.SqlCommand("", cn)


        ' Each adapter's connection receives connectionString before any Fill below. The Fill
        ' calls open these connections, so moving a Fill above this block would make it use
        ' whatever connection string the adapter held before.
        ServersTableAdapter.Connection.ConnectionString = connectionString
        CategoryTypeTableAdapter.Connection.ConnectionString = connectionString
        CategoryRegionTableAdapter.Connection.ConnectionString = connectionString
        CategorySectorTableAdapter.Connection.ConnectionString = connectionString
        CategoryCustomTableAdapter.Connection.ConnectionString = connectionString
        CurrenciesTableAdapter.Connection.ConnectionString = connectionString
        CurHistTableAdapter.Connection.ConnectionString = connectionString
        DepotsTableAdapter.Connection.ConnectionString = connectionString

        ' Fill loads each adapter's result into the matching C_QCDataset table. The BindingSources
        ' and lookup editors already point at these tables, so the grids show the rows once they
        ' are filled.
        CurrenciesTableAdapter.Fill(C_QCDataset.Currencies)
        CurHistTableAdapter.Fill(C_QCDataset.CurHist)
        CategoryCustomTableAdapter.Fill(C_QCDataset.CategoryCustom)
        CategorySectorTableAdapter.Fill(C_QCDataset.CategorySector)
        CategoryRegionTableAdapter.Fill(C_QCDataset.CategoryRegion)
        CategoryTypeTableAdapter.Fill(C_QCDataset.CategoryType)
        ServersTableAdapter.Fill(C_QCDataset.Servers)
        DepotsTableAdapter.Fill(C_QCDataset.Depots)

        '' Sprachabhängige Texte 
        Me.Text = q(234)
        ' Several captions reuse one text index. Pages 14 to 17 take 271 to 274 just like pages 5
        ' to 8, so each pair of pages carries an identical title.
        XtraTabPage1.Text = q(235)
        XtraTabPage2.Text = q(239)
        XtraTabPage3.Text = q(269)
        XtraTabPage4.Text = q(270)
        XtraTabPage5.Text = q(271)
        XtraTabPage6.Text = q(272)
        XtraTabPage7.Text = q(273)
        XtraTabPage8.Text = q(274)
        XtraTabPage14.Text = q(271)
        XtraTabPage15.Text = q(272)
        XtraTabPage16.Text = q(273)
        XtraTabPage17.Text = q(274)

        XtraTabPage9.Text = q(313)
        XtraTabPage18.Text = q(359)
        XtraTabPage19.Text = q(373)
        XtraTabPage20.Text = q(415)
        XtraTabPage21.Text = q(546)
        XtraTabPage22.Text = q(401)

        LabelControl1.Text = q(547)

        ' The four items of RadioGroup1 and RadioGroup3 use the same indices 271 to 274 as tab
        ' pages 5 to 8, so item i shows the title of one of those pages. Each group's
        ' SelectedIndex is set later from Config.exporttype or Config.importtype.
        RadioGroup1.Properties.Items.Item(0).Description = q(271)
        RadioGroup1.Properties.Items.Item(1).Description = q(272)
        RadioGroup1.Properties.Items.Item(2).Description = q(273)
        RadioGroup1.Properties.Items.Item(3).Description = q(274)

        RadioGroup3.Properties.Items.Item(0).Description = q(271)
        RadioGroup3.Properties.Items.Item(1).Description = q(272)
        RadioGroup3.Properties.Items.Item(2).Description = q(273)
        RadioGroup3.Properties.Items.Item(3).Description = q(274)

        LabelControl5.Text = q(571)

        Label6.Text = q(268)
        Label15.Text = q(268)
        Label20.Text = q(268)
        Label25.Text = q(268)

        Label7.Text = q(275)
        Label14.Text = q(275)
        Label19.Text = q(275)
        Label24.Text = q(275)

        Label8.Text = q(276)
        Label13.Text = q(276)
        Label18.Text = q(276)
        Label23.Text = q(276)

        Label9.Text = q(277)
        Label10.Text = q(277)
        Label11.Text = q(277)
        Label12.Text = q(277)

        Label16.Text = q(277)
        Label17.Text = q(277)
        Label21.Text = q(277)
        Label22.Text = q(277)

        Label26.Text = q(279)

        Label81.Text = q(416)
        Label82.Text = q(417)
        Label83.Text = q(418)
        Label84.Text = q(420)
        Label85.Text = q(421)
        Label89.Text = q(653)


        CheckEdit5.Text = q(278)
        CheckEdit6.Text = q(278)
        CheckEdit8.Text = q(278)
        CheckEdit9.Text = q(278)

        CheckEdit10.Text = q(312)
        CheckEdit11.Text = q(312)
        CheckEdit12.Text = q(312)
        CheckEdit13.Text = q(312)

        KeyclickCheckEdit.Text = q(236)
        ResultclickCheckEdit.Text = q(237)
        GroupControl1.Text = q(238)
        GroupControl2.Text = q(240)

        UseProxyCheckEdit.Text = q(241)
        Label1.Text = q(242)
        Label2.Text = q(243)
        Label3.Text = q(244)
        Label4.Text = q(245)
        Label5.Text = q(263)
        Label27.Text = q(263)

        CheckEdit1.Text = q(264)
        CheckEdit2.Text = q(265)
        CheckEdit3.Text = q(266)
        CheckEdit4.Text = q(267)

        GroupControl3.Text = q(262)
        GroupControl4.Text = q(268)

        GroupControl5.Text = q(314)
        GroupControl6.Text = q(315)
        Label49.Text = q(315)
        Label51.Text = q(315)
        Label52.Text = q(315)
        Label53.Text = q(315)
        Label54.Text = q(315)
        Label50.Text = q(316)
        Label55.Text = q(316)
        Label56.Text = q(316)
        Label57.Text = q(316)
        Label58.Text = q(317)
        Label61.Text = q(317)
        Label63.Text = q(317)
        Label65.Text = q(317)
        Label59.Text = q(318)
        Label60.Text = q(318)
        Label62.Text = q(318)
        Label64.Text = q(318)

        Label67.Text = q(348)
        GroupControl7.Text = q(349)
        CheckEdit22.Text = q(350)

        Label68.Text = q(351)
        Label69.Text = q(352)
        Label70.Text = q(353)
        Label71.Text = q(354)
        Label72.Text = q(355)

        GroupControl8.Text = q(363)
        Label73.Text = q(364)
        Label74.Text = q(365)
        Label75.Text = q(366)
        Label76.Text = q(367)
        Label77.Text = q(368)
        Label78.Text = q(369)
        GroupControl9.Text = q(370)
        Label79.Text = q(371)
        Label80.Text = q(372)

        Label86.Text = q(444)
        Label87.Text = q(526)
        CheckEdit28.Text = q(433)
        CheckEdit29.Text = q(434)
        CheckEdit30.Text = q(574)

        GroupControl12.Text = q(550)
        GroupControl14.Text = q(573)
        GroupControl15.Text = q(577)
        CheckEdit31.Text = q(578)

        LabelControl6.Text = q(579)
        LabelControl7.Text = q(580)

        LabelControl8.Text = q(592)


        GridView7.ViewCaption = q(520)
        GridView8.ViewCaption = q(581)

        colQuoteDate.Caption = q(292)
        colQuote.Caption = q(520)
        colDepotID.Caption = q(5)
        colItem.Caption = q(77)


        SimpleButton5.Text = q(595)
        SimpleButton5.ToolTip = q(596)

        SimpleButton8.Text = q(270)

        ' The same text gets its number appended, so the four labels read as that text followed by
        ' " 1" through " 4".
        LabelControl9.Text = q(506) & " 1"
        LabelControl10.Text = q(506) & " 2"
        LabelControl11.Text = q(506) & " 3"
        LabelControl12.Text = q(506) & " 4"

        GroupControl17.Text = q(400)
        SimpleButton9.Text = q(424)

        LabelControl13.Text = q(353)
        LabelControl14.Text = q(354)
        LabelControl15.Text = q(634)
        CheckEdit32.Text = q(633)

        LabelControl16.Text = q(636)
        LabelControl17.Text = q(637)
        LabelControl18.Text = q(635)

        CheckEdit33.Text = q(639)
        CheckEdit34.Text = q(640)

        Label88.Text = q(642)

        GroupControl18.Text = q(692)


        proxy_Access()



        ' GridView6 headers are drawn in bold 6.8-point Tahoma with black text, and the four
        ' currency columns center both their header and cell text.
        GridView6.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        GridView6.Appearance.HeaderPanel.ForeColor = Color.Black
        colCurrency1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colCurrency1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colSymbol1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colSymbol1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colAutoUpdate1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colAutoUpdate1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colServerID1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colServerID1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

        colCurrency1.Caption = q(246)
        colAutoUpdate1.Caption = q(248)
        colSymbol1.Caption = q(249)
        colServerID1.Caption = q(250)

        SimpleButton1.Text = q(12)
        SimpleButton2.Text = q(251)

        '' Überschriften der Kategorie-Ansichten einstellen
        GridView2.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        GridView2.Appearance.HeaderPanel.ForeColor = Color.Black
        ' GridView2 to GridView5 receive identical settings. There is no group panel, a new-item
        ' row sits at the bottom for adding entries, and master-detail is off so rows do not
        ' expand into child views.
        GridView2.OptionsView.ShowGroupPanel = False
        GridView2.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        GridView2.OptionsDetail.EnableMasterViewMode = False

        GridView3.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        GridView3.Appearance.HeaderPanel.ForeColor = Color.Black
        GridView3.OptionsView.ShowGroupPanel = False
        GridView3.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        GridView3.OptionsDetail.EnableMasterViewMode = False

        GridView4.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        GridView4.Appearance.HeaderPanel.ForeColor = Color.Black
        GridView4.OptionsView.ShowGroupPanel = False
        GridView4.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        GridView4.OptionsDetail.EnableMasterViewMode = False

        GridView5.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        GridView5.Appearance.HeaderPanel.ForeColor = Color.Black
        GridView5.OptionsView.ShowGroupPanel = False
        GridView5.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        GridView5.OptionsDetail.EnableMasterViewMode = False

        colCategoryType.Caption = q(127)
        colCategoryRegion.Caption = q(128)
        colCategorySector.Caption = q(129)
        colCategoryCustom.Caption = q(130)

        ' When a GridView6 master row is expanded, the detail shown is the relation at index 1,
        ' the second relation of its source table, instead of index 0.
        GridView6.DefaultRelationIndex = 1

        GridView7.NewItemRowText = q(582)
        ' Sorting the quote-date column descending lists the newest quote dates first.
        colQuoteDate.SortOrder = DevExpress.Data.ColumnSortOrder.Descending


        ' These are one-time copies from Config into the editors. Editing a control afterwards
        ' does not change Config by itself, since no binding links the two.
        KeyclickCheckEdit.Checked = Config.KeyClick
        ResultclickCheckEdit.Checked = Config.ResultClick
        UseProxyCheckEdit.Checked = Config.UseProxy
        ProxyNameTextEdit.Text = Config.ProxyName
        ProxyPortTextEdit.Text = Config.ProxyPort
        ProxyUsernameTextEdit.Text = Config.ProxyUsername
        ProxyPasswordTextEdit.Text = Config.ProxyPassword

        CheckEdit22.EditValue = Config.AutoUpdate
        CheckEdit30.EditValue = Config.exportafterupdate

        RadioGroup4.EditValue = Config.autoupdate24
        SpinEdit9.EditValue = Config.autoupdatetime
        TimeEdit1.EditValue = Config.autoupdatefrom
        TimeEdit2.EditValue = Config.autoupdateto

        ButtonEdit1.Text = Config.exportfile
        ButtonEdit2.Text = Config.exportexe_quicken
        ButtonEdit3.Text = Config.exportexe_custom1
        ButtonEdit5.Text = Config.exportexe_custom2
        ButtonEdit6.Text = Config.exportexe_custom3

        RadioGroup1.SelectedIndex = Config.exporttype

        TextEdit1.Text = Config.exportformat_quicken
        TextEdit2.Text = Config.exportheader_quicken
        TextEdit3.Text = Config.exportfooter_quicken

        TextEdit6.Text = Config.exportformat_custom1
        TextEdit5.Text = Config.exportheader_custom1
        TextEdit4.Text = Config.exportfooter_custom1

        TextEdit9.Text = Config.exportformat_custom2
        TextEdit8.Text = Config.exportheader_custom2
        TextEdit7.Text = Config.exportfooter_custom2

        TextEdit12.Text = Config.exportformat_custom3
        TextEdit11.Text = Config.exportheader_custom3
        TextEdit10.Text = Config.exportfooter_custom3

        CheckEdit1.Checked = Config.exportoverwrite
        CheckEdit2.Checked = Config.exportall
        ' This runs right after CheckEdit2 receives Config.exportall, so its logic works from the
        ' loaded value rather than the designer default.
        CheckEdit2_EditValueChangedExtracted()
        CheckEdit3.Checked = Config.exportintraday
        CheckEdit4.Checked = Config.exportseparate

        CheckEdit11.Checked = Config.exportlaunchParam_quicken
        CheckEdit12.Checked = Config.exportlaunchParam_custom1
        CheckEdit13.Checked = Config.exportlaunchParam_custom2
        CheckEdit10.Checked = Config.exportlaunchParam_custom3

        CheckEdit5.Checked = Config.exportlaunch_quicken
        CheckEdit6.Checked = Config.exportlaunch_custom1
        CheckEdit8.Checked = Config.exportlaunch_custom2
        CheckEdit9.Checked = Config.exportlaunch_custom3

        ButtonEdit12.Text = QCpath

        GroupControl13.Text = q(553)
        LabelControl2.Text = q(554)
        LabelControl3.Text = q(559)

        RadioGroup5.Properties.Items.Item(0).Description = q(555)
        RadioGroup5.Properties.Items.Item(1).Description = q(556)
        RadioGroup5.Properties.Items.Item(2).Description = q(557)
        RadioGroup5.Properties.Items.Item(3).Description = q(558)

        ' EditValue is set to 0 before the saved frequency is applied. If reading or assigning
        ' Config.Backup_Frequency raises an error, the handler skips that line and the group stays
        ' at EditValue 0.
        RadioGroup5.EditValue = 0

        RadioGroup5.EditValue = Config.Backup_Frequency

        ButtonEdit13.Text = Config.Backup_Directory

        Dim d As String
        Dim id As Integer = 0

        ' The Tooltip of the tab selected on Start is read as a depot ID. A tooltip of "3" gives
        ' id 3, and the label shows q(652) followed by depot 3's name in brackets. A tooltip of
        ' "0" keeps the default q(52). If CInt cannot convert the tooltip, id stays 0. If
        ' FindByDepotID returns Nothing, .DepotName raises an error that is skipped. Both cases
        ' also leave q(52).
        id = CInt(Start.XtraTabControl1.SelectedTabPage.Tooltip)
        d = q(52)
        If id > 0 Then d = C_QCDataset.Depots.FindByDepotID(id).DepotName

        LabelControl19.Text = q(652) & " [" & d & "]"
        LabelControl20.Text = q(353)
        LabelControl21.Text = q(354)

        LabelControl4.Text = Config.Backup_Last

        TextEdit35.Text = BaseCurrency
        TextEdit36.Text = Config.Chart_MA5_Days
        TextEdit37.Text = Config.Chart_MA38_Days
        TextEdit38.Text = Config.Chart_MA90_Days
        TextEdit39.Text = Config.Chart_MA200_Days
        TextEdit40.Text = Config.Chart_BB_Factor
        TextEdit41.Text = Config.Chart_BB_Days

        '' Variablennamen zusammenstellen
        With DT1
            ' Clear removes the rows but keeps any existing columns. Each row pairs a token in
            ' Command with the text shown for it in Text.
            .Clear()
            .Columns.Add("Command")
            .Columns.Add("Text")
        End With

        Dim f As Long
        ' DT1 lists 31 tokens in the same order as the items of ComboBoxEdit1, 4, 6 and 8. An
        ' item's index in those combos therefore equals the row index of its token.
        DT1.Rows.Add("[&Name]", q(281))
        DT1.Rows.Add("[&Quote]", q(282))
        DT1.Rows.Add("[&Quote.Int]", q(283))
        DT1.Rows.Add("[&Quote.Frac]", q(284))
        DT1.Rows.Add("[&Currency]", q(285))
        DT1.Rows.Add("[&CurrencyRate]", q(286))
        DT1.Rows.Add("[&BR]", q(287))
        DT1.Rows.Add("[&WKN]", q(288))
        DT1.Rows.Add("[&ISIN]", q(289))
        DT1.Rows.Add("[&Ticker]", q(290))
        DT1.Rows.Add("[&Volume]", q(291))
        DT1.Rows.Add("[&Date]", q(292))
        DT1.Rows.Add("[&Date.Day]", q(293))
        DT1.Rows.Add("[&Date.Month]", q(294))
        DT1.Rows.Add("[&Date.Year]", q(295))
        DT1.Rows.Add("[&Date.YearYY]", q(565))
        DT1.Rows.Add("[&Time]", q(296))
        DT1.Rows.Add("[&Time.Hour]", q(297))
        DT1.Rows.Add("[&Time.Minute]", q(298))
        DT1.Rows.Add("[&Open]", q(299))
        DT1.Rows.Add("[&Open.Int]", q(300))
        DT1.Rows.Add("[&Open.Frac]", q(301))
        DT1.Rows.Add("[&Close]", q(302))
        DT1.Rows.Add("[&Close.Int]", q(303))
        DT1.Rows.Add("[&Close.Frac]", q(304))
        DT1.Rows.Add("[&Low]", q(305))
        DT1.Rows.Add("[&Low.Int]", q(306))
        DT1.Rows.Add("[&Low.Frac]", q(307))
        DT1.Rows.Add("[&High]", q(308))
        DT1.Rows.Add("[&High.Int]", q(309))
        DT1.Rows.Add("[&High.Frac]", q(310))

        '' Variablennamen zusammenstellen
        With DT2
            .Clear()
            .Columns.Add("Command")
            .Columns.Add("Text")
        End With


        ' DT2 holds 13 tokens with no price fields, ending with [&Timestamp]. It feeds
        ' ComboBoxEdit2, 3, 5 and 7 in the same way.
        DT2.Rows.Add("[&BR]", q(287))
        DT2.Rows.Add("[&WKN]", q(288))
        DT2.Rows.Add("[&ISIN]", q(289))
        DT2.Rows.Add("[&Ticker]", q(290))
        DT2.Rows.Add("[&Name]", q(281))
        DT2.Rows.Add("[&Date]", q(292))
        DT2.Rows.Add("[&Date.Day]", q(293))
        DT2.Rows.Add("[&Date.Month]", q(294))
        DT2.Rows.Add("[&Date.Year]", q(295))
        DT2.Rows.Add("[&Time]", q(296))
        DT2.Rows.Add("[&Time.Hour]", q(297))
        DT2.Rows.Add("[&Time.Minute]", q(298))
        DT2.Rows.Add("[&Timestamp]", q(311))

        ' The combos are emptied first so the loops below do not add a second copy of the texts
        ' when the combos already hold items.
        ComboBoxEdit1.Properties.Items.Clear()
        ComboBoxEdit2.Properties.Items.Clear()
        ComboBoxEdit3.Properties.Items.Clear()
        ComboBoxEdit4.Properties.Items.Clear()
        ComboBoxEdit5.Properties.Items.Clear()
        ComboBoxEdit6.Properties.Items.Clear()
        ComboBoxEdit7.Properties.Items.Clear()
        ComboBoxEdit8.Properties.Items.Clear()

        ' DisableTextEditor makes each combo pick-only: the user can choose a listed text but
        ' cannot type one. Every selection therefore corresponds to a row of DT1 or DT2.
        ComboBoxEdit1.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit4.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit6.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit8.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit2.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit3.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit5.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit7.Properties.TextEditStyle = TextEditStyles.DisableTextEditor


        ' Only column 1 (Text) is added to the combos. f is a Long and is narrowed with CInt for
        ' the row indexer. An empty table skips the loop and leaves the combos empty.
        For f = 0 To DT1.Rows.Count - 1
            ComboBoxEdit1.Properties.Items.Add(DT1.Rows(CInt(f)).Item(1))
            ComboBoxEdit4.Properties.Items.Add(DT1.Rows(CInt(f)).Item(1))
            ComboBoxEdit6.Properties.Items.Add(DT1.Rows(CInt(f)).Item(1))
            ComboBoxEdit8.Properties.Items.Add(DT1.Rows(CInt(f)).Item(1))
        Next f

        For f = 0 To DT2.Rows.Count - 1
            ComboBoxEdit2.Properties.Items.Add(DT2.Rows(CInt(f)).Item(1))
            ComboBoxEdit3.Properties.Items.Add(DT2.Rows(CInt(f)).Item(1))
            ComboBoxEdit5.Properties.Items.Add(DT2.Rows(CInt(f)).Item(1))
            ComboBoxEdit7.Properties.Items.Add(DT2.Rows(CInt(f)).Item(1))
        Next f

        Check_Export()
        DateEdit1.EditValue = Config.exportFrom
        DateEdit7.EditValue = Config.exportTo

        RadioGroup3.SelectedIndex = Config.importtype

        TextEdit25.Text = Config.importformat0
        TextEdit26.Text = Config.importformat1
        TextEdit27.Text = Config.importformat2
        TextEdit28.Text = Config.importformat3

        ' CInt converts the stored header and footer values before they reach the spin editors;
        ' for example, a stored "2" becomes 2. A value CInt cannot convert raises an error, the
        ' handler skips the line, and that editor keeps its current value.
        SpinEdit1.Value = CInt(Config.importHeader0)
        SpinEdit2.Value = CInt(Config.importFooter0)
        SpinEdit4.Value = CInt(Config.importHeader1)
        SpinEdit3.Value = CInt(Config.importFooter1)
        SpinEdit6.Value = CInt(Config.importHeader2)
        SpinEdit5.Value = CInt(Config.importFooter2)
        SpinEdit8.Value = CInt(Config.importHeader3)
        SpinEdit7.Value = CInt(Config.importFooter3)

        ButtonEdit7.Text = Config.importfile

        '' Variablennamen zusammenstellen
        DT3.Columns.Add("Command")
        DT3.Columns.Add("Text")
        DT3.Rows.Add("[&Variable]", q(319))
        DT3.Rows.Add("[&BR]", q(287))
        DT3.Rows.Add("[&Quote]", q(282))
        DT3.Rows.Add("[&Quote.Int]", q(283))
        DT3.Rows.Add("[&Quote.Frac]", q(284))
        DT3.Rows.Add("[&WKN]", q(288))
        DT3.Rows.Add("[&ISIN]", q(289))
        DT3.Rows.Add("[&Ticker]", q(290))
        DT3.Rows.Add("[&Name]", q(281))
        DT3.Rows.Add("[&Volume]", q(291))
        DT3.Rows.Add("[&Date]", q(292))
        DT3.Rows.Add("[&Date.Day]", q(293))
        DT3.Rows.Add("[&Date.Month]", q(294))
        DT3.Rows.Add("[&Date.Year]", q(295))
        DT3.Rows.Add("[&Time]", q(296))
        DT3.Rows.Add("[&Time.Hour]", q(297))
        DT3.Rows.Add("[&Time.Minute]", q(298))
        DT3.Rows.Add("[&Open]", q(299))
        DT3.Rows.Add("[&Open.Int]", q(300))
        DT3.Rows.Add("[&Open.Frac]", q(301))
        DT3.Rows.Add("[&Close]", q(302))
        DT3.Rows.Add("[&Close.Int]", q(303))
        DT3.Rows.Add("[&Close.Frac]", q(304))
        DT3.Rows.Add("[&Low]", q(305))
        DT3.Rows.Add("[&Low.Int]", q(306))
        DT3.Rows.Add("[&Low.Frac]", q(307))
        DT3.Rows.Add("[&High]", q(308))
        DT3.Rows.Add("[&High.Int]", q(309))
        DT3.Rows.Add("[&High.Frac]", q(310))

        ComboBoxEdit17.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit18.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit19.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        ComboBoxEdit20.Properties.TextEditStyle = TextEditStyles.DisableTextEditor

        For f = 0 To DT3.Rows.Count - 1
            ComboBoxEdit17.Properties.Items.Add(DT3.Rows(CInt(f)).Item(1))
            ComboBoxEdit18.Properties.Items.Add(DT3.Rows(CInt(f)).Item(1))
            ComboBoxEdit19.Properties.Items.Add(DT3.Rows(CInt(f)).Item(1))
            ComboBoxEdit20.Properties.Items.Add(DT3.Rows(CInt(f)).Item(1))
        Next f


        Check_Import()

        ColorEdit1.EditValue = Config.BGcolor_plus
        ColorEdit2.EditValue = Config.BGcolor_pluslight
        ColorEdit3.EditValue = Config.BGcolor_null
        ColorEdit4.EditValue = Config.BGcolor_minuslight
        ColorEdit5.EditValue = Config.BGcolor_minus
        ColorEdit11.EditValue = Config.FGcolor_plus
        ColorEdit12.EditValue = Config.FGcolor_minus
        SpinEdit10.Value = Config.X
        CheckEdit31.EditValue = Config.FGcolor_on

        ' Config.Ticker, Ticker_url and Ticker_Color are indexed 0 to 4, and index i goes to
        ' CheckEdit23+i, TextEdit29+i and ColorEdit6+i. For example, index 2 fills CheckEdit25,
        ' TextEdit31 and ColorEdit8.
        CheckEdit23.EditValue = Config.Ticker(0)
        CheckEdit24.EditValue = Config.Ticker(1)
        CheckEdit25.EditValue = Config.Ticker(2)
        CheckEdit26.EditValue = Config.Ticker(3)
        CheckEdit27.EditValue = Config.Ticker(4)

        TextEdit29.Text = Config.Ticker_url(0)
        TextEdit30.Text = Config.Ticker_url(1)
        TextEdit31.Text = Config.Ticker_url(2)
        TextEdit32.Text = Config.Ticker_url(3)
        TextEdit33.Text = Config.Ticker_url(4)

        ColorEdit6.EditValue = Config.Ticker_Color(0)
        ColorEdit7.EditValue = Config.Ticker_Color(1)
        ColorEdit8.EditValue = Config.Ticker_Color(2)
        ColorEdit9.EditValue = Config.Ticker_Color(3)
        ColorEdit10.EditValue = Config.Ticker_Color(4)

        SpinEdit11.EditValue = Config.TickerSpeed
        SpinEdit12.EditValue = Config.TickerReload
        CheckEdit28.EditValue = Config.AutoSize
        CheckEdit29.EditValue = Config.ShowFilter
        TextEdit34.Text = Config.Bank
        ' CheckEdit32 is checked unconditionally here instead of being read from Config.
        CheckEdit32.Checked = True
        CheckEdit33.Checked = Config.RSS_Enabled
        CheckEdit34.EditValue = Config.Ticker_on
        SpinEdit13.EditValue = Config.Ticker_DisplayTime

        ' DateEdit3 and DateEdit4 are disabled and preset to the span from 30 days before now up
        ' to now. DateEdit5 and DateEdit6 get a one-day span ending now.
        DateEdit3.Enabled = False
        DateEdit4.Enabled = False

        DateEdit3.EditValue = DateAdd("d", -30, Now)
        DateEdit4.EditValue = Now

        DateEdit5.EditValue = DateAdd("d", -1, Now)
        DateEdit6.EditValue = Now

        ' The skin combo lists fixed names. Its EditValue is then set to the skin active on
        ' Start's DefaultLookAndFeel, so the current skin appears selected.
        ComboBoxEdit21.Properties.Items.Add("Money Twins")
        ComboBoxEdit21.Properties.Items.Add("Black")
        ComboBoxEdit21.Properties.Items.Add("Blue")
        ComboBoxEdit21.Properties.Items.Add("Caramel")
        ComboBoxEdit21.Properties.Items.Add("Coffee")
        ComboBoxEdit21.Properties.Items.Add("iMaginary")
        ComboBoxEdit21.Properties.Items.Add("Lilian")
        ComboBoxEdit21.Properties.Items.Add("Liquid Sky")
        ComboBoxEdit21.Properties.Items.Add("Glass Oceans")
        ComboBoxEdit21.Properties.Items.Add("London Liquid Sky")
        ComboBoxEdit21.Properties.Items.Add("Stardust")
        ComboBoxEdit21.Properties.Items.Add("The Asphalt World")
        ComboBoxEdit21.Properties.Items.Add("McSkin")
        ComboBoxEdit21.Properties.Items.Add("Xmas 2008 Blue")
        ComboBoxEdit21.Properties.Items.Add("Valentine")
        ComboBoxEdit21.Properties.Items.Add("Dark Side")
        ComboBoxEdit21.Properties.Items.Add("Darkroom")
        ComboBoxEdit21.Properties.Items.Add("Sharp")

        ComboBoxEdit21.EditValue = Start.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName

        '' Schlusskurs von isin steht standartmäßig als Min-Datum in der Datenbank
        cn.Open()
        ' ExecuteScalar returns the first column of the first row of DBstatus, or Nothing when the
        ' table is empty. The connection stays open only around this call. If Open fails,
        ' ExecuteScalar also fails and is skipped, and MinMaxDatum keeps its previous value before
        ' being copied to DateEdit2.
        cm.CommandText = "Select MinMax from DBstatus"
        MinMaxDatum = cm.ExecuteScalar
        cn.Close()
        DateEdit2.EditValue = MinMaxDatum


        Me.GridView6.Focus()

        ' This filter hides every currency row whose CurID is not above 0, such as a row with
        ' CurID 0. Turning off the filter editor, column filtering and the filter panel leaves the
        ' user no control that shows or clears this filter.
        colCurID.FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo("[CurID] > 0")

        GridView6.OptionsFilter.AllowFilterEditor = False
        ' Setting the handle to 5 and then to 0 makes row 0 a real focus change even when it was
        ' already focused, so focus-change handling runs for the first row.
        GridView6.FocusedRowHandle = 5
        GridView6.FocusedRowHandle = 0

        GridView6.OptionsCustomization.AllowFilter = False ''In der GridView6 kann nicht auf der Kommentarspalte gefiltert werden
        GridView6.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        ' With a transparent background and an empty NoDataText, Chart1 shows no message while it
        ' has no data.
        Chart1.Background = New dotnetCHARTING.WinForms.Background(Color.Transparent)

        Chart1.NoDataText = ""

    End Sub


End Class
