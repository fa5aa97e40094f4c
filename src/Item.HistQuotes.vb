' Downloads daily historical quotes for one item between Dat1 and Dat2 from up to three web
' sources (Yahoo, Ariva and boerse-online) and passes each parsed day to Start.Write_Hist. The
' item's HistSource decides whether the sections run in turn or only one runs. A section that
' yields nothing falls through the labels Schluss0 and Schluss1 to the next section, and the first
' section that finishes its scan ends the method. Each section picks a symbol from the row and
' maps the exchange index to its own code. It then downloads with DL2 into the shared string coll
' and cuts fields out of it by character position. The form stays disabled with a wait cursor for
' the whole run, and every Exit Sub restores the cursor and Enabled.
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Dat1 is the first day and Dat2 the last day requested; Form_ True reads the exchange index
    ''' from LookUpEdit1 instead of the row's StockExchange.
    ''' </summary>
    Public Sub Hist_Quotes(ByVal rowi As QCDataSet.QCviewRow, ByVal Form_ As Boolean, ByVal Dat1 As Date, ByVal Dat2 As Date)
        Dim BEStart As Integer
        Dim BEDay As Integer
        Dim BEEndM As Integer
        Dim BEEndJ As Integer
        Dim BESuffix As String

        Dim myyear, myear, mMonth, mDay, mymday As Integer
        Dim firstMonth, firstYear As String
        Dim found As Integer
        Dim ms As String
        Dim oyear, omonth, oday As Integer
        Dim iQ As Long
        Dim symbol_s As String
        Dim ticker As String
        Dim Wert As Double
        Dim Date1 As Date
        Dim close_ As Double
        Dim high_ As Double
        Dim low_ As Double
        Dim volume_ As Long
        Dim startp, populate_count, i_day, i_year, detonate_month, detonate_day, detonate_year As Integer
        Dim Schl_, Auf, Hoch, Til, Vol, Tief_, TiefEnd As Integer
        Dim MoM, Po As String
        Dim dMo1, dMo As Date
        Dim coll As String = ""
        found = 0
        ' The form is disabled while the loops below call DoEvents, so the screen keeps repainting
        ' but this form takes no input in the middle of a download.
        Me.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' HistSource 0 runs all three sections in order, 1 runs only Yahoo, 2 only Ariva and 3
        ' only boerse-online; any other value skips them all and ends at schluss.
        BEStart = Start.QCDataSet.Items.FindByID(rowi.Id).HistSource
        Log(q(647) & " " & rowi.Item)
        If BEStart = 0 Or BEStart = 1 Then
            If Form_ Then
                ' A null LookUpEdit1 value and a null StockExchange both count as exchange index
                ' 0, here and in the other two sections.
                If IsDBNull(LookUpEdit1.EditValue) Then
                    BEDay = 0
                Else
                    BEDay = Me.LookUpEdit1.EditValue
                End If
            Else
                If rowi.IsStockExchangeNull Then
                    BEDay = 0
                Else
                    BEDay = rowi.StockExchange
                End If
            End If
            ' Maps the index to the suffix appended to the Yahoo symbol; index 6 appends nothing
            ' and out-of-range values get ".DE". For example, index 1 with symbol 123456 queries
            ' 123456.F.
            Select Case BEDay
                Case 0
                    BESuffix = ".DE"
                Case 1
                    BESuffix = ".F"
                Case 2
                    BESuffix = ".SG"
                Case 3
                    BESuffix = ".MU"
                Case 4
                    BESuffix = ".D"
                Case 5
                    BESuffix = ".BE"
                Case 6
                    BESuffix = ""
                Case 7
                    BESuffix = ".VI"
                Case 8
                    BESuffix = ".DE"
                Case Else
                    BESuffix = ".DE"
            End Select

            ' A span of zero or fewer days ends the whole method here, even when HistSource 0
            ' would go on to try the other sources.
            If DateDiff(DateInterval.Day, Dat1, Dat2) <= 0 Then
                LogErr(q(428))
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Me.Enabled = True
                Exit Sub
            End If

            ' Takes the first non-empty value of WKN, ISIN and TICKER.
            ms = rowi.WKN
            If ms = "" Then ms = rowi.ISIN
            If ms = "" Then ms = rowi.TICKER


            If ms = "" Then
                LogErr("No Symbol")
            Else
                Dim URL, xoria As String

                URL = "http://de.finance.yahoo.com/q/hp?s=" & ms & BESuffix

                Log("URL Ticker : " & URL)
                ' A non-empty return from DL2 is treated as error text, and the page body arrives
                ' in coll, which every later download overwrites.
                xoria = DL2(URL, coll)
                If xoria <> "" Then
                    LogErr("Yahoo Hist Download: " & xoria)
                Else
                    Dim target As String = "table.csv?s="
                    ' This first page is used only to find the symbol for the CSV request: the
                    ' text between "table.csv?s=" and the next "&". A match at position 1 is
                    ' treated like no match.
                    myyear = InStr(1, coll, target)
                    If myyear < 2 Then
                        LogErr("Yahoo Hist Download: " & q(429))
                    Else
                        mMonth = InStr(myyear + Len(target), coll, "&", CompareMethod.Text)
                        ticker = Mid(coll, myyear + Len(target), mMonth - myyear - Len(target))
                        Log("Ticker: " & ticker)
                        dMo = Dat1
                        dMo1 = Dat2
                        ' Long spans are fetched in windows of at most 200 days; dMo to dMo1 is
                        ' the current window.
                        If DateDiff("d", dMo, Dat2) > 200 Then
                            dMo1 = DateAdd("d", 200, dMo)
                        End If



                        Prog.Minimum = 0
                        ' The maximum is a day count, but the bar below advances by a fixed step
                        ' per stored row.
                        Prog.Maximum = DateDiff("d", dMo, Dat2)

                        With Start.BarEditItem1
                            .EditValue = 0
                        End With
                        Do
                            symbol_s = rowi.Item
                            Log(symbol_s & " : " & q(430) & " " & dMo & " " & q(427) & " " & dMo1)
                            ' The CSV request takes the month minus one, so January is sent as 0,
                            ' while day and year are sent unchanged.
                            detonate_month = Month(dMo) - 1
                            detonate_day = Microsoft.VisualBasic.DateAndTime.Day(dMo)
                            detonate_year = Year(dMo)

                            omonth = Month(dMo1) - 1
                            oday = Microsoft.VisualBasic.DateAndTime.Day(dMo1)
                            oyear = Year(dMo1)

                            URL = "http://ichart.yahoo.com/table.csv?s=" & Trim(ticker) & "&d=" & omonth & "&e=" & oday & "&f=" & oyear & "&g=d&a=" & detonate_month & "&b=" & detonate_day & "&c=" & detonate_year & "&ignore=.csv"

                            Log(q(431) & "," & symbol_s & ", [" & ms & "], URL: " & URL)
                            Log("URL=" & URL)

                            xoria = DL2(URL, coll)

                            ' An empty body counts as a failure even when DL2 reports none. The
                            ' method then jumps to the next source, and rows stored from earlier
                            ' windows remain.
                            If xoria <> "" Or coll = "" Then
                                If coll = "" Then xoria = "No Source"
                                LogErr("Yahoo Hist Download: " & xoria)
                                GoTo Schluss0
                            Else

                                startp = 1
                                populate_count = 1
                                i_year = 0
                                firstMonth = ""
                                firstYear = ""
                                ' following get out all the data by the date
                                Do
                                    ' Each row is located by its first "-". The date is read as
                                    ' yyyy-mm-dd starting four characters before it, so for
                                    ' 2011-09-09 the year is at startp, the month at startp+5 and
                                    ' the day at startp+8. When no dash is left, InStr returns 0
                                    ' and startp becomes -4, which ends the window, as does a
                                    ' "<!--".
                                    startp = InStr(populate_count, coll, "-", CompareMethod.Text)
                                    startp = startp - 4
                                    If startp < 0 Then Exit Do
                                    If Mid(coll, startp, 4) = "<!--" Then Exit Do
                                    ' Comma positions after the date: mDay first, mMonth second,
                                    ' myear third, populate_count fourth, BEEndJ fifth, and BEEndM
                                    ' one before the sixth. The fields between them are columns 1
                                    ' to 5. populate_count is also where the next dash search
                                    ' starts, so the scan moves forward row by row.
                                    mDay = InStr(startp, coll, ",", CompareMethod.Text)
                                    mMonth = InStr(mDay + 1, coll, ",", CompareMethod.Text)
                                    myear = InStr(mMonth + 1, coll, ",", CompareMethod.Text)
                                    populate_count = InStr(myear + 1, coll, ",", CompareMethod.Text)
                                    mymday = InStr(populate_count + 1, coll, ",", CompareMethod.Text) - 1
                                    BEEndJ = mymday + 1
                                    BEEndM = InStr(BEEndJ + 1, coll, ",", CompareMethod.Text) - 1
                                    i_day = Mid(coll, startp + 8, 2)
                                    MoM = Mid(coll, startp + 5, 2)
                                    Po = Mid(coll, startp, 4)

                                    If i_year = 0 Then i_year = i_day
                                    If firstMonth = "" Then firstMonth = MoM
                                    If firstYear = "" Then firstYear = Po
                                    ' A row that does not parse (an error page or malformed text)
                                    ' ends the source like an empty answer, through Schluss0.
                                    Try
                                        ' The date is rebuilt as dd.mm.yyyy and parsed with de-DE,
                                        ' so the result does not depend on the regional setting.
                                        Date1 = Date.Parse(i_day & "." & MoM & "." & Po, System.Globalization.CultureInfo.CreateSpecificCulture("de-de"))
                                        ' Appending "20:01:00" and converting back gives each
                                        ' stored day the time 20:01, as in the other two sections.
                                        Date1 = Date1 & " " & TimeValue("20:01:00")

                                        ' Write_Hist gets column 4 as both the second and sixth
                                        ' arguments, column 5 fourth, column 1 fifth, column 3
                                        ' seventh and column 2 eighth. Val reads the leading
                                        ' number of each field.
                                        xoria = Start.Write_Hist(rowi, Val(Mid(coll, populate_count + 1, BEEndJ - populate_count - 1)), Date1, Val(Mid(coll, BEEndJ + 1, BEEndM - BEEndJ)), Val(Mid(coll, mDay + 1, mMonth - mDay - 1)), Val(Mid(coll, populate_count + 1, BEEndJ - populate_count - 1)), Val(Mid(coll, myear + 1, populate_count - myear - 1)), Val(Mid(coll, mMonth + 1, myear - mMonth - 1)))
                                    Catch ex As Exception
                                        LogExc(ex)
                                        GoTo Schluss0
                                    End Try

                                    ' A row that Write_Hist refuses is only logged, and the scan
                                    ' continues with the next row.
                                    If xoria = "ok" Then
                                        Log(symbol_s & ": " & Date1)
                                    Else
                                        LogErr(xoria)
                                    End If
                                    With Start.BarEditItem1
                                        .EditValue = .EditValue + 1.4
                                    End With
                                    ' DoEvents keeps the progress bar repainting; any exception it
                                    ' raises is ignored.
                                    Try
                                        My.Application.DoEvents()
                                    Catch ex As Exception

                                    End Try
                                Loop

                            End If
                            ' Trace with Dat1 as day 0 and Dat2 as day 450: the windows are 0–200
                            ' and 200–400, then 400–600 is clipped to 450 because only 50 days
                            ' remain, and the next check (50 not above 200) ends the loop.
                            ' Neighbouring windows share their boundary day.
                            If DateDiff("d", dMo, Dat2) > 200 Then
                                dMo = dMo1
                                dMo1 = DateAdd("d", 200, dMo1)
                                If DateDiff("d", dMo, Dat2) < 200 Then dMo1 = Dat2
                            Else
                                Exit Do
                            End If
                        Loop
                        With Start.BarEditItem1
                            .EditValue = 0
                        End With
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Log(q(435) & " Yahoo.")
                        Me.Enabled = True
                        Exit Sub
                    End If
                End If
            End If
        End If
