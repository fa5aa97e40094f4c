' Stand-in for the web sites the program downloads from: the pages, each built from the request
' and the data (SiteData) in the form the program's readers expect.
'   servers.example/servers.txt                 server list (Start.Check_Servers)
'   kurse.example/kurs?wkn=, quotes.example/quote?isin=
'                                               quote pages of the servers in servers.txt (Update_item)
'   fx.example/rate?sym=                        currency page of a server (Configform.Download_Update_Currency)
'   de.finance.yahoo.com/q/hp, ichart.yahoo.com/table.csv
'   www.ariva.de/quote/historic.m, .../historic/historic.csv
'   www.boerse-online.de/kurse-tools/historische-kurse/
'                                               the three historic sources (Item.Hist_Quotes)
'   the feed URLs of data/feeds.csv             RSS 2.0 feeds (Start.Update_News)
'   version-check.example/version.txt, version-old.example/version.txt
'                                               version check (Subs.Get_DLversion)
' Anything else, and any page for an unknown security, exchange or date, gets 404.
Imports System.Collections.Specialized
Imports System.Web

Public Module Sites
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly De As CultureInfo = CultureInfo.GetCultureInfo("de-DE")
    Private ReadOnly En As CultureInfo = CultureInfo.GetCultureInfo("en-US")
    Private Const Html As String = "text/html; charset=utf-8"
    Private Const Text As String = "text/plain; charset=utf-8"

    ''' <summary>The page for url, or Nothing when there is none.</summary>
    Public Function Page(url As Uri, d As SiteData) As Answer
        Dim q As NameValueCollection = HttpUtility.ParseQueryString(url.Query)
        Try
            Select Case url.Host.ToLowerInvariant() & url.AbsolutePath
                Case "servers.example/servers.txt" : Return ServerList(d)
                Case "version-check.example/version.txt", "version-old.example/version.txt"
                    Return New Answer(Text, d.Stamp().ToString("yyyy-MM-dd HH:mm:ss", Inv))
                Case "kurse.example/kurs" : Return QuotePageDe(d, q("wkn"))
                Case "quotes.example/quote" : Return QuotePageEn(d, q("isin"))
                Case "fx.example/rate" : Return CurrencyPage(d, q("sym"))
                Case "de.finance.yahoo.com/q/hp" : Return YahooLookup(d, q("s"))
                Case "ichart.yahoo.com/table.csv" : Return YahooCsv(d, q)
                Case "www.ariva.de/quote/historic.m" : Return ArivaLookup(d, q("a"))
                Case "www.ariva.de/quote/historic/historic.csv" : Return ArivaCsv(d, q)
                Case "www.boerse-online.de/kurse-tools/historische-kurse/" : Return BoersePage(d, q)
            End Select
            Dim feed As String() = d.FindFeed(url)
            If feed IsNot Nothing Then Return Rss(d, feed)
        Catch ex As FormatException
            ' a date or number in the query that does not parse
        Catch ex As ArgumentOutOfRangeException
            ' a day or month out of range
        End Try
        Return Nothing
    End Function

    ' ----------------------------------------------------------------- server list

    ''' <summary>servers.txt: a stamp line, then per server ":ZID:" and its fields, each ended by "||",
    ''' the line ended by "__" (the order Check_Servers reads).</summary>
    Private Function ServerList(d As SiteData) As Answer
        Dim sb As New StringBuilder()
        sb.Append(d.Stamp("servers.def").ToString("yyyyMMddHHmmss", Inv)).Append(vbLf)
        For Each def As KeyValuePair(Of String, Dictionary(Of String, String)) In d.ServerDefs()
            Dim f As Dictionary(Of String, String) = def.Value
            Dim parts As New List(Of String) From {f("Name"), f("URL"), f("Comment"), f("Thousand"), f("Decimal"), f("Extra"), f("Conv")}
            For Each field As String In {"Price", "Day", "Month", "Year", "Hour", "Minute", "Volume", "Open", "Close", "High", "Low"}
                Dim markers() As String = f(field).Split("|"c)
                If markers.Length <> 6 Then Throw New InvalidDataException("servers.def [" & def.Key & "] " & field & ": String1|String2|String3|String4|Html|Number")
                parts.AddRange(markers)
            Next
            sb.Append(":").Append(def.Key).Append(":").Append(String.Join("||", parts)).Append("||__").Append(vbLf)
        Next
        Return New Answer(Text, sb.ToString())
    End Function

    ' ----------------------------------------------------------------- quote and currency pages

    Private Function Num(value As Double, culture As CultureInfo) As String
        Return value.ToString("#,##0.00##", culture)
    End Function

    Private Function Vol(q As DayQuote, culture As CultureInfo) As String
        If q.Volume = "" Then Return "N/A"
        Return Long.Parse(q.Volume, Inv).ToString("#,##0", culture)
    End Function

    ''' <summary>Quote page by WKN with German numbers (server 1 of servers.def).</summary>
    Private Function QuotePageDe(d As SiteData, id As String) As Answer
        Dim s As Security = d.FindSecurity(id)
        If s Is Nothing Then Return Nothing
        Dim q As DayQuote = d.LastQuote(s.Ticker)
        If q Is Nothing Then Return Nothing
        Dim t() As String = q.Time.Split(":"c)
        Return New Answer(Html,
            "<html><head><title>" & Enc(s.Name) & " - Kurs</title></head><body>" & vbLf &
            "<h1>" & Enc(s.Name) & "</h1>" & vbLf & "<table>" & vbLf &
            "<tr><td>WKN</td><td id=""wkn"">" & s.WKN & "</td></tr>" & vbLf &
            "<tr><td>ISIN</td><td id=""isin"">" & s.ISIN & "</td></tr>" & vbLf &
            "<tr><td>Kurs</td><td id=""kurs"">" & Num(q.Close, De) & "</td></tr>" & vbLf &
            "<tr><td>Datum</td><td><span id=""tag"">" & q.Day.ToString("dd", Inv) & "</span>.<span id=""monat"">" & q.Day.ToString("MM", Inv) &
                "</span>.<span id=""jahr"">" & q.Day.ToString("yyyy", Inv) & "</span></td></tr>" & vbLf &
            "<tr><td>Zeit</td><td><span id=""stunde"">" & t(0) & "</span>:<span id=""minute"">" & t(1) & "</span></td></tr>" & vbLf &
            "<tr><td>Er&ouml;ffnung</td><td id=""eroeffnung"">" & Num(q.Open, De) & "</td></tr>" & vbLf &
            "<tr><td>Hoch</td><td id=""hoch"">" & Num(q.High, De) & "</td></tr>" & vbLf &
            "<tr><td>Tief</td><td id=""tief"">" & Num(q.Low, De) & "</td></tr>" & vbLf &
            "<tr><td>Schluss</td><td id=""schluss"">" & Num(q.Close, De) & "</td></tr>" & vbLf &
            "<tr><td>St&uuml;ck</td><td id=""stueck"">" & Vol(q, De) & "</td></tr>" & vbLf &
            "</table></body></html>" & vbLf)
    End Function

    ''' <summary>Quote page by ISIN with English numbers and a US date (server 2 of servers.def).</summary>
    Private Function QuotePageEn(d As SiteData, id As String) As Answer
        Dim s As Security = d.FindSecurity(id)
        If s Is Nothing Then Return Nothing
        Dim q As DayQuote = d.LastQuote(s.Ticker)
        If q Is Nothing Then Return Nothing
        Return New Answer(Html,
            "<html><head><title>" & Enc(s.Name) & " quote</title></head><body>" & vbLf &
            "<h2>" & Enc(s.Name) & " (" & s.Ticker & ")</h2>" & vbLf & "<table class=""quote"">" & vbLf &
            "<tr><th>ISIN</th><td>" & s.ISIN & "</td></tr>" & vbLf &
            "<tr><th>Last</th><td>" & Num(q.Close, En) & "</td></tr>" & vbLf &
            "<tr><th>Date</th><td>" & q.Day.ToString("MM'/'dd'/'yyyy", Inv) & "</td></tr>" & vbLf &
            "<tr><th>Time</th><td>" & q.Time & "</td></tr>" & vbLf &
            "<tr><th>Open</th><td>" & Num(q.Open, En) & "</td></tr>" & vbLf &
            "<tr><th>High</th><td>" & Num(q.High, En) & "</td></tr>" & vbLf &
            "<tr><th>Low</th><td>" & Num(q.Low, En) & "</td></tr>" & vbLf &
            "<tr><th>Close</th><td>" & Num(q.Close, En) & "</td></tr>" & vbLf &
            "<tr><th>Volume</th><td>" & Vol(q, En) & "</td></tr>" & vbLf &
            "</table></body></html>" & vbLf)
    End Function

    ''' <summary>Currency page: the latest rate of one symbol (server 3 of servers.def).</summary>
    Private Function CurrencyPage(d As SiteData, symbol As String) As Answer
        If String.IsNullOrEmpty(symbol) Then Return Nothing
        Dim r As Tuple(Of Date, Double) = d.LastRate(symbol)
        If r Is Nothing Then Return Nothing
        Return New Answer(Html,
            "<html><head><title>" & Enc(symbol.ToUpperInvariant()) & " rate</title></head><body><table>" & vbLf &
            "<tr><td>Currency</td><td class=""sym"">" & Enc(symbol.ToUpperInvariant()) & "</td></tr>" & vbLf &
            "<tr><td>Date</td><td>" & r.Item1.ToString("yyyy-MM-dd", Inv) & "</td></tr>" & vbLf &
            "<tr><td>Rate</td><td class=""rate"">" & r.Item2.ToString("#,##0.0000", En) & "</td></tr>" & vbLf &
            "</table></body></html>" & vbLf)
    End Function

    ' ----------------------------------------------------------------- historic source 1: lookup page, then CSV

    ''' <summary>Splits "ID.SUFFIX" into the security and the exchange of that suffix ("" = no suffix).</summary>
    Private Function YahooSymbol(d As SiteData, s As String, ByRef sec As Security, ByRef suffix As String, ByRef exchange As String) As Boolean
        If String.IsNullOrEmpty(s) Then Return False
        For Each ex As KeyValuePair(Of String, String) In d.Exchanges("yahoo")
            If ex.Key = "" Then
                sec = d.FindSecurity(s)
            ElseIf s.EndsWith(ex.Key, StringComparison.OrdinalIgnoreCase) Then
                sec = d.FindSecurity(s.Substring(0, s.Length - ex.Key.Length))
            Else
                sec = Nothing
            End If
            If sec IsNot Nothing Then
                suffix = ex.Key
                exchange = ex.Value
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>The history page of a symbol: links the CSV of its whole range under its ticker.</summary>
    Private Function YahooLookup(d As SiteData, s As String) As Answer
        Dim sec As Security = Nothing, suffix As String = "", exchange As String = ""
        If Not YahooSymbol(d, s, sec, suffix, exchange) Then Return Nothing
        Dim all As List(Of DayQuote) = d.Quotes(sec.Ticker)
        If all.Count = 0 Then Return Nothing
        Dim d1 As Date = all.First().Day, d2 As Date = all.Last().Day
        Dim link As String = "http://ichart.yahoo.com/table.csv?s=" & sec.Ticker & suffix &
            "&amp;a=" & (d1.Month - 1) & "&amp;b=" & d1.Day & "&amp;c=" & d1.Year &
            "&amp;d=" & (d2.Month - 1) & "&amp;e=" & d2.Day & "&amp;f=" & d2.Year & "&amp;g=d&amp;ignore=.csv"
        Return New Answer(Html,
            "<html><head><title>" & Enc(sec.Name) & " (" & sec.Ticker & suffix & ") - Historische Kurse</title></head><body>" & vbLf &
            "<h1>" & Enc(sec.Name) & " (" & sec.Ticker & suffix & ")</h1>" & vbLf &
            "<p>B&ouml;rse: " & Enc(exchange) & ", " & d1.ToString("dd.MM.yyyy", Inv) & " - " & d2.ToString("dd.MM.yyyy", Inv) & "</p>" & vbLf &
            "<p><a href=""" & link & """>Tabellenkalkulation herunterladen</a></p>" & vbLf &
            "</body></html>" & vbLf)
    End Function

    ''' <summary>Daily quotes of s from a/b/c to d/e/f (month from 0), newest first:
    ''' Date,Open,High,Low,Close,Volume,Adj Close.</summary>
    Private Function YahooCsv(d As SiteData, q As NameValueCollection) As Answer
        Dim sec As Security = Nothing, suffix As String = "", exchange As String = ""
        If Not YahooSymbol(d, q("s"), sec, suffix, exchange) Then Return Nothing
        Dim d1 As New Date(CInt(q("c")), CInt(q("a")) + 1, CInt(q("b")))
        Dim d2 As New Date(CInt(q("f")), CInt(q("d")) + 1, CInt(q("e")))
        Dim sb As New StringBuilder("Date,Open,High,Low,Close,Volume,Adj Close" & vbLf)
        For Each r As DayQuote In d.QuotesBetween(sec.Ticker, d1, d2)
            sb.Append(r.Day.ToString("yyyy-MM-dd", Inv)).Append(",").Append(r.Open.ToString("0.00##", Inv)).Append(",").
               Append(r.High.ToString("0.00##", Inv)).Append(",").Append(r.Low.ToString("0.00##", Inv)).Append(",").
               Append(r.Close.ToString("0.00##", Inv)).Append(",").Append(If(r.Volume = "", "0", r.Volume)).Append(",").
               Append(r.Close.ToString("0.00##", Inv)).Append(vbLf)
        Next
        Return New Answer("text/csv; charset=utf-8", sb.ToString())
    End Function

    ' ----------------------------------------------------------------- historic source 2: lookup page, then CSV

    ''' <summary>The history page of a WKN, ISIN or ticker: links the CSV by the site's security id.</summary>
    Private Function ArivaLookup(d As SiteData, id As String) As Answer
        Dim sec As Security = d.FindSecurity(id)
        If sec Is Nothing Then Return Nothing
        Return New Answer(Html,
            "<html><head><title>" & Enc(sec.Name) & " - Historische Kurse</title></head><body>" & vbLf &
            "<h1>" & Enc(sec.Name) & "</h1>" & vbLf &
            "<p>WKN: " & sec.WKN & " ISIN: " & sec.ISIN & " Symbol: " & sec.Ticker & "</p>" & vbLf &
            "<p><a href=""/quote/historic/historic.csv?secu=" & sec.Secu & """>Kurse als CSV-Datei</a></p>" & vbLf &
            "</body></html>" & vbLf)
    End Function

    ''' <summary>Daily quotes of secu at boerse_id from min_time to max_time (d.M.yyyy), newest first,
    ''' German numbers, separated by trenner: Datum;Erster;Hoch;Tief;Schlusskurs;Stuecke;Volumen.</summary>
    Private Function ArivaCsv(d As SiteData, q As NameValueCollection) As Answer
        Dim sec As Security = d.FindSecurityBySecu(q("secu"))
        If sec Is Nothing OrElse q("boerse_id") Is Nothing OrElse Not d.Exchanges("ariva").ContainsKey(q("boerse_id")) Then Return Nothing
        Dim d1 As Date = Date.ParseExact(q("min_time"), "d.M.yyyy", Inv)
        Dim d2 As Date = Date.ParseExact(q("max_time"), "d.M.yyyy", Inv)
        Dim sep As String = If(q("trenner"), ";")
        Dim sb As New StringBuilder(String.Join(sep, {"Datum", "Erster", "Hoch", "Tief", "Schlusskurs", "Stuecke", "Volumen"}) & vbLf)
        For Each r As DayQuote In d.QuotesBetween(sec.Ticker, d1, d2)
            Dim pieces As Long = If(r.Volume = "", 0, Long.Parse(r.Volume, Inv))
            sb.Append(String.Join(sep, {r.Day.ToString("yyyy-MM-dd", Inv), r.Open.ToString("0.00##", De), r.High.ToString("0.00##", De),
                                        r.Low.ToString("0.00##", De), r.Close.ToString("0.00##", De), pieces.ToString(Inv),
                                        (r.Close * pieces).ToString("0.00", De)})).Append(vbLf)
        Next
        Return New Answer("text/csv; charset=utf-8", sb.ToString())
    End Function

    ' ----------------------------------------------------------------- historic source 3: HTML table

    ''' <summary>Daily quotes of isin= (or symbol=) at boerse= from starttag.startmonat.startjahr to
    ''' endtag.endmonat.endjahr, newest first, as an HTML table: a header row ending in "Volumen", then
    ''' per day a row "&lt;tr&gt;" with the date cell and open, close, high, low, volume cells, each value
    ''' between "&amp;nbsp;" marks (volume after right"&gt;), then a closing row that holds no date.</summary>
    Private Function BoersePage(d As SiteData, q As NameValueCollection) As Answer
        If q("do") <> "historie" Then Return Nothing
        Dim sec As Security = d.FindSecurity(If(q("isin"), q("symbol")))
        Dim exchanges As Dictionary(Of String, String) = d.Exchanges("boerse-online")
        If sec Is Nothing OrElse q("boerse") Is Nothing OrElse Not exchanges.ContainsKey(q("boerse")) Then Return Nothing
        Dim d1 As New Date(CInt(q("startjahr")), CInt(q("startmonat")), CInt(q("starttag")))
        Dim d2 As New Date(CInt(q("endjahr")), CInt(q("endmonat")), CInt(q("endtag")))
        Dim sb As New StringBuilder()
        sb.Append("<html><head><title>" & Enc(sec.Name) & " - Historische Kurse</title></head><body>" & vbLf)
        sb.Append("<h1>" & Enc(sec.Name) & " (" & sec.ISIN & "), " & Enc(exchanges(q("boerse"))) & "</h1>" & vbLf)
        sb.Append("<table class=""historie"">" & vbLf)
        sb.Append("<tr><th>Datum</th><th>Er&ouml;ffnung</th><th>Schluss</th><th>Hoch</th><th>Tief</th><th>Volumen</th></tr>" & vbLf)
        For Each r As DayQuote In d.QuotesBetween(sec.Ticker, d1, d2)
            sb.Append("<tr><td>&nbsp;" & r.Day.ToString("dd.MM.yyyy", Inv) & "</td>")
            For Each v As Double In {r.Open, r.Close, r.High, r.Low}
                sb.Append("<td class=""right"">&nbsp;" & v.ToString("0.00##", De) & "&nbsp;</td>")
            Next
            sb.Append("<td class=""right"">" & If(r.Volume = "", "0", r.Volume) & "&nbsp;</td></tr>" & vbLf)
        Next
        sb.Append("<tr><td colspan=""6"">&nbsp;Zeitraum " & d1.ToString("dd.MM.yyyy", Inv) & " - " & d2.ToString("dd.MM.yyyy", Inv) & "&nbsp;</td></tr>" & vbLf)
        sb.Append("</table></body></html>" & vbLf)
        Return New Answer(Html, sb.ToString())
    End Function

    ' ----------------------------------------------------------------- news feeds

    ''' <summary>RSS 2.0 of one feed: channel title and link, items with title, link and pubDate.</summary>
    Private Function Rss(d As SiteData, feed As String()) As Answer
        Dim sb As New StringBuilder()
        sb.Append("<?xml version=""1.0"" encoding=""utf-8""?>" & vbLf & "<rss version=""2.0"">" & vbLf & "<channel>" & vbLf)
        sb.Append("<title>" & Enc(feed(2)) & "</title>" & vbLf & "<link>" & Enc(feed(3)) & "</link>" & vbLf)
        sb.Append("<description>" & Enc(feed(2)) & "</description>" & vbLf & "<language>de-de</language>" & vbLf)
        For Each n As Tuple(Of Date, String, String) In d.News(feed(0))
            sb.Append("<item>" & vbLf & "<title>" & Enc(n.Item2) & "</title>" & vbLf & "<link>" & Enc(n.Item3) & "</link>" & vbLf &
                      "<pubDate>" & n.Item1.ToString("ddd, dd MMM yyyy HH:mm:ss", Inv) & " +0000</pubDate>" & vbLf & "</item>" & vbLf)
        Next
        sb.Append("</channel>" & vbLf & "</rss>" & vbLf)
        Return New Answer("application/rss+xml; charset=utf-8", sb.ToString())
    End Function

    Private Function Enc(s As String) As String
        Return Net.WebUtility.HtmlEncode(s)
    End Function

End Module
