Imports System.IO

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Start-up of the main window: finds or creates the database, loads the settings and the
    ''' language, restores the layouts saved at closing, fills the tables and starts the timers.
    ''' Tab changes act only once Loaded is set at the end.
    ''' </summary>
    Private Sub Start_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SplashScreen1.Show()
        SplashScreen1.Refresh()
        ' Downloads and imports show their progress in the status bar.
        Prog = RepositoryItemProgressBar1
        OpenLog()
        SplashScreen1.Prog.EditValue = 1

        ' SQL Server, data folder, adapters, ini file, language and the database itself.
        Get_FilePath()
        Backup()
        SplashScreen1.Prog.EditValue = 4

        ' The designer's panel layout is what "Default panels" (BarButtonItem50) goes back to.
        DockManager1.SaveLayoutToXml(file_LayoutPanels_Default)
        If File.Exists(file_Layout) Then GridView1.RestoreLayoutFromXml(file_Layout)
        If File.Exists(file_Layout_Card) Then CardView1.RestoreLayoutFromXml(file_Layout_Card)
        If File.Exists(file_LayoutPanels) Then DockManager1.RestoreLayoutFromXml(file_LayoutPanels)
        ' The schema upgrade asks for panels that a saved layout does not know yet.
        If DockNewsPanel Then NewsPanel.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
        If DockValuePanel Then DockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
        ' Position and size are stored only in the normal state (Start_FormClosing).
        If Config.WindowState = FormWindowState.Normal Then
            Me.Left = Config.WindowLeft : Me.Top = Config.WindowTop : Me.Width = Config.WindowWidth : Me.Height = Config.WindowHeight
        End If
        Me.WindowState = Config.WindowState
        SplashScreen1.Prog.EditValue = 5

        Init_Chart1()
        Init_Chart2()
        If Config.FGcolor_on Then Conditions()
        set_Showhidden()
        BarCheckItem1.Checked = Config.ShowHidden
        DefaultLookAndFeel1.LookAndFeel.SkinName = Config.Skin
        SplashScreen1.Prog.EditValue = 6

        Fill_Tables()
        MeText()
        init_RSS_Timer(Config.RSS_Enabled)
        Timer1.Enabled = True
        Timer5.Enabled = True
        If Config.AutoUpdate Then AutoUpdate_On()

        Loaded = True
        ' Tabs selected the saved portfolio while Loaded was still False.
        FilterTab()
        DrawChart()
        SplashScreen1.Close()
    End Sub

    ''' <summary>
    ''' Checks the database registered for DB at file_DB: without its file it is created anew,
    ''' without its tables they are built (Ini_DB), otherwise its schema is brought up to
    ''' DBversion (ALTERDB).
    ''' </summary>
    Sub DBok()
        Dim con As New SqlClient.SqlConnection(connectionString)
        Dim cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM sysobjects WHERE name = @name", con)
        ' Stays -1 when the database cannot be read, so no build runs over it.
        Dim tables As Integer = -1

        If Not File.Exists(file_DB) Then
            LogErr("Database file " & file_DB & " does not exist. Creating...")
            CreateDB_File()
            Exit Sub
        End If

        cmd.Parameters.AddWithValue("@name", "DBstatus")
        Try
            con.Open()
            tables = cmd.ExecuteScalar
        Catch exc As Exception
            LogExc(exc)
        Finally
            con.Close()
        End Try

        If tables = 0 Then
            Ini_DB()
        ElseIf tables > 0 Then
            ALTERDB()
        End If
    End Sub

    ''' <summary>
    ''' Creates the database DB with its files file_DB and file_DBlog in QCpath and builds its
    ''' tables and seed rows with Ini_DB. A data file already in QCpath is attached by the
    ''' connection string instead, so its data are kept.
    ''' </summary>
    Sub CreateDB_File()
        If File.Exists(file_DB) Then
            Log("Database file " & file_DB & " found.")
            DBok()
            Exit Sub
        End If

        Dim con As New SqlClient.SqlConnection("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=30;User Instance=True")
        Dim cmd As New SqlClient.SqlCommand("", con)
        Dim created As Boolean = False
        Try
            con.Open()
            ' CREATE DATABASE takes names and file names only as literals, not as parameters. The
            ' logical names are DB and DB_log, as the data folder move (MODIFY FILE) expects.
            cmd.CommandText = "CREATE DATABASE [" & Replace(DB, "]", "]]") & "] ON (NAME = " & DB & ", FILENAME = '" & Replace(file_DB, "'", "''") & "') LOG ON (NAME = " & DB & "_log, FILENAME = '" & Replace(file_DBlog, "'", "''") & "')"
            cmd.ExecuteNonQuery()
            created = True
            Log("Database created: " & file_DB)
        Catch exc As Exception
            LogExc(exc)
        Finally
            con.Close()
        End Try

        If created Then Ini_DB()
    End Sub

End Class