Schluss0:
        ' This is reached by falling through from the Yahoo section or directly when HistSource is
        ' 2. With HistSource 1, this section and the next are skipped and the method ends at
        ' schluss.
        If BEStart = 0 Or BEStart = 2 Then
            ms = rowi.WKN
            If ms = "" Then ms = rowi.ISIN
            If ms = "" Then ms = rowi.TICKER

            If ms = "" Then
                LogErr("No Symbol (ISIN or Ticker)")
            Else
                If Form_ Then
                    If IsDBNull(LookUpEdit1.EditValue) Then
                        BEDay = 0
                    Else
                        BEDay = Me.LookUpEdit1.EditValue
                    End If
                Else
                    If rowi.IsStockExchangeNull Then
                        BEDay = 0
                    Else
                        BEDay = rowi.StockExchange
                    End If
                End If
                ' Ariva takes a numeric exchange id. Index 9 has an entry only in this mapping,
                ' and unknown indexes get "6".
                Select Case BEDay
                    Case 0
                        BESuffix = "6"
                    Case 1
                        BESuffix = "1"
                    Case 2
                        BESuffix = "5"
                    Case 3
                        BESuffix = "4"
                    Case 4
                        BESuffix = "0"
                    Case 5
                        BESuffix = "17"
                    Case 6
                        BESuffix = "85"
                    Case 7
                        BESuffix = "6"
                    Case 8
                        BESuffix = "8"
                    Case 9
                        BESuffix = "130"

                    Case Else
                        BESuffix = "6"
                End Select
                Dim URL As String
                URL = "http://www.ariva.de/quote/historic.m?a=" & ms
                Log("URL=" & URL)

                dMo = Dat1
                dMo1 = Dat2
                symbol_s = rowi.Item
                Prog.Minimum = 0
                Prog.Maximum = DateDiff("d", dMo, Dat2)

                With Start.BarEditItem1
                    .EditValue = 0
                End With
                Dim xoria As String
                ' The first request by symbol returns a page from which the security id for the
                ' CSV request is cut: the text after "secu=" up to the next double quote.
                xoria = DL2(URL, coll)
                If xoria <> "" Or coll = "" Then
                    LogErr(xoria)
                Else

                    startp = 1
                    populate_count = 1

                    ' If "secu=" is missing, InStr's 0 plus 5 gives 5. If no quote follows, the
                    ' length passed to Mid turns negative and Mid throws, which is caught below
                    ' and moves on to the next source.
                    startp = InStr(startp, coll, "secu=", CompareMethod.Text) + 5
                    populate_count = InStr(startp, coll, Chr(34), CompareMethod.Text)
                    'http://www.ariva.de/quote/historic/historic.csv?secu=26666&boerse_id=1&clean_split=1&clean_payout=0&clean_bezug=0&min_time=1.1.2008&max_time=3.12.2008&trenner=%3B&go=Download
                    Try
                        ms = Mid(coll, startp, populate_count - startp)
                    Catch ex As Exception
                        LogErr(ex.Message)
                        GoTo Schluss1
                    End Try

                    ' The whole range goes in one request, with unpadded d.m.yyyy dates such as
                    ' 3.12.2008; %3B asks for a semicolon separator.
                    URL = "http://www.ariva.de/quote/historic/historic.csv?secu=" & ms & "&boerse_id=" & BESuffix & "&clean_split=1&clean_payout=0&clean_bezug=0&min_time=" & dMo.Day & "." & dMo.Month & "." & dMo.Year & "&max_time=" & dMo1.Day & "." & dMo1.Month & "." & dMo1.Year & "&trenner=%3B&go=Download"
                    Log("URL=" & URL)

                    xoria = DL2(URL, coll)
                    ' Quotes are stripped and the text is split on LF; Zeilen(0), the header, is
                    ' skipped because the loop starts at 1.
                    coll = Replace(coll, Chr(34), "")
                    Dim Zeilen() As String = Split(coll, vbLf)

                    If xoria <> "" Then
                        LogErr(xoria)
                    Else
                        ' A UBound of 1 or less, such as "header" plus a trailing LF, counts as no
                        ' data and goes on to the next source; so does a single line after the
                        ' header.
                        If UBound(Zeilen) <= 1 Then
                            GoTo Schluss1
                        End If
                        ' From here on, the progress range counts CSV lines instead of days.
                        Prog.Maximum = UBound(Zeilen)
                        For iQ = 1 To UBound(Zeilen)
                            Dim HistData() As String = Split(Zeilen(iQ), ";")
                            Try
                                ' A line whose first field is not a German date, such as the empty
                                ' piece after a trailing LF, is skipped, and so is a line dated
                                ' today.
                                Date1 = Date.Parse(HistData(0), System.Globalization.CultureInfo.CreateSpecificCulture("de-de"))
                            Catch ex As Exception
                                GoTo hops
                            End Try
                            If Date1 = Now.Date Then GoTo hops
                            Date1 = Date1 & " " & TimeValue("20:01:00")
                            Try
                                ' Each numeric column is parsed as German. A missing column or
                                ' unreadable text gives 0 for that field rather than dropping the
                                ' row.
                                high_ = Double.Parse(HistData(1), System.Globalization.CultureInfo.CreateSpecificCulture("de-de"))
                            Catch ex As Exception
                                high_ = 0
                            End Try
                            Try
                                close_ = Double.Parse(HistData(2), System.Globalization.CultureInfo.CreateSpecificCulture("de-de"))
                            Catch ex As Exception
                                close_ = 0
                            End Try
                            Try
                                low_ = Double.Parse(HistData(3), System.Globalization.CultureInfo.CreateSpecificCulture("de-de"))
                            Catch ex As Exception
                                low_ = 0
                            End Try
                            Try
                                Wert = Double.Parse(HistData(4), System.Globalization.CultureInfo.CreateSpecificCulture("de-de"))
                            Catch ex As Exception
                                Wert = 0
                            End Try
                            Try
                                ' Int truncates the volume text to a whole number before
                                ' Long.Parse.
                                volume_ = Long.Parse(Int(HistData(5)), System.Globalization.CultureInfo.CreateSpecificCulture("de-de"))
                            Catch ex As Exception
                                volume_ = 0
                            End Try

                            ' Column 4 (Wert) goes in as both the second and sixth arguments,
                            ' matching the argument positions used in the Yahoo section.
                            xoria = Start.Write_Hist(rowi, Wert, Date1, volume_, high_, Wert, low_, close_)

                            If xoria = "ok" Then
                                Log(symbol_s & ": " & Date1 & " " & Wert)
                            Else
                                LogErr(xoria)
                            End If
                            Start.BarEditItem1.EditValue = iQ
