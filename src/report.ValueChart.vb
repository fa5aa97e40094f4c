Partial Public Class report
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The document of the print preview page: the transactions grid or one of the two charts.
    ''' </summary>
    Dim PrintLink As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem)

    ''' <summary>
    ''' Sets up the value chart page like the main window's value chart (Start.Init_Chart2): the
    ''' range combo, the portfolio combo with Start's tab captions and the number of sample points.
    ''' </summary>
    Sub Init_Chart2()
        Chart2.Type = dotnetCHARTING.WinForms.ChartType.Combo
        Chart2.XAxis.Scale = dotnetCHARTING.WinForms.Scale.Time
        Chart2.TempDirectory = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        Chart2.NoDataText = q(493)
        Chart2.LegendBox.Template = "%Icon%Name"
        Chart2.DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Mountain
        Chart2.DefaultElement.Marker.Visible = True
        Chart2.YAxis.Scale = dotnetCHARTING.WinForms.Scale.Range

        ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit2.Properties.Items.Clear()
        For j As Integer = 0 To TimeRange2
            ComboBoxEdit2.Properties.Items.Add(q(677 + j))
        Next
        ComboBoxEdit2.EditValue = q(677 + Config.Chart_Range2)
        ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        ComboBoxEdit1.Properties.Items.Clear()
        For i As Integer = 0 To Start.XtraTabControl1.TabPages.Count - 1
            ComboBoxEdit1.Properties.Items.Add(Start.XtraTabControl1.TabPages(i).Text)
        Next
        ComboBoxEdit1.EditValue = Start.XtraTabControl1.SelectedTabPage.Text
        ' About as many points as the main window's chart draws for its longest range.
        ButtonEdit1.EditValue = 30
    End Sub

    ''' <summary>
    ''' Draws the value (type 0), value and investment (1) or gains (2) of the portfolio chosen in
    ''' ComboBoxEdit1 with the main window's point calculation, at ButtonEdit1 points spread evenly
    ''' over the range of ComboBoxEdit2 up to the end of today.
    ''' </summary>
    Sub valueChart(ByVal type As Integer)
        Dim depot_worth, depot_invest As New dotnetCHARTING.WinForms.Series
        Dim EODenddate As Date = Now.Date.AddDays(1).AddSeconds(-1)
        Dim startdate As Date
        Dim points As Integer = Val(ButtonEdit1.EditValue)
        ' Start's tabs keep their depot id in Tooltip, in the order of the combo's entries.
        Dim DBNR As Long = CLng(Start.XtraTabControl1.TabPages(ComboBoxEdit1.SelectedIndex).Tooltip)

        depot_worth.Name = q(676)
        depot_invest.Name = q(688)
        If type = 2 Then depot_worth.DefaultElement.Color = Color.DarkSlateBlue
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0 : startdate = EODenddate.AddDays(-7)
            Case 1 : startdate = EODenddate.AddMonths(-1)
            Case 2 : startdate = EODenddate.AddMonths(-3)
            Case 3 : startdate = EODenddate.AddMonths(-6)
            Case 4 : startdate = EODenddate.AddYears(-1)
            Case 5 : startdate = EODenddate.AddYears(-2)
            Case Else : startdate = Start.firstTransaction(DBNR)
        End Select
        Chart2.SeriesCollection.Clear()
        Chart2.Title = q(5) & " " & ComboBoxEdit1.EditValue
        For k As Integer = 0 To points - 1
            Start.valueCalc(EODenddate.AddTicks(-k * ((EODenddate - startdate).Ticks \ Math.Max(points - 1, 1))), DBNR, depot_worth, depot_invest, type)
        Next
        Chart2.SeriesCollection.Add(depot_worth)
        If type = 1 Then Chart2.SeriesCollection.Add(depot_invest)
        Chart2.RefreshChart()
    End Sub

    Private Sub ComboBoxEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.EditValueChanged, ComboBoxEdit2.EditValueChanged
        If Loaded1 Then valueChart(Config.Diagram)
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        KeyClick()
        valueChart(Config.Diagram)
    End Sub

    Private Sub ComboBoxEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.EditValueChanged
        If Not Loaded1 Then Exit Sub
        ' The pie's data follow the portfolio its title names.
        depotId = CInt(Start.XtraTabControl1.TabPages(ComboBoxEdit4.SelectedIndex).Tooltip)
        piechart(PieChartNr)
    End Sub

    ''' <summary>
    ''' Saves the chart of the button's page as a picture in the user's Personal folder, as the
    ''' chart window's export does, and opens it.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click, SimpleButton2.Click
        KeyClick()
        Dim c As dotnetCHARTING.WinForms.Chart = If(sender Is SimpleButton1, Chart2, Chart1)
        Try
            c.FileName = "QuoteCompilerChart"
            c.FileManager.TempDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            c.FileManager.ImageFormat = dotnetCHARTING.WinForms.ImageFormat.Png
            Dim p As String = c.FileManager.SaveImage(c.GetChartBitmap())
            Log(q(513) & ": " & p)
            ResultClick()
            Process.Start(p)
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub NavBarItem5_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem5.LinkClicked
        KeyClick()
        ' The preview shows the page shown before it: the transactions, the value chart or the pie.
        If XtraTabControl1.SelectedTabPageIndex <> 2 Then PrintLink.Component = Choose(XtraTabControl1.SelectedTabPageIndex + 1, TransGridControl, Chart2, Nothing, Chart1)
        PrintPreview()
    End Sub

    Private Sub ComboBoxEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.EditValueChanged
        If Loaded1 And XtraTabControl1.SelectedTabPageIndex = 2 Then PrintPreview()
    End Sub

    ''' <summary>
    ''' Makes the preview's document and shows it with the preview bar, whose buttons print and
    ''' export it. Transactions are printed for the portfolio of ComboBoxEdit3; its first entry is
    ''' the main window's overview of all portfolios.
    ''' </summary>
    Private Sub PrintPreview()
        Dim one As Boolean = PrintLink.Component Is TransGridControl And ComboBoxEdit3.SelectedIndex > 0
        If one Then colDepot.FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(colDepot, ComboBoxEdit3.EditValue)
        PrintLink.CreateDocument()
        If one Then colDepot.ClearFilter()
        PrintControl1.PrintingSystem = PrintLink.PrintingSystem
        XtraTabControl1.SelectedTabPageIndex = 2
        PreviewBar1.Visible = True
    End Sub

End Class
