' Refreshes quotes for the grid's data rows. Update_View walks the visible rows and refreshes each
' row's currency rate at most once per currency. It then builds a download URL from the row's
' server entry and starts one BackgroundWorker per row, and polls the shared Result array until no
' slot is still marked "QC". Result holds one slot per data row: column 0 is a state or the
' downloaded text, column 1 is a status message and column 2 is the row ID. For each slot holding
' downloaded text, Update_item extracts price, optional volume and open/close/low/high values and
' a timestamp using the server row's marker settings, hands them to Write_Hist and returns the
' status string stored for the row.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Helpers
Imports dotnetCHARTING
Imports dotnetCHARTING.Axis
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports System.Runtime.InteropServices
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Runs in two phases over the same data rows: the first loop fills one Result slot per row and
    ''' starts the downloads, and the loop at Download_Finished repeatedly scans those slots until
    ''' none is pending. ResultClick, the chart redraw and the optional export run only after that
    ''' scan ends.
    ''' </summary>
    Private Sub Update_View()
        Dim i As Long
        Dim rowIndex As Long
        Dim drv_GridView1 As QCDataSet.QCviewRow
        WaitOn()
        DownLoading = True
        ' Total summaries stay off while many status and rate cells are written, and are switched
        ' back on after the polling loop.
        GridView1.OptionsBehavior.AutoUpdateTotalSummary = False
        Application.DoEvents()
        Dim CurID As Integer
        Dim dblCurRate As Double
        Dim cur_done As List(Of Integer)

        dblCurRate = 0
        Prog.Minimum = 0

        Log(q(412))
        Dim nStart As Date
        Dim nEnd As Date
        Dim span As TimeSpan
        nStart = Now

        Dim rowHandle As Integer

        ' Status Leeren für Importstatus + Anzahl zu importierende Items
        Dim lngCount As Long = 0
        ' GetVisibleRowHandle walks group rows as well as data rows, so lngCount counts only data
        ' rows. For example, 2 group rows and 5 items give lngCount 5, and Result slots 0 to 4 are
        ' used.
        For i = 0 To GridView1.RowCount - 1
            rowHandle = GridView1.GetVisibleRowHandle(i)
            If GridView1.IsGroupRow(rowHandle) = False Then
                GridView1.SetRowCellValue(rowHandle, colStatus, "")
                lngCount += 1
            End If
        Next
        nEnd = Now
        span = nEnd - nStart

        Application.DoEvents()
        ' ReDim takes upper bounds, so Result has rows 0 to lngCount and BGW has elements 0 to
        ' lngCount, while the loops below use indices 0 to lngCount - 1.
        ReDim Result(lngCount, 2)
        ReDim BGW(lngCount)
        Prog.Maximum = lngCount
        BarEditItem1.EditValue = 0

        cur_done = New List(Of Integer)
        cur_done.Clear()
        ' Starting at -1 makes the first data row slot 0. Because i advances only for non-group
        ' rows, slot numbers match the order counted above.
        i = -1
        For rowIndex = 0 To GridView1.RowCount - 1
            rowHandle = GridView1.GetVisibleRowHandle(rowIndex)
            If GridView1.IsGroupRow(rowHandle) = False Then
                i = i + 1
                ' QC in diesem Durchgang kein Quelle
                Result(i, 0) = "QC"
                ' änderr DB
                Result(i, 1) = ""
                'ID
                Result(i, 2) = GridView1.GetRowCellValue(rowHandle, colID)
                ' A DBNull skip cell counts as not skipped. A skipped row gets an empty state and
                ' the q(414) marker, which the polling loop later turns into an empty status.
                If Not IsDBNull(GridView1.GetRowCellValue(rowHandle, colSkip)) Then
                    If GridView1.GetRowCellValue(rowHandle, colSkip) Then
                        Result(i, 0) = ""
                        Result(i, 1) = q(414)
                        Continue For
                    End If
                End If
                ' Fehlermeldungen überprüfen
                If IsDBNull(GridView1.GetRowCellValue(rowHandle, colServerID)) Then
                    Result(i, 0) = ""
                    Result(i, 1) = q(222)
                Else

                    CurID = GridView1.GetRowCellValue(rowHandle, colCurID)
                    ' For an Integer, Nothing compares as 0, so a currency ID of 0 skips the
                    ' currency refresh entirely.
                    If Not CurID = Nothing Then
                        Dim DrvCur As QCDataSet.CurrenciesRow
                        DrvCur = QCDataSet.Currencies.FindByCurID(CurID)
                        If DrvCur.AutoUpdate Then
                            If Not DrvCur.IsServerIDNull Then
                                Dim drv_server_cur As QCDataSet.ServersRow = QCDataSet.Servers.FindByServerID(DrvCur.ServerID)
                                Try
                                    ' cur_done keeps each currency to one download per run, even
                                    ' when many rows share it. The rate is written to the row only
                                    ' when the call returns an empty error text. An exception here
                                    ' leaves the row's rate unchanged and the row still goes on to
                                    ' its own download.
                                    If Not cur_done.Contains(CurID) Then
                                        Dim Errtext As String = Configform.Download_Update_Currency(DrvCur.CurID, DrvCur.ServerID, DrvCur.Symbol, dblCurRate, drv_server_cur)
                                        If Errtext = "" Then
                                            GridView1.SetRowCellValue(rowHandle, colCurRate, dblCurRate)
                                            cur_done.Add(CurID)
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try


                            End If
                        End If
                    End If

                    ' A server ID with no matching Servers row, and a server whose URL is blank
                    ' after trimming, both end the row with message q(215) and start no worker.
                    Dim SrvID As Long = GridView1.GetRowCellValue(rowHandle, colServerID)
                    Dim drv_server As QCDataSet.ServersRow = QCDataSet.Servers.FindByServerID(SrvID)
                    If drv_server Is Nothing Then
                        Result(i, 0) = ""
                        Result(i, 1) = q(215)
                        Continue For
                    End If


                    Dim url As String = Trim(drv_server.URL)
                    If url = "" Then
                        Result(i, 0) = ""
                        Result(i, 1) = q(215)
                        Continue For
                    End If

                    Dim strWkn As String
                    Dim strISIN As String
                    Dim strTicker As String
                    strWkn = Trim(GridView1.GetRowCellDisplayText(rowHandle, colWKN))
                    strISIN = Trim(GridView1.GetRowCellDisplayText(rowHandle, colISIN))
                    strTicker = Trim(GridView1.GetRowCellDisplayText(rowHandle, colTICKER))

                    ' Placeholders are filled with the trimmed display text of the row. For
                    ' example, "...?id=[&isin]" with an ISIN cell of " X1 " becomes "...?id=X1".
                    url = Replace(url, "[&wkn]", strWkn)
                    url = Replace(url, "[&isin]", strISIN)
                    url = Replace(url, "[&ticker]", strTicker)

                    ' parallel download here
                    BGW(i) = New BackgroundWorker
                    ' Each row gets its own worker; DLparams carries the finished URL and the slot
                    ' index i to BGW_DoWork.
                    AddHandler BGW(i).DoWork, AddressOf BGW_DoWork
                    AddHandler BGW(i).RunWorkerCompleted, AddressOf BGW_Completed
                    Dim params As New DLparams(url, i)
                    BGW(i).RunWorkerAsync(params)
                End If
            End If
        Next

