' Exports the quote history of the securities listed in the grid to a text file, optionally also
' to one file per security, and can then start an external program. The chosen export profile
' supplies the line template, header, footer and program. Each grid row gives a security ID, which
' is looked up in QCDataSet. That security's Hist rows are then read in date order with a one-row
' look-ahead, so intraday rows can be cut down to one per day. Each exported row is written by
' scanning the template character by character and replacing [&...] tokens with security or quote
' fields. The main file stays open across all securities, while each per-security file is opened
' and closed inside one pass of the loop.
Imports System.Deployment.Application
Imports QCFunctions
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports dotnetCHARTING
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Accessibility

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

#Region "outsourced Functions"

    ''' <summary>
    ''' Reads everything from Config, GridView1 and QCDataSet and returns nothing. It shows message
    ''' boxes and calls DoEvents partway through, so it runs on the form's thread.
    ''' </summary>
    Private Sub ExportQuoteData()
        Dim connection As New SqlClient.SqlConnection(connectionString)
        ' One command is reused for every security: its parameters are cleared and its text is
        ' replaced on each pass.
        Dim foreground As New SqlClient.SqlCommand("", connection)
        Dim i, j As Integer
        Dim zw1 As String
        Dim zw_ex As Byte
        Dim zw_file As String = ""
        Dim Header As String = ""
        Dim Footer As String = ""
        Dim FormatString As String = ""
        Dim executable As String = ""
        ' qt holds the Hist row being considered for output and qt_n the row read after it; qdp
        ' and qd hold their volumes, although qd first carries the grid ID.
        Dim qt, qt_n As HistType
        Dim qdp, qd As Long
        Dim rowsVisible As Long
        Dim d As Long
        ' Row count from the COUNT query, used as the bound of the look-ahead loop.
        Dim Zeilen As Long
        Dim DR As SqlClient.SqlDataReader = Nothing
        Dim Qc As QCDataSet.QCviewRow = Nothing
        Dim export_line As String = ""

        ' Opened before the Try, so a failure here leaves the method by exception rather than
        ' through LogExc.
        connection.Open()

        Try
            'Check for Method
            If Config.exporttype = 0 Then 'quicken
                FormatString = Trim(Config.exportformat_quicken)
                Header = Trim(Config.exportheader_quicken)
                Footer = Trim(Config.exportfooter_quicken)
                executable = Trim(Config.exportexe_quicken)
                ' zw_file is only filled when the launch parameter is 255; otherwise the program
                ' is started with no argument.
                If Config.exportlaunchParam_quicken = 255 Then zw_file = Trim(Config.exportfile)
                ' zw_ex = 255 asks for the program to be started after the export.
                zw_ex = Config.exportlaunch_quicken
            End If
            If Config.exporttype = 1 Then 'custom 1
                FormatString = Trim(Config.exportformat_custom1)
                Header = Trim(Config.exportheader_custom1)
                Footer = Trim(Config.exportfooter_custom1)
                executable = Trim(Config.exportexe_custom1)
                If Config.exportlaunchParam_custom1 = 255 Then zw_file = Trim(Config.exportfile)
                zw_ex = Config.exportlaunch_custom1
            End If
            If Config.exporttype = 2 Then 'custom 2
                FormatString = Trim(Config.exportformat_custom2)
                Header = Trim(Config.exportheader_custom2)
                Footer = Trim(Config.exportfooter_custom2)
                executable = Trim(Config.exportexe_custom2)
                If Config.exportlaunchParam_custom2 = 255 Then zw_file = Trim(Config.exportfile)
                zw_ex = Config.exportlaunch_custom2
            End If
            If Config.exporttype = 3 Then 'custom 3
                FormatString = Trim(Config.exportformat_custom3)
                Header = Trim(Config.exportheader_custom3)
                Footer = Trim(Config.exportfooter_custom3)
                executable = Trim(Config.exportexe_custom3)
                If Config.exportlaunchParam_custom3 = 255 Then zw_file = Trim(Config.exportfile)
                zw_ex = Config.exportlaunch_custom3
            End If

            'Check if File exist and should be over written
            file_Export = Trim(Config.exportfile)
            ' Starts True, so when exportoverwrite is False an existing file is replaced without
            ' asking; the prompt appears only when exportoverwrite is set and the file exists. The
            ' same flag later decides whether the success message is logged.
            Dim doyouwanttooverwritetheexistingfile As Boolean = True
            If Config.exportoverwrite = True Then
                If System.IO.File.Exists(file_Export) Then
                    If XtraMessageBox.Show(q(254), "QuoteCompiler", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        doyouwanttooverwritetheexistingfile = False
                    End If
                End If
            End If

            If doyouwanttooverwritetheexistingfile = False Then
                LogErr(q(253))
            End If

            ' Declining skips the whole export: no file is opened, but ResultClick, the optional
            ' program launch and save_Configfile after ende still run.
            If doyouwanttooverwritetheexistingfile = False Then GoTo ende

            Try
                ' A failed delete is ignored, because opening in Output mode below truncates the
                ' file anyway.
                If System.IO.File.Exists(file_Export) Then Kill(file_Export)
            Catch ex As Exception
            End Try

            ' FreeFile gives the next unused VB file number; i stays open until the FileClose() at
            ' ende.
            i = FreeFile()
            FileOpen(i, file_Export, OpenMode.Output)
            ' Qc is still Nothing here, so the combined header gets no security row. HeaderFooter
            ' leaves its result in export_line, which is written only when it is not blank.
            HeaderFooter(Header, export_line, i, Qc)

            If Trim(export_line) <> "" Then
                PrintLine(i, Trim(export_line))
            End If

            rowsVisible = Visible_Rows()

            ' The bound Visible_Rows() - 1 is evaluated once when the loop starts, and ab is used
            ' directly as the grid row handle.
            For ab As Integer = 0 To Visible_Rows() - 1

                ' The security ID read here stays in qd until the query parameter is built; after
                ' that qd is reused for look-ahead volumes.
                qd = GridView1.GetRowCellValue(ab, colID)
                ' In single-quote mode only the focused row gets through, and such a row is
                ' exported even if it is marked ExcludeFromExport.
                If Export1Quote = True Then If GridView1.FocusedRowHandle <> ab Then GoTo wrongitem

                ' Qc is set before the exclusion test, so it always refers to the last row looked
                ' up; the main footer uses that value.
                Qc = QCDataSet.QCview.FindById(qd)

                If Export1Quote = False Then
                    If Qc.ExcludeFromExport = True Then
                        GoTo wrongitem
                    End If
                End If

                If Config.exportseparate = True Then
                    ' The last four characters of exportfile are treated as the extension and the
                    ' security name goes before them, e.g. "C:\q\out.csv" with Item "ABC" gives
                    ' "C:\q\out_ABC.csv".
                    zw1 = Mid(Trim(Config.exportfile), 1, Len(Trim(Config.exportfile)) - 4) + "_" + Trim(Qc.Item) + Mid(Trim(Config.exportfile), Len(Trim(Config.exportfile)) - 3, 4)

                    ' Answering No for any per-security file ends the whole export at ende, and
                    ' the main file is then closed without its footer.
                    doyouwanttooverwritetheexistingfile = True
                    If Config.exportoverwrite = True Then
                        If System.IO.File.Exists(zw1) Then
                            If XtraMessageBox.Show(q(254), "QuoteCompiler", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                doyouwanttooverwritetheexistingfile = False
                            End If
                        End If
                    End If

                    If doyouwanttooverwritetheexistingfile = False Then
                        LogErr(q(253))
                    End If

                    If doyouwanttooverwritetheexistingfile = False Then GoTo ende

                    Try
                        ' FileLen raises an error when the file is missing, which is swallowed
                        ' here; only a non-empty existing file is deleted, and Output mode
                        ' truncates in any case.
                        If FileLen(zw1) <> 0 Then Kill(zw1)
                    Catch ex As Exception
                    End Try
                    ' A second file number is taken while i is still open; j is closed either when
                    ' there are no rows or after the footer.
                    j = FreeFile()
                    FileOpen(j, zw1, OpenMode.Output)
                    HeaderFooter(Header, export_line, j, Qc)
                    If Trim(export_line) <> "" Then
                        PrintLine(j, Trim(export_line))
                    End If
                End If

                Try
                    ' Clearing first stops @ID, @From and @To from piling up across securities.
                    foreground.Parameters.Clear()
                    foreground.Parameters.AddWithValue("@ID", qd)
                    ' exportall exports a date range; otherwise only the rows at the newest
                    ' QuoteDate of this security are read.
                    If Config.exportall Then
                        foreground.Parameters.AddWithValue("@From", Config.exportFrom.Date)
                        ' @To is midnight after exportTo. With < this takes in the whole exportTo
                        ' day, but no row stamped exactly at that midnight. @From is midnight of
                        ' exportFrom.
                        foreground.Parameters.AddWithValue("@To", DateAdd(DateInterval.Day, 1, Config.exportTo).Date)
                        foreground.CommandText = "SELECT COUNT(*) FROM Hist WHERE ID=@ID AND QuoteDate >= @From AND QuoteDate < @To"
                        ' The count is taken before the reader is opened because it is the only
                        ' bound the look-ahead loop has; both queries use the same filter so the
                        ' numbers match.
                        Zeilen = foreground.ExecuteScalar
                        foreground.CommandText = "SELECT * FROM Hist WHERE ID=@ID AND QuoteDate >= @From AND QuoteDate < @To ORDER BY QuoteDate ASC"
                    Else
                        ' Usually yields one row, but more if several Hist rows share the latest
                        ' timestamp.
                        foreground.CommandText = "SELECT count(*) FROM Hist WHERE ID=@ID AND QuoteDate = (Select Max(QuoteDate) FROM Hist WHere ID=@ID)"
                        Zeilen = foreground.ExecuteScalar
                        foreground.CommandText = "SELECT * FROM Hist WHERE ID=@ID AND QuoteDate = (Select Max(QuoteDate) FROM Hist WHere ID=@ID)"
                    End If

                    ' The reader runs on the shared connection and must be closed at closereader
                    ' before the next security's queries.
                    DR = foreground.ExecuteReader

                Catch ex As Exception
                    ' A query failure logs two messages and skips this security; the export goes
                    ' on with the next grid row.
                    LogErr(q(256))
                    LogExc(ex)
                    GoTo closereader
                End Try

                ' With no rows, nothing is written or logged for this security. With
                ' exportseparate, its file keeps only the header and is closed here, so a later
                ' security of the same name can open it again.
                If DR.HasRows = False Then
                    If Config.exportseparate = True Then FileClose(j)
                    GoTo closereader
                Else
                    ' The first row is loaded into qt before the loop, so each loop pass looks one
                    ' row ahead into qt_n.
                    DR.Read()
                    ' Column positions are fixed: 2 date, 3 quote, 4 volume, 5 open, 6 close, 7
                    ' low, 8 high. A NULL number becomes 0 and a NULL date becomes the current
                    ' time.
                    If DR.IsDBNull(3) Then qt.value = 0 Else qt.value = DR.GetDouble(3)
                    If DR.IsDBNull(2) Then qt.Value_date = Now Else qt.Value_date = DR.GetDateTime(2)
                    If DR.IsDBNull(4) Then qdp = 0 Else qdp = DR.GetInt64(4)
                    If DR.IsDBNull(5) Then qt.Open = 0 Else qt.Open = DR.GetDouble(5)
                    If DR.IsDBNull(6) Then qt.Close = 0 Else qt.Close = DR.GetDouble(6)
                    If DR.IsDBNull(7) Then qt.Low = 0 Else qt.Low = DR.GetDouble(7)
                    If DR.IsDBNull(8) Then qt.High = 0 Else qt.High = DR.GetDouble(8)

                    ' With Zeilen = 3, passes 1 and 2 read rows 2 and 3 as look-ahead while rows 1
                    ' and 2 are considered for output, and pass 3 considers row 3.
                    For d = 1 To Zeilen
                        Try
                            ' On the last pass Read finds no further row, the field access throws,
                            ' and qt_n keeps the previous row's values.
                            DR.Read()
                            If DR.IsDBNull(3) Then qt_n.value = 0 Else qt_n.value = DR.GetDouble(3)
                            If DR.IsDBNull(2) Then qt_n.Value_date = Now Else qt_n.Value_date = DR.GetDateTime(2)
                            If DR.IsDBNull(4) Then qd = 0 Else qd = DR.GetInt64(4)
                            If DR.IsDBNull(5) Then qt_n.Open = 0 Else qt_n.Open = DR.GetDouble(5)
                            If DR.IsDBNull(6) Then qt_n.Close = 0 Else qt_n.Close = DR.GetDouble(6)
                            If DR.IsDBNull(7) Then qt_n.Low = 0 Else qt_n.Low = DR.GetDouble(7)
                            If DR.IsDBNull(8) Then qt_n.High = 0 Else qt_n.High = DR.GetDouble(8)
                        Catch ex As Exception
                            ' to catch the last record
                        End Try

                        ' With exportintraday = 0, a row is dropped when the next row falls on the
                        ' same calendar day, so only the last row of each day is written; e.g.
                        ' 10:00 and 16:00 on one day followed by the next day writes only the
                        ' 16:00 row. The final row is never dropped.
                        If (Config.exportintraday = 0) And d < Zeilen Then
                            If qt.Value_date.Date = qt_n.Value_date.Date Then
                                GoTo Next_Loop
                            End If
                        End If

                        ' Without exportall only the final row is written, which is the latest
                        ' quote.
                        If Config.exportall Or (d = Zeilen) Then

                            ' Each token test compares the template text at position d1 with the
                            ' whole token; a match appends its value and moves d1 onto the token's
                            ' closing bracket, so the Next step moves past it. Because "]" starts
                            ' no token, at most one token is handled per position.
                            export_line = ""
                            For d1 = 1 To Len(FormatString)
                                Dim flag_tst As Integer = 0
                                Dim tst_string As String

                                tst_string = "[&BR]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' [&BR] ends the current output line early and writes it to
                                    ' file i and, with exportseparate, to file j. The rest of the
                                    ' template continues on a new line.
                                    PrintLine(i, Trim(export_line))
                                    If Config.exportseparate = True Then
                                        PrintLine(j, Trim(export_line))
                                    End If
                                    export_line = ""
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Name]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' Name, WKN, ISIN and Ticker come from the security row and
                                    ' are trimmed.
                                    export_line = export_line + Trim(Qc.Item)
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&WKN]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    export_line = export_line + Trim(Qc.WKN)
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&ISIN]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    export_line = export_line + Trim(Qc.ISIN)
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Ticker]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    export_line = export_line + Trim(Qc.TICKER)
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Currency]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' The currency code is looked up in the Currencies table by
                                    ' the security's CurID.
                                    export_line = export_line + QCDataSet.Currencies.FindByCurID(Qc.CurID).Currency
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&CurrencyRate]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    export_line = export_line + Trim(CStr(Qc.CurRate))
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Quote]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' Four decimals, with the culture's decimal separator. Unlike
                                    ' open, close, high and low, the quote is not clamped at zero.
                                    export_line = export_line + Format(qt.value, "0.0000")
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Volume]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' A negative volume is written as "0"; the same rule applies
                                    ' to every Open, Close, High and Low token below.
                                    If qdp < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        export_line = export_line + Format(qdp, "0")
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Open]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.Open < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        export_line = export_line + Format(qt.Open, "0.0000")
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                ' "[&Open]" does not match here because its seventh character "]"
                                ' differs from the "." of "[&Open.Int]"; the .Int and .Frac forms
                                ' are told apart from the plain token in the same way.
                                tst_string = "[&Open.Int]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.Open < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        ' Int rounds down, e.g. 12.75 gives "12".
                                        export_line = export_line + Format(Int(qt.Open), "0")
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Open.Frac]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.Open < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        ' The four-decimal string is stored in a Double and turned
                                        ' back into text, so trailing zeros are lost: 12.25 gives
                                        ' 0.25 and writes "25", 12.5 writes "5", and a whole
                                        ' number gives 0 with no separator, so the result is "0".
                                        ' The comma check covers cultures that use a decimal
                                        ' comma.
                                        Dim temp_db As Double = Format(qt.Open - Int(qt.Open), "0.0000")
                                        Dim flag_DM As Double = InStr(temp_db, ".")
                                        If flag_DM = 0 Then flag_DM = InStr(temp_db, ",")
                                        export_line = export_line + Mid(temp_db, flag_DM + 1)
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Close]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.Close < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        export_line = export_line + Format(qt.Close, "0.0000")
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Close.Int]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.Close < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        export_line = export_line + Format(Int(qt.Close), "0")
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Close.Frac]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.Close < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        Dim temp_db As Double = Format(qt.Close - Int(qt.Close), "0.0000")
                                        Dim flag_DM As Double = InStr(temp_db, ".")
                                        If flag_DM = 0 Then flag_DM = InStr(temp_db, ",")
                                        export_line = export_line + Mid(temp_db, flag_DM + 1)
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&High]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.High < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        export_line = export_line + Format(qt.High, "0.0000")
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&High.Int]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.High < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        export_line = export_line + Format(Int(qt.High), "0")
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&High.Frac]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.High < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        Dim temp_db As Double = Format(qt.High - Int(qt.High), "0.0000")
                                        Dim flag_DM As Double = InStr(temp_db, ".")
                                        If flag_DM = 0 Then flag_DM = InStr(temp_db, ",")
                                        export_line = export_line + Mid(temp_db, flag_DM + 1)
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Low]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.Low < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        export_line = export_line + Format(qt.Low, "0.0000")
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Low.Int]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.Low < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        export_line = export_line + Format(Int(qt.Low), "0")
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Low.Frac]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    If qt.Low < 0 Then
                                        export_line = export_line + Format(0, "0")
                                    Else
                                        Dim temp_db As Double = Format(qt.Low - Int(qt.Low), "0.0000")
                                        Dim flag_DM As Double = InStr(temp_db, ".")
                                        If flag_DM = 0 Then flag_DM = InStr(temp_db, ",")
                                        export_line = export_line + Mid(temp_db, flag_DM + 1)
                                    End If
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                ' Not clamped, so a negative quote rounds down: Int(-1.5) is -2
                                ' and writes "-2".
                                tst_string = "[&Quote.Int]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    export_line = export_line + Format(Int(qt.value), "0")
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Quote.Frac]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' For a negative quote the fraction is measured from the
                                    ' rounded-down value: -1.25 - Int(-1.25) = 0.75, which writes
                                    ' "75".
                                    Dim temp_db As Double = Format(qt.value - Int(qt.value), "0.0000")
                                    Dim flag_DM As Double = InStr(temp_db, ".")
                                    If flag_DM = 0 Then flag_DM = InStr(temp_db, ",")
                                    export_line = export_line + Mid(temp_db, flag_DM + 1)
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Date]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' "d" is the culture's short date pattern, so the layout
                                    ' follows the machine's regional settings.
                                    export_line = export_line + Format(qt.Value_date, "d")
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Date.Day]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' Day and month are padded to two digits, e.g. 5 becomes "05".
                                    export_line = export_line + Format(DatePart(DateInterval.Day, qt.Value_date), "00")
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Date.Month]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    export_line = export_line + Format(DatePart(DateInterval.Month, qt.Value_date), "00")
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Date.Year]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' Concatenated with & because DatePart returns an Integer; the
                                    ' full year is written, e.g. "2024".
                                    export_line = export_line & DatePart(DateInterval.Year, qt.Value_date)
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Date.YearYY]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' The year is converted to text and characters 3 and 4 are
                                    ' taken, so 2024 gives "24".
                                    export_line = export_line + Mid(DatePart(DateInterval.Year, qt.Value_date), 3, 2)
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Time]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' "t" is the culture's short time pattern.
                                    export_line = export_line + Format(qt.Value_date, "t")
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Time.Hour]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    ' Hour and minute are not padded: 9:05 writes "9" and "5".
                                    export_line = export_line & DatePart(DateInterval.Hour, qt.Value_date)
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                tst_string = "[&Time.Minute]"
                                If Mid(FormatString, d1, Len(tst_string)) = tst_string Then
                                    export_line = export_line & DatePart(DateInterval.Minute, qt.Value_date)
                                    d1 = d1 + Len(tst_string) - 1
                                    flag_tst = 1
                                End If

                                ' Text that starts no known token is copied one character at a
                                ' time, so an unknown "[&...]" token appears in the output as
                                ' written.
                                If flag_tst = 0 Then export_line = export_line + Mid(FormatString, d1, 1)
                            Next

                            ' The last segment of the template, after any [&BR], ends the row
                            ' here.
                            PrintLine(i, Trim(export_line))

                            If Config.exportseparate = True Then
                                PrintLine(j, Trim(export_line))
                            End If

                        End If

