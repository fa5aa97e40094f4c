Imports System.Threading
Imports System.Windows.Forms
Imports QC1x

' The main window's start-up (Start's Load) against the SQL Server stand-in on a data folder of its
' own: each start is a new main window, shown until its Load has run. Dialogs and message boxes it
' opens (the language choice of a first start) are closed, which keeps the preselected choice.
Public Class StartupTests
    Implements IDisposable

    Private ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "qc1x-startup-" & Guid.NewGuid().ToString("N").Substring(0, 8))
    Private ReadOnly Root As String
    Private sql As Process

    Public Sub New()
        Directory.CreateDirectory(Data)
        ' LocalApplicationData (the program's data folder) follows XDG_DATA_HOME under Mono.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Data)
        Module1.file_Log = Path.Combine(Data, "QC.log")
        Root = Path.GetDirectoryName(New Uri(GetType(Start).Assembly.CodeBase).LocalPath)
        Do Until Directory.Exists(Path.Combine(Root, "stubs"))
            Root = Path.GetDirectoryName(Root)
        Loop
        ' The language file lies beside the program (the test runner may run a copy of it elsewhere).
        Module1.file_Lng = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Start).Assembly.CodeBase).LocalPath), "QC1x.lng")
        StartSql("sql")
    End Sub

    ''' <summary>Starts the SQL Server stand-in with its catalog in the folder sub of Data.</summary>
    Private Sub StartSql(sub_ As String)
        sql = Process.Start(New ProcessStartInfo("dotnet", """" & Path.Combine(Root, "stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll") & """ --data """ & Path.Combine(Data, sub_) & """ --socket """ & Path.Combine(Data, "qcsse") & """") With {.UseShellExecute = False})
        For i As Integer = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", 1433)
                End Using
                Exit For
            Catch ex As Exception
                Thread.Sleep(100)
            End Try
        Next
    End Sub

    Private Sub StopSql()
        Try
            sql.Kill()
            sql.WaitForExit(10000)
        Catch ex As Exception
        End Try
    End Sub

    ' Every start of the test run is made on one UI thread: a second UI thread of Mono's Windows
    ' Forms does not show its windows once the first one has ended.
    Private Shared ui As Control

    Private Shared Sub EnsureUi()
        If ui IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim th As New Thread(Sub()
                                 ui = New Control()
                                 ui.CreateControl()
                                 Dim closer As New Windows.Forms.Timer With {.Interval = 200}
                                 AddHandler closer.Tick, Sub()
                                                             For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                                                 If f.Visible AndAlso Not TypeOf f Is Start AndAlso Not TypeOf f Is SplashScreen1 Then f.Close()
                                                             Next
                                                         End Sub
                                 closer.Start()
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.IsBackground = True
        th.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Shows a new main window until its Load has run and returns what check reads from
    ''' it on the UI thread. The window is then disposed (not closed: closing ends the process).</summary>
    Private Function RunStart(Of T)(check As Func(Of Start, T)) As T
        Dim result As T
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        EnsureUi()
        ui.BeginInvoke(New MethodInvoker(Sub()
                                             Try
                                                 Dim frm As New Start()
                                                 AddHandler frm.Shown, Sub()
                                                                           Try
                                                                               result = check(frm)
                                                                           Catch ex As Exception
                                                                               failure = ex
                                                                           End Try
                                                                           frm.Dispose()
                                                                           done.Set()
                                                                       End Sub
                                                 frm.Show()
                                             Catch ex As Exception
                                                 failure = ex
                                                 done.Set()
                                             End Try
                                         End Sub))
        Assert.True(done.WaitOne(180000), "the main window did not start")
        If failure IsNot Nothing Then Throw New Exception("start failed", failure)
        Return result
    End Function

    Private Function Scalar(sqlText As String) As Object
        Using c As New SqlClient.SqlConnection(Module1.connectionString)
            c.Open()
            Using cmd As New SqlClient.SqlCommand(sqlText, c)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Sub Exec(sqlText As String)
        Using c As New SqlClient.SqlConnection(Module1.connectionString)
            c.Open()
            Using cmd As New SqlClient.SqlCommand(sqlText, c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Sub AddPortfolioWithItem()
        Exec("INSERT Depots (DepotName, Pos) VALUES ('Main', 1)")
        Dim depot As Integer = CInt(Scalar("SELECT MAX(DepotID) FROM Depots"))
        Exec("INSERT Items (DepotID,Item,WKN,CurID,Hide,Skip,ExcludeFromExport) VALUES (" & depot & ",'Acme','A1B2C3',0,0,0,0)")
    End Sub

    Private Shared Function Member(frm As Start, name As String) As Object
        Return GetType(Start).GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(frm)
    End Function

    ''' <summary>Tab texts and the item names of the grid (all portfolios) of a started window.</summary>
    Private Shared Function Shown(frm As Start) As String()
        Dim shownTexts As New List(Of String)
        Dim tabs As DevExpress.XtraTab.XtraTabControl = Member(frm, "XtraTabControl1")
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = Member(frm, "GridView1")
        For i As Integer = 0 To tabs.TabPages.Count - 1
            shownTexts.Add(tabs.TabPages(i).Text)
        Next
        For r As Integer = 0 To view.DataRowCount - 1
            shownTexts.Add("item:" & CStr(view.GetRowCellValue(r, view.Columns("Item"))))
        Next
        Return shownTexts.ToArray()
    End Function

    <Fact>
    Public Sub First_start_on_an_empty_folder_creates_the_database_and_shows_the_overview()
        Dim tabs As String() = RunStart(AddressOf Shown)

        Assert.Equal(New String() {q(52)}, tabs)
        Assert.True(File.Exists(Path.Combine(Data, "QC.mdf")))
        Assert.True(File.Exists(Path.Combine(Data, "QC.ini")))
        Assert.Equal(CLng(DBversion), CLng(Scalar("SELECT Version FROM DBstatus")))
        Assert.Equal(3, CInt(Scalar("SELECT COUNT(*) FROM Currencies")))
        Assert.Equal("EUR", CStr(Scalar("SELECT Currency FROM Currencies WHERE CurID = 0")))
        Assert.True(CInt(Scalar("SELECT COUNT(*) FROM CategoryType")) > 1)
    End Sub

    <Fact>
    Public Sub Second_start_finds_the_database_and_shows_its_portfolios_and_items()
        RunStart(Function(frm) 0)
        AddPortfolioWithItem()

        Dim tabs As String() = RunStart(AddressOf Shown)

        Assert.Equal(New String() {q(52), "Main", "item:Acme"}, tabs)
    End Sub

    <Fact>
    Public Sub Start_with_a_portfolio_tab_saved_selects_it_and_logs_no_error()
        RunStart(Function(frm) 0)
        AddPortfolioWithItem()
        Config.Portfolio = 1
        GetType(Start).Assembly.GetType("QC1x.Subs").GetMethod("save_Configfile").Invoke(Nothing, Nothing)

        Dim tab As String = RunStart(Function(frm) CType(Member(frm, "XtraTabControl1"), DevExpress.XtraTab.XtraTabControl).SelectedTabPage.Text)

        Assert.Equal("Main", tab)
        Assert.DoesNotContain(" - EXC - ", File.ReadAllText(Module1.file_Log))
    End Sub

    <Fact>
    Public Sub A_data_file_the_server_no_longer_knows_is_attached_with_its_data()
        RunStart(Function(frm) 0)
        AddPortfolioWithItem()
        ' A server with an empty catalog: the database is not registered any more.
        StopSql()
        StartSql("sql2")

        Dim tabs As String() = RunStart(AddressOf Shown)

        Assert.Equal(New String() {q(52), "Main", "item:Acme"}, tabs)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopSql()
        ' A first start backs the new database up into the personal folder (Backup, weekly by
        ' default); the log names the file.
        For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(File.ReadAllText(Module1.file_Log), "QC_\d{12}\.bak")
            File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), m.Value))
        Next
    End Sub
End Class
