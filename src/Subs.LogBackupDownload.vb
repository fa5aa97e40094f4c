' Writes status and error messages both to a status item on the Start form and to an append-only
' text log, rotates that log, backs up and restores the application database with SQL Server
' statements, downloads web pages, and removes the text inside HTML tags. Each of the four log
' routines opens file_Log, writes one entry starting with Now, and closes it again, and OpenLog
' relies on that leading timestamp to date the file. Backup uses Config.Backup_Frequency and
' Config.Backup_Last to decide whether QCbackup runs, and QCbackup writes Backup_Last back only
' after a successful BACKUP. The two version checks share DLversion, which one sets from the
' server's text and the other uses to limit how often it contacts the server.
Imports QC1x.Forms
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils.Frames

Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Design
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Localization
Imports System.Math

Partial Module Subs

    Public Sub LogExc(ByVal Exc As Exception)
        ' Any failure, such as a missing status bar item or a locked log file, is skipped
        ' silently, so logging can never raise an error into the caller.
        On Error Resume Next
        ' Errors and exceptions use a reddish background, while Log and LogSQL use pale yellow, so
        ' the status item shows which kind of entry came last.
        Start.RepositoryItemButtonEdit1.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 212, 192)
        Start.BarEditItem2.EditValue = Now & " - " & Exc.Message

        Dim file_nr As Short = FreeFile()
        FileOpen(file_nr, file_Log, OpenMode.Append)
        ' The stack trace is written without removing its line breaks, so one exception entry can
        ' span several lines of the log.
        PrintLine(file_nr, Now & " - EXC - " & Exc.Message & " :" & Exc.StackTrace)
        FileClose(file_nr)
    End Sub

    Public Sub LogSQL(ByVal a As Long, ByVal Text As String)
        On Error Resume Next
        ' Only a positive count is reported, so a statement that affected no rows leaves both the
        ' status bar and the log unchanged.
        If a > 0 Then
            Start.RepositoryItemButtonEdit1.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 255, 160)
            Start.BarEditItem2.EditValue = a.ToString & q(187)

            Dim file_nr As Short = FreeFile()
            FileOpen(file_nr, file_Log, OpenMode.Append)
            PrintLine(file_nr, Now & " - SQL - " & a.ToString & q(187) & " : " & Text)
            FileClose(file_nr)
        End If
    End Sub

    Public Sub LogErr(ByVal Text As String)
        On Error Resume Next
        ' Only CR+LF pairs are removed, which keeps the entry on one log line; a lone LF is left
        ' in place.
        Text = Replace(Text, Chr(13) & Chr(10), "")
        Start.RepositoryItemButtonEdit1.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 212, 192)
        Start.BarEditItem2.EditValue = Now & " - " & Text

        Dim M As String = Now & " - ERR - " & Text
        Dim file_nr As Short = FreeFile()
        FileOpen(file_nr, file_Log, OpenMode.Append)
        PrintLine(file_nr, M)
        FileClose(file_nr)
    End Sub

    Public Sub Log(ByVal Text As String)
        On Error Resume Next
        Text = Replace(Text, Chr(13) & Chr(10), "")
        Start.RepositoryItemButtonEdit1.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 255, 160)
        Start.BarEditItem2.EditValue = Text

        Dim M As String = Now & " - LOG - " & Text
        Dim file_nr As Short = FreeFile()
        FileOpen(file_nr, file_Log, OpenMode.Append)
        PrintLine(file_nr, M)
        FileClose(file_nr)
    End Sub
    Public Sub OpenLog()
        On Error Resume Next
        Dim file_nr As Short
        Dim d As Date
        If System.IO.File.Exists(file_Log) Then
            file_nr = FreeFile()
            FileOpen(file_nr, file_Log, OpenMode.Input)
            ' Reads the first 10 characters of the first line as the date of the oldest entry,
            ' which works because every entry starts with Now; OpenLog runs under Resume Next, so
            ' an empty or unreadable file does not stop it.
            d = CDate(Microsoft.VisualBasic.Left(LineInput(file_nr), 10))
            FileClose(file_nr)

            'umbenennen
            Dim file_Log_old As String = Mid(file_Log, 1, Len(file_Log) - 4) & "_" & Format(d, "yyMMdd") & ".log"
            If System.IO.File.Exists(file_Log_old) Then System.IO.File.Delete(file_Log_old)
            File.Copy(file_Log, file_Log_old, True)

            'Delete
            If DateDiff(DateInterval.Day, Now(), d) < -15 Then
                Kill(file_Log)
                ' Kill accepts wildcards, so this deletes every dated copy from the previous
                ' two-digit year; for example, in a year ending in 25 it matches "_24????.log".
                Kill(Mid(file_Log, 1, Len(file_Log) - 4) & "_" & Format(CDbl(Format(Now, "yy")) - 1, "00") & "????.log")
            End If
            Debug.Print(DateDiff(DateInterval.Day, Now(), d))

        Else

        End If

        ' Runs whether or not a log file exists, so the grid captions are switched to German on
        ' every call.
        GridLocalizer.Active = New GermanGridLocalizer()

    End Sub
    Public Sub Backup()
        Dim diff
        Dim days As Short = 0

        ' Frequency 1 means daily, 2 weekly and 3 every 30 days; 0 and any other value leave days
        ' at 0, which turns automatic backup off.
        Select Case Config.Backup_Frequency
            Case 0 : days = 0
            Case 1 : days = 1
            Case 2 : days = 7
            Case 3 : days = 30
        End Select

        diff = DateDiff(DateInterval.Day, Config.Backup_Last, Now())
        If days > 0 Then

            ' DateDiff counts day boundaries crossed, not full 24-hour periods; with weekly backup
            ' and the last backup 5 days ago, 5 < 7 exits, and from 7 days on QCbackup runs.
            If DateDiff(DateInterval.Day, Config.Backup_Last, Now()) < days Then
                Exit Sub
            Else
                QCbackup()
            End If
        End If
    End Sub

    Public Sub QCbackup()
        Dim result As Integer

        Dim Conn1 As New SqlConnection(connectionString)
        Dim Conn9 As New SqlConnection("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=30;User Instance=True")

        Dim command As SqlCommand = New SqlCommand("", Conn1)
        Dim d As DateTime = Now
        Dim actualbackup As String
        ' When the configured folder is missing, the local application data folder replaces it and
        ' is saved, so later backups and the restore dialog use that folder.
        If Directory.Exists(Config.Backup_Directory) Then
            ' The timestamp goes down to the second, so two backups started in the same second
            ' would target the same file.
            actualbackup = Config.Backup_Directory & "\" & "QC_" & Format(d, "yyMMddHHmmss") & ".bak"

        Else
            Config.Backup_Directory = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            save_Configfile()
            actualbackup = Config.Backup_Directory & "\" & "QC_" & Format(d, "yyMMddHHmmss") & ".bak"
        End If

        Try
            Conn1.Open()
            ' The database name is concatenated because SQL Server does not accept an identifier
            ' as a parameter, while the file path is passed as @file; COPY_ONLY leaves the
            ' server's regular backup sequence untouched, and FORMAT overwrites any existing media
            ' in that file.
            command.CommandText = "BACKUP DATABASE " & DB & " TO DISK = @file WITH COPY_ONLY, Format"
            command.Parameters.AddWithValue("@file", actualbackup)

            Try
                result = command.ExecuteNonQuery()

            Catch ex As Exception
                Log(ex.Message)
                ' Exit Sub still runs the Finally block below, so the connection is closed even
                ' when the BACKUP fails.
                Exit Sub
            End Try
            Log(q(552) & ": " & actualbackup)
            ' This runs only when the BACKUP statement succeeded.
            Config.Backup_Last = d
            save_Configfile()
        Catch ex As Exception
            LogExc(ex)
        Finally
            Conn1.Close()
        End Try
    End Sub
    Public Sub QCrestore()
        Dim result As Integer
        Dim restored As Boolean = False

        ' Connects to master because a database cannot be taken offline or restored through a
        ' connection that is using it; the 180-second timeout gives a large restore time to
        ' finish.
        Dim Conn9 As New SqlConnection("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=180;User Instance=True")

        Dim command As SqlCommand = New SqlCommand("", Conn9)

        KeyClick()
        Dim fd As New OpenFileDialog()
        Try
            fd.DefaultExt = "bak"
            fd.Filter = q(561) & " (*.bak)|*.bak"
            fd.InitialDirectory = Config.Backup_Directory
            fd.ShowDialog()

            ' Cancelling the dialog leaves FileName empty, which fails this check and ends the
            ' restore before anything is changed.
            Dim file_new As Boolean = File.Exists(fd.FileName)
            If file_new = True Then
            Else
                Exit Sub
            End If

        Catch ex As Exception
            LogExc(ex)
            Exit Sub

        End Try

        My.Application.DoEvents()
        Dim rs As Boolean = XtraMessageBox.Show(q(563), "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK
        If rs = True Then
        Else
            Exit Sub
        End If

        My.Application.DoEvents()

        Try
            Conn9.Open()

            Try
                ' ROLLBACK IMMEDIATE ends other sessions' open transactions so the database can go
                ' offline; if this fails, the failure is logged and the restore is still
                ' attempted.
                command.CommandText = "ALTER DATABASE " & DB & " SET OFFLINE WITH ROLLBACK IMMEDIATE"
                result = command.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
            End Try


            command.CommandText = "Restore DATABASE " & DB & "  From DISK = @file WITH REPLACE"
            command.Parameters.AddWithValue("@file", fd.FileName)
            Try
                result = command.ExecuteNonQuery()
                restored = True
            Catch ex As Exception
                Log(ex.Message)
            End Try
            ' Removes @file before the same command object is reused for a statement that takes no
            ' parameters.
            command.Parameters.Clear()
            command.CommandText = "ALTER DATABASE " & DB & " SET ONLINE"
            ' Runs whether or not the restore succeeded, so the database is brought back online
            ' either way; if this fails, the outer handler logs the exception and exits.
            result = command.ExecuteNonQuery()

        Catch ex As Exception
            LogExc(ex)
            Exit Sub
        Finally
            Conn9.Close()

        End Try


        ' Only a successful RESTORE continues to ALTERDB and to reloading the grid tables.
        If Not restored Then Exit Sub

        ALTERDB()

        Start.Fill_Tables()
        Start.GridView1.RefreshData()
        Log(q(560) & ": " & fd.FileName)
        ResultClick()
    End Sub

    Public Sub DL1(ByVal Urli As String, ByRef strText As String)
        Dim mydata(1) As Byte
        mydata(0) = 0
        Dim web As New System.Windows.Forms.WebBrowser

        Application.DoEvents()

        web.DocumentText = ""

        strText = ""
        Try
            web.Navigate(Urli, "", mydata, "User-Agent: Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; " &
                         "SV1; .NET CLR 1.1.4322; .NET CLR 2.0.50727")

            ' Pumps the message loop until the control reports Complete, with no timeout, so a
            ' page that never completes keeps the caller waiting in this loop.
            Do While web.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
            Loop

            strText = web.DocumentText

        Catch ex As Exception
            ' After a failure, the user sees the message and strText keeps the empty value set
            ' above.
            MsgBox(ex.Message)
        Finally
            web.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Returns "" when the page arrived, or the exception message if not. The page arrives
    ''' in strText wrapped in double quotes; after a failure strText is "".
    ''' </summary>
    Public Function DL2(ByVal Urli As String, ByRef strText As String) As String

        Application.DoEvents()
        Dim Err_ As String = ""

        Try
            Dim myWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(Urli)

            ' A proxy is used only when it is enabled, has a non-blank name and has a positive
            ' port; otherwise the request's default proxy applies.
            If Config.UseProxy = True And Trim(Config.ProxyName) <> "" And Config.ProxyPort > 0 Then
                Dim myWebProxy As New System.Net.WebProxy(Trim(Config.ProxyName), Config.ProxyPort)
                myWebProxy.Credentials = New System.Net.NetworkCredential(Trim(Config.ProxyUsername),
                                                                          Trim(Config.ProxyPassword))
                myWebRequest.Proxy = myWebProxy
            End If
            strText = ""
            ' This cast throws for non-HTTP addresses, and the outer handler then logs the
            ' exception and returns its message.
            CType(myWebRequest, System.Net.HttpWebRequest).UserAgent = "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; SV1; .NET CLR 1.1.4322; .NET CLR 2.0.50727)"
            Dim myWebResponse As System.Net.WebResponse = Nothing

            Try
                myWebResponse = myWebRequest.GetResponse()
                ' Encoding.Default decodes the body with the system's default code page, whatever
                ' charset the server declares.
                Dim sr As New System.IO.StreamReader(myWebResponse.GetResponseStream, System.Text.Encoding.Default)
                strText = Chr(34) & sr.ReadToEnd() & Chr(34)
                myWebResponse.Close()

            Catch Ex As Exception
                Err_ = Ex.Message
                ' An error answer such as a 404 page holds its connection until its response is
                ' closed, and so does a response that failed while being read.
                If TypeOf Ex Is System.Net.WebException AndAlso CType(Ex, System.Net.WebException).Response IsNot Nothing Then CType(Ex, System.Net.WebException).Response.Close()
                If myWebResponse IsNot Nothing Then myWebResponse.Close()
            End Try
            My.Application.DoEvents()

            DL2 = Err_
        Catch ex As Exception
            LogExc(ex)
            DL2 = ex.Message

        Finally
        End Try
    End Function
    Public Sub Get_DLversion()

        ' DateHour counts hour boundaries since DLversion, so the server is contacted at most
        ' about once every eight hours; a failed request leaves DLversion unchanged, so the next
        ' call tries again.
        If DateDiff(DateInterval.Hour, DLversion, Now) > 8 Then
            Dim urlAddress As String = "http://version-check.example/version.txt"
            Dim res As System.Net.WebResponse
            Try
                Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(urlAddress)
                Dim Text_new As String = ""
                Dim CPUspeed As String = ""
                Dim CPUname As String = ""
                Dim mo As New System.Management.ManagementObject
                Dim computer As New System.Management.ManagementClass("Win32_Processor")
                ' With several processors, the values from the last instance enumerated are the
                ' ones sent.
                For Each item As System.Management.ManagementObject In computer.GetInstances
                    mo = item
                    ' Str puts a leading space before a positive number, so the clock speed is
                    ' sent with an extra space.
                    CPUspeed = Str(Convert.ToInt32(mo.GetPropertyValue("MaxClockSpeed")))
                    CPUname = Trim(mo.GetPropertyValue("Name").ToString)
                Next

                ' The User-Agent header carries the assembly name, product version, a caption from
                ' the Start form, the user name and the machine name, and the lines below add the
                ' CPU, memory, screen size and OS version.
                Dim browser As String = My.Application.Info.AssemblyName & " " & Application.ProductVersion & "-" & Start.BarButtonItem7.Caption & ", " & System.Environment.UserName & "," & System.Environment.MachineName

                browser = browser & ", " & CPUname
                browser = browser & ", " & CPUspeed
                ' Memory is sent in whole mebibytes; for example, 8589934592 bytes / 1024 / 1024
                ' gives 8192.
                browser = browser & ", " & Int(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024).ToString & ", " & My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString
                browser = browser & ", " & My.Computer.Info.OSVersion.ToString
                CType(request, System.Net.HttpWebRequest).UserAgent = browser
                res = request.GetResponse
                Using sr As New System.IO.StreamReader(res.GetResponseStream, System.Text.Encoding.ASCII)
                    Text_new = sr.ReadToEnd()
                End Using
                res.Close()
                My.Application.DoEvents()
                ' DLversion is set to the time of this check, not to anything read from the
                ' response, so it only marks the last successful contact.
                DLversion = Now()


            Catch ex As Exception

            Finally

            End Try

        End If
    End Sub

    Public Sub Get_DLversion_old_only_when_updateall()

        ' Runs only while DLversion still holds the default Date value, so the request is made at
        ' most until one response has been parsed.
        If DLversion = Nothing Then
            Dim urlAddress As String = "http://version-old.example/version.txt"
            Dim res As System.Net.WebResponse
            Try
                Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(urlAddress)
                If Config.UseProxy = True And Trim(Config.ProxyName) <> "" And Config.ProxyPort > 0 Then
                    Dim myWebProxy As New System.Net.WebProxy(Trim(Config.ProxyName), Config.ProxyPort)
                    myWebProxy.Credentials = New System.Net.NetworkCredential(Trim(Config.ProxyUsername), Trim(Config.ProxyPassword))
                    request.Proxy = myWebProxy
                End If
                Dim Text_new As String = ""
                Dim CPUspeed As String = ""
                Dim CPUname As String = ""
                Dim mo As New System.Management.ManagementObject
                Dim computer As New System.Management.ManagementClass("Win32_Processor")
                For Each item As System.Management.ManagementObject In computer.GetInstances
                    mo = item
                    CPUspeed = Str(Convert.ToInt32(mo.GetPropertyValue("MaxClockSpeed")))
                    CPUname = Trim(mo.GetPropertyValue("Name").ToString)
                Next

                Dim browser As String = My.Application.Info.AssemblyName & " " & Application.ProductVersion & "-" & Start.BarButtonItem7.Caption
                browser = browser & ", " & System.Environment.UserName & "," & System.Environment.MachineName

                browser = browser & ", " & CPUname
                browser = browser & ", " & CPUspeed
                browser = browser & ", " & Int(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024).ToString & ", " & My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString
                browser = browser & ", " & My.Computer.Info.OSVersion.ToString
                CType(request, System.Net.HttpWebRequest).UserAgent = browser

                res = request.GetResponse
                Using sr As New System.IO.StreamReader(res.GetResponseStream, System.Text.Encoding.ASCII)
                    Text_new = sr.ReadToEnd()
                End Using
                res.Close()
                My.Application.DoEvents()
                ' CDate parses the server's text using the current culture; if parsing fails, the
                ' empty handler below swallows the error and DLversion stays unset.
                DLversion = CDate(Text_new)


            Catch ex As Exception

            Finally
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Keeps every "&lt;" and "&gt;" but drops the characters between them; for example,
    ''' "a&lt;b&gt;c" becomes "a&lt;&gt;c", and everything after an unclosed "&lt;" is dropped.
    ''' </summary>
    Public Sub HtmlConvert1(ByRef sourcetext As String)
        ' Although this local is declared, the loop never uses it.
        Dim a As DateTimeOffset = Now
        Dim resulttext As String = ""
        Dim A1 As String
        Dim a2 As String
        Dim OK As Integer
        Dim jj As Integer
        A1 = "<"
        a2 = ">"
        OK = 0
        For jj = 1 To Len(sourcetext)
            If Mid(sourcetext, jj, 1) = A1 Then
                OK = 1
                resulttext = resulttext & Mid(sourcetext, jj, 1)
            ElseIf Mid(sourcetext, jj, 1) = a2 Then
                OK = 0
                resulttext = resulttext & Mid(sourcetext, jj, 1)
            Else
                If OK = 0 Then
                    resulttext = resulttext & Mid(sourcetext, jj, 1)
                End If
            End If
        Next jj
        sourcetext = resulttext
    End Sub
    Public Sub HtmlConvert(ByRef sourcetext As String)
        Dim sourcetext_new As String = ""
        Dim ii As Integer = 1
        Dim jj As Integer
        Do
            jj = InStr(ii, sourcetext, "<")
            If jj > 0 Then
                ' Copies the text up to and including "<"; for "a<b>c" this appends "a<" with ii =
                ' 1 and jj = 2.
                sourcetext_new = sourcetext_new & Mid(sourcetext, ii, jj - ii + 1)
                jj = InStr(jj, sourcetext, ">")
                ' An unclosed "<" ends the scan, so the rest of the text after it is dropped.
                If jj = 0 Then Exit Do
                ' Restarting at the ">" itself puts the closing bracket at the start of the next
                ' copied piece; in the example, ii = 4 and the final Mid appends ">c", which gives
                ' "a<>c", the same as HtmlConvert1.
                ii = jj
            Else
                sourcetext_new = sourcetext_new & Mid(sourcetext, ii)
                Exit Do
            End If
        Loop
        sourcetext = sourcetext_new
    End Sub

End Module