hops:
                            My.Application.DoEvents()
                        Next

                        With Start.BarEditItem1
                            .EditValue = 0
                        End With
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Log(q(435) & " Ariva.")
                        Me.Enabled = True
                        Exit Sub
                    End If
                End If
            End If
        End If
Schluss1:
        ' This section uses ISIN, then TICKER; WKN is not used here.
        If BEStart = 0 Or BEStart = 3 Then


            ms = rowi.ISIN
            If ms = "" Then ms = rowi.TICKER

            If ms = "" Then
                LogErr("No Symbol (ISIN or Ticker)")
                GoTo schluss
            End If
            If Form_ Then
                If IsDBNull(LookUpEdit1.EditValue) Then
                    BEDay = 0
                Else
                    BEDay = Me.LookUpEdit1.EditValue
                End If
            Else
                If rowi.IsStockExchangeNull Then
                    BEDay = 0
                Else
                    BEDay = rowi.StockExchange
                End If
            End If
            ' Unknown indexes fall back to XETRA, as do indexes 0, 6 and 7.
            Select Case BEDay
                Case 0
                    BESuffix = "XETRA"
                Case 1
                    BESuffix = "FSE"
                Case 2
                    BESuffix = "STU"
                Case 3
                    BESuffix = "MUN"
                Case 4
                    BESuffix = "DUS"
                Case 5
                    BESuffix = "BER"
                Case 6
                    BESuffix = "XETRA"
                Case 7
                    BESuffix = "XETRA"
                Case 8
                    BESuffix = "INVF"


                Case Else
                    BESuffix = "XETRA"
            End Select
            dMo = Dat1
            dMo1 = Dat2
            Dim URL As String

            URL = "http://www.boerse-online.de/kurse-tools/historische-kurse/?do=historie&"
            ' The query key follows the field that supplied ms: "isin=" when the ISIN was used,
            ' otherwise "symbol=".
            If ms = rowi.ISIN Then
                URL = URL & "isin="
            Else
                URL = URL & "symbol="
            End If
            URL = URL & ms & "&land=276&boerse=" & BESuffix
            ' Day and month are padded to two digits, so day 5 is sent as 05; the year is sent in
            ' full.
            URL = URL & "&starttag=" & Format(Microsoft.VisualBasic.DateAndTime.Day(dMo), "00")
            URL = URL & "&startmonat=" & Format(Month(dMo), "00")
            URL = URL & "&startjahr=" & Year(dMo)

            URL = URL & "&endtag=" & Format(Microsoft.VisualBasic.DateAndTime.Day(dMo1), "00")
            URL = URL & "&endmonat=" & Format(Month(dMo1), "00")
            URL = URL & "&endjahr=" & Year(dMo1)

            symbol_s = rowi.Item
            Prog.Minimum = 0
            Prog.Maximum = DateDiff("d", dMo, Dat2)

            With Start.BarEditItem1
                .EditValue = 0
            End With

            Log("URL=" & URL)

            ' Any exception in the download or the scan, such as a cell that Double.Parse rejects,
            ' goes to the Catch. It is logged and the method ends at schluss without the success
            ' message, keeping the rows already written.
            Try

                Dim xoria As String
                xoria = DL2(URL, coll)
                If xoria <> "" Then
                    LogErr(xoria)
                    GoTo schluss
                End If

                startp = 1
                populate_count = 0
                ' The quote table is looked for after the text "Volumen"; if it is absent, nothing
                ' is parsed.
                BEEndM = InStr(startp, coll, "Volumen", CompareMethod.Text)
                If BEEndM < 1 Then
                    LogErr("BO Hist. Download: No quotes.")
                    GoTo schluss
                End If
                Do

                    ' Each pass starts at BEEndM, the end of the previous row. The date is
                    ' expected as dd.mm.yyyy right after the first "&nbsp;" that follows the next
                    ' "<tr>". If the third character is not ".", the loop ends, and that ending
                    ' counts as success below.
                    BEEndM = InStr(BEEndM, coll, "<tr>", CompareMethod.Text)

                    startp = InStr(BEEndM, coll, "&nbsp;", CompareMethod.Text)

                    startp = startp + 6

                    If startp < 0 Then Exit Do 'No more Date
                    If Not Mid(coll, startp + 2, 1) = "." Then Exit Do 'No date
                    Try
                        i_day = Mid(coll, startp, 2)
                        MoM = Mid(coll, startp + 3, 2)
                        Po = Mid(coll, startp + 6, 4)
                    Catch ex As Exception
                        LogErr("BO Hist. Download: No quotes.")
                        GoTo schluss
                    End Try
                    '<tr class="zahldunkel"><td><a href="/kurse-tools/historische-kurse/?do=historie&symbol=SYW&land=276&boerse=INVEST&starttag=10&startmonat=01&startjahr=2011&endtag=14&endmonat=09&endjahr=2011" alt="Kursdaten zum Produkt/Basisdaten" title="Kursdaten zum Produkt/Basisdaten"> 09.09.2011</a></td>
                    ' <td class="zahldunkel right">&nbsp;13,70&nbsp;</td><td class="zahldunkel right">&nbsp;13,65&nbsp;</td><td class="zahldunkel right">&nbsp;13,65&nbsp;</td>
                    ' <td class="zahldunkel right">&nbsp;0&nbsp;</td><td class="zahldunkel right">&nbsp;0,00&nbsp;</td><td class="zahldunkel right">&nbsp;0&nbsp;</td>

                    Schl_ = InStr(startp, coll, "&nbsp;", CompareMethod.Text) + 6
                    ' Four cells are each wrapped in "&nbsp;": a field starts 6 past its opening
                    ' marker and ends at its closing marker. Schl_/Auf cover the first cell,
                    ' Hoch/Til the second, BEEndJ/Vol the third and Tief_/TiefEnd the fourth. For
                    ' example, "&nbsp;13,70&nbsp;" yields 13,70, which parses as 13.7.
                    Auf = InStr(Schl_, coll, "&nbsp;", CompareMethod.Text)
                    Hoch = InStr(Auf + 1, coll, "&nbsp;", CompareMethod.Text) + 6
                    Til = InStr(Hoch + 1, coll, "&nbsp;", CompareMethod.Text)
                    BEEndJ = InStr(Til + 1, coll, "&nbsp;", CompareMethod.Text) + 6
                    Vol = InStr(BEEndJ + 1, coll, "&nbsp;", CompareMethod.Text)
                    Tief_ = InStr(Vol + 1, coll, "&nbsp;", CompareMethod.Text) + 6
                    TiefEnd = InStr(Tief_ + 1, coll, "&nbsp;", CompareMethod.Text)
                    ' The volume is taken from 7 past the next right"> up to the following
                    ' "&nbsp;". BEEndM then becomes the start of the next row search.
                    mymday = InStr(TiefEnd + 1, coll, "right"">", CompareMethod.Text) + 7
                    BEEndM = InStr(mymday + 1, coll, "&nbsp;", CompareMethod.Text) 'end volume

                    ' The page's dates and numbers are German, so they are parsed with de-DE as
                    ' in the other sources, whatever the regional setting.
                    Dim de As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("de-de")
                    Date1 = Date.Parse(i_day & "." & MoM & "." & Po, de)
                    Date1 = Date1 & " " & TimeValue("20:01:00")

                    ' Write_Hist gets the second cell as both the second and sixth arguments, the
                    ' volume fourth, the first cell fifth, the fourth cell seventh and the third
                    ' cell eighth.
                    xoria = Start.Write_Hist(rowi, Double.Parse(Mid(coll, Hoch, Til - Hoch), de), Date1, Double.Parse(Mid(coll, mymday, BEEndM - mymday), de), Double.Parse(Mid(coll, Schl_, Auf - Schl_), de), Double.Parse(Mid(coll, Hoch, Til - Hoch), de), Double.Parse(Mid(coll, Tief_, TiefEnd - Tief_), de), Double.Parse(Mid(coll, BEEndJ, Vol - BEEndJ), de))

                    If xoria = "ok" Then
                        Log(symbol_s & ": " & Date1)
                    Else
                        LogErr(xoria)
                    End If

                    With Start.BarEditItem1
                        .EditValue = .EditValue + 1.4
                    End With
                    My.Application.DoEvents()
                Loop

            Catch ex As Exception
                LogExc(ex)
                GoTo schluss
            End Try

            With Start.BarEditItem1
                .EditValue = 0
            End With

            Me.Cursor = System.Windows.Forms.Cursors.Default
            Log(q(435) & " BO.")
            Me.Enabled = True
            Exit Sub

        End If
' This is the common end after a failure, reached when the source that ran last produced no
' complete scan; it clears the progress bar and re-enables the form.
schluss:
        With Start.BarEditItem1
            .EditValue = 0
        End With

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enabled = True
        Exit Sub
    End Sub

End Class