' Rows dropped by the intraday rule also reach this point, so the look-ahead always moves forward
' by exactly one row per pass.
Next_Loop:
                        qt = qt_n
                        qdp = qd
                    Next
                    ' The per-security footer gets this security's row, and then j is closed
                    ' before the next security can take a file number.
                    If Config.exportseparate = True Then
                        HeaderFooter(Footer, export_line, j, Qc)
                        If Trim(export_line) <> "" Then
                            PrintLine(j, Trim(export_line))
                        End If
                        FileClose(j)
                    End If
                    ' Logged once for each security that had rows; DoEvents lets the form repaint
                    ' during a long export.
                    Log(Trim(Qc.Item) + q(257))
                    My.Application.DoEvents()
                End If
closereader:
                ' Closing the reader frees the shared connection for the next security's
                ' ExecuteScalar.
                If DR.IsClosed = False Then DR.Close()
' Rows that are skipped jump straight here, because no reader was opened for them.
wrongitem:
            Next

            ' The main footer is built from Qc, the last grid row looked up, not from a combined
            ' row.
            HeaderFooter(Footer, export_line, i, Qc)
            If Trim(export_line) <> "" Then
                PrintLine(i, Trim(export_line))
            End If
ende:
            ' FileClose with no arguments closes every open VB file number, including a
            ' per-security file left open when the export ended early.
            FileClose()

            ResultClick()
            ' The success message is logged only when no overwrite prompt was declined.
            If doyouwanttooverwritetheexistingfile Then Log(q(258) + " " + file_Export)
            ' Runs after FileClose(), so the launched program sees complete files. A file name
            ' goes in quotes, so a path with spaces stays one argument.
            If zw_ex = 255 Then Process.Start(executable, If(zw_file = "", "", Chr(34) & zw_file & Chr(34)))

            ' The configuration is saved after the export, whether or not the export was declined.
            save_Configfile()

        Catch ex As Exception
            ' Any other error is logged, and the Finally block closes files again in case the
            ' error struck while they were open.
            LogExc(ex)
        Finally
            FileClose()
        End Try

        Try
            ' The connection is closed in its own Try, so a failure here is logged and does not
            ' hide an earlier outcome.
            connection.Close()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
#End Region

End Class
