' Runs the main form's quote refresh and the UI around it. A countdown timer calls Update_All,
' which shows the first tab while Update_View runs. Download_Update_Item refreshes one grid row:
' it may update the row's currency rate, then fills the server's URL template with the row's
' identifiers, downloads the text on a separate thread and passes it to Update_item, writing the
' result to the row's Status. WaitOn and WaitOff must be called as a pair around long operations.
' The file also expands header/footer placeholders, asks for a language, applies the show-hidden
' filter and exports the grid.
Imports System.Data.OleDb
Imports System.Threading
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils.Drawing

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds output text from hf_String one character at a time, replacing placeholders with row
    ''' fields or the current date and time. Each [&amp;BR] writes the text built so far to file
    ''' number filex and starts a new line. Text after the last [&amp;BR] is not written; it is
    ''' returned through strtext. Example: "ISIN [&amp;ISIN][&amp;BR]x" writes "ISIN " plus the
    ''' trimmed ISIN, and leaves "x" in strtext. Errors are skipped because of On Error Resume Next.
    ''' </summary>
    Private Sub HeaderFooter(ByVal hf_String As String, ByRef strtext As String, ByVal filex As Integer, ByVal Row As QCDataSet.QCviewRow)
        On Error Resume Next
        Dim lenght As Integer
        Dim tcount As Integer
        Dim searchtxt As String
        strtext = ""
        If Trim(hf_String) <> "" Then
            For tcount = 1 To Len(hf_String)
                ' Flags whether a placeholder matched at this position; if none did, the plain
                ' character is copied at the end of the loop.
                lenght = 0
                searchtxt = "[&BR]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    PrintLine(filex, Trim(strtext))
                    strtext = ""
                    ' Moves tcount onto the token's closing bracket, so the For loop's increment
                    ' resumes just after the token. A "]" cannot start another token, so the later
                    ' checks in the same pass do not match.
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&WKN]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Trim(Row.WKN)
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&ISIN]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Trim(Row.ISIN)
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&Ticker]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Trim(Row.TICKER)
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                ' The seven-character test cannot match "[&Date.Day]" and similar tokens, because
                ' their seventh character is "." rather than "]".
                searchtxt = "[&Date]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Format(Now(), "dd.MM.yyyy")
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&Date.Day]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Format(Now(), "dd")
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&Date.Month]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Format(Now(), "MM")
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&Date.Year]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Format(Now(), "yyyy")
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&Time]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Format(Now(), "HH:mm:ss")
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&Time.Hour]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Mid(Format(Now(), "HH:mm:ss"), 1, 2)
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&Time.Minute]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Mid(Format(Now(), "hh:mm:ss"), 4, 2)
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                searchtxt = "[&Timestamp]"
                If Mid(hf_String, tcount, Len(searchtxt)) = searchtxt Then
                    strtext = strtext & Format(Now(), "yyyyMMddHHmmss")
                    tcount = tcount + Len(searchtxt) - 1
                    lenght = 1
                End If
                If lenght = 0 Then strtext = strtext & Mid(hf_String, tcount, 1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the value askforLanguage holds after the modal Language dialog closes, or 0 if it
    ''' was not changed. The splash screen is closed first so the dialog is not hidden behind it.
    ''' </summary>
    Function Ask_for_Language() As Integer
        On Error Resume Next
        Ask_for_Language = 0
        askforLanguage = 0
        If SplashScreen1.Visible Then SplashScreen1.Close()

        Language.ShowDialog()

        Ask_for_Language = askforLanguage
    End Function

   
    ''' <summary>
    ''' Saves the new show-hidden setting, then rebuilds the Hide column filter, the row count and
    ''' the value chart, so the view matches the setting.
    ''' </summary>
    Private Sub BarCheckItem1_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem1.CheckedChanged
        KeyClick()
        Config.ShowHidden = BarCheckItem1.Checked
        save_Configfile()
        GridView1.Columns("Hide").ClearFilter()
        ' When hidden rows are off, ShowHidden is False, so the filter keeps only rows whose Hide
        ' value equals False.
        If Not Config.ShowHidden Then colHide.FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(colHide, Config.ShowHidden)
        ItemCount()
        ValueChart(Config.Diagram)
    End Sub
   
    Sub ItemCount()
        On Error Resume Next
        ' Shows the number of visible non-group rows followed by the grid's data row count in
        ' brackets; the first count can be smaller when filters apply.
        BarStaticItem11.Caption = q(51) & Visible_Rows() & " [" & GridView1.DataRowCount & "]"
    End Sub
    ''' <summary>
    ''' Applies the same Hide filter as the checkbox handler, but without saving the configuration.
    ''' </summary>
    Private Sub set_Showhidden()

        GridView1.Columns("Hide").ClearFilter()

        If Not Config.ShowHidden Then colHide.FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(colHide, Config.ShowHidden)

    End Sub

    Private Sub BarButtonItem28_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem28.ItemClick, BarButtonItem25.ItemClick
        Configform.Import(0)
    End Sub
    Private Sub BarButtonItem29_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem29.ItemClick
        Configform.Import(1)
    End Sub

    ''' <summary>
    ''' Counter counts down one step per tick. When it reaches 1, a refresh runs if round-the-clock
    ''' updating is on or the time of day is between autoupdatefrom and autoupdateto (And binds
    ''' tighter than Or). The countdown then restarts at autoupdatetime.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If Counter > 1 Then
            Counter -= 1
        Else

            If Config.autoupdate24 Or Config.autoupdatefrom < TimeOfDay And Config.autoupdateto > TimeOfDay Then
                ' Stops the timer during the refresh so that ticks handled inside Update_All's
                ' DoEvents calls cannot start a second refresh.
                Timer2.Enabled = False
                Update_All()
                Timer2.Enabled = True
            End If
            Counter = Config.autoupdatetime
        End If
    End Sub
    ''' <summary>
    ''' Walks the visible row positions and counts those whose handle is not a group row, so
    ''' grouping headers are not counted.
    ''' </summary>
    Private Function Visible_Rows() As Long
        Dim functionReturnValue As Long
        Dim visibleCount As Long = 0
        For tmp As Long = 0 To GridView1.RowCount - 1
            If Not GridView1.IsGroupRow(GridView1.GetVisibleRowHandle(tmp)) Then visibleCount += 1
        Next
        functionReturnValue = visibleCount
        Return functionReturnValue
    End Function

    ''' <summary>
    ''' Shows the wait cursor and disables the tab control and every bar item except the three named
    ''' edit items, which stay usable while work runs.
    ''' </summary>
    Sub WaitOn()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Dim item As DevExpress.XtraBars.BarItem
        XtraTabControl1.Enabled = False
        For Each item In Bar2.Manager.Items
            If item.Name = "BarEditItem1" Or item.Name = "BarEditItem2" Or item.Name = "BarEditItem11" Then
            Else
                item.Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Undoes WaitOn for the same items, reapplies FilterTab, and pumps messages so the restored
    ''' controls repaint at once.
    ''' </summary>
    Sub WaitOff()
        XtraTabControl1.Enabled = True
        Dim item As DevExpress.XtraBars.BarItem
        For Each item In Bar2.Manager.Items
            If item.Name = "BarEditItem1" Or item.Name = "BarEditItem2" Or item.Name = "BarEditItem11" Then
            Else
                item.Enabled = True
            End If
        Next

        FilterTab()

        Cursor = Cursors.Default
        My.Application.DoEvents()
    End Sub
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        KeyClick()
        ' Button 0 opens the log with its associated application, falling back to Notepad from the
        ' system folder if that fails. Button 1 sets the shared Stopp flag.
        Select Case e.Button.Index
            Case 0
                Try
                    Process.Start(file_Log)
                Catch ex As Exception
                    Shell(Environment.GetFolderPath(Environment.SpecialFolder.System) & "\notepad.exe """ & file_Log & """", AppWinStyle.NormalFocus)
                End Try
            Case 1
                Stopp = True
        End Select
    End Sub

    Private Sub BarButtonItem33_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem33.ItemClick
        KeyClick()
        Try
            Dim tmp As String
            ' Swaps the last three characters of the configured export path for the new extension,
            ' e.g. "quotes.csv" becomes "quotes.htm".
            tmp = Mid(Config.exportfile, 1, Len(Config.exportfile) - 3) & "htm"
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToHtml(tmp)

            Log(q(438) & " " & q(402) & " " & tmp)
            Process.Start(tmp)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub BarButtonItem31_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem31.ItemClick
        KeyClick()
        Try
            Dim tmp As String
            tmp = Mid(Config.exportfile, 1, Len(Config.exportfile) - 3) & "xls"

            GridView1.OptionsPrint.AutoWidth = False
            ' Uses the same derived-path pattern as the HTML export. Any error during export or
            ' opening the file is logged through LogExc instead of being raised.
            GridView1.ExportToXls(tmp)

            Log(q(438) & " " & q(402) & " " & tmp)
            Process.Start(tmp)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub BarButtonItem32_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem32.ItemClick
        KeyClick()
        Try
            Dim tmp As String
            tmp = Mid(Config.exportfile, 1, Len(Config.exportfile) - 3) & "txt"
            GridView1.ExportToText(tmp)

            Log(q(438) & " " & q(402) & " " & tmp)
            Process.Start(tmp)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads tmp.URL and stores non-empty text in column 1 of Result at index LFD. The
    ''' parameters go back through e.Result so the completion handler knows which slot to fill.
    ''' </summary>
    Private Sub BGW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim tmp As DLparams = e.Argument
        Dim tmpstrg As String
        tmpstrg = DL2(tmp.URL, tmp.URL)
        If tmpstrg <> "" Then Result(tmp.LFD, 1) = tmpstrg
        e.Result = tmp
    End Sub
    ''' <summary>
    ''' Records the URL in column 0 of the same Result slot once the download has finished.
    ''' </summary>
    Private Sub BGW_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Dim params As DLparams = e.Result
        Result(params.LFD, 0) = params.URL
    End Sub
    ''' <summary>
    ''' Refreshes one grid row. Failures jump to label 1009, which logs the status as an error;
    ''' success jumps to 1010. Both paths then store the status on the QCview row and call FillQCID.
    ''' </summary>
    Sub Download_Update_Item(ByVal RowHandle As Long)
        Dim tmp_CurID As Long
        Dim Value As Double = 0
        Dim QCRow As QCDataSet.QCviewRow
        Dim tmpStatus As String
        Dim tmpServerID As Long
        Dim tmpServerID2 As Integer
        Dim TMP1 As String
        Dim tmpstr As String = ""
        Dim ServerRow As QCDataSet.ServersRow
        Dim CurRow As QCDataSet.CurrenciesRow
        Dim ServerRow2 As QCDataSet.ServersRow


        Try
            tmp_CurID = GridView1.GetRowCellValue(RowHandle, colID)
            ' A missing or zero server ID means the row cannot be downloaded, so it gets status
            ' q(222).
            If IsDBNull(GridView1.GetRowCellValue(RowHandle, colServerID)) Then
                tmpStatus = q(222)
                GoTo 1009
            ElseIf GridView1.GetRowCellValue(RowHandle, colServerID) = 0 Then
                tmpStatus = q(222)
                GoTo 1009
            End If
            tmpServerID = GridView1.GetRowCellValue(RowHandle, colServerID)
            ServerRow = QCDataSet.Servers.FindByServerID(tmpServerID)

            tmpServerID2 = GridView1.GetRowCellValue(RowHandle, colCurID)
            ' Before the quote itself, the linked currency's rate is refreshed if that currency is
            ' set to update automatically and has a server. The rate is written to the grid only
            ' when Download_Update_Currency returns an empty error string, and a failure here is
            ' logged without stopping the quote download.
            If tmpServerID2 <> 0 Then
                CurRow = QCDataSet.Currencies.FindByCurID(tmpServerID2)


                If CurRow.AutoUpdate Then
                    If Not CurRow.IsServerIDNull Then

                        ServerRow2 = QCDataSet.Servers.FindByServerID(CurRow.ServerID)

                        Try
                            TMP1 = Configform.Download_Update_Currency(CurRow.CurID, CurRow.ServerID, CurRow.Symbol, Value, ServerRow2)
                            If TMP1 = "" Then
                                GridView1.SetRowCellValue(RowHandle, colCurRate, Value)
                            End If
                        Catch ex As Exception
                            LogExc(ex)
                        End Try
                    End If
                End If
            End If

            Dim strURL As String
            ' If no Servers row matched, reading ServerRow.URL throws, and the outer Catch records
            ' the exception message as the status.
            strURL = Trim(ServerRow.URL)
            If strURL = "" Then
                tmpStatus = q(215)
                GoTo 1009
            End If
            ' Fills the lower-case placeholders in the server's URL template with the row's
            ' trimmed display values for WKN, ISIN and ticker.
            strURL = Replace(strURL, "[&wkn]", Trim(GridView1.GetRowCellDisplayText(RowHandle, colWKN)))
            strURL = Replace(strURL, "[&isin]", Trim(GridView1.GetRowCellDisplayText(RowHandle, colISIN)))
            strURL = Replace(strURL, "[&ticker]", Trim(GridView1.GetRowCellDisplayText(RowHandle, colTICKER)))

            Dim dlThread As Thread
            Dim objThis As New DLclass()
            dlThread = New Thread(AddressOf objThis.DL)
            objThis.Urli = strURL
            ' The thread is joined right away, so the download is effectively synchronous.
            ' DoEvents handles pending UI messages once before the wait.
            dlThread.Start()
            Application.DoEvents()

            dlThread.Join()
            tmpstr = objThis.strTexT1
            TMP1 = objThis.TMP1

            ' A non-empty TMP1 from the download object means the download failed; the text is
            ' appended to status q(219).
            If TMP1 <> "" Then
                tmpStatus = q(219) & ": " & TMP1
                GoTo 1009
            End If

            ' Checks characters 2 to 4, so a reply starting with a quoted "N/A" is caught.
            If Mid(tmpstr, 2, 3) = "N/A" Then
                tmpStatus = q(252) ' keine Kursdaten verfügbar
                GoTo 1009
            End If

            If ServerRow.conv Then
                HtmlConvert(tmpstr)
            End If


            QCRow = QCDataSet.QCview.FindById(tmp_CurID)
            ' Update_item parses the downloaded text into the row and returns the status text to
            ' store.
            tmpStatus = Update_item(tmpServerID, tmpstr, QCRow)


        Catch ex As Exception
            tmpStatus = ex.Message
            GoTo 1009
        End Try

        ' Only the success path stamps the update time and redraws both charts.
        QCDataSet.QCview.FindById(tmp_CurID).Updated = Now
        DrawChart()
        DrawValueChart()
        GoTo 1010

1009:
        LogErr(tmpStatus)
1010:
        QCDataSet.QCview.FindById(tmp_CurID).Status = tmpStatus
        FillQCID(tmp_CurID)
    End Sub
    ''' <summary>
    ''' Switches to the first tab during Update_View and then restores the tab the user had open.
    ''' The DoEvents calls let each tab change render before the next step.
    ''' </summary>
    Private Sub Update_All()
        Dim tmptab As Integer
        tmptab = XtraTabControl1.SelectedTabPageIndex
        XtraTabControl1.SelectedTabPageIndex = 0
        My.Application.DoEvents()
        Update_View()
        My.Application.DoEvents()
        My.Application.DoEvents()
        XtraTabControl1.SelectedTabPageIndex = tmptab
        My.Application.DoEvents()
    End Sub

End Class
