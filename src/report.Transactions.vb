' Shows transaction rows from the SQL database in a grid for a chosen date range, with totals,
' export to Excel, text or HTML, and links to chart views. Loading sets captions, grid formats,
' footer and group sums and a lookup for the type code, then fills the grid once and places the
' form over the Start form. The Loaded1 flag keeps the date pickers from refilling the grid until
' loading ends; after that, each date change calls Fill_Table. Navigation links pick a tab. For
' the value charts they also store the chosen diagram in the configuration, and the Changed flag
' records that change so that closing the form redraws the Start form's chart.
Imports System.Data.SqlClient
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports dotnetCHARTING

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraExport
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Export
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class report
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Start's second chart is rebuilt only when one of the value-chart links stored a different
    ''' diagram while this form was open; otherwise closing leaves Start untouched.
    ''' </summary>
    Private Sub report_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Changed Then
            Start.Init_Chart2()
        End If
    End Sub
    Private Sub report_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If

    End Sub
    Private Sub report_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The main window shows the same report again: its handlers wait until loading is done.
        Loaded1 = False
        Chart1.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"
        Chart2.Application = "YOUR_DOTNETCHARTING_LICENSE_KEY"


        ' Every caption, header and tooltip below is taken from q by index, so a changed index
        ' changes only the shown text, not the grid's field bindings.
        LabelControl1.Text = q(426)

        LabelControl2.Text = q(427)

        LabelControl3.Text = q(5)
        LabelControl4.Text = q(691)
        LabelControl6.Text = q(5)
        Me.Text = " " & q(612)
        SimpleButton1.Text = q(534)
        NavBarGroup1.Caption = q(612)
        NavBarGroup2.Caption = q(809)
        NavBarItem1.Caption = q(399)
        NavBarItem2.Caption = q(676)
        NavBarItem3.Caption = q(676) & " & " & q(688)
        NavBarItem4.Caption = q(689)
        NavBarItem5.Caption = q(693)
        NavBarItem6.Caption = q(127)
        NavBarItem7.Caption = q(128)
        NavBarItem8.Caption = q(129)
        NavBarItem9.Caption = q(130)

        XtraTabPage1.Text = q(399)
        XtraTabPage2.Text = q(401)


        SimpleButton13.ToolTip = q(403)
        SimpleButton12.ToolTip = q(404)
        SimpleButton11.ToolTip = q(405)

        ' DoEvents lets pending window messages run in the middle of setup, so event handlers can
        ' fire here; Loaded1 is already False, which keeps the date handlers from querying early.
        My.Application.DoEvents()
        colTransDate.Caption = q(161)
        colType.Caption = q(162)
        colShares.Caption = q(163)
        colFee.Caption = q(164)
        colPrice.Caption = q(165)
        colTotal.Caption = q(166)
        colCurrencyRate.Caption = q(594)
        colID.Caption = q(77)
        colDepot.Caption = q(75)
        colISIN.Caption = q(79)

        colTransDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colType.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colShares.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colFee.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

        colTotal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

        colCurrencyRate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colDepot.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colISIN.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center


        colTransDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        ' "d" is the current culture's short date pattern, so the date column follows the user's
        ' regional settings.
        colTransDate.DisplayFormat.FormatString = "d"

        Me.GridView3.Appearance.FooterPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        Me.GridView3.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        Me.GridView3.Appearance.HeaderPanel.ForeColor = Color.Black
        Me.GridView3.Appearance.FooterPanel.ForeColor = Color.Black
        Me.GridView3.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center


        ' The grid footer sums Total and Fee over all rows. For example, with n2, 1234.5 shows as
        ' 1,234.50 in an English culture.
        GridView3.OptionsView.ShowFooter = True
        GridView3.Columns("Total").SummaryItem.SummaryType = SummaryItemType.Sum
        GridView3.Columns("Total").SummaryItem.DisplayFormat = "{0:n2}"

        GridView3.Columns("Fee").SummaryItem.SummaryType = SummaryItemType.Sum
        GridView3.Columns("Fee").SummaryItem.DisplayFormat = "{0:n2}"


        ' "n" uses the culture's default number of decimals, while the footer and group sums force
        ' two.
        Me.colTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotal.DisplayFormat.FormatString = "n"
        Me.colFee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFee.DisplayFormat.FormatString = "n"
        Me.colCurrencyRate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCurrencyRate.DisplayFormat.FormatString = "n"


        Me.GridView3.OptionsView.HeaderFilterButtonShowMode = DevExpress.XtraEditors.Controls.FilterButtonShowMode.Button
        Me.GridView3.GroupFooterShowMode = GroupFooterShowMode.VisibleAlways

        Me.GridView3.Appearance.GroupFooter.Font = New Font("Tahoma", 6.8, FontStyle.Bold)

        ' When the user groups rows, each group footer shows the sums of Total, Shares and Fee
        ' under their own columns. VisibleAlways keeps these footers shown for the groups.
        Dim GridGroupSummaryItem1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
        GridGroupSummaryItem1.FieldName = "Total"
        GridGroupSummaryItem1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem1.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem1.ShowInGroupColumnFooter = colTotal
        GridView3.GroupSummary.Add(GridGroupSummaryItem1)

        Dim GridGroupSummaryItem2 As New DevExpress.XtraGrid.GridGroupSummaryItem()
        GridGroupSummaryItem2.FieldName = "Shares"
        GridGroupSummaryItem2.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem2.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem2.ShowInGroupColumnFooter = colShares
        GridView3.GroupSummary.Add(GridGroupSummaryItem2)

        Dim GridGroupSummaryItem3 As New DevExpress.XtraGrid.GridGroupSummaryItem()
        GridGroupSummaryItem3.FieldName = "Fee"
        GridGroupSummaryItem3.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem3.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem3.ShowInGroupColumnFooter = colFee
        GridView3.GroupSummary.Add(GridGroupSummaryItem3)

        ' Builds an in-memory table of the four type codes "1" to "4", each with a text. The
        ' lookup editor shows the text while the grid keeps the code, so a Type value needs to
        ' match one of these strings to show a name.
        Dim rei As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim dt As DataTable = ds.Tables.Add("TypeTable")
        rei = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        dt.Columns.Add(q(175))
        dt.Columns.Add(q(176))
        dr = dt.NewRow
        dr(0) = CStr(1)
        dr(1) = q(177)
        dt.Rows.Add(dr)
        dr = dt.NewRow
        dr(0) = CStr(2)
        dr(1) = q(178)
        dt.Rows.Add(dr)
        dr = dt.NewRow
        dr(0) = CStr(3)
        dr(1) = q(179)
        dt.Rows.Add(dr)
        dr = dt.NewRow
        dr(0) = CStr(4)
        dr(1) = q(180)
        dt.Rows.Add(dr)

        rei.DataSource = ds.Tables("TypeTable")
        rei.DisplayMember = q(176)
        rei.ValueMember = q(175)
        ' With null input off and the text editor hidden, the user can only pick one of the listed
        ' entries. Four drop-down rows fit the four codes without scrolling.
        rei.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        rei.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        rei.DropDownRows = 4
        rei.ShowPopupShadow = True
        rei.PopulateColumns()
        ' PopulateColumns adds one column per table column; hiding the code column leaves only the
        ' texts in the drop-down.
        rei.Columns(q(175)).Visible = False
        colType.ColumnEdit = rei

        ' CDate parses this string with the current culture, so in a day.month.year culture the
        ' range starts on the first of January of the current year and ends now. Setting these
        ' values raises EditValueChanged, but Loaded1 is still False, so Fill_Table runs just
        ' once, below.
        DateEdit1.EditValue = CDate("01.01." & Year(Now))
        DateEdit2.EditValue = Now

        Fill_Table()

        ' The form gets 80% of Start's size and is offset by 10% of Start's width and height. For
        ' example, a Start width of 1000 gives a width of 800 and a Left of 100.
        Width = Start.Width * 0.8
        Height = Start.Height * 0.8
        Left = 0.2 * Start.Width / 2
        Top = 0.2 * Start.Height / 2

        Prog.Visible = False
        Prog.Properties.Minimum = 0
        Prog.EditValue = 0
        Prog.Properties.ShowTitle = True
        ' Centers the bar over the tab control to the right of the nav bar, nudged 2 pixels left.
        ' For example, with a nav bar of 200, a tab control of 600 and a bar of 200: 200 + 300 -
        ' 100 - 2 = 398.
        Prog.Left = NavBarControl1.Width + XtraTabControl1.Width / 2 - Prog.Width / 2 - 2
        Prog.Top = Height / 2 - 60

        ' The list mirrors Start's tab captions and preselects the active one. Hiding the text
        ' editor keeps entries to those captions.
        ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        ComboBoxEdit3.Properties.Items.Clear()
        For i As Integer = 0 To Start.XtraTabControl1.TabPages.Count - 1
            ComboBoxEdit3.Properties.Items.Add(Start.XtraTabControl1.TabPages(i).Text)
        Next
        ComboBoxEdit3.EditValue = Start.XtraTabControl1.SelectedTabPage.Text
        PreviewBar1.Visible = False
        PieChartNr = 1
        Init_Chart1()
        Init_Chart2()
        ' CInt needs the selected Start tab's Tooltip to hold integer text; any other text throws
        ' here, before the load flags are set.
        depotId = CInt(Start.XtraTabControl1.SelectedTabPage.Tooltip)

        XtraTabControl1.SelectedTabPageIndex = 0
        PreviewBar1.Visible = False

        ' Changed is reset last, so nothing done during loading counts as a chart change. Loaded1
        ' then enables the date handlers.
        Changed = False
        Loaded1 = True
    End Sub
    ''' <summary>
    ''' Replaces the Transact table with the transactions inside the inclusive date range, newest
    ''' first. Clearing first means repeated calls from date changes replace rows instead of
    ''' appending them. On an error the exception is logged and the table keeps whatever rows were
    ''' read before it.
    ''' </summary>
    Private Sub Fill_Table()
        Dim RCmd As SqlDataReader = Nothing
        Dim Con1 As New SqlConnection(connectionString)
        Dim CMD1 As New SqlCommand("", Con1)

        Try
            Con1.Open()
            Me.DataSet1.Tables("Transact").Clear()
            ' The reader below reads by position 0 to 9, so the SELECT column order must match;
            ' inserting a column shifts every index after it.
            CMD1.CommandText = "SELECT Trans.TransID,  Items.Item, Trans.TransDate, Trans.Type, Trans.Shares, Trans.Price, Trans.Fee, Trans.CurrencyRate, Depots.DepotName, Items.ISIN  FROM  Trans INNER JOIN Items ON Trans.ID = Items.ID INNER JOIN Depots ON Items.DepotID = Depots.DepotID WHERE Trans.TransDate >= @DateFrom AND Trans.TransDate <= @DateTo ORDER BY Trans.TransDate DESC"
            ' An empty start date falls back to 1900-01-01. An empty end date falls back to the
            ' largest SQL date, so the upper bound is then open.
            CMD1.Parameters.AddWithValue("@DateFrom", If(DateEdit1.EditValue, CObj(New Date(1900, 1, 1))))
            CMD1.Parameters.AddWithValue("@DateTo", If(DateEdit2.EditValue, CObj(System.Data.SqlTypes.SqlDateTime.MaxValue.Value)))
            RCmd = CMD1.ExecuteReader()

            While RCmd.Read()
                Dim dr As DataRow
                dr = Me.DataSet1.Tables("Transact").NewRow
                dr("TransID") = RCmd.GetValue(0)
                ' Position 1 is Items.Item, and it is stored in the table's ID column.
                dr("ID") = RCmd.GetValue(1)
                dr("TransDate") = RCmd.GetValue(2)
                dr("Type") = RCmd.GetValue(3)
                ' Shares and Price are skipped when NULL, so those cells keep the column default.
                ' The other columns are copied as they come, DBNull included.
                If Not RCmd.IsDBNull(4) Then dr("Shares") = RCmd.GetValue(4)
                If Not RCmd.IsDBNull(5) Then dr("Price") = RCmd.GetValue(5)
                dr("Fee") = RCmd.GetValue(6)
                dr("CurrencyRate") = RCmd.GetValue(7)
                dr("Depot") = RCmd.GetValue(8)
                dr("ISIN") = RCmd.GetValue(9)
                Me.DataSet1.Tables("Transact").Rows.Add(dr)
            End While
            GridView3.RefreshData()
        Catch ex As Exception
            LogExc(ex)
        Finally
            ' The reader is closed in Finally even after an error. The connection is closed after
            ' the Try, and the columns are then sized to their content.
            If Not IsNothing(RCmd) Then
                RCmd.Close()
            End If
        End Try
        Con1.Close()
        GridView3.BestFitColumns()
    End Sub

    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        KeyClick()

        Try
            ' The file name is Config.exportfile minus its last three characters plus "xls"; for
            ' example, report.csv becomes report.xls. This works as intended only with a
            ' three-character extension.
            Dim exportfile As String = Mid(Config.exportfile, 1, Len(Config.exportfile) - 3) & "xls"
            Dim link As GridViewExportLink = Me.GridView3.CreateExportLink(New ExportXlsProvider(exportfile))
            ' Raw cell values are exported instead of formatted text, so numbers and dates stay
            ' typed in the sheet.
            link.ExportCellsAsDisplayText = False
            link.ExportTo(True)
            Log(q(438) & " " & q(402) & " " & exportfile)
            ' Process.Start opens the file with the program associated with its extension. If any
            ' step throws, the catch logs it and ResultClick is skipped.
            Process.Start(exportfile)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click
        KeyClick()

        Try
            ' Same naming rule as the Excel export; for example, report.csv becomes report.txt.
            Dim exportfile As String = Mid(Config.exportfile, 1, Len(Config.exportfile) - 3) & "txt"
            Me.GridView3.ExportToText(exportfile)
            Log(q(438) & " " & q(402) & " " & exportfile)
            Process.Start(exportfile)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        KeyClick()
        Try
            Dim exportfile As String = Mid(Config.exportfile, 1, Len(Config.exportfile) - 3) & "htm"
            ' With AutoWidth off, the HTML keeps the grid's column widths instead of stretching
            ' them to the page. The setting stays on the view after the export.
            GridView3.OptionsPrint.AutoWidth = False
            Me.GridView3.ExportToHtml(exportfile)
            Log(q(438) & " " & q(402) & " " & exportfile)
            Process.Start(exportfile)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try

    End Sub
    ''' <summary>
    ''' One handler serves both pickers. During loading it does nothing; afterwards every change
    ''' reruns the full query.
    ''' </summary>
    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit2.EditValueChanged, DateEdit1.EditValueChanged
        If Loaded1 Then Fill_Table()
    End Sub
    Private Sub NavBarItem1_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem1.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 0
        PreviewBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Links 2 to 4 follow one pattern: show tab 1, store diagram 0, 1 or 2, save the configuration
    ''' and draw that chart. For example, with Diagram at 1, clicking link 3 leaves Changed as it
    ''' is, while clicking link 2 sets it, so Start redraws on close.
    ''' </summary>
    Private Sub NavBarItem2_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem2.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 1
        PreviewBar1.Visible = False
        ' The comparison must come before the assignment; after it, the old and new values would
        ' always match.
        If Config.Diagram <> 0 Then Changed = True
        Config.Diagram = 0
        save_Configfile()
        valueChart(Config.Diagram)
    End Sub
    Private Sub NavBarItem3_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem3.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 1
        PreviewBar1.Visible = False
        If Config.Diagram <> 1 Then Changed = True
        Config.Diagram = 1
        save_Configfile()
        valueChart(Config.Diagram)
    End Sub
    Private Sub NavBarItem4_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem4.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 1
        PreviewBar1.Visible = False
        If Config.Diagram <> 2 Then Changed = True
        Config.Diagram = 2
        save_Configfile()
        valueChart(Config.Diagram)
    End Sub
    ''' <summary>
    ''' Links 6 to 9 show tab 3 and draw pie chart 1 to 4. PieChartNr is updated first so it always
    ''' names the chart on screen.
    ''' </summary>
    Private Sub NavBarItem6_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem6.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 3
        PreviewBar1.Visible = False
        PieChartNr = 1
        piechart(PieChartNr)
    End Sub
    Private Sub NavBarItem7_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem7.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 3
        PreviewBar1.Visible = False
        PieChartNr = 2
        piechart(PieChartNr)
    End Sub
    Private Sub NavBarItem8_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem8.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 3
        PreviewBar1.Visible = False
        PieChartNr = 3
        piechart(PieChartNr)
    End Sub
    Private Sub NavBarItem9_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem9.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 3
        PreviewBar1.Visible = False
        PieChartNr = 4
        piechart(PieChartNr)
    End Sub

End Class
