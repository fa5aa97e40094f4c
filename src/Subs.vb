' These are shared helpers for the main form. One logs the physical files of a database on a SQL
' Server instance, and two play click sounds, each only when its flag in Config allows it. The
' language routine fills the global text table q from a language file and then pushes those texts
' onto the menus, panels and grid columns of the Start form. Another routine restores the five
' news ticker slots in Config to built-in defaults. Set_Language needs Start's controls to exist
' already, and any q entry the file does not supply keeps whatever text it held before.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.IO
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Text

Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Localization
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.ServiceProcess
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Deployment.Application

Partial Module Subs
    ''' <summary>
    ''' Logs one line for each file of the database named by DB: its logical name, its state and its
    ''' path on disk. The query runs against the instance named by Instance.
    ''' </summary>
    Public Sub List_DBs()
        ' The catalog is master because sys.master_files lives there and lists the files of every
        ' database on the instance. The connection uses Windows authentication, and the connect
        ' timeout is in seconds.
        Dim cn As SqlConnection = New SqlConnection("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=90;User Instance=True")
        Dim cmd As SqlCommand = New SqlCommand("", cn)
        Try
            cn.Open()
            cmd.CommandText = "SELECT name, physical_name , state_desc FROM sys.master_files WHERE database_id = DB_ID(@db);"
            ' The database name goes in as a parameter rather than being pasted into the SQL.
            ' DB_ID returns NULL for a name the server doesn't know, so no row matches and nothing
            ' is logged.
            cmd.Parameters.AddWithValue("@db", DB)
            Dim rdr As SqlDataReader = cmd.ExecuteReader()
            If rdr.HasRows = True Then
                Do While rdr.Read()
                    ' The select order is name, physical_name, state_desc, so indexes 0, 2 and 1
                    ' produce the logged order of name, status and file.
                    Log("DB: " & rdr.GetString(0) & ", Status: " & rdr.GetString(2) & ", File: " & rdr.GetString(1))
                Loop
            End If
            rdr.Close()
        Catch f As Exception
            ' A failure to connect or query goes to the log instead of reaching the caller.
            ' Finally still closes the connection in that case.
            LogExc(f)
        Finally
            cn.Close()
        End Try
    End Sub

#Region "Sound"
    ''' <summary>
    ''' Declares the Win32 Beep function, which plays a tone at the given frequency in hertz for the
    ''' given duration in milliseconds.
    ''' </summary>
    Private Declare Function APIBeep Lib "kernel32" _
                                    Alias "Beep" (ByVal dwFreq As Integer, _
                                     ByVal dwDuration As Integer) As Integer

    Public Sub KeyClick()
        ' Plays a short fixed tone through the Win32 Beep declared above, and only when key clicks
        ' are switched on in Config.
        If Config.KeyClick Then APIBeep(&H7D0, &HF)
    End Sub

    Public Sub ResultClick()
        ' Plays the standard system sound through the VB Beep, only when result clicks are
        ' switched on in Config.
        If Config.ResultClick Then Beep()
    End Sub
#End Region

