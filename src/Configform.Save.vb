' Saves the settings dialog and applies the changes. The Save button handler copies every editor
' value into the shared Config object, applies grid, ticker and RSS settings to the Start form,
' and persists the configuration. If a different folder was chosen, it copies the layout and ini
' files there and moves the database files through moveDB. It then writes the MinMax date into
' DBstatus, closes the form, and switches the auto-update timer on or off last. SetData only
' stores a binding context and dataset in form fields.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing.Color
Imports DevExpress.Utils
Imports System.IO
Imports Microsoft.Win32


Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Stores the caller's binding context and dataset in the form fields. Nothing is copied or
    ''' validated.
    ''' </summary>
    Public Sub SetData(ByVal bmb As BindingContext, ByVal data As DataSet)
        QCDataset_BindingContext = bmb
        C_QCDataset = data
    End Sub
    ''' <summary>
    ''' The work runs in a fixed order: copy the editor values into Config, save the file,
    ''' optionally relocate, update DBstatus, close, then start or stop the timer.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The connection string is read here, but the connection is opened only for the DBstatus
        ' update. If the folder is moved, it is reassigned from connectionString first.
        Dim Sqlc1 As SqlConnection = New SqlConnection(connectionString)
        Dim cmd As SqlCommand = New SqlCommand("", Sqlc1)
        Dim result As Integer
        Subs.KeyClick()
        Config.KeyClick = KeyclickCheckEdit.Checked
        Config.ResultClick = ResultclickCheckEdit.Checked
        Config.UseProxy = UseProxyCheckEdit.Checked
        Config.ProxyName = Trim(ProxyNameTextEdit.Text)
        Config.ProxyPort = ProxyPortTextEdit.Text
        Config.ProxyUsername = Trim(ProxyUsernameTextEdit.Text)
        Config.ProxyPassword = Trim(ProxyPasswordTextEdit.Text)
        Config.autoupdate24 = RadioGroup4.EditValue
        Config.autoupdatefrom = TimeEdit1.EditValue
        Config.autoupdateto = TimeEdit2.EditValue
        Config.exportafterupdate = CheckEdit30.Checked
        ' SelectedIndex is the zero-based position of the chosen radio item, not its value.
        Config.exporttype = RadioGroup1.SelectedIndex
        Config.exportformat_quicken = Trim(TextEdit1.Text)
        Config.exportheader_quicken = Trim(TextEdit2.Text)
        Config.exportfooter_quicken = Trim(TextEdit3.Text)
        ' Editor numbering runs backwards within each custom export set. Format, header and footer
        ' come from TextEdit6, 5 and 4 here, and likewise for custom2 and custom3. Keep this
        ' mapping if editors are renamed.
        Config.exportformat_custom1 = Trim(TextEdit6.Text)
        Config.exportheader_custom1 = Trim(TextEdit5.Text)
        Config.exportfooter_custom1 = Trim(TextEdit4.Text)
        Config.exportformat_custom2 = Trim(TextEdit9.Text)
        Config.exportheader_custom2 = Trim(TextEdit8.Text)
        Config.exportfooter_custom2 = Trim(TextEdit7.Text)
        Config.exportformat_custom3 = Trim(TextEdit12.Text)
        Config.exportheader_custom3 = Trim(TextEdit11.Text)
        Config.exportfooter_custom3 = Trim(TextEdit10.Text)
        Config.exportoverwrite = CheckEdit1.Checked
        Config.exportall = CheckEdit2.Checked
        Config.exportintraday = CheckEdit3.Checked
        Config.exportseparate = CheckEdit4.Checked

        ' The launch checkboxes are not sequential: custom3's parameter flag is CheckEdit10, and
        ' the custom2 launch flag is CheckEdit8.
        Config.exportlaunchParam_quicken = CheckEdit11.Checked
        Config.exportlaunchParam_custom1 = CheckEdit12.Checked
        Config.exportlaunchParam_custom2 = CheckEdit13.Checked
        Config.exportlaunchParam_custom3 = CheckEdit10.Checked
        Config.exportlaunch_quicken = CheckEdit5.Checked
        Config.exportlaunch_custom1 = CheckEdit6.Checked
        Config.exportlaunch_custom2 = CheckEdit8.Checked
        Config.exportlaunch_custom3 = CheckEdit9.Checked
        Config.exportexe_quicken = ButtonEdit2.Text
        Config.exportexe_custom1 = ButtonEdit3.Text
        Config.exportexe_custom2 = ButtonEdit5.Text
        Config.exportexe_custom3 = ButtonEdit6.Text

        Config.Chart_MA5_Days = TextEdit36.Text
        Config.Chart_MA38_Days = TextEdit37.Text
        Config.Chart_MA90_Days = TextEdit38.Text
        Config.Chart_MA200_Days = TextEdit39.Text
        Config.Chart_BB_Factor = TextEdit40.Text
        Config.Chart_BB_Days = TextEdit41.Text

        Config.importfile = ButtonEdit7.Text
        Config.importtype = RadioGroup3.SelectedIndex
        Config.importHeader0 = SpinEdit1.Value
        Config.importFooter0 = SpinEdit2.Value
        ' Header and footer spinners are swapped in numbering for sets 1 to 3. For example,
        ' Header1 reads SpinEdit4 and Footer1 reads SpinEdit3.
        Config.importHeader1 = SpinEdit4.Value
        Config.importFooter1 = SpinEdit3.Value
        Config.importHeader2 = SpinEdit6.Value
        Config.importFooter2 = SpinEdit5.Value
        Config.importHeader3 = SpinEdit8.Value
        Config.importFooter3 = SpinEdit7.Value
        Config.importformat0 = Trim(TextEdit25.Text)
        Config.importformat1 = Trim(TextEdit26.Text)
        Config.importformat2 = Trim(TextEdit27.Text)
        Config.importformat3 = Trim(TextEdit28.Text)

        Config.autoupdatetime = SpinEdit9.EditValue
        ' Counter is clamped to the new interval. For example, Counter 300 with a new interval of
        ' 120 becomes 120.
        If Counter > Config.autoupdatetime Then Counter = Config.autoupdatetime
        Dim a As Boolean = False

        If Not Config.AutoUpdate And CheckEdit22.EditValue = True Then a = True
        Config.AutoUpdate = CheckEdit22.EditValue
        Config.BGcolor_plus = ColorEdit1.EditValue
        Config.BGcolor_pluslight = ColorEdit2.EditValue
        Config.BGcolor_null = ColorEdit3.EditValue
        Config.BGcolor_minuslight = ColorEdit4.EditValue
        Config.BGcolor_minus = ColorEdit5.EditValue
        Config.X = SpinEdit10.Value
        Config.FGcolor_plus = ColorEdit11.EditValue
        Config.FGcolor_minus = ColorEdit12.EditValue
        Config.FGcolor_on = CheckEdit31.EditValue

        ' Five ticker slots, indices 0 to 4. Each slot takes a checkbox, a trimmed URL and a color
        ' from its own editors.
        Config.Ticker(0) = CheckEdit23.EditValue
        Config.Ticker(1) = CheckEdit24.EditValue
        Config.Ticker(2) = CheckEdit25.EditValue
        Config.Ticker(3) = CheckEdit26.EditValue
        Config.Ticker(4) = CheckEdit27.EditValue
        Config.Ticker_url(0) = Trim(TextEdit29.Text)
        Config.Ticker_url(1) = Trim(TextEdit30.Text)
        Config.Ticker_url(2) = Trim(TextEdit31.Text)
        Config.Ticker_url(3) = Trim(TextEdit32.Text)
        Config.Ticker_url(4) = Trim(TextEdit33.Text)
        Config.Ticker_Color(0) = ColorEdit6.EditValue
        Config.Ticker_Color(1) = ColorEdit7.EditValue
        Config.Ticker_Color(2) = ColorEdit8.EditValue
        Config.Ticker_Color(3) = ColorEdit9.EditValue
        Config.Ticker_Color(4) = ColorEdit10.EditValue
        Config.TickerSpeed = SpinEdit11.EditValue
        Config.TickerReload = SpinEdit12.EditValue
        Config.AutoSize = CheckEdit28.EditValue
        Config.ShowFilter = CheckEdit29.EditValue
        ' The skin is read back from the main form's current look-and-feel rather than from an
        ' editor in this dialog.
        Config.Skin = Start.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName()
        If Config.ShowFilter Then
            Start.GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
        Else
            Start.GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        End If
        ' Columns are best-fitted only when AutoSize is on. Turning it off leaves the current
        ' widths unchanged.
        If Config.AutoSize Then Start.GridView1.BestFitColumns()
        Config.Bank = TextEdit34.Text
        Config.Backup_Directory = ButtonEdit13.Text
        Config.Backup_Frequency = RadioGroup5.EditValue
        Config.Ticker_on = CheckEdit34.EditValue
        Config.Ticker_DisplayTime = SpinEdit13.EditValue
        ' TickerChanged is set on every save, whether or not any ticker setting changed.
        TickerChanged = True

        ' init_RSS_Timer(True) is called only when RSS goes from disabled to enabled. Every other
        ' case passes False, including RSS staying enabled.
        If CheckEdit33.EditValue And Not Config.RSS_Enabled Then
            Config.RSS_Enabled = CheckEdit33.EditValue
            Start.init_RSS_Timer(True)
        Else
            Config.RSS_Enabled = CheckEdit33.EditValue
            Start.init_RSS_Timer(False)
        End If

        ' The configuration is saved before any folder move, so a failed move does not lose the
        ' new settings.
        Subs.save_Configfile()
        updateAll()
        Dim Verz As String
        ' Relocation runs only when the folder text differs from QCpath and the folder exists.
        ' Otherwise it is skipped silently.
        If QCpath <> ButtonEdit12.Text Then

            Try
                If Directory.Exists(ButtonEdit12.Text) Then
                    Verz = ButtonEdit12.Text
                    ' FileClose with no arguments closes every file opened through the VB FileOpen
                    ' functions before the copies run.
                    FileClose()
                    ' Target names are built by plain concatenation, so the folder text must end
                    ' with a path separator. Existing files at the target are overwritten.
                    If System.IO.File.Exists(file_Ini) Then System.IO.File.Copy(file_Ini, Verz & DB & ".ini", True)
                    If System.IO.File.Exists(file_Layout) Then System.IO.File.Copy(file_Layout, Verz & "Layout.xml", True)
                    If System.IO.File.Exists(file_Layout_Card) Then System.IO.File.Copy(file_Layout_Card, Verz & "Layout_Card.xml", True)
                    If System.IO.File.Exists(file_LayoutCustom) Then System.IO.File.Copy(file_LayoutCustom, Verz & "LayoutCustom.xml", True)
                    If System.IO.File.Exists(file_LayoutPanels) Then System.IO.File.Copy(file_LayoutPanels, Verz & "LayoutPanels.xml", True)

                    ' QCpath and the paths derived by Set_Path change only when the move succeeds.
                    ' On failure, the old path is kept and a different message is logged.
                    If moveDB(QCpath, Verz) Then
                        QCpath = Verz
                        Start.Set_Path()
                        Sqlc1.ConnectionString = connectionString
                        Subs.List_DBs()
                        Subs.Log(q(551) & " (" & QCpath & ")")
                    Else
                        Subs.List_DBs()
                        Subs.Log(q(564) & " (" & QCpath & ")")
                    End If
                    Start.Fill_Tables()
                    Subs.ResultClick()
                End If
            Catch ex As Exception
                Subs.LogExc(ex)
            End Try
        End If
        ' Format conditions are always cleared. They are rebuilt only when foreground coloring is
        ' enabled.
        Start.GridView1.FormatConditions.Clear()

        If Config.FGcolor_on Then Subs.Conditions()
        Try
            Sqlc1.Open()
            ' Every row of DBstatus gets the same MinMax value. The DateEdit2 value is stored as
            ' text in the pattern yyyyMMdd HH:mm:ss.
            cmd.CommandText = "Update DBstatus Set MinMax = @MinMax"
            cmd.Parameters.AddWithValue("@MinMax", Format(DateEdit2.EditValue, "yyyyMMdd HH:mm:ss"))
            result = cmd.ExecuteNonQuery
        Catch ex As Exception
            Subs.LogExc(ex)
        Finally
            Sqlc1.Close()
        End Try

        ' DoEvents lets the close be processed before the auto-update timer is started or stopped.
        Me.Close()
        Application.DoEvents()
        If Config.AutoUpdate Then
            Start.AutoUpdate_On()
        Else
            Start.Timer2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Moves the database's mdf and log files from Von to Nach. It returns True only if the copies,
    ''' both file redirections and the final ONLINE all succeed. Any exception is logged and returns
    ''' False.
    ''' </summary>
    Private Function moveDB(ByVal Von As String, ByVal Nach As String) As Boolean
        Dim SQL_str As String
        ' This connects to master rather than the application database, because the target
        ' database is taken offline during the move.
        Dim Sqlc1 As SqlConnection = New SqlConnection("Data Source=" + Instance + ";Initial Catalog=master;Integrated Security=True;Connect Timeout=30;User Instance=True")
        Dim cmd As SqlCommand = New SqlCommand("", Sqlc1)
        Dim result As Object
        moveDB = False
        Try
            Subs.Log("Start Moving Database...")
            Subs.List_DBs()
            Sqlc1.Open()
            ' ROLLBACK IMMEDIATE rolls back open transactions and disconnects other sessions so
            ' the files are released for copying. An error here is only logged, and the move
            ' continues.
            cmd.CommandText = "IF EXISTS (SELECT name FROM sys.master_files WHERE database_id = DB_ID(N'" & DB & "')) ALTER DATABASE " & DB & " SET OFFLINE  WITH ROLLBACK IMMEDIATE"
            Try
                result = cmd.ExecuteNonQuery
            Catch ex As Exception
                Subs.LogExc(ex)
            End Try
            Subs.Log("DB " & DB & " is offline")
            ' The files are copied, not moved, so the originals remain in Von.
            System.IO.File.Copy(Von & file_DB_short & ".mdf", Nach & file_DB_short & ".mdf", True)
            System.IO.File.Copy(Von & file_DB_short & "_log.LDF", Nach & file_DB_short & "_log.LDF", True)
            Subs.Log("Files " & file_DB_short & ".mdf, " & file_DB_short & "_log.LDF successfully copied : " & Von & " --> " & Nach)
            ' The logical file names are taken to be DB and DB_log. Single quotes in the path are
            ' doubled so the T-SQL literal stays intact.
            cmd.CommandText = "ALTER DATABASE " & DB & " MODIFY FILE ( NAME = " & DB & " , FILENAME = '" & Replace(Nach & file_DB_short, "'", "''") & ".mdf' )"
            cmd.ExecuteNonQuery()
            Subs.Log("DB file mdf successfully altered.")
            cmd.CommandText = "ALTER DATABASE " & DB & " MODIFY FILE ( NAME = " & DB & "_log , FILENAME = '" & Replace(Nach & file_DB_short, "'", "''") & "_log.LDF' )"
            cmd.ExecuteNonQuery()
            Subs.Log("DB file ldf successfully altered.")
            ' Bringing the database online makes the server open the files at their new location.
            cmd.CommandText = "ALTER DATABASE " & DB & " SET ONLINE"
            cmd.ExecuteNonQuery()
            Subs.Log("DB " & DB & " is online")
            Subs.Log("End Moving Database...")
            moveDB = True
        Catch ex As Exception
            Subs.LogExc(ex)
        Finally
            Sqlc1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Runs the six update routines in this fixed order after the configuration is saved.
    ''' </summary>
    Private Sub updateAll()
        UpdateCurHist()
        UpdateCurrencies()
        UpdateCategoryType()
        UpdateCategoryRegion()
        UpdateCategorySector()
        UpdateCategoryCustom()
    End Sub
    Private Sub Configform_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
End Class
