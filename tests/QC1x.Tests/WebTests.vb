Imports System.Globalization
Imports System.Reflection
Imports QC1x

' The program's downloads, run through its own code on the shared StartFixture: the program
' reaches the web stand-in (WebFixture) through its own proxy settings, as the ini sets them, and
' what it writes is checked against the stand-in's data files.
<Collection("Start")>
Public Class WebTests
    Implements IClassFixture(Of WebFixture)

    Private ReadOnly f As StartFixture
    Private Shared ReadOnly De As CultureInfo = CultureInfo.GetCultureInfo("de-DE")
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Public Sub New(fixture As StartFixture, web As WebFixture)
        f = fixture
        f.Answer = Nothing
        ' The click sound calls kernel32, which Mono does not have.
        Config.KeyClick = False
        Config.ResultClick = False
        Config.UseProxy = True
        Config.ProxyName = "127.0.0.1"
        Config.ProxyPort = WebFixture.Port
    End Sub

    ' Subs is a module of the program (Friend), so its members are called by name; ByRef
    ' arguments come back in args.
    Private Shared Function RunSubs(name As String, ParamArray args As Object()) As Object
        Return GetType(Start).Assembly.GetType("QC1x.Subs").GetMethod(name).Invoke(Nothing, args)
    End Function

    ''' <summary>The rows of one of the stand-in's data files (without comments and header).</summary>
    Private Shared Function Data(file As String) As List(Of String())
        Dim root As String = Path.GetDirectoryName(GetType(Start).Assembly.Location)
        Do Until Directory.Exists(Path.Combine(root, "stubs"))
            root = Path.GetDirectoryName(root)
        Loop
        Return System.IO.File.ReadAllLines(Path.Combine(root, "stubs/WebSites/data", file)).
            Where(Function(l) l.Trim() <> "" AndAlso Not l.StartsWith("#")).Skip(1).
            Select(Function(l) l.Split(";"c)).ToList()
    End Function

    ''' <summary>The daily quotes of a ticker in the data, oldest first.</summary>
    Private Shared Function Quotes(ticker As String) As List(Of String())
        Return Data("quotes.csv").Where(Function(r) r(0) = ticker).OrderBy(Function(r) r(1)).ToList()
    End Function

    ''' <summary>A new portfolio, selected, with one item; returns the item's ID.</summary>
    Private Function NewItem(name As String, wkn As String, isin As String, ticker As String, columns As String, values As String) As Integer
        f.Answer = StartFixture.Accept("W" & name)
        f.Click("BarButtonItem9")
        f.Answer = Nothing
        Dim depot As Integer = CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots"))
        f.Exec("INSERT Items (DepotID,Item,WKN,ISIN,TICKER,CurID,Hide,Skip,ExcludeFromExport," & columns & ") VALUES (" &
               depot & ",'" & name & "','" & wkn & "','" & isin & "','" & ticker & "',0,0,0,0," & values & ")")
        Dim id As Integer = CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
        f.Ui(Sub() f.Form.Fill_Tables())
        f.SelectDepot(depot)
        f.FocusItem(id)
        Return id
    End Function

    ''' <summary>Hist rows of an item as "day;open;high;low;close;volume", oldest first.</summary>
    Private Shared Function HistRows(id As Integer) As List(Of String)
        Dim rows As New List(Of String)
        Using c As New SqlClient.SqlConnection(Module1.connectionString)
            c.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT QuoteDate,Open1,High,Low,Quote,Volume FROM Hist WHERE ID=" & id & " ORDER BY QuoteDate", c)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        rows.Add(CDate(r(0)).ToString("yyyy-MM-dd", Inv) & ";" & String.Join(";", Enumerable.Range(1, 4).Select(Function(i) CDbl(r(i)).ToString("0.00##", Inv))) & ";" & CLng(r(5)))
                    End While
                End Using
            End Using
        End Using
        Return rows
    End Function

    ''' <summary>Downloads the history of an item from its source (HistSource) as the settings
    ''' dialog's batch does (the default Item instance, exchange from the item), and checks that Hist
    ''' holds the daily quotes of the data from d1 to d2.</summary>
    Private Sub History_is_the_data_of_the_range(histSource As Integer, ticker As String, isin As String, wkn As String, Optional culture As String = "de-DE")
        Dim id As Integer = NewItem("H" & histSource & ticker & culture, wkn, isin, ticker, "HistSource,StockExchange", histSource & ",0")
        Dim d1 As Date = #3/4/2024#, d2 As Date = #3/15/2024#
        f.Ui(Sub()
                 Dim forms As Object = GetType(Start).Assembly.GetType("QC1x.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
                 Dim dlg As Item = forms.GetType().GetProperty("Item", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(forms)
                 Dim own As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                 Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
                 Try
                     dlg.Hist_Quotes(f.Form.QCDataSet.QCview.FindById(id), False, d1, d2)
                 Finally
                     Threading.Thread.CurrentThread.CurrentCulture = own
                 End Try
             End Sub)
        Dim expected As List(Of String) = Quotes(ticker).Where(Function(r) r(1) >= Format(d1, "yyyy-MM-dd") AndAlso r(1) <= Format(d2, "yyyy-MM-dd")).
            Select(Function(r) r(1) & ";" & String.Join(";", {3, 4, 5, 6}.Select(Function(i) CDbl(Val(r(i))).ToString("0.00##", Inv))) & ";" & If(r(7) = "", "0", r(7))).ToList()
        Assert.NotEmpty(expected)
        Assert.Equal(expected, HistRows(id))
    End Sub

    ' ---- DL2, the download of every page ----

    <Fact>
    Public Sub DL2_returns_the_page_of_a_known_symbol_and_an_error_for_an_unknown_host()
        Dim s As String() = Data("securities.csv")(0)
        Dim last As String() = Quotes(s(3)).Last()
        Dim known As Object() = {"http://kurse.example/kurs?wkn=" & s(1), ""}
        Dim unknown As Object() = {"http://unknown-host.example/", "x"}
        Dim ok As String = Nothing, failed As String = Nothing
        f.Ui(Sub()
                 ok = RunSubs("DL2", known)
                 failed = RunSubs("DL2", unknown)
             End Sub)
        Dim page As String = known(1), missing As String = unknown(1)
        Assert.Equal("", ok)
        Assert.StartsWith("""<html>", page)
        Assert.Contains("id=""kurs"">" & CDbl(Val(last(6))).ToString("0.00##", De) & "<", page)
        Assert.NotEqual("", failed)
        Assert.Equal("", missing)
    End Sub

    ' ---- Update_item with a server of servers.txt ----

    <Fact>
    Public Sub Update_item_writes_the_quote_of_a_server_from_the_server_list()
        Config.LastServerUpdate = ""
        ' A server list that cannot be downloaded is logged.
        Config.ProxyPort = 1
        Dim logged As String = File.ReadAllText(Module1.file_Log)
        f.Ui(Sub() f.CallPrivate("Check_Servers"))
        Config.ProxyPort = WebFixture.Port
        Assert.Contains(q(120) & ": ", File.ReadAllText(Module1.file_Log).Substring(logged.Length))
        f.Ui(Sub()
                 f.CallPrivate("Check_Servers")
                 f.Form.Fill_Tables()
             End Sub)
        Dim server As Integer = CInt(f.Scalar("SELECT ServerID FROM Servers WHERE ZID=1"))
        Dim s As String() = Data("securities.csv")(1)
        Dim id As Integer = NewItem("U" & s(3), s(1), s(2), s(3), "ServerID", CStr(server))
        f.Click("BarButtonItem17")
        Dim last As String() = Quotes(s(3)).Last()
        Assert.Equal(Val(last(6)), CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id)), 4)
        Assert.Equal(Date.ParseExact(last(1) & " " & last(2), "yyyy-MM-dd HH:mm", Inv), CDate(f.Scalar("SELECT QuoteDate FROM Hist WHERE ID=" & id)))
        Assert.Equal("ok", f.Form.QCDataSet.QCview.FindById(id).Status)
    End Sub

    ' ---- Item.Hist_Quotes (the second source is in ItemTests) ----

    <Fact>
    Public Sub Historical_quotes_from_source_1_are_the_daily_quotes_of_the_range()
        ' Source 1 finds the CSV link on the lookup page of WKN.DE.
        Dim s As String() = Data("securities.csv")(1)
        History_is_the_data_of_the_range(1, s(3), s(2), s(1))
    End Sub

    <Fact>
    Public Sub Historical_quotes_from_source_3_are_the_daily_quotes_of_the_range()
        ' Source 3 asks for the ISIN and reads the HTML table, whose German dates and numbers
        ' are read the same under another regional setting.
        Dim s As String() = Data("securities.csv")(2)
        History_is_the_data_of_the_range(3, s(3), s(2), s(1))
        History_is_the_data_of_the_range(3, s(3), s(2), s(1), "en-US")
    End Sub

    ' ---- Update_News, the ticker's feeds ----

    <Fact>
    Public Sub Update_News_fills_the_ticker_texts_from_the_feeds()
        f.Ui(Sub()
                 RunSubs("Reset_Tickers")
                 f.Form.Update_News()
             End Sub)
        Dim feeds As List(Of String()) = Data("feeds.csv")
        For p As Integer = 0 To 4
            Assert.Equal(feeds(p)(2), TickerText(p, 0, 0))
        Next
        Dim newest As String() = Data("news.csv").Where(Function(r) r(0) = feeds(0)(0)).OrderByDescending(Function(r) r(1)).First()
        Assert.Equal(newest(2), TickerText(0, 1, 0))
        Assert.Equal(newest(3), TickerText(0, 1, 1))
        Assert.Equal(Date.ParseExact(newest(1), "yyyy-MM-dd HH:mm", Inv).ToString("ddd, dd MMM yyyy HH:mm:ss", Inv) & " +0000", TickerText(0, 1, 2))
    End Sub

End Class