#Region "Language"
    'Reads Language file at program start and set controls and menu accordingly
    Public Sub Set_Language()
        Dim Errtext As String = Err.Description
        ' From here every runtime error is passed over silently. The checks on Err.Number after
        ' FileOpen are the only place an error changes the flow.
        On Error Resume Next
        ' FreeFile hands out a file number that no open file is using, and FileOpen attaches the
        ' language file to that number.
        Dim FileID As Short = FreeFile()
        FileOpen(FileID, file_Lng, OpenMode.Input)
        ' Error 53 (file not found) is not sent to errtrap; the reads that follow are
        ' skipped, so every q entry keeps the text it had before and no message is shown.
        If Err.Number <> 0 And Err.Number <> 53 Then
            Errtext = Err.Description & ". Please check language file name: " & file_Lng
            GoTo errtrap
        End If
        If Err.Number = 53 Then GoTo applycaptions
        Dim LineText, arr() As String
        LineText = LineInput(FileID) 'First line: #1#Top1#Top2#Top3

        ' Each field of the header line names one language, and Config.Language indexes into these
        ' fields. The count is logged so it can be matched against the language columns of the
        ' data lines.
        arr = Split(LineText, "#")
        Dim MaxEntries As Short = UBound(arr) + 1
        Log(MaxEntries & " Languages")
        ' A stored language index past the last header field would break every lookup. The index
        ' is reset to 0, the user is told, and the corrected config is saved at once.
        If Config.Language > UBound(arr) Then
            Config.Language = 0
            MsgBox(q(11) & " (Reset) " & arr(0))
            save_Configfile()
        End If

        ' The bar button shows the first three characters of the chosen language's name as a short
        ' label.
        Start.BarButtonItem7.Caption = Mid(arr(Config.Language), 1, 3)
        ' The German localizers are for the German language only; other languages get the
        ' controls' own texts back.
        If Trim(arr(Config.Language)) = "Deutsch" Then
            GridLocalizer.Active = New GermanGridLocalizer
            DevExpress.XtraEditors.Controls.Localizer.Active = New GermanEditorsLocalizer
            PreviewLocalizer.Active = New GermanPrintLocalizer
        Else
            GridLocalizer.Active = New GridLocalizer
            DevExpress.XtraEditors.Controls.Localizer.Active = New DevExpress.XtraEditors.Controls.Localizer
            PreviewLocalizer.Active = New PreviewLocalizer
        End If

        Do While Not EOF(FileID)
            LineText = LineInput(FileID)
            ' Blank lines and lines whose first non-blank character is an apostrophe are skipped
            ' as comments.
            If Trim(LineText) <> "" And Not Mid(Trim(LineText), 1, 1) = "'" Then
                arr = Split(LineText, "#")
                q(CType(arr(0), Short)) = arr(Config.Language + 1)
            End If
            ' DoEvents lets the form handle its messages while a long file is being read.
            Application.DoEvents()
        Loop

