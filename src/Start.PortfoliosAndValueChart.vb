' Handles the start form's toolbar commands for restoring or resetting the grid layout, cycling
' the interface language, and adding, renaming or deleting portfolios in the Depots table, plus
' the status, chart and version timers and the portfolio value chart. Each portfolio tab carries
' its DepotID in its Tooltip, which the delete, rename and chart code convert to an integer to
' address the right row. Rename and create show the Depotname dialog after setting the shared
' Action field and then read the entered name back from Action. ValueChart samples dates for the
' selected range and passes each one to valueCalc, which fills the worth and invested series that
' are then drawn on Chart2.
Imports DevExpress.XtraEditors

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            ' Restoring the layout first matters because it overwrites column positions; the link
            ' columns are repositioned afterwards so the restored file cannot leave them away from
            ' the item column.
            GridView1.RestoreLayoutFromXml(file_Layout2)
            FilterTab()

            Log(q(57) & " " & file_Layout2)
            Set_Showhidden()
            If Config.AutoSize Then GridView1.BestFitColumns()

            ' Each assignment reads colItem's current position, so both link columns are moved to
            ' wherever the item column sits at that moment.
            colLink.VisibleIndex = colItem.VisibleIndex
            colLink2.VisibleIndex = colItem.VisibleIndex
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by two buttons; rebuilds the default view by putting every column back in definition
    ''' order and re-docking the two side panels on the right.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick, BarButtonItem24.ItemClick
        Dim i As Integer

        ' AbsoluteIndex is never negative, so every column gets a visible position here, hidden
        ' ones included, before Set_Showhidden is applied.
        For i = 0 To GridView1.Columns.Count - 1
            GridView1.Columns(i).VisibleIndex = GridView1.Columns(i).AbsoluteIndex
        Next
        colLink.VisibleIndex = colItem.VisibleIndex
        colLink2.VisibleIndex = colItem.VisibleIndex
        colDocs1.VisibleIndex = colWKN.VisibleIndex
        Set_Showhidden()
        GridView1.OptionsView.ShowGroupPanel = True

        If Config.AutoSize Then GridView1.BestFitColumns()

        DockPanel2.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
        DockPanel3.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
        DockPanel2.Index = 0
        DockPanel3.Index = 1
        DockPanel2.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        DockPanel3.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        ' Docking DockPanel3 onto DockPanel2 puts both into one container instead of leaving two
        ' separate right-side panels.
        DockPanel3.DockTo(DockPanel2)

        ResultClick()
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Dim FileNum As Short, LineText, ss() As String

        ' With On Error Resume Next, a failure to open the file only sets Err; the check that
        ' follows exits so the language stays unchanged.
        On Error Resume Next
        FileNum = FreeFile()
        FileOpen(FileNum, file_Lng, OpenMode.Input)
        If Err.Number Then Exit Sub
        LineText = LineInput(FileNum)
        ' The number of '#'-separated entries on the file's first line decides how many languages
        ' exist.
        ss = Split(LineText, "#")
        FileClose(FileNum)
        ' Cycles the index and wraps: with three entries UBound is 2, so language 2 becomes 3,
        ' which exceeds 2 and resets to 0.
        Config.Language = Config.Language + 1
        If Config.Language > UBound(ss) Then Config.Language = 0
        ' The new index is saved to the config file before Set_Language applies it.
        save_Configfile()
        Set_Language()
        ResultClick()
    End Sub

    ''' <summary>
    ''' Deletes the selected tab's portfolio after confirmation, closes the gap in the Pos ordering,
    ''' then rebuilds and reloads the tables.
    ''' </summary>
    Private Sub Delete_Portfolio(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        Dim cnn As New SqlClient.SqlConnection(connectionString)
        Dim cmd = New SqlClient.SqlCommand("", cnn)
        Dim ret As Integer

        If XtraMessageBox.Show(q(65) & XtraTabControl1.SelectedTabPage.Text & "?", "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Try
                cnn.Open()
                Try
                    cmd.CommandText = "DELETE FROM Depots WHERE DepotID=" & CType(XtraTabControl1.SelectedTabPage.Tooltip, Integer)
                    ret = cmd.ExecuteNonQuery()
                    ' ret is the number of deleted rows; it also gates the renumbering below, so a
                    ' delete that removed nothing or threw leaves Pos untouched.
                    If ret > 0 Then
                        LogSQL(ret, cmd.CommandText)
                        Log(ret.ToString & " " & q(64))
                    End If
                Catch ex As Exception
                    LogExc(ex)
                End Try
                My.Application.DoEvents()
                Try
                    ' Compares Pos with the 0-based tab index; new portfolios get Pos from a count
                    ' plus one, so deleting the tab at index 2 shifts every Pos above 2 down by
                    ' one.
                    cmd.CommandText = "Update Depots Set Pos=Pos-1 WHERE Pos>" & XtraTabControl1.SelectedTabPageIndex
                    If ret > 0 Then cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' If renumbering throws, Reset_DepotPos is called instead of logging the
                    ' exception.
                    Reset_DepotPos()
                End Try
                cnn.Close()
            Catch ex As Exception
                LogExc(ex)
            Finally
                ' Runs whenever the user confirmed, even if opening the connection failed, so the
                ' tables are reloaded after every attempt.
                Configform.Rebuild_Database()
                Fill_Tables()
            End Try
        End If
        ' Called on both paths, including when the confirmation is cancelled.
        ResultClick()
    End Sub

    Private Sub BarButtonItem10_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick

        KeyClick()
        Bar1.Reset()
        Application.DoEvents()
        Dim cnn As New SqlClient.SqlConnection(connectionString)
        Dim cmd = New SqlClient.SqlCommand("", cnn)
        Dim ret As Integer

        ' Action tells the Depotname dialog which mode it is in and comes back holding the entered
        ' name; a blank result means nothing is changed.
        Action = "Change"
        Depotname.ShowDialog()
        If Trim(Action) <> "" Then
            Try
                Try
                    ' The new name goes in as a parameter, while the DepotID comes from the tab's
                    ' Tooltip.
                    cmd.CommandText = "UPDATE Depots SET DepotName=@DepotName WHERE DepotID='" & CType(XtraTabControl1.SelectedTabPage.Tooltip, Integer) & "'"
                    cmd.Parameters.AddWithValue("@DepotName", Trim(Action))
                    cnn.Open()
                    ret = cmd.ExecuteNonQuery()
                    Log(q(5) & " " & Trim(Action) & " " & q(71))
                    LogSQL(ret, cmd.CommandText)
                    ' ret is reused to remember the selected tab index so the same tab is
                    ' reselected after Fill_Tables reloads the data.
                    ret = XtraTabControl1.SelectedTabPageIndex
                    Fill_Tables()
                    XtraTabControl1.SelectedTabPageIndex = ret
                    ResultClick()
                Catch ex As Exception
                    LogExc(ex)
                End Try
            Finally
                ' The Finally closes the connection whether the update succeeded or the inner
                ' Catch logged an error.
                cnn.Close()
            End Try
        End If
    End Sub

    Private Sub BarButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        Bar1.Reset()
        Application.DoEvents()
        Dim cnn As New SqlClient.SqlConnection(connectionString)
        Dim cmd = New SqlClient.SqlCommand("", cnn)
        Dim ret As Integer

        ' Same dialog contract as renaming: Action selects the mode and returns the new
        ' portfolio's name, or a blank to cancel.
        Action = "New"
        Depotname.ShowDialog()
        If Trim(Action) <> "" Then
            Try
                Try
                    cnn.Open()
                    cmd.CommandText = "Select Count(DepotID) FROM Depots"
                    ' The row count plus one puts the new portfolio at the end; with four
                    ' portfolios it gets Pos 5, which relies on the delete handler keeping Pos
                    ' contiguous.
                    ret = cmd.ExecuteScalar
                    cmd.CommandText = "INSERT Depots (DepotName, Pos) VALUES (@DepotName, " & CStr(ret + 1) & ")"
                    cmd.Parameters.AddWithValue("@DepotName", Trim(Action))
                    ret = cmd.ExecuteNonQuery()
                    Log(q(5) & " " & Trim(Action) & " " & q(70))
                    LogSQL(ret, cmd.CommandText)
                    Fill_Tables()
                Catch ex As Exception
                    LogExc(ex)
                End Try
            Finally
                cnn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the status bar captions for network availability and for the auto-update state,
    ''' showing Counter and the configured interval when auto-update is on.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If My.Computer.Network.IsAvailable Then
            BarStaticItem3.Caption = q(72)
        Else
            BarStaticItem3.Caption = q(73)
        End If
        If Config.AutoUpdate Then
            BarStaticItem6.Caption = q(357) & " " & CStr(Counter) & " [" & CStr(Config.autoupdatetime) & "]"
        Else
            BarStaticItem6.Caption = q(356)
        End If

    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Disabling first turns this timer into a one-shot, so each enable yields a single chart
        ' redraw.
        Timer4.Enabled = False
        DrawChartNow()
    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        ' Same one-shot pattern as Timer4, redrawing the value chart in the configured diagram
        ' mode.
        Timer6.Enabled = False
        ValueChart(Config.Diagram)
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' With errors ignored, the timer is re-enabled even if Get_DLversion fails.
        On Error Resume Next
        Timer5.Enabled = False
        Get_DLversion()
        ' After the first tick the interval becomes 3,600,000 ms, so the version check repeats
        ' hourly.
        Timer5.Interval = 3600000
        Timer5.Enabled = True
    End Sub

    Public Sub DrawChartNow()
        Dim DBNR As Integer

        ' The focused row's ID decides the result: a positive ID is charted with the configured
        ' range, anything else, including zero when no row has an ID, clears Chart1.
        DBNR = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID)
        If DBNR > 0 Then
            Charting(DBNR, Config.Chart_Range, True)
        Else
            Chart1.SeriesCollection.Clear()
            Chart1.Refresh()
        End If
    End Sub

    Public Sub Init_Chart2()

        Chart2.Type = dotnetCHARTING.WinForms.ChartType.Combo
        Chart2.XAxis.Scale = dotnetCHARTING.WinForms.Scale.Time
        ' Chart2's temporary files go to the user's local application data folder.
        Chart2.TempDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)
        Chart2.NoDataText = q(493)
        Chart2.DefaultChartArea.Background = New dotnetCHARTING.WinForms.Background(Color.White)
        Chart2.ChartArea.Background = New dotnetCHARTING.WinForms.Background(Color.White)
        Chart2.Debug = True
        Chart2.ShadingEffect = True
        Chart2.LegendBox.Orientation = dotnetCHARTING.WinForms.Orientation.BottomRight
        Chart2.TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.Full
        Chart2.LegendBox.Template = "%Icon%Name"
        Chart2.PaletteName = dotnetCHARTING.WinForms.Palette.One
        Chart2.DefaultElement.ShowValue = False
        Chart2.DefaultElement.LabelTemplate = "%Value"
        Chart2.DefaultElement.Marker.Visible = True
        Chart2.DefaultElement.Marker.Type = dotnetCHARTING.WinForms.ElementMarkerType.Circle
        Chart2.DefaultElement.Marker.Size = 5
        Chart2.DateGrouping = dotnetCHARTING.WinForms.TimeInterval.Years
        Chart2.ChartArea.DateGrouping = dotnetCHARTING.WinForms.TimeInterval.Years
        Chart2.DefaultChartArea.DateGrouping = dotnetCHARTING.WinForms.TimeInterval.Years
        Chart2.DefaultChartArea.XAxis.Interval = 8
        Chart2.XAxis.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        Chart2.XAxis.TimeScaleLabels.DayFormatString = "ddd, dd.MM.yy"
        Chart2.YAxis.SmartMinorTicks = True
        Chart2.DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Mountain
        Chart2.DefaultSeries.Line.Width = 1
        Chart2.YAxis.Scale = dotnetCHARTING.WinForms.Scale.Range
        Chart2.YAxis.MinorInterval = 0
        Chart2.YAxis.DefaultMinorTick.Label.Text = ""


        ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit2.Properties.Items.Clear()
        ' Adds TimeRange2 + 1 entries starting at q(677), so entry j is q(677 + j); setting
        ' EditValue to q(677 + Chart_Range2) selects index Chart_Range2, which ValueChart reads as
        ' its range case.
        For j As Integer = 0 To TimeRange2
            ComboBoxEdit2.Properties.Items.Add(q(677 + j))
        Next
        ComboBoxEdit2.EditValue = q(677 + Config.Chart_Range2)

        ComboBoxEdit3.Properties.Items.Clear()
        ' The three entries line up with Config.Diagram and ValueChart's type: 0 draws the worth
        ' series, 1 adds the invested series (hence the combined q(676) and q(688) caption), 2
        ' draws worth in DarkSlateBlue.
        ComboBoxEdit3.Properties.Items.Add(q(676))
        ComboBoxEdit3.Properties.Items.Add(q(676) & " & " & q(688))
        ComboBoxEdit3.Properties.Items.Add(q(689))
        ComboBoxEdit3.SelectedIndex = Config.Diagram
    End Sub

    ''' <summary>
    ''' Samples portfolio values at dates chosen by the range combo, newest first, lets valueCalc
    ''' append points to both series, then draws worth and, for type 1 only, the invested amount.
    ''' </summary>
    Private Sub ValueChart(ByVal type As Integer)
        Dim depot_worth, depot_invest As New dotnetCHARTING.WinForms.Series
        Dim EODenddate As Date
        Dim startdate As Date
        Dim k As Long
        Dim DBNR As Long
        Dim tday As Date

        ' The wait cursor is set before the Try, and the Finally restores it even when the
        ' hidden-panel check exits early.
        Me.Cursor = Cursors.WaitCursor
        depot_worth.Name = q(676)
        depot_invest.Name = q(688)
        If type = 2 Then depot_worth.DefaultElement.Color = Color.DarkSlateBlue
        Try
            If DockPanel1.Visibility <> DevExpress.XtraBars.Docking.DockVisibility.Visible Then Exit Sub
            Chart2.NoDataText = q(686)
            Chart2.SeriesCollection.Clear()
            Chart2.Refresh()
            My.Application.DoEvents()
            Chart2.Title = q(5) & " " & XtraTabControl1.SelectedTabPage.Text
            DBNR = CType(XtraTabControl1.SelectedTabPage.Tooltip, Integer)
            tday = Now
            ' Today's date at 23:59:59; every sample point is an offset from this moment, so all
            ' sampled dates carry that end-of-day time.
            EODenddate = CType((tday.Date & " 23:59:59"), DateTime)
            Chart2.XAxis.TimeScaleLabels.RangeIntervals.Clear()
            Chart2.XAxis.TimeScaleLabels.Mode = dotnetCHARTING.WinForms.TimeScaleLabelMode.Days
            Chart2.XAxis.TimeScaleLabels.RangeMode = dotnetCHARTING.WinForms.TimeScaleLabelRangeMode.OnePerUnit
            Select Case ComboBoxEdit2.SelectedIndex
                Case 0
                    ' Case 0 samples today and the six previous days (7 points); case 1 samples 30
                    ' days.
                    For k = 0 To 6
                        valueCalc(DateAdd(DateInterval.Day, -k, EODenddate), DBNR, depot_worth, depot_invest, type)
                    Next
                    Chart2.XAxis.TimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Day
                    Chart2.XAxis.MinorTimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Day
                Case 1 'Monat
                    For k = 0 To 29
                        valueCalc(DateAdd(DateInterval.Day, -k, EODenddate), DBNR, depot_worth, depot_invest, type)
                    Next
                    Chart2.XAxis.TimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Week
                    Chart2.XAxis.MinorTimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Day
                Case 2 '3 Monat
                    ' Cases 2 and 3 step back a week at a time: 14 points reach 13 weeks back, 26
                    ' points reach 25 weeks.
                    For k = 0 To 13
                        valueCalc(DateAdd(DateInterval.Day, -k * 7, EODenddate), DBNR, depot_worth, depot_invest, type)
                    Next
                    Chart2.XAxis.TimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Month
                    Chart2.XAxis.MinorTimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Week
                    Chart2.XAxis.TimeScaleLabels.RangeIntervals.Add(dotnetCHARTING.WinForms.TimeInterval.Months)
                    Chart2.XAxis.TimeScaleLabels.YearTick.Label.Text = "<%Value,yyyy>"
                Case 3 '6 Monate
                    For k = 0 To 25
                        valueCalc(DateAdd(DateInterval.Day, -k * 7, EODenddate), DBNR, depot_worth, depot_invest, type)
                    Next
                    Chart2.XAxis.TimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Month
                    Chart2.XAxis.MinorTimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Week
                    Chart2.XAxis.TimeScaleLabels.RangeIntervals.Add(dotnetCHARTING.WinForms.TimeInterval.Months)
                    Chart2.XAxis.TimeScaleLabels.YearTick.Label.Text = "<%Value,yyyy>"
                Case 4 '1 Jahr
                    ' Cases 4 and 5 step back by months: 13 points span a year including both
                    ' ends, 25 points span two years.
                    For k = 0 To 12
                        valueCalc(DateAdd(DateInterval.Month, -k, EODenddate), DBNR, depot_worth, depot_invest, type)
                    Next
                    Chart2.XAxis.TimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Quarter
                    Chart2.XAxis.MinorTimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Month
                    Chart2.XAxis.TimeScaleLabels.RangeIntervals.Add(dotnetCHARTING.WinForms.TimeInterval.Months)
                    Chart2.XAxis.TimeScaleLabels.YearTick.Label.Text = "<%Value,yyyy>"
                Case 5 '2 Jahre
                    For k = 0 To 24
                        valueCalc(DateAdd(DateInterval.Month, -k, EODenddate), DBNR, depot_worth, depot_invest, type)
                    Next
                    Chart2.XAxis.TimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Quarter
                    Chart2.XAxis.MinorTimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Month
                    Chart2.XAxis.TimeScaleLabels.RangeIntervals.Add(dotnetCHARTING.WinForms.TimeInterval.Months)
                    Chart2.XAxis.TimeScaleLabels.YearTick.Label.Text = "<%Value,yyyy>"
                Case 6 ' Max
                    Dim first As Date, Tage As Long, interval As Long, vorzeichen As Integer
                    first = firstTransaction(DBNR)
                    ' For the maximum range, the span since the first transaction is divided into
                    ' about 30 steps: 400 days gives an interval of 13, sampling k = 1, 14 … 391,
                    ' which is 31 points; today itself is skipped.
                    Tage = DateDiff(DateInterval.Day, first, Now)
                    vorzeichen = 30
                    ' CLng rounds half to even, so 15 days gives 0.5, which rounds to 0 and is
                    ' lifted to 1; if the first transaction is today, Tage is 0 and no points are
                    ' added.
                    interval = CLng(Tage / vorzeichen)
                    If interval < 1 Then interval = 1
                    For k = 1 To Tage Step interval
                        valueCalc(DateAdd(DateInterval.Day, -k, EODenddate), DBNR, depot_worth, depot_invest, type)
                    Next
                    Chart2.XAxis.TimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Year
                    Chart2.XAxis.MinorTimeIntervalAdvanced = dotnetCHARTING.WinForms.TimeIntervalAdvanced.Month
            End Select

            Chart2.SeriesCollection.Add(depot_worth)
            ' Both series are always computed, but the invested series is only shown for type 1.
            If type = 1 Then Chart2.SeriesCollection.Add(depot_invest)
            ' The placeholder text switched to q(686) during calculation is restored to q(493),
            ' the value set in Init_Chart2.
            Chart2.NoDataText = q(493)
            Chart2.RefreshChart()
        Catch ex As Exception
            LogExc(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
