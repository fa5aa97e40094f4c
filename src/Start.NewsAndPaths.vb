' Keeps the main window's data in step with its surroundings: it pulls up to five RSS feeds into
' TickerText, saves window and layout state on close, finds the database folder through SQL Server
' and builds file paths from it, and sets up the price chart. Get_FilePath drives startup. It
' finds QCpath in the server catalog, then calls Set_Path, which builds every file_* name and then
' runs Set_Adapters, load_Configfile and Set_Language in that order. QCpath, DB, Config and the
' file_* names are shared with code outside these methods. Update_News reads Config.Ticker and
' Config.Ticker_url and only writes TickerText.
Imports DevExpress.XtraEditors

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills TickerText(p, row, col) for each enabled feed slot p from 0 to 4. Row 0 holds the
    ''' channel title, channel link and fetch time. Rows 1 to TickerLabel's upper bound hold each
    ''' item's title, link and pubDate. On Error Resume Next lets runtime errors fall through to the
    ''' next statement, while GoTo err abandons the current feed and moves to the next slot.
    ''' </summary>
    Sub Update_News()
        On Error Resume Next

        Dim i, start, link, stop_, pub, pubh As Integer

        For p As Integer = 0 To 4
            If Config.Ticker(p) Then
                Dim URL As String = Trim(Config.Ticker_url(p))
                Dim XML As String = ""
                Dim XML2 As String = ""
                ' The check below treats a non-empty return value, or an XML that is still empty,
                ' as a failed download.
                XML2 = Subs.DL2(URL, XML)
                If XML2 <> "" Or XML = "" Then
                    XML = ""
                    ' On failure the header row shows the q(419) text and the title and date
                    ' columns of every item row are blanked, so the ticker never shows stale
                    ' headlines.
                    TickerText(p, 0, 0) = q(419) : TickerText(p, 0, 2) = ""
                    For i = 1 To TickerLabel.GetUpperBound(0)
                        TickerText(p, i, 0) = "" : TickerText(p, i, 2) = ""
                    Next
                    GoTo err
                End If
                ' Decodes the umlauts and ß in three forms: named entities, numeric entities, and
                ' UTF-8 byte pairs that were read as single-byte characters (for example "Ã¼"
                ' becomes "ü").
                XML = Replace(XML, "&szlig;", "ß") : XML = Replace(XML, "&Uuml;", "Ü") : XML = Replace(XML, "&Ouml;", "Ö") : XML = Replace(XML, "&Auml;", "Ä")
                XML = Replace(XML, "&uuml;", "ü") : XML = Replace(XML, "&ouml;", "ö") : XML = Replace(XML, "&auml;", "ä")
                ' "&quot;" is replaced before the bare "quot;", which only catches leftovers.
                ' "&amp;" becomes "&&", but the numeric form "&#38;" becomes a single "&".
                XML = Replace(XML, "&quot;", "'") : XML = Replace(XML, "quot;", "'") : XML = Replace(XML, "&amp;", "&&")
                XML = Replace(XML, "&#38;", "&") : XML = Replace(XML, "&#220;", "Ü") : XML = Replace(XML, "&#214;", "Ö") : XML = Replace(XML, "&#196;", "Ä") : XML = Replace(XML, "&#252;", "ü")
                XML = Replace(XML, "&#246;", "ö") : XML = Replace(XML, "&#228;", "ä") : XML = Replace(XML, "&#223;", "ß")
                XML = Replace(XML, "ÃŸ", "ß") : XML = Replace(XML, "Ãœ", "Ü") : XML = Replace(XML, "Ã–", "Ö") : XML = Replace(XML, "Ã„", "Ä")
                XML = Replace(XML, "Ã¶", "ö") : XML = Replace(XML, "Ã¤", "ä") : XML = Replace(XML, "Ã¼", "ü")

                ' CDATA must be removed before "<![[", because "<![CDATA[" only becomes "<![[" once
                ' the word is gone. Dropping CR/LF lets the tag searches below match across line
                ' breaks.
                XML = Replace(XML, vbCr, "") : XML = Replace(XML, vbLf, "") : XML = Replace(XML, "CDATA", "") : XML = Replace(XML, "<![[", "") : XML = Replace(XML, "]]>", "")

                ' The channel title is the first <title> after <channel>. If <channel> is missing,
                ' the slot keeps whatever TickerText held from the previous run.
                start = InStr(1, XML, "<channel>")
                If start = 0 Then GoTo err
                link = InStr(start, XML, "<title>")
                If link = 0 Then GoTo err
                link = link + Len("<title>")
                stop_ = InStr(link, XML, "</title>")
                If stop_ = 0 Then GoTo err
                ' Mid takes stop_ - link characters. For example, with "<title>News</title>"
                ' starting at position 1, link is 1 + 7 = 8 and stop_ is 12, so the result is
                ' "News".
                TickerText(p, 0, 0) = Mid(XML, link, stop_ - link)
                TickerText(p, 0, 2) = CStr(Now)
                ' pubh marks where the first item's content starts and pub marks its closing tag.
                ' Every item field search is bounded by these two positions.
                pubh = InStr(stop_, XML, "<item>")
                If pubh = 0 Then GoTo err
                pubh = pubh + Len("<item>")
                pub = InStr(pubh, XML, "</item>")
                ' A <link> found before the first item's content belongs to the channel. Any other
                ' <link> belongs to an item, so the header link stays empty.
                link = InStr(stop_, XML, "<link>")
                If link < pubh Then
                    link = link + Len("<link>")
                    stop_ = InStr(link, XML, "</link>")
                    If stop_ > 0 Then
                        TickerText(p, 0, 1) = Mid(XML, link, stop_ - link)
                    Else
                        TickerText(p, 0, 1) = ""
                    End If
                Else
                    TickerText(p, 0, 1) = ""
                End If

                Dim exit_for As Boolean = False
                ' Each ticker row takes the next item in order. Once no further <item> exists,
                ' exit_for is set and every remaining row is blanked rather than left with old
                ' text.
                For i = 1 To TickerLabel.GetUpperBound(0)
                    If exit_for Then
                        TickerText(p, i, 0) = ""
                        TickerText(p, i, 1) = "" : TickerText(p, i, 2) = ""
                    Else
                        ' The row is cleared first, so a field that the GoTo e jumps skip stays
                        ' empty instead of keeping the previous run's value.
                        TickerText(p, i, 0) = "" : TickerText(p, i, 1) = "" : TickerText(p, i, 2) = ""
                        link = InStr(pubh, XML, "<title>")
                        ' Fields are read in the order title, link, pubDate. A missing or
                        ' out-of-item tag jumps to e, so a missing link also leaves pubDate empty.
                        If link = 0 Or link > pub Then GoTo e
                        link = link + Len("<title>")
                        stop_ = InStr(link, XML, "</title>")
                        ' Without a closing tag, the text runs up to the item's </item>.
                        If stop_ = 0 Then stop_ = pub
                        TickerText(p, i, 0) = Mid(XML, link, stop_ - link)
                        link = InStr(pubh, XML, "<link>")
                        If link = 0 Or link > pub Then GoTo e
                        link = link + Len("<link>")
                        stop_ = InStr(link, XML, "</link>")
                        If stop_ = 0 Then stop_ = pub
                        TickerText(p, i, 1) = Mid(XML, link, stop_ - link)
                        start = InStr(pubh, XML, "<pubDate>")
                        If start = 0 Or start > pub Then GoTo e
                        start = start + Len("<pubDate>")
                        stop_ = InStr(start, XML, "</pubDate>")
                        ' Without a </pubDate>, the code falls back to a fixed 31-character span.
                        If stop_ = 0 Then stop_ = start + 31
                        TickerText(p, i, 2) = Mid(XML, start, stop_ - start)