applycaptions:
        Start.NewsPanel.Text = q(643)
        Start.DockPanel2.Text = q(401)
        Start.DockPanel3.Text = q(583)
        Start.DockPanel1.Text = q(687)

        Start.BarSubItem1.Caption = q(2)
        Start.BarSubItem2.Caption = q(4)
        Start.BarSubItem3.Caption = q(5)
        Start.BarSubItem4.Caption = q(77)
        Start.BarStaticItem2.Caption = q(10)

        'Grid
        Start.Bar1.Text = q(53)
        Start.Bar2.Text = q(54)
        Start.GridView1.Columns("Item").SummaryItem.DisplayFormat = q(55)

        Start.BarSubItem5.Caption = q(208)
        Start.BarSubItem6.Caption = q(214)
        Start.BarSubItem7.Caption = q(408)
        Start.BarSubItem8.Caption = q(438)
        Start.BarSubItem9.Caption = q(525)

        'Menu
        'File
        Start.BarButtonItem2.Description = q(58) 'Batch Load
        Start.BarButtonItem2.Caption = q(58)
        Start.BarButtonItem2.Hint = q(58)

        Start.BarButtonItem3.Description = q(59) 'Offline
        Start.BarButtonItem3.Caption = q(59)
        Start.BarButtonItem3.Hint = q(59)

        Start.BarButtonItem4.Description = q(60) 'Manual Quotes
        Start.BarButtonItem4.Caption = q(60)
        Start.BarButtonItem4.Hint = q(60)

        Start.BarButtonItem5.Description = q(61) 'Print
        Start.BarButtonItem5.Caption = q(61)
        Start.BarButtonItem5.Hint = q(61)

        Start.BarButtonItem6.Description = q(62) 'Exit
        Start.BarButtonItem6.Caption = q(62)
        Start.BarButtonItem6.Hint = q(62)

        'Line changer
        Start.BarButtonItem8.Caption = q(3)
        Start.BarButtonItem8.Description = q(3)
        Start.BarButtonItem8.Hint = q(3)

        'Charts
        Start.BarButtonItem9.Caption = q(6)
        Start.BarButtonItem9.Description = q(6)
        Start.BarButtonItem9.Hint = q(6)

        Start.BarButtonItem10.Caption = q(7)
        Start.BarButtonItem10.Description = q(7)
        Start.BarButtonItem10.Hint = q(7)

        Start.BarButtonItem11.Caption = q(8)
        Start.BarButtonItem11.Description = q(8)
        Start.BarButtonItem11.Hint = q(8)

        'Line taker
        Start.BarButtonItem12.Description = q(209)
        Start.BarButtonItem12.Caption = q(209)
        Start.BarButtonItem12.Hint = q(209)

        Start.BarButtonItem13.Description = q(333)
        Start.BarButtonItem13.Caption = q(333)
        Start.BarButtonItem13.Hint = q(333)

        Start.BarButtonItem14.Description = q(210)
        Start.BarButtonItem14.Caption = q(210)
        Start.BarButtonItem14.Hint = q(210)

        Start.BarButtonItem15.Description = q(211)
        Start.BarButtonItem15.Caption = q(211)
        Start.BarButtonItem15.Hint = q(211)

        Start.BarButtonItem17.Description = q(214) & " " & q(77)
        Start.BarButtonItem17.Caption = q(214) & " " & q(77)
        Start.BarButtonItem17.Hint = q(214) & " " & q(77)

        Start.BarButtonItem18.Description = q(214) & " " & q(438)
        Start.BarButtonItem18.Caption = q(214) & " " & q(438)
        Start.BarButtonItem18.Hint = q(214) & " " & q(438)

        'Edit
        Start.BarButtonItem20.Description = q(234) 'Calculator
        Start.BarButtonItem20.Caption = q(234)
        Start.BarButtonItem20.Hint = q(234)

        Start.BarButtonItem22.Description = q(9) 'Overview
        Start.BarButtonItem22.Caption = q(9)
        Start.BarButtonItem22.Hint = q(9)

        Start.BarButtonItem21.Description = q(10) 'Help
        Start.BarButtonItem21.Caption = q(10)
        Start.BarButtonItem21.Hint = q(10)

        'View
        Start.BarButtonItem23.Description = q(332)
        Start.BarButtonItem23.Caption = q(332)
        Start.BarButtonItem23.Hint = q(332)

        'Settings
        Start.BarButtonItem24.Description = q(329) 'Defaults
        Start.BarButtonItem24.Caption = q(329)
        Start.BarButtonItem24.Hint = q(329)

        Start.BarButtonItem28.Description = q(330) 'Save Settings
        Start.BarButtonItem28.Caption = q(330)
        Start.BarButtonItem28.Hint = q(330)

        Start.BarButtonItem25.Description = q(327) 'Portfolio
        Start.BarButtonItem25.Caption = q(327)
        Start.BarButtonItem25.Hint = q(327)

        Start.BarButtonItem29.Description = q(328) 'Proxy Settings
        Start.BarButtonItem29.Caption = q(328)
        Start.BarButtonItem29.Hint = q(328)

        Start.BarCheckItem1.Description = q(331) 'Keep Config
        Start.BarCheckItem1.Caption = q(331)
        Start.BarCheckItem1.Hint = q(331)

        Start.BarButtonItem31.Caption = q(403)
        Start.BarButtonItem31.Description = q(403)
        Start.BarButtonItem31.Hint = q(403)

        Start.BarButtonItem32.Caption = q(404)
        Start.BarButtonItem32.Description = q(404)
        Start.BarButtonItem32.Hint = q(404)

        Start.BarButtonItem33.Caption = q(405)
        Start.BarButtonItem33.Description = q(405)
        Start.BarButtonItem33.Hint = q(405)

        Start.BarButtonItem34.Caption = q(409)
        Start.BarButtonItem34.Description = q(409)
        Start.BarButtonItem34.Hint = q(409)

        Start.BarButtonItem36.Caption = q(439)
        Start.BarButtonItem36.Description = q(439)
        Start.BarButtonItem36.Hint = q(439)


        Start.BarButtonItem38.Caption = q(439)
        Start.BarButtonItem38.Description = q(439)
        Start.BarButtonItem38.Hint = q(439)

        Start.BarButtonItem39.Caption = q(441)
        Start.BarButtonItem39.Description = q(441)
        Start.BarButtonItem39.Hint = q(441)

        Start.BarButtonItem40.Caption = q(448)
        Start.BarButtonItem40.Description = q(448)
        Start.BarButtonItem40.Hint = q(448)

        Start.BarButtonItem41.Caption = q(449)
        Start.BarButtonItem41.Description = q(449)
        Start.BarButtonItem41.Hint = q(449)

        Start.BarButtonItem42.Caption = q(401)
        Start.BarButtonItem42.Description = q(401)
        Start.BarButtonItem42.Hint = q(401)

        Start.BarButtonItem43.Caption = q(516)
        Start.BarButtonItem43.Description = q(516)
        Start.BarButtonItem43.Hint = q(516)

        Start.BarButtonItem44.Caption = q(517)
        Start.BarButtonItem44.Description = q(517)
        Start.BarButtonItem44.Hint = q(517)

        Start.BarButtonItem45.Caption = q(518)
        Start.BarButtonItem45.Description = q(519)
        Start.BarButtonItem45.Hint = q(519)

        Start.BarButtonItem46.Caption = q(544)
        Start.BarButtonItem46.Description = q(545)
        Start.BarButtonItem46.Hint = q(545)

        Start.BarButtonItem48.Caption = q(552)
        Start.BarButtonItem48.Description = q(552)
        Start.BarButtonItem48.Hint = q(552)

        Start.BarButtonItem49.Caption = q(562)
        Start.BarButtonItem49.Description = q(562)
        Start.BarButtonItem49.Hint = q(562)

        Start.BarButtonItem50.Caption = q(588)
        Start.BarButtonItem50.Description = q(588)
        Start.BarButtonItem50.Hint = q(588)

        Start.BarButtonItem51.Caption = q(591)
        Start.BarButtonItem51.Description = q(591)
        Start.BarButtonItem51.Hint = q(591)

        Start.BarButtonItem53.Caption = q(612)
        Start.BarButtonItem53.Description = q(612)
        Start.BarButtonItem53.Hint = q(612)

        Start.BarButtonItem55.Caption = q(638)
        Start.BarButtonItem55.Description = q(638)
        Start.BarButtonItem55.Hint = q(638)

        Start.CheckEdit1.Text = q(650) 'Show Start Screen
        Start.CheckEdit1.ToolTip = q(651)

        Start.BarButtonItem35.Caption = q(527) 'Tick Trace
        Start.BarButtonItem35.Description = q(527)
        Start.BarButtonItem35.Hint = q(527)

        ' Column i of both views gets q(75 + i); for example, the third column (i = 2) gets q(77).
        ' Both views are indexed with the same i, so CardView1 is expected to have at least as
        ' many columns as GridView1.
        For i As Integer = 0 To Start.GridView1.Columns.Count - 1
            Start.GridView1.Columns(i).Caption = q(75 + i)
            Start.GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Start.CardView1.Columns(i).Caption = q(75 + i)
        Next
        ' The controls are refreshed so the new captions and the summary format show without
        ' waiting for a data change.
        Start.GridControl1.Refresh()
        Start.GridView1.RefreshData()
        Start.GridControl2.Refresh()
        Start.CardView1.RefreshData()

        ' The status item shows the row count after the label text q(51).
        Start.BarStaticItem11.Caption = q(51) & CStr(Start.GridView1.RowCount)

        ' Column widths are refit after the captions are set, because header text of a different
        ' length changes the width each column needs.
        Start.GridView1.BestFitColumns()

        ' Jumps past errtrap so the normal path and the missing-file path close the file without
        ' showing a message.
        GoTo closefile