' The polling scan restarts through GoTo until a full pass finds no slot still marked "QC". Each
' pass calls DoEvents; RunWorkerCompleted handlers of workers started on the UI thread run on that
' thread, so they can only run while messages are pumped.
Download_Finished:
        Dim finished As Boolean
        finished = True
        For i = 0 To lngCount - 1
            Application.DoEvents()
            drv_GridView1 = QCDataSet.QCview.FindById(CLng(Result(i, 2)))
            ' Slot states: "QC" means still pending, "Done" means already handled in an earlier
            ' pass, and anything else (empty or downloaded text) is handled once now.
            If Result(i, 0) = "QC" Then
                finished = False
            ElseIf Result(i, 0) = "Done" Then
                Continue For
            Else
                Dim text As String
                ' The progress counter rises once per slot handled, up to lngCount, and is reset
                ' to 0 at the end.
                BarEditItem1.EditValue += 1

                ' A non-empty message means the row already failed or was skipped. Skipped rows
                ' end with an empty status, and other messages are prefixed with q(219) and ": ".
                If Not Result(i, 1) = "" Then
                    If Result(i, 1) = q(414) Then
                        ' Entfernt
                        Result(i, 1) = ""
                    Else
                        Result(i, 1) = q(219) & ": " & Result(i, 1)
                    End If
                ElseIf Mid(Result(i, 0), 2, 3) = "N/A" Then
                    Result(i, 1) = q(252)
                Else

                    text = Result(i, 0)
                    ' The server ID is checked again from the dataset row before importing,
                    ' because the parsing needs that server's settings.
                    If drv_GridView1.IsServerIDNull Then
                        Result(i, 0) = ""
                        Result(i, 1) = q(222)
                    Else

                        ' kein Fehler im Download -> Importieren
                        Dim drv_server As QCDataSet.ServersRow = QCDataSet.Servers.FindByServerID(drv_GridView1.ServerID)

                        ' Servers flagged with conv have their downloaded text passed through
                        ' Subs.HtmlConvert before parsing.
                        If drv_server.conv = True Then
                            Subs.HtmlConvert(text)
                        End If
                        Dim val As String = Update_item(drv_GridView1.ServerID, text, drv_GridView1)
                        Result(i, 1) = val
                    End If


                End If

                ' Status schonmal speichern
                Log(drv_GridView1.Item & " : " & Result(i, 1))
                ' Marking the slot "Done" keeps later passes from handling it again. Status and
                ' Updated are then written into the QCview row.
                Result(i, 0) = "Done"
                QCDataSet.QCview.FindById(drv_GridView1.Id).Status = Result(i, 1)
                QCDataSet.QCview.FindById(drv_GridView1.Id).Updated = Now
                FillQCID(drv_GridView1.Id)

            End If
        Next
        Application.DoEvents()
        ' At least one slot was still "QC" during this pass, so the whole scan runs again.
        If finished = False Then
            GoTo Download_Finished
        End If
        ' clean up
        ResultClick()

        GridView1.OptionsBehavior.AutoUpdateTotalSummary = True


        DrawValueChart()
        WaitOff()
        DownLoading = False
        BarEditItem1.EditValue = 0
        ' With exportafterupdate set, the quote export runs after every update, with Export1Quote
        ' cleared first.
        If Config.exportafterupdate = True Then
            Export1Quote = False
            ExportQuoteData()
        End If

    End Sub


    ''' <summary>
    ''' Parses the downloaded text strText against the marker settings of server ServerID and writes
    ''' the values through Write_Hist. It returns "ok" or a message, and every exit passes through
    ''' Update_item_End, which also stores that result in ItemsRow.Status.
    ''' </summary>
    Private Function Update_item(ByVal ServerID As Long, ByVal strText As String, ByRef ItemsRow As QCDataSet.QCviewRow) As String
        Dim drv_server As QCDataSet.ServersRow = QCDataSet.Servers.FindByServerID(ServerID)

        ' With On Error Resume Next, a runtime error in any statement moves on to the next
        ' statement instead of leaving the function, so a failed line leaves its variable at its
        ' previous value.
        On Error Resume Next

        Dim XDate As String
        Dim Dat As Integer
        Dim Md As Integer
        Dim Yr As Integer
        Dim H As Integer
        Dim min As Integer

        Update_item = ""

        Dim strNewText As String
        Dim iPos As Long
        Dim ilen As Long

        Dim strWKN, strISIN, strTicker As String

        '------------------------------------------------------------------------------------------------------------------
        Dim dblPrice As Double
        ' -1 marks a value that the server does not provide. Open, low and high start at -1, and
        ' volume and close get -1 in their skip branches.
        Dim dblOpen As Double = -1
        Dim dblClose As Double
        Dim dblLow As Double = -1
        Dim dblHigh As Double = -1
        Dim dtTime As Date
        '------------------------------------------------------------------------------------------------------------------

        strNewText = strText

        strWKN = ItemsRow.WKN
        strISIN = ItemsRow.ISIN
        strTicker = ItemsRow.TICKER

        ' Thousand separators are removed before the decimal separator becomes ".", so Val can
        ' read the number. With Th "." and Dec ",", "1.234,56" becomes "1234,56" and then
        ' "1234.56". The opposite order would delete the new decimal point.
        Dim Th As String = drv_server.Thousand
        strText = Replace(strText, Th, "")
        Dim Dec As String = drv_server._Decimal
        strText = Replace(strText, Dec, ".")

        Dim s1, s2, s3, s4 As String
        Dim htmlcov As Integer
        Dim nbr As Integer
        Dim ex_Str As String = ""

        ' -----------------PRICE-----------------------------------------------
        s1 = drv_server.String1
        ' The price fields are required: a failed Parse returns q(220) with the field label q(81)
        ' and Parse's detail in ex_Str. On success, iPos and ilen give the span that Val reads.
        s2 = drv_server.String2
        s3 = drv_server.String3
        s4 = drv_server.String4
        htmlcov = drv_server.Html
        nbr = drv_server.Number

        ex_Str = ""
        If Not Parse(strText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
            Update_item = q(220) & " (" & q(81) & "): " & ex_Str
            GoTo Update_item_End
            ' Fehler aussteigen
        Else
            dblPrice = Val(Mid(strText, iPos, ilen))
            'ok
        End If

        Dim Volume As Long


        ' -----------------VOLUME-----------------------------------------------

        s1 = drv_server.Vol_String1
        ' Volume and each of open, close, low and high are optional: an empty first marker string
        ' skips the field and leaves it at -1.
        If s1 = "" Then
            Volume = -1
            GoTo VolumeDone
        End If
        s2 = drv_server.Vol_String2
        s3 = drv_server.Vol_String3
        s4 = drv_server.Vol_String4
        htmlcov = drv_server.Vol_Html
        nbr = drv_server.Vol_Number

        ex_Str = ""
        If Not Parse(strText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
            ' A volume that cannot be parsed but reads "N/A" at iPos is not an error; volume
            ' becomes -1 and parsing continues.
            If Not Mid(strText, iPos, 3) = "N/A" Then
                Update_item = q(220) & " (" & q(92) & "): " & ex_Str
                GoTo Update_item_End
            Else
                Volume = -1
            End If


            ' Fehler aussteigen
        Else
            Volume = Val(Mid(strText, iPos, ilen))
            'ok
        End If

VolumeDone:


        ' ----------------Open-------------------------------------------------
        s1 = drv_server.Open_String1
        ' Open, close, low and high follow the same pattern as price, each with its own marker
        ' columns and field label q(93) to q(96) in the error message.
        If s1 = "" Then
            dblOpen = -1
            GoTo OpenDone
        End If
        s2 = drv_server.Open_String2
        s3 = drv_server.Open_String3
        s4 = drv_server.Open_String4
        htmlcov = drv_server.Open_Html
        nbr = drv_server.Open_Number

        ex_Str = ""
        If Not Parse(strText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then

            Update_item = q(220) & " (" & q(93) & "): " & ex_Str
            GoTo Update_item_End

            ' Fehler aussteigen
        Else
            dblOpen = Val(Mid(strText, iPos, ilen))
            'ok
        End If
OpenDone:


        ' -----------------Close-----------------------------------------------
        s1 = drv_server.Close_String1
        If s1 = "" Then
            dblClose = -1
            GoTo CloseDone
        End If
        s1 = drv_server.Close_String1
        s2 = drv_server.Close_String2
        s3 = drv_server.Close_String3
        s4 = drv_server.Close_String4
        htmlcov = drv_server.Close_Html
        nbr = drv_server.Close_Number

        ex_Str = ""
        If Not Parse(strText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
            Update_item = q(220) & " (" & q(94) & "): " & ex_Str
            GoTo Update_item_End
            ' Fehler aussteigen
        Else
            dblClose = Val(Mid(strText, iPos, ilen))
            'ok
        End If
CloseDone:

        ' -----------------Low-----------------------------------------------
        s1 = drv_server.Low_String1
        If s1 = "" Then
            dblLow = -1
            GoTo LowDone
        End If
        s1 = drv_server.Low_String1
        s2 = drv_server.Low_String2
        s3 = drv_server.Low_String3
        s4 = drv_server.Low_String4
        htmlcov = drv_server.Low_Html
        nbr = drv_server.Low_Number

        ex_Str = ""
        If Not Parse(strText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
            Update_item = q(220) & " (" & q(95) & "): " & ex_Str
            GoTo Update_item_End

            ' Fehler aussteigen
        Else
            dblLow = Val(Mid(strText, iPos, ilen))
            'ok
        End If
LowDone:

        ' -----------------High-----------------------------------------------
        s1 = drv_server.High_String1
        If s1 = "" Then
            dblHigh = -1
            GoTo HighDone
        End If
        s1 = drv_server.High_String1
        s2 = drv_server.High_String2
        s3 = drv_server.High_String3
        s4 = drv_server.High_String4
        htmlcov = drv_server.High_Html
        nbr = drv_server.High_Number

        ex_Str = ""
        If Not Parse(strText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
            Update_item = q(220) & " (" & q(96) & "): " & ex_Str
            GoTo Update_item_End
            ' Fehler aussteigen
        Else
            dblHigh = Val(Mid(strText, iPos, ilen))
            'ok
        End If

HighDone:

        ' Now is the timestamp whenever the server has no day markers; in that case month, year
        ' and time are not parsed at all.
        dtTime = Now

        ' -----------------TIME-----------------------------------------------
        ' Tag
        s1 = drv_server.dd_String1
        ' Date and time are parsed from strNewText, the text before separator replacement. With Th
        ' ".", a date such as "12.03." would otherwise lose its dots.
        If s1 = "" Then
            Dat = DateAndTime.Day(Now)
        Else
            s1 = drv_server.dd_String1
            s2 = drv_server.dd_String2
            s3 = drv_server.dd_String3
            s4 = drv_server.dd_String4
            htmlcov = drv_server.dd_Html
            nbr = drv_server.dd_Number

            ex_Str = ""
            ' The "[&date]" marker takes today's day instead of parsing it; month and year below
            ' accept the same marker.
            If Trim(s1) = "[&date]" Then
                Dat = DateAndTime.Day(Now)
            Else
                If Not Parse(strNewText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
                    Update_item = q(220) & " (" & q(192) & "): " & ex_Str
                    GoTo Update_item_End
                    ' Fehler aussteigen
                Else
                    XDate = Mid(strNewText, iPos, ilen)
                    ' Only the part before the first dot is kept, so "12.03.2024" yields 12. A dot
                    ' at position 1 is left in place, and Val then reads 0.
                    Dim ipos1 As Integer = InStr(1, XDate, ".")
                    If ipos1 > 1 Then
                        XDate = Mid(XDate, 1, ipos1 - 1)
                    End If
                    Dat = Val(XDate)

                    ' A day of 0, whether unparsable or literally zero, ends with q(227); month
                    ' and year use q(228) and q(229) in the same way.
                    If Dat = 0 Then
                        Update_item = q(227)
                        GoTo Update_item_End
                    End If

                End If
            End If
            ' Monat
            s1 = drv_server.dm_String1
            s2 = drv_server.dm_String2
            s3 = drv_server.dm_String3
            s4 = drv_server.dm_String4
            htmlcov = drv_server.dm_Html
            nbr = drv_server.dm_Number

            ex_Str = ""
            If Trim(s1) = "[&date]" Then
                Md = Month(Now)
            Else
                If Not Parse(strNewText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
                    Update_item = q(220) & " (" & q(193) & "): " & ex_Str
                    GoTo Update_item_End
                    ' Fehler aussteigen
                Else
                    XDate = Mid(strNewText, iPos, ilen)
                    Dim ipos1 As Integer = InStr(1, XDate, ".")
                    If ipos1 > 1 Then
                        XDate = Mid(XDate, 1, ipos1 - 1)
                    End If
                    Md = Val(XDate)

                    If Md = 0 Then
                        Update_item = q(228)
                        GoTo Update_item_End
                    End If
                End If
            End If


            ' Year
            s1 = drv_server.dy_String1
            s2 = drv_server.dy_String2
            s3 = drv_server.dy_String3
            s4 = drv_server.dy_String4
            htmlcov = drv_server.dy_Html
            nbr = drv_server.dy_Number

            ex_Str = ""
            If Trim(s1) = "[&date]" Then
                Yr = Year(Now)
            Else
                If Not Parse(strNewText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
                    Update_item = q(220) & " (" & q(194) & "): " & ex_Str
                    GoTo Update_item_End
                    ' Fehler aussteigen
                Else
                    ' The year is read from the whole span without cutting at a dot, unlike day
                    ' and month.
                    Yr = Val(Mid(strNewText, iPos, ilen))
                    If Yr = 0 Then
                        Update_item = q(229)
                        GoTo Update_item_End
                    End If
                End If
            End If
            ' test valid Date
            If DateSerial(Yr, Md, Dat) < DateSerial(1900, 1, 1) Then
                Update_item = q(230)
                GoTo Update_item_End
            End If

            If DateSerial(Yr, Md, Dat) > DateSerial(Year(Now) + 1, 1, 1) Then
                Update_item = q(230)
                GoTo Update_item_End
            End If



            ' Testzeit

            H = 20
            ' Without time markers the time is 20:01, with the hour set just above.
            min = 1

            s1 = drv_server.th_String1

            If s1 = "" Then
                GoTo NoTime
            End If

            ' hh:mm
            If s1 = "[&minute]" Then
                ' H = 25 is a flag: the hour is not parsed on its own but taken later from the
                ' text just before the minute.
                H = 25
            Else
                s2 = drv_server.th_String2
                s3 = drv_server.th_String3
                s4 = drv_server.th_String4
                htmlcov = drv_server.th_Html
                nbr = drv_server.th_Number

                ex_Str = ""
                If Not Parse(strNewText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
                    Update_item = q(220) & " (" & q(195) & "): " & ex_Str
                    GoTo Update_item_End
                    ' Fehler aussteigen
                Else
                    H = Val(Mid(strNewText, iPos, ilen))
                    If H < 0 Or H > 23 Then
                        Update_item = q(230)
                        GoTo Update_item_End
                    End If
                End If
            End If
            ' Minute

            s1 = drv_server.tm_String1
            s2 = drv_server.tm_String2
            s3 = drv_server.tm_String3
            s4 = drv_server.tm_String4
            htmlcov = drv_server.tm_Html
            nbr = drv_server.tm_Number

            ex_Str = ""
            ' The minute is parsed whenever th_String1 is non-empty, and values outside 0 to 59
            ' return q(230).
            If Not Parse(strNewText, s1, s2, s3, s4, htmlcov, nbr, ex_Str, iPos, ilen, strWKN, strISIN, strTicker, Th, Dec) Then
                Update_item = q(220) & " (" & q(196) & "): " & ex_Str
                GoTo Update_item_End
                ' Fehler aussteigen
            Else
                min = Val(Mid(strNewText, iPos, ilen))
                If min < 0 Or min > 59 Then
                    Update_item = q(230)
                    GoTo Update_item_End
                End If
                If H = 25 Then
                    ' The hour is read from the two characters three positions before the minute.
                    ' For "14:35" with the minute at iPos, Mid(iPos - 3, 2) gives "14". An invalid
                    ' hour falls back to 20 without leaving the function.
                    H = Val(Mid(strNewText, iPos - 3, 2))
                    If H < 0 Or H > 23 Then
                        H = 20
                        Update_item = q(230)
                    End If
                End If
            End If
NoTime:
            ' Date and time are joined as text and converted back to a Date, so the conversion
            ' follows the current culture's date format.
            dtTime = (DateSerial(Yr, Md, Dat) & " " & TimeSerial(H, min, "00"))

        End If

        Dim antwort As String

        ' Write_Hist's answers q(515) and q(407) are returned unchanged. Any answer other than
        ' "ok" is prefixed with q(221).
        antwort = Write_Hist(ItemsRow, dblPrice, dtTime, Volume, dblOpen, dblClose, dblLow, dblHigh)
        Select Case antwort
            Case "ok"

            Case q(515)
                Update_item = q(515)
                GoTo Update_item_End

            Case q(407)
                Update_item = q(407)
                GoTo Update_item_End

            Case Else
                Update_item = q(221) & ": " & antwort
                GoTo Update_item_End

        End Select
        Update_item = "ok"

Update_item_End:
        ' ItemsRow is the QCview row, so its status is set here before Update_View writes the same
        ' value again from Result.
        ItemsRow.Status = Update_item

    End Function

End Class
