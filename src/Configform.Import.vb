' Imports quote rows from a text file into the database, using one of four stored formats chosen
' by Config.importtype. Import first counts the file's lines, then reopens the file, skips the
' header rows and parses each data row by walking a format split into placeholders such as
' [&Quote] and literal separators. Each row fills a HistType record plus the WKN, ISIN, ticker and
' name, and ImportMode decides which items receive it: the focused grid item, every matching item,
' or the items of a newly created depot named Import, where unmatched securities are inserted as
' new items. A row that fails to parse is logged and skipped. Every path ends at the anfang label,
' which refreshes Start's tables, closes files and ends the wait state begun by Start.WaitOn.
Imports System.Data.SqlClient
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' ImportMode is a String, but it is compared with the numbers 0, 1 and 2 through VB's implicit
    ''' conversion. In mode 1 the code matches items only by WKN, ISIN or ticker; the name read from
    ''' the row is used only when mode 2 creates a new item.
    ''' </summary>
    Public Sub Import(ByVal ImportMode As String)
        'importmode: 0=just import in datebase and only update existing quotes
        'importmode: 1=just import in datebase and only update existing quotes by ticker, isin or wkn and name
        'importmode: 2=imports all existing items into a new import depot(erase depot with depotname import before and import every time)

        Dim dbconnection As New SqlConnection(connectionString)
        ' One connection and one command are reused for the depot creation and for every item
        ' insert. This is why the parameter collection is cleared around each use.
        Dim dbcommand As New SqlCommand("", dbconnection)
        Dim temp As Object
        Dim infoText As String

        ' u is the position in the row where the current field ends. hdrZeilen and ftrZeilen count
        ' the header and footer lines of the file, which are never parsed as data.
        Dim i, u, result_id, hdrZeilen, ftrZeilen As Integer    'u kann zeilen überspringen, falls keine auftritt
        ' quoteRecord is reset at the start of every row, so no values from a skipped row carry
        ' into the next one.
        Dim quoteRecord As HistType

        Dim sFormat As String = ""

        Dim j As Integer        'readrows
        ' i0 is the 1-based position in the row where the next field or literal is expected. It
        ' only moves forward.
        Dim i0 As Integer       'importstring position
        Dim i1 As Integer       'formatstring position
        Dim K As Integer
        Dim monthNr As Byte
        Dim fieldName As String, fieldContent As String
        Dim fileNumber As Integer
        Dim rowContent As String
        Dim fieldArray() As String
        ' delta is added to the row length for the last placeholder, so that field runs to the end
        ' of the line.
        Dim delta As Byte
        Dim rowcount As Byte
        Dim depotid As Integer
        Dim error_msg As String = ""
        Dim ImportfoundCurID As Boolean
        Dim col As Integer

        ' This gives format_Split 100 slots. The parsing loop reads indexes 1 to rowcount.
        ReDim fieldArray(99)
        ' The wait state begun here is ended only at anfang, so every exit from the method goes
        ' through that label.
        Start.WaitOn()
        infoText = ""
        K = 0

        ' Each importtype value selects its own format string with its own header and footer
        ' counts. Any other value leaves sFormat empty and both counts at 0.
        Select Case Config.importtype
            Case 0
                sFormat = Config.importformat0
                hdrZeilen = Config.importHeader0
                ftrZeilen = Config.importFooter0
            Case 1
                sFormat = Config.importformat1
                hdrZeilen = Config.importHeader1
                ftrZeilen = Config.importFooter1
            Case 2
                sFormat = Config.importformat2
                hdrZeilen = Config.importHeader2
                ftrZeilen = Config.importFooter2
            Case 3
                sFormat = Config.importformat3
                hdrZeilen = Config.importHeader3
                ftrZeilen = Config.importFooter3
        End Select


        Dim file As String
        ' The temporary file is deleted before the import. An exception, for example when the file
        ' does not exist, is swallowed on purpose.
        file = file_Tmp
        Try
            Kill(file)
        Catch ex As Exception
        End Try
        My.Application.DoEvents()

        file = Config.importfile
        delta = 1
        fileNumber = FreeFile()
        Try
            ' This first open only counts lines. If the file cannot be opened, the error is logged
            ' and the method jumps straight to the cleanup at anfang.
            FileOpen(fileNumber, file, OpenMode.Input, OpenAccess.Default)
        Catch ex As Exception
            LogExc(ex)
            GoTo anfang
        End Try

        i = 0
        ' Counting first gives the number of data rows (i minus header minus footer). That number
        ' bounds the row loop, so footer lines are never read.
        Do While Not EOF(fileNumber) ' Loop until end of file.
            rowContent = LineInput(fileNumber) ' Read line into variable.
            i = i + 1
        Loop
        FileClose(fileNumber)
        Log(q(320) + CStr(i))
        ' The file must hold more lines than header and footer together. Otherwise nothing is
        ' imported and only q(325) is logged.
        If i <= hdrZeilen + ftrZeilen Then
            LogErr(q(325))
        Else

            If ImportMode = 2 Then
                Try
                    dbconnection.Open()
                    dbcommand.CommandText = "Select Count(DepotID) FROM Depots"
                    temp = dbcommand.ExecuteScalar
                    ' The depot count plus one becomes the Pos of the new depot. For example, 3
                    ' existing depots give Pos 4.
                    depotid = CInt(temp + 1)
                    dbcommand.CommandText = "INSERT Depots (DepotName, Pos) VALUES ('" & "Import" & "', " & depotid & ")"

                    temp = dbcommand.ExecuteNonQuery
                    ' The new DepotID is read back through Pos. Another depot may hold the same
                    ' Pos, so the newest one with it is taken.
                    dbcommand.CommandText = "Select MAX(DepotID) from Depots WHERE Pos=" & depotid
                    ' depotid now holds the real DepotID of the new Import depot. In mode 2, items
                    ' are matched against this value.
                    depotid = CInt(dbcommand.ExecuteScalar)
                    Log(q(5) & " Import " & q(70))
                    LogSQL(temp, dbcommand.CommandText)
                    ' Start's tables are reloaded after the depot is added. If any step fails, the
                    ' import is abandoned and control goes to anfang.
                    Start.Fill_Tables()
                Catch ex As Exception
                    LogExc(ex)
                    GoTo anfang
                Finally
                    dbconnection.Close()
                End Try
            End If

            fileNumber = FreeFile()
            ' The file is reopened from its start, because the counting pass has already consumed
            ' it. The legacy Err object is checked here; when it is set, only the message is
            ' stored and no rows are read.
            FileOpen(fileNumber, file, OpenMode.Input, OpenAccess.Default)
            If Err.Number <> 0 Then
                error_msg = file & " (" & Err.Description & ")"
            Else
                ' Header lines are read and discarded so that the first LineInput of the row loop
                ' returns the first data row.
                If hdrZeilen > 0 Then
                    For i1 = 1 To hdrZeilen
                        rowContent = LineInput(fileNumber)
                    Next
                End If
                ' format_Split fills fieldArray and rowcount from sFormat. Entries that start with
                ' "[&" are placeholders, and all other entries are literal text that must appear
                ' in the row.
                format_Split(sFormat, fieldArray, rowcount)

                Prog.Minimum = 1
                ' The progress bar runs from 1 to the number of data rows, and j is pushed to
                ' Start's bar item on each row.
                Prog.Maximum = i - hdrZeilen - ftrZeilen
                For j = 1 To i - hdrZeilen - ftrZeilen
                    Start.BarEditItem1.EditValue = j
                    ' DoEvents keeps the form responsive during a long import.
                    Application.DoEvents()
                    ' The message is cleared for each row, so naechste logs only an error from the
                    ' current row.
                    error_msg = ""
                    rowContent = LineInput(fileNumber) ' Read line into variable.
                    ' Tabs become spaces. The literal comparison below trims both sides, so a
                    ' whitespace literal in the format still matches a tab in the file.
                    rowContent = Replace(rowContent, Chr(9), " ")
                    With quoteRecord
                        ' Fields the format does not contain stay at -1, and the time stays at
                        ' midnight. This record is passed unchanged to saveQuote.
                        .value = -1
                        .Value_date = "00:00"
                        .volume = -1
                        .Close = -1
                        .Open = -1
                        .High = -1
                        .Low = -1
                    End With
                    Dim wkn, isin, name, ticker As String
                    wkn = ""
                    isin = ""
                    ticker = ""
                    name = ""
                    ' Date parts default to 1.1.2000 00:00. This covers formats that give only
                    ' some of the parts, such as only day and month.
                    Dim day As Byte = 1
                    Dim month As Byte = 1
                    Dim year As Integer = 2000
                    Dim hour As Byte = 0
                    Dim minute As Byte = 0
                    Dim dateimport As Boolean = False
                    Dim timeimport As Boolean = False

                    i0 = 1
                    ' The format is walked left to right against the row. Take the entries
                    ' "[&Date]", ";" and "[&Quote]" with the row "01.02.2021;12.5": the date ends
                    ' at the ";" found at 11, the literal moves i0 to 12, and the last field runs
                    ' from 12 to Len+1=16.
                    For i1 = 1 To rowcount
                        If Mid(fieldArray(i1), 1, 2) = "[&" Then
                            If i1 < rowcount Then
                                ' The end of a placeholder is the next occurrence of the following
                                ' format entry, searched from i0. A non-last placeholder therefore
                                ' needs a literal after it.
                                u = InStr(i0, rowContent, fieldArray(i1 + 1))
                            Else
                                u = Len(rowContent) + delta
                            End If
                            ' u is 0 when the following literal is not in the row. The row is then
                            ' skipped with error_msg still empty, so nothing is logged for it.
                            If u > 0 Then
                                fieldName = fieldArray(i1)
                                ' The field is everything from i0 up to, but not including, the
                                ' separator. i0 then points at the separator, which the literal
                                ' branch checks and steps over.
                                fieldContent = Mid(rowContent, i0, u - i0)

                                i0 = u
                                Select Case fieldName
                                    Case "[&WKN]"
                                        wkn = fieldContent
                                    Case "[&ISIN]"
                                        isin = fieldContent
                                    Case "[&Ticker]"
                                        ticker = fieldContent
                                    Case "[&Name]"
                                        name = fieldContent
                                    ' The text is consumed so that parsing stays aligned, but it
                                    ' is not used.
                                    Case "[&Variable]"
                                        'nothing to do
                                    Case "[&Volume]"
                                        Try
                                            ' Volume is parsed by CDbl in the current culture
                                            ' without the dot replacement that the price fields
                                            ' get. It is then stored as a Single.
                                            temp = CDbl(fieldContent)
                                            quoteRecord.volume = CSng(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try
                                    Case "[&Quote]"
                                        ' CDbl reads the current culture, so dots are turned into
                                        ' its decimal separator.
                                        fieldContent = Replace(fieldContent, ".", Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)     'umrechnen falls kommadarstellung fehlt
                                        Try
                                            temp = CDbl(fieldContent)
                                            quoteRecord.value = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try
                                    Case "[&Quote.Int]"
                                        Try
                                            ' The .Int fields must parse as a whole number through
                                            ' CLng. They set the integer part, which the matching
                                            ' .Frac field extends.
                                            temp = CLng(fieldContent)
                                            quoteRecord.value = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Quote.Frac]"
                                        Try
                                            ' The CLng call only checks that the fraction is
                                            ' numeric. The value is rebuilt as text: for Int 12
                                            ' and Frac 5, Str(12) gives " 12", " 12.5" goes
                                            ' through the culture-independent Val, and the result
                                            ' is 12.5. If Frac comes before Int, the base is still
                                            ' -1, which gives -1.5.
                                            temp = CLng(fieldContent)
                                            quoteRecord.value = CDbl(Val(Str(quoteRecord.value) & "." & fieldContent))
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Open]"
                                        fieldContent = Replace(fieldContent, ".", Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)     'umrechnen falls kommadarstellung fehlt
                                        Try
                                            temp = CDbl(fieldContent)
                                            quoteRecord.Open = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try
                                    Case "[&Open.Int]"
                                        Try
                                            temp = CLng(fieldContent)
                                            quoteRecord.Open = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Open.Frac]"
                                        Try
                                            temp = CLng(fieldContent)
                                            ' This uses the same text rebuild as Quote.Frac,
                                            ' applied to the integer part already stored in Open.
                                            quoteRecord.Open = CDbl(Val(Str(quoteRecord.Open) & "." & fieldContent))
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Close]"
                                        fieldContent = Replace(fieldContent, ".", Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)     'umrechnen falls kommadarstellung fehlt
                                        Try
                                            temp = CDbl(fieldContent)
                                            quoteRecord.Close = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try
                                    Case "[&Close.Int]"
                                        Try
                                            temp = CLng(fieldContent)
                                            quoteRecord.Close = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Close.Frac]"
                                        Try
                                            temp = CLng(fieldContent)
                                            ' This is the same rebuild for Close. The .Int field
                                            ' has to come earlier in the format for the result to
                                            ' be meaningful.
                                            quoteRecord.Close = CDbl(Val(Str(quoteRecord.Close) & "." & fieldContent))
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&High]"
                                        fieldContent = Replace(fieldContent, ".", Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)     'umrechnen falls kommadarstellung fehlt
                                        Try
                                            temp = CDbl(fieldContent)
                                            quoteRecord.High = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try
                                    Case "[&High.Int]"
                                        Try
                                            temp = CLng(fieldContent)
                                            quoteRecord.High = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&High.Frac]"
                                        Try
                                            temp = CLng(fieldContent)
                                            ' This is the same rebuild for High, from the value
                                            ' already stored in High.
                                            quoteRecord.High = CDbl(Val(Str(quoteRecord.High) & "." & fieldContent))
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Low]"
                                        fieldContent = Replace(fieldContent, ".", Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)     'umrechnen falls kommadarstellung fehlt
                                        Try
                                            temp = CDbl(fieldContent)
                                            quoteRecord.Low = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try
                                    Case "[&Low.Int]"
                                        Try
                                            temp = CLng(fieldContent)
                                            quoteRecord.Low = CDbl(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Low.Frac]"
                                        Try
                                            temp = CLng(fieldContent)
                                            ' This is the same rebuild for Low, from the value
                                            ' already stored in Low.
                                            quoteRecord.Low = CDbl(Val(Str(quoteRecord.Low) & "." & fieldContent))
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Date]"
                                        Try
                                            ' CDate parses in the current culture. The date part
                                            ' replaces the default, and the time of day is kept,
                                            ' so [&Time] may appear before or after [&Date].
                                            temp = CDate(fieldContent)
                                            dateimport = True
                                            ' dateimport stops the day, month and year defaults
                                            ' from overwriting this date after the loop.
                                            quoteRecord.Value_date = CDate(temp) + quoteRecord.Value_date.TimeOfDay
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try
                                    Case "[&Date.Day]"
                                        Try
                                            temp = CByte(fieldContent)
                                            ' Only 1 to 31 is accepted here. Whether the day
                                            ' exists in the month is checked later, when the date
                                            ' is built from its parts.
                                            If temp <= 0 Or temp > 31 Then
                                                error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                                GoTo naechste
                                            End If
                                            day = CByte(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Date.Month]"
                                        ' A numeric month is taken as its number. English
                                        ' three-letter names then override it, and any other text
                                        ' leaves 0, which the range check rejects.
                                        If IsNumeric(fieldContent) Then
                                            monthNr = CByte(fieldContent)
                                        Else
                                            monthNr = 0
                                        End If
                                        Select Case fieldContent
                                            Case "Jan"
                                                monthNr = 1
                                            Case "Feb"
                                                monthNr = 2
                                            Case "Mar"
                                                monthNr = 3
                                            Case "Apr"
                                                monthNr = 4
                                            Case "May"
                                                monthNr = 5
                                            Case "Jun"
                                                monthNr = 6
                                            Case "Jul"
                                                monthNr = 7
                                            Case "Aug"
                                                monthNr = 8
                                            Case "Sep"
                                                monthNr = 9
                                            Case "Oct"
                                                monthNr = 10
                                            Case "Nov"
                                                monthNr = 11
                                            Case "Dec"
                                                monthNr = 12
                                        End Select
                                        Try
                                            temp = monthNr
                                            If temp <= 0 Or temp > 12 Then
                                                error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                                GoTo naechste
                                            End If
                                            month = CByte(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Date.Year]"
                                        Try
                                            ' Any integer passes here. Years outside what Date
                                            ' supports fail later, when the date is built from its
                                            ' parts.
                                            temp = CInt(fieldContent)
                                            year = CInt(temp)
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Time]"
                                        Try
                                            ' Only the time of day is taken, and the date part
                                            ' already built is kept.
                                            temp = CDate(fieldContent)
                                            timeimport = True
                                            quoteRecord.Value_date = quoteRecord.Value_date.Date + CDate(temp).TimeOfDay
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try
                                    Case "[&Time.Hour]"
                                        Try
                                            ' Values of 24 to 255 are rejected by the range check.
                                            ' Negative or non-numeric text already fails in CByte
                                            ' and ends in the Catch.
                                            temp = CByte(fieldContent)
                                            hour = CByte(temp)
                                            ' Hours must be 0 to 23.
                                            If temp < 0 Or temp >= 24 Then
                                                error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                                GoTo naechste
                                            End If
                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try

                                    Case "[&Time.Minute]"
                                        Try
                                            ' As with hours, values of 60 to 255 fail the range
                                            ' check, and other invalid text fails in CByte.
                                            temp = CByte(fieldContent)
                                            minute = CByte(temp)
                                            If temp < 0 Or temp >= 60 Then
                                                error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                                GoTo naechste
                                            End If

                                        Catch ex As Exception
                                            error_msg = q(321) & " - " & fieldName & ": " & fieldContent
                                            GoTo naechste
                                        End Try
                                    ' An unknown placeholder rejects the row and logs its name.
                                    Case Else
                                        error_msg = q(321) & " - " & fieldName
                                        GoTo naechste
                                End Select

                            Else
                                GoTo naechste
                            End If
                        Else
                            ' A literal must match the text at i0 over its own length, with both
                            ' sides trimmed. In the example, ";" matches at 11 and i0 becomes 12.
                            If Trim(fieldArray(i1)) = Trim(Mid(rowContent, i0, Len(fieldArray(i1)))) Then
                                i0 = i0 + Len(fieldArray(i1))
                            Else
                                error_msg = q(321) & " - " & Trim(fieldArray(i1)) & " <> " & Mid(rowContent, i0, Len(fieldArray(i1)))
                                GoTo naechste
                            End If
                        End If

                    Next
                    ' Without a [&Date] field, the date is built from the parts. The time already
                    ' set by [&Time] is kept.
                    If dateimport = False Then
                        ' The date from parts does not depend on the culture. Day and month are
                        ' only checked separately, so an impossible pair such as 31.2.2021 rejects
                        ' the row here.
                        Try
                            quoteRecord.Value_date = New Date(year, month, day) + quoteRecord.Value_date.TimeOfDay
                        Catch ex As Exception
                            error_msg = q(321) & " - " & day & "." & month & "." & year
                            GoTo naechste
                        End Try
                    End If
                    ' Hour and minute parts are added only when no [&Time] field set the time.
                    ' This works because the time is still midnight at this point.
                    If timeimport = False Then
                        quoteRecord.Value_date = quoteRecord.Value_date.AddHours(hour).AddMinutes(minute)
                    End If

                    ' col is reset for each row so that mode 0 reads a fresh ID.
                    col = 0
                    Select Case ImportMode
                        Case 0  'nur den gerade angewählten Wert updaten
                            ' In mode 0, every row of the file is saved to the one item focused in
                            ' Start's grid.
                            col = CInt(Start.GridView1.GetFocusedRowCellValue(Start.colID))
                            If col >= 0 Then
                                saveQuote(col, quoteRecord)
                            End If
                        Case 1  'die update möglichkeit aller im import vorhandenen Datensätze
                            ' For each item, the WKN is checked first, then the ISIN, then the
                            ' ticker, and a single match saves the row. Several items can receive
                            ' the same row, and a row matching no item is dropped without a log
                            ' entry.
                            For Each Item As QCDataSet.ItemsRow In Start.QCDataSet.Items
                                If wkn <> "" And wkn = Item.WKN Then
                                    saveQuote(Item.ID, quoteRecord)
                                ElseIf isin <> "" And isin = Item.ISIN Then
                                    saveQuote(Item.ID, quoteRecord)
                                ElseIf ticker <> "" And ticker = Item.TICKER Then
                                    saveQuote(Item.ID, quoteRecord)
                                Else
                                    'do nothing
                                End If
                            Next
                        Case 2  'alle Aktien des Import-Depots werden bei Import-LVF überschrieben
                            ImportfoundCurID = False
                            ' Only items of the depot created at the start of this run are
                            ' considered, so items in other depots are never changed in mode 2.
                            For Each Item As QCDataSet.ItemsRow In Start.QCDataSet.Items
                                If depotid = Item.DepotID Then
                                    If wkn <> "" And wkn = Item.WKN Then
                                        saveQuote(Item.ID, quoteRecord)
                                        ImportfoundCurID = True
                                    ElseIf isin <> "" And isin = Item.ISIN Then
                                        saveQuote(Item.ID, quoteRecord)
                                        ImportfoundCurID = True
                                    ElseIf ticker <> "" And ticker = Item.TICKER Then
                                        saveQuote(Item.ID, quoteRecord)
                                        ImportfoundCurID = True
                                    End If
                                End If
                            Next

                            ' No item of the Import depot matched, so one is created for this
                            ' security and the row is then saved to it.
                            If ImportfoundCurID = False Then
                                Try
                                    dbconnection.Open()
                                    ' The item is first inserted under the placeholder name
                                    ' 'QCnew'; SCOPE_IDENTITY is the ID of this connection's
                                    ' insert, whatever other rows carry that name.
                                    dbcommand.CommandText = "Insert Items (DepotID,Item,WKN, ISIN, TICKER, CurID,Hide,Skip,ExcludeFromExport) Values (" & depotid & ", 'QCnew', @WKN, @ISIN, @TICKER,0,0,0,0)"
                                    ' The parameters are cleared first because the command is
                                    ' shared. If an earlier insert failed after AddWithValue, its
                                    ' parameters would still be attached, and the same names would
                                    ' be added twice.
                                    dbcommand.Parameters.Clear()
                                    dbcommand.Parameters.AddWithValue("@WKN", wkn)
                                    dbcommand.Parameters.AddWithValue("@ISIN", isin)
                                    dbcommand.Parameters.AddWithValue("@TICKER", ticker)
                                    temp = dbcommand.ExecuteNonQuery
                                    dbcommand.Parameters.Clear()

                                    dbcommand.CommandText = "SELECT SCOPE_IDENTITY()"
                                    ' result_id is the ID of the item just inserted. It is needed
                                    ' for both the name update and saveQuote.
                                    result_id = CInt(dbcommand.ExecuteScalar)
                                    ' The name from the row is set through a parameter, so any
                                    ' quotes in it cannot break the statement text.
                                    dbcommand.CommandText = "Update Items SET Item=@Item WHERE ID=" & result_id
                                    dbcommand.Parameters.AddWithValue("@Item", name)
                                    dbcommand.ExecuteNonQuery()
                                    dbcommand.Parameters.Clear()
                                    ' The new item is matched by the next rows of the same security.
                                    Start.ItemsTableAdapter.Fill(Start.QCDataSet.Items)

                                Catch ex As Exception
                                    LogExc(ex)
                                    ' Without its new item the row is not saved, so no quote
                                    ' goes to an earlier row's item.
                                    GoTo naechste
                                Finally
                                    dbconnection.Close()
                                End Try
                                ' This runs only after a successful insert, because the Catch
                                ' leaves through naechste. The connection is already closed, as
                                ' Finally runs first.
                                saveQuote(result_id, quoteRecord)
                            End If
                    End Select


' naechste is the common target for every skipped or finished row. A message is logged only if one
' was set.
naechste:
                    If error_msg <> "" Then Log(error_msg)
                Next

            End If
        End If

anfang:
        ' This cleanup runs on every path, including a failed open and a failed depot creation,
        ' and refreshes Start's tables after the changes.
        Start.Fill_Tables()
        Log(q(326))
        ResultClick()
        ' FileClose with no argument closes all files opened with FileOpen, including the import
        ' file that the row loop leaves open.
        FileClose()
        ' This ends the wait state begun by Start.WaitOn at the top of the method.
        Start.WaitOff()

    End Sub

End Class