errtrap:
        MsgBox(Errtext)
closefile:
        ' Called with no argument, FileClose closes every file opened with FileOpen, which
        ' includes the language file.
        FileClose()
    End Sub
#End Region

    ''' <summary>
    ''' Restores all five ticker slots, 0 to 4. Each slot is switched on and given a preset feed
    ''' address and color, and the shared speed and reload settings are set back to their defaults.
    ''' </summary>
    Public Sub Reset_Tickers()
        For i As Integer = 0 To 4
            Config.Ticker(i) = True
            Config.Ticker_url(i) = ""
        Next
        Config.Ticker_url(0) = "http://www.n-tv.de/181.rss"
        Config.Ticker_url(1) = "http://www.handelsblatt.com/rss/HB_Boerse.xml"
        Config.Ticker_url(2) = "http://www.wallstreet-online.de/news/rss/board.php"
        Config.Ticker_url(3) = "http://www.finanztreff.de/ftreff/news_rss.htm?k=adhoc"
        Config.Ticker_url(4) = "http://www.finanzkasper.de/index.php?id=66&type=100"

        ' The color at each index belongs to the ticker slot with the same index as its feed
        ' address.
        Config.Ticker_Color(0) = Color.FromArgb(152, 251, 152)
        Config.Ticker_Color(1) = Color.Gold
        Config.Ticker_Color(2) = Color.FromArgb(245, 245, 220)
        Config.Ticker_Color(3) = Color.FromArgb(221, 247, 252)
        Config.Ticker_Color(4) = Color.FromArgb(255, 255, 110)
        Config.TickerSpeed = 4
        Config.TickerReload = 5
    End Sub

End Module
