' Stand-in for the web sites the program downloads from: the data the pages are built from,
' read from the files in data/ at each request (so a changed file changes the next answer).
'   securities.csv  Name;WKN;ISIN;Ticker;Secu (Secu: the history site's security id)
'   quotes.csv      Ticker;Date;Time;Open;High;Low;Close;Volume (one row per security and day)
'   currencies.csv  Symbol;Date;Rate (value of one unit in the base currency)
'   exchanges.csv   Site;Code;Name (the exchange codes each history site accepts)
'   feeds.csv       Feed;URL;Title;Link and news.csv Feed;PubDate;Title;Link (the news feeds)
'   servers.def     the server definitions sent as servers.txt

Public Class Security
    Public Name, WKN, ISIN, Ticker, Secu As String
End Class

Public Class DayQuote
    Public Day As Date
    Public Time As String
    Public Open, High, Low, Close As Double
    Public Volume As String     ' empty when the data has none
End Class

Public Class SiteData
    Public ReadOnly Folder As String
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Public Sub New(folder As String)
        Me.Folder = folder
    End Sub

    ''' <summary>The rows of a ";" file without its header line, blank lines and "#" comments.</summary>
    Public Function Rows(file As String) As List(Of String())
        Dim result As New List(Of String())
        Dim first As Boolean = True
        For Each line As String In IO.File.ReadLines(Path.Combine(Folder, file))
            If line.Trim() = "" OrElse line.StartsWith("#") Then Continue For
            If first Then
                first = False
                Continue For
            End If
            result.Add(line.Split(";"c))
        Next
        Return result
    End Function

    ''' <summary>The security whose WKN, ISIN or ticker is id, or Nothing.</summary>
    Public Function FindSecurity(id As String) As Security
        If String.IsNullOrEmpty(id) Then Return Nothing
        For Each r As String() In Rows("securities.csv")
            Dim s As New Security With {.Name = r(0), .WKN = r(1), .ISIN = r(2), .Ticker = r(3), .Secu = r(4)}
            If String.Equals(id, s.WKN, StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(id, s.ISIN, StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(id, s.Ticker, StringComparison.OrdinalIgnoreCase) Then Return s
        Next
        Return Nothing
    End Function

    Public Function FindSecurityBySecu(secu As String) As Security
        For Each r As String() In Rows("securities.csv")
            If r(4) = secu Then Return FindSecurity(r(3))
        Next
        Return Nothing
    End Function

    ''' <summary>The daily quotes of a security, oldest first.</summary>
    Public Function Quotes(ticker As String) As List(Of DayQuote)
        Dim result As New List(Of DayQuote)
        For Each r As String() In Rows("quotes.csv")
            If Not String.Equals(r(0), ticker, StringComparison.OrdinalIgnoreCase) Then Continue For
            result.Add(New DayQuote With {
                .Day = Date.ParseExact(r(1), "yyyy-MM-dd", Inv), .Time = r(2),
                .Open = Double.Parse(r(3), Inv), .High = Double.Parse(r(4), Inv),
                .Low = Double.Parse(r(5), Inv), .Close = Double.Parse(r(6), Inv), .Volume = r(7).Trim()})
        Next
        result.Sort(Function(a, b) a.Day.CompareTo(b.Day))
        Return result
    End Function

    ''' <summary>The latest quote up to today, or Nothing.</summary>
    Public Function LastQuote(ticker As String) As DayQuote
        Return Quotes(ticker).LastOrDefault(Function(q) q.Day <= Date.Today)
    End Function

    ''' <summary>The daily quotes from d1 to d2 (both included), newest first as the sites list them.</summary>
    Public Function QuotesBetween(ticker As String, d1 As Date, d2 As Date) As List(Of DayQuote)
        Dim result As List(Of DayQuote) = Quotes(ticker).Where(Function(q) q.Day >= d1 AndAlso q.Day <= d2).ToList()
        result.Reverse()
        Return result
    End Function

    ''' <summary>The latest rate of a currency up to today: its date and rate, or Nothing.</summary>
    Public Function LastRate(symbol As String) As Tuple(Of Date, Double)
        Dim best As Tuple(Of Date, Double) = Nothing
        For Each r As String() In Rows("currencies.csv")
            If Not String.Equals(r(0), symbol, StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim d As Date = Date.ParseExact(r(1), "yyyy-MM-dd", Inv)
            If d <= Date.Today AndAlso (best Is Nothing OrElse d > best.Item1) Then best = Tuple.Create(d, Double.Parse(r(2), Inv))
        Next
        Return best
    End Function

    ''' <summary>The exchange codes a site accepts, with their names (code -> name).</summary>
    Public Function Exchanges(site As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each r As String() In Rows("exchanges.csv")
            If r(0) = site Then result(r(1)) = r(2)
        Next
        Return result
    End Function

    ''' <summary>Feed id, title and link of the feed at url (host and path with query), or Nothing.</summary>
    Public Function FindFeed(url As Uri) As String()
        For Each r As String() In Rows("feeds.csv")
            Dim u As New Uri(r(1))
            If String.Equals(u.Host, url.Host, StringComparison.OrdinalIgnoreCase) AndAlso u.PathAndQuery = url.PathAndQuery Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>The news items of a feed (PubDate, Title, Link), newest first.</summary>
    Public Function News(feed As String) As List(Of Tuple(Of Date, String, String))
        Dim result As New List(Of Tuple(Of Date, String, String))
        For Each r As String() In Rows("news.csv")
            If r(0) = feed Then result.Add(Tuple.Create(Date.ParseExact(r(1), "yyyy-MM-dd HH:mm", Inv), r(2), r(3)))
        Next
        result.Sort(Function(a, b) b.Item1.CompareTo(a.Item1))
        Return result
    End Function

    ''' <summary>The server definitions of servers.def: ZID and its key=value fields, in file order.</summary>
    Public Function ServerDefs() As List(Of KeyValuePair(Of String, Dictionary(Of String, String)))
        Dim result As New List(Of KeyValuePair(Of String, Dictionary(Of String, String)))
        Dim fields As Dictionary(Of String, String) = Nothing
        For Each line As String In IO.File.ReadLines(Path.Combine(Folder, "servers.def"))
            If line.Trim() = "" OrElse line.StartsWith("#") Then Continue For
            If line.StartsWith("[") Then
                fields = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                result.Add(New KeyValuePair(Of String, Dictionary(Of String, String))(line.Trim("["c, "]"c, " "c), fields))
            Else
                Dim eq As Integer = line.IndexOf("="c)
                fields(line.Substring(0, eq).Trim()) = line.Substring(eq + 1)
            End If
        Next
        Return result
    End Function

    ''' <summary>Time of the newest data file: the stamp of the server list and the version check.</summary>
    Public Function Stamp(Optional file As String = "*") As Date
        Return Directory.GetFiles(Folder, file).Max(Function(f) IO.File.GetLastWriteTime(f))
    End Function
End Class