' Advances to the next <item> after the current </item>. When none is left, exit_for stops parsing
' for the rows that remain.
e:                      pubh = InStr(pub, XML, "<item>")
                        If pubh = 0 Then exit_for = True
                        pubh = pubh + Len("<item>")
                        pub = InStr(pubh, XML, "</item>")
                    End If
                Next
            End If
' The err label sits on Next, so GoTo err skips straight to the next feed slot.
err:    Next
    End Sub

    ''' <summary>
    ''' Bounds are saved only in state 0 (normal), so a maximized or minimized window does not
    ''' overwrite the restored size. Errors are ignored so that every later save is still attempted.
    ''' The layouts go to the paths built by Set_Path, and End then terminates the process.
    ''' </summary>
    Private Sub Start_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Config.WindowState = Me.WindowState
        If Config.WindowState = 0 Then Config.WindowLeft = Me.Left : Config.WindowTop = Me.Top : Config.WindowWidth = Me.Width : Config.WindowHeight = Me.Height
        Config.Portfolio = XtraTabControl1.SelectedTabPageIndex
        save_Configfile()
        GridView1.SaveLayoutToXml(file_Layout)
        CardView1.SaveLayoutToXml(file_Layout_Card)
        DockManager1.SaveLayoutToXml(file_LayoutPanels)
        End
    End Sub

    Sub Set_Path()
        ' QCpath is concatenated directly, so it must end with a backslash. For example,
        ' "D:\Data\" with file_DB_short "QC" gives "D:\Data\QC.mdf".
        file_Ini = QCpath & DB & ".ini"
        file_Layout = QCpath & "Layout.xml"
        file_Layout_Card = QCpath & "Layout_Card.xml"
        file_LayoutPanels = QCpath & "LayoutPanels.xml"
        file_LayoutPanels_Default = QCpath & "LayoutPanels_Default.xml"
        file_LayoutCustom = QCpath & "LayoutCustom.xml"
        file_DB = QCpath & file_DB_short & ".mdf"
        file_DBlog = QCpath & file_DB_short & "_log.LDF"

        ' The adapters, configuration and language are reloaded in this order only after every
        ' path above has been rebuilt.
        Log("QCpath: " & QCpath)
        Set_Adapters()
        load_Configfile()
        Set_Language()
    End Sub

    Sub Set_Adapters()
        ' Points every adapter of the main window at the database of the current QCpath. The
        ' adapters otherwise keep the connection string they were created with.
        Me.ItemsTableAdapter.Connection.ConnectionString = connectionString
        Me.DepotsTableAdapter.Connection.ConnectionString = connectionString
        Me.HistTableAdapter.Connection.ConnectionString = connectionString
        Me.TransTableAdapter.Connection.ConnectionString = connectionString
        Me.ServersTableAdapter.Connection.ConnectionString = connectionString
        Me.QCviewTableAdapter.Connection.ConnectionString = connectionString
        Me.CategoryTypeTableAdapter.Connection.ConnectionString = connectionString
        Me.CategoryRegionTableAdapter.Connection.ConnectionString = connectionString
        Me.CategorySectorTableAdapter.Connection.ConnectionString = connectionString
        Me.CategoryCustomTableAdapter.Connection.ConnectionString = connectionString
        Me.CurrenciesTableAdapter.Connection.ConnectionString = connectionString
        Me.DocsTableAdapter1.Connection.ConnectionString = connectionString
    End Sub

    ''' <summary>
    ''' Finds the folder of database DB in three steps: it logs the server version, makes sure user
    ''' instances are enabled, then asks a user instance where DB's file lives. It ends in one of
    ''' three ways. Normally it runs Set_Path and DBok. If DB is not registered, it resets to the
    ''' nodb path and calls CreateDB_File. If the file is missing, it drops the registration and
    ''' then resets through nodb.
    ''' </summary>
    Private Sub Get_FilePath()

        Dim con As New SqlClient.SqlConnection("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=90;")
        Dim RDR As SqlClient.SqlDataReader
        Dim cmd As New SqlClient.SqlCommand("", con)

        Dim i As Integer = 0
        Dim inst As String = ""
        Dim tid As String = ""
        Dim sqlinstance_pos As Integer = 0

        SQLservice()

        Try
            tid = "SQL Server : "
            con.Open()
            cmd.CommandText = "SELECT SERVERPROPERTY('productversion')"
            tid = tid & cmd.ExecuteScalar & ", "
            ' Keeps the major version up to and including its dot. For example, "10.50.1600.1"
            ' gives "10.", which the checks below compare with 9 and 10.
            SQLversion = Mid(cmd.ExecuteScalar, 1, InStr(cmd.ExecuteScalar, "."))
            cmd.CommandText = "SELECT SERVERPROPERTY('productlevel')"
            tid = tid & cmd.ExecuteScalar & ", "
            cmd.CommandText = "SELECT SERVERPROPERTY('edition')"
            tid = tid & cmd.ExecuteScalar
        Catch exc As Exception
            LogExc(exc)
        Finally
            con.Close()
            Log(tid)
            If SQLversion = 9 Then Log("MS SQL Server 2005 Express ")
            If SQLversion = 10 Then Log("MS SQL Server 2008 Express ")
            If Instance = "" Then Log("Instance: <empty> (Default instance)") Else Log("Instance: " & Instance)
        End Try

        Try
            tid = "User instances enabled : "
            con.Open()
            ' sp_configure returns a run_value column. When it is 0, the setting is switched to 1,
            ' Reconfigure applies it, and the value is read again only to log it.
            cmd.CommandText = "Use Master; EXEC sp_configure 'user instances enabled'"
            RDR = cmd.ExecuteReader()
            RDR.Read()
            i = CInt(RDR("run_value"))
            tid = tid & CStr(i)
            Log(tid)
            RDR.Close()
            If i = 0 Then
                Try
                    cmd.CommandText = "EXEC sp_configure 'user instances enabled', '1'"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "Reconfigure"
                    cmd.ExecuteNonQuery()
                    Log("Enabled user instances ...")
                    tid = "User instances enabled : "
                    cmd.CommandText = "EXEC sp_configure 'user instances enabled'"
                    RDR = cmd.ExecuteReader()
                    RDR.Read()
                    tid = tid & RDR("run_value")
                    Log(tid)

                Catch exc As Exception
                    LogExc(exc)
                Finally
                End Try
            End If
        Catch exc As Exception
            LogExc(exc)
        Finally
            If RDR IsNot Nothing AndAlso RDR.IsClosed = False Then RDR.Close()
            con.Close()
        End Try

        ' The @db parameter is added once and is reused by every query that follows, including the
        ' DROP checks.
        cmd.Parameters.AddWithValue("@db", DB)

        ' sqlinstance_pos records the outcome. 0 means the connection failed, 1 means it connected
        ' but DB is not registered, and 2 means DB is registered. ExecuteScalar yields Nothing
        ' when the IF fails, so that case stays 1.
        While True
            ' Pools are cleared on every pass so that a retry opens a fresh connection rather than
            ' reusing a pooled one.
            SqlClient.SqlConnection.ClearAllPools()
            Log("Clearing SQL Pools...")
            con.ConnectionString = "Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=30;User Instance=True"
            Try
                con.Open()
                sqlinstance_pos = 1
                cmd.CommandText = "IF EXISTS (SELECT name FROM sys.master_files WHERE database_id = DB_ID(@db)) Select 2"
                If cmd.ExecuteScalar = 2 Then sqlinstance_pos = 2
            Catch exc As Exception
                LogExc(exc)
            Finally
                con.Close()
            End Try
            Log("DB check done...")

            If sqlinstance_pos = 2 Then
                'DB exists, get path
                Log("DB exists...")
                Try
                    con.Open()
                    cmd.CommandText = "SELECT physical_name FROM sys.master_files WHERE database_id = DB_ID(@db);"
                    inst = cmd.ExecuteScalar
                    ' Jumping out of the Try still runs Finally, so the connection is closed
                    ' before nofile.
                    If Not System.IO.File.Exists(inst) Then GoTo nofile

                    ' Cuts the file name off physical_name. For example, "D:\Data\QC.mdf" with DB
                    ' "QC" leaves "D:\Data\". Exit While follows the Try, so the loop ends even if
                    ' this step throws.
                    inst = Mid(inst, 1, InStr(inst, DB & ".mdf") - 1)
                Catch exc As Exception
                    LogExc(exc)
                Finally
                    con.Close()
                End Try
                Exit While
            ElseIf sqlinstance_pos = 1 Then
                GoTo nodb
            Else
                ' Retry repeats the loop with cleared pools. Cancel ends the whole process.
                If XtraMessageBox.Show("Can't connect to SQL Server. Probably timed out.", "QuoteCompiler", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
                    'Retry
                Else
                    XtraMessageBox.Show("Terminating...", "QuoteCompiler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End
                End If
            End If
        End While

        QCpath = inst
        Log("QCpath detected: " & QCpath)

        ' A database found in the SQLEXPRESS data folder under local application data is moved:
        ' QCpath becomes the local application data root and DB's registration is dropped. The
        ' database name cannot be passed as a parameter in DROP DATABASE, so it is bracketed with
        ' any "]" doubled.
        If QCpath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Microsoft\Microsoft SQL Server Data\SQLEXPRESS\" Then
            Log("DB path: " & QCpath & "will be changed (1.0.0.63 compliance).")
            QCpath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\"
            Try
                con.Open()
                cmd.CommandText = "IF EXISTS (SELECT name FROM sys.master_files WHERE database_id = DB_ID(@db)) DROP DATABASE [" & Replace(DB, "]", "]]") & "]"
                cmd.ExecuteNonQuery()
            Catch exc As Exception
                LogExc(exc)
            Finally
                con.Close()
            End Try
        End If

        Set_Path()

        DBok()
        Exit Sub

' nodb is reached when DB is not registered or its file is gone. It points QCpath at local
' application data and creates a new database file there instead of calling DBok.
nodb:
        LogErr("Database " & DB & " does not exist in Database file " & inst & " . Resetting...")
        QCpath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\"
        Set_Path()
        LogErr("Database path reset to: " & file_DB)
        CreateDB_File()
        Exit Sub

nofile:
        LogErr("Database file " & inst & " does not exist. Resetting...")

        Try
            con.Open()
            ' Removes the catalog entry that points at the missing file before falling through to
            ' the nodb reset.
            cmd.CommandText = "IF EXISTS (SELECT name FROM sys.master_files WHERE database_id = DB_ID(@db)) DROP DATABASE [" & Replace(DB, "]", "]]") & "]"
            cmd.ExecuteNonQuery()
        Catch exc As Exception
            LogExc(exc)
        Finally
            con.Close()
        End Try

        GoTo nodb

    End Sub

    ''' <summary>
    ''' Sets Chart1 to a combo chart with a time x-axis grouped by minutes and a mountain series
    ''' default. Config.Chart_Linear chooses between a range y-axis without minor labels and a
    ''' logarithmic y-axis with labelled minor ticks every 10. Config.Chart_Range must lie between 0
    ''' and TimeRange to select one of the combo entries.
    ''' </summary>
    Sub Init_Chart1()
        Chart1.Type = dotnetCHARTING.WinForms.ChartType.Combo
        Chart1.XAxis.Scale = dotnetCHARTING.WinForms.Scale.Time
        Chart1.TempDirectory = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        Chart1.DefaultChartArea.Background = New dotnetCHARTING.WinForms.Background(Color.White)
        Chart1.ChartArea.Background = New dotnetCHARTING.WinForms.Background(Color.White)
        Chart1.Debug = True
        Chart1.ShadingEffect = True
        Chart1.LegendBox.Orientation = dotnetCHARTING.WinForms.Orientation.Bottom
        Chart1.TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.FullWidth
        Chart1.LegendBox.Template = "%Icon%Name"
        Chart1.PaletteName = dotnetCHARTING.WinForms.Palette.Grayscale
        Chart1.DefaultSeries.DefaultElement.ShowValue = False
        Chart1.DateGrouping = dotnetCHARTING.WinForms.TimeInterval.Minutes
        Chart1.ChartArea.DateGrouping = dotnetCHARTING.WinForms.TimeInterval.Minutes
        Chart1.DefaultChartArea.DateGrouping = dotnetCHARTING.WinForms.TimeInterval.Minutes
        Chart1.DefaultChartArea.XAxis.Interval = 8
        Chart1.YAxis.SmartMinorTicks = True
        Chart1.DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Mountain
        If Config.Chart_Linear Then
            Chart1.YAxis.Scale = dotnetCHARTING.WinForms.Scale.Range
            Chart1.YAxis.MinorInterval = 0
            Chart1.YAxis.DefaultMinorTick.Label.Text = ""
        Else
            Chart1.YAxis.Scale = dotnetCHARTING.WinForms.Scale.Logarithmic
            Chart1.YAxis.MinorInterval = 10
            Chart1.YAxis.DefaultMinorTick.Label.Text = "%Value"
        End If
        Chart1.ChartArea.XAxis.FormatString = "d"

        ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        ComboBoxEdit1.Properties.Items.Clear()
        ' Adds TimeRange + 1 captions. For example, a TimeRange of 3 adds q(495) to q(498).
        For i = 0 To TimeRange
            ComboBoxEdit1.Properties.Items.Add(q(495 + i))
        Next
        ComboBoxEdit1.EditValue = q(495 + Config.Chart_Range)
    End Sub

End Class
