' Writes the program's current settings from the shared Config object to the path held in file_Ini
' as INI-style text, replacing whatever that file held before. It uses the legacy Visual Basic
' file-number I/O: it takes a free number, opens the file for output, writes each line with
' PrintLine and closes it. Sections and keys come out in a fixed order. Non-string values are
' turned into text by the & operator, so dates and other non-integer numbers follow the current
' culture's formatting. A reader of this file has to use the same key names and text formats to
' restore the values.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports
Imports System.IO
Imports System.Threading
Imports DevExpress.XtraEditors.Repository
Imports System.Management
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Microsoft.Win32
Imports DevExpress.XtraCharts
Imports DevExpress.XtraBars
Imports System.Deployment.Application
Imports System.ServiceProcess

Partial Module Subs

    Public Sub save_Configfile()
        ' Datei speichern
        Dim file As String = FreeFile()
        ' Output mode creates the file or truncates an existing one, so any setting not written
        ' below is gone from the file afterwards. An exception from FileOpen, such as an
        ' unwritable path, reaches the caller before anything is written.
        FileOpen(file, file_Ini, OpenMode.Output)
        ' The title line comes before any section header and is not a key=value pair.
        PrintLine(file, "QuoteCompiler Ini File")
        PrintLine(file, "")
        PrintLine(file, "[Stats]")
        ' Records the version of the running build that wrote the file.
        PrintLine(file, "revision=" & Application.ProductVersion)
        PrintLine(file, "source=QuoteCompiler")
        ' Now is concatenated with the current culture's date and time format, so the text differs
        ' between locales.
        PrintLine(file, "date=" & Now)
        PrintLine(file, "")
        PrintLine(file, "[Export]")
        ' Trim drops leading and trailing spaces. As the Visual Basic runtime function, it also
        ' turns a Nothing string into an empty value instead of failing.
        PrintLine(file, "exportfile=" & Trim(Config.exportfile))
        ' Boolean settings come out as "True" or "False".
        PrintLine(file, "exportall=" & Config.exportall)
        PrintLine(file, "exporttype=" & Config.exporttype)
        PrintLine(file, "exportoverwrite=" & Config.exportoverwrite)
        PrintLine(file, "exportintraday=" & Config.exportintraday)
        PrintLine(file, "exportseparate=" & Config.exportseparate)
        PrintLine(file, "exportafterupdate=" & Config.exportafterupdate)

        ' These range values use the default string conversion and are not trimmed.
        PrintLine(file, "exportfrom=" & Config.exportFrom)
        PrintLine(file, "exportto=" & Config.exportTo)

        ' Each export property is stored four times, once for the quicken variant and once for
        ' each of custom1 to custom3. The variant is the key suffix.
        PrintLine(file, "exportformat_quicken=" & Trim(Config.exportformat_quicken))
        PrintLine(file, "exportformat_custom1=" & Trim(Config.exportformat_custom1))
        PrintLine(file, "exportformat_custom2=" & Trim(Config.exportformat_custom2))
        PrintLine(file, "exportformat_custom3=" & Trim(Config.exportformat_custom3))
        PrintLine(file, "exportheader_quicken=" & Trim(Config.exportheader_quicken))
        PrintLine(file, "exportheader_custom1=" & Trim(Config.exportheader_custom1))
        PrintLine(file, "exportheader_custom2=" & Trim(Config.exportheader_custom2))
        PrintLine(file, "exportheader_custom3=" & Trim(Config.exportheader_custom3))
        PrintLine(file, "exportfooter_quicken=" & Trim(Config.exportfooter_quicken))
        PrintLine(file, "exportfooter_custom1=" & Trim(Config.exportfooter_custom1))
        PrintLine(file, "exportfooter_custom2=" & Trim(Config.exportfooter_custom2))
        PrintLine(file, "exportfooter_custom3=" & Trim(Config.exportfooter_custom3))
        PrintLine(file, "exportexe_quicken=" & Trim(Config.exportexe_quicken))
        PrintLine(file, "exportexe_custom1=" & Trim(Config.exportexe_custom1))
        PrintLine(file, "exportexe_custom2=" & Trim(Config.exportexe_custom2))
        PrintLine(file, "exportexe_custom3=" & Trim(Config.exportexe_custom3))

        ' The launch flags and their parameters are written untrimmed, unlike the format, header,
        ' footer and exe strings above.
        PrintLine(file, "exportlaunch_quicken=" & Config.exportlaunch_quicken)
        PrintLine(file, "exportlaunch_custom1=" & Config.exportlaunch_custom1)
        PrintLine(file, "exportlaunch_custom2=" & Config.exportlaunch_custom2)
        PrintLine(file, "exportlaunch_custom3=" & Config.exportlaunch_custom3)

        PrintLine(file, "exportlaunchParam_quicken=" & Config.exportlaunchParam_quicken)
        PrintLine(file, "exportlaunchParam_custom1=" & Config.exportlaunchParam_custom1)
        PrintLine(file, "exportlaunchParam_custom2=" & Config.exportlaunchParam_custom2)
        PrintLine(file, "exportlaunchParam_custom3=" & Config.exportlaunchParam_custom3)

        PrintLine(file, "")
        PrintLine(file, "[Import]")
        PrintLine(file, "importfile=" & Trim(Config.importfile))
        PrintLine(file, "importtype=" & Config.importtype)
        ' Import variants use the numeric suffixes 0 to 3 rather than the names used in the export
        ' section.
        PrintLine(file, "importformat0=" & Trim(Config.importformat0))
        PrintLine(file, "importformat1=" & Trim(Config.importformat1))
        PrintLine(file, "importformat2=" & Trim(Config.importformat2))
        PrintLine(file, "importformat3=" & Trim(Config.importformat3))
        ' Import headers and footers are not trimmed, unlike the import formats.
        PrintLine(file, "importheader0=" & Config.importHeader0)
        PrintLine(file, "importheader1=" & Config.importHeader1)
        PrintLine(file, "importheader2=" & Config.importHeader2)
        PrintLine(file, "importheader3=" & Config.importHeader3)
        PrintLine(file, "importfooter0=" & Config.importFooter0)
        PrintLine(file, "importfooter1=" & Config.importFooter1)
        PrintLine(file, "importfooter2=" & Config.importFooter2)
        PrintLine(file, "importfooter3=" & Config.importFooter3)

        PrintLine(file, "")
        PrintLine(file, "[Download]")
        PrintLine(file, "autoupdate=" & Config.AutoUpdate)
        PrintLine(file, "autoupdatetime=" & Config.autoupdatetime)
        PrintLine(file, "autoupdatealllists=" & Config.autoupdatealllists)
        PrintLine(file, "autoupdate24=" & Config.autoupdate24)
        ' Only the time-of-day part is kept. TimeSpan.ToString gives a culture-independent
        ' hh:mm:ss text, so 8:30 am becomes "08:30:00" and the date part is dropped.
        PrintLine(file, "autoupdatefrom=" & Config.autoupdatefrom.TimeOfDay.ToString)
        PrintLine(file, "autoupdateto=" & Config.autoupdateto.TimeOfDay.ToString)
        PrintLine(file, "useproxy=" & Config.UseProxy)
        PrintLine(file, "proxyname=" & Trim(Config.ProxyName))
        PrintLine(file, "proxyport=" & Config.ProxyPort)
        PrintLine(file, "proxyusername=" & Trim(Config.ProxyUsername))
        ' The proxy password is written as entered, with only the surrounding spaces trimmed.
        PrintLine(file, "proxypassword=" & Trim(Config.ProxyPassword))

        PrintLine(file, "timeout=" & Config.timeout)
        PrintLine(file, "intraday=" & Config.Intraday)
        PrintLine(file, "stoploss=" & Config.stoploss)

        ' A blank line follows but no new header, so Vola_days still falls under [Download] for
        ' any reader that tracks sections.
        PrintLine(file, "")
        PrintLine(file, "Vola_days=" & Config.Vola_days)

        PrintLine(file, "")
        PrintLine(file, "[Email]")
        PrintLine(file, "smtp_host=" & Trim(Config.smtp_host))
        PrintLine(file, "smtp_authentication=" & Config.smtp_authentication)
        PrintLine(file, "smtp_pophost=" & Trim(Config.smtp_pophost))
        PrintLine(file, "smtp_username=" & Trim(Config.smtp_username))
        PrintLine(file, "smtp_password=" & Trim(Config.smtp_password))
        PrintLine(file, "smtp_from=" & Trim(Config.smtp_from))
        PrintLine(file, "smtp_to=" & Trim(Config.smtp_to))
        PrintLine(file, "smtp_slsb=" & Config.smtp_slsb)
        PrintLine(file, "smtp_list=" & Config.smtp_list)
        PrintLine(file, "smtp_scheduled_list=" & Config.smtp_scheduled_list)
        PrintLine(file, "smtp_scheduled_0=" & Config.smtp_scheduled_0)
        PrintLine(file, "smtp_scheduled_1=" & Config.smtp_scheduled_1)
        PrintLine(file, "smtp_scheduled_2=" & Config.smtp_scheduled_2)
        PrintLine(file, "smtp_scheduled_3=" & Config.smtp_scheduled_3)
        ' Builds a 24-hour hh:mm:ss text by hand, with each part padded to two digits by Format
        ' "00". For example, 7:05:09 pm gives "19:05:09", the same shape as the download times
        ' above.
        PrintLine(file, "smtp_time=" & Format(Hour(Config.smtp_time), "00") & ":" & Format(Minute(Config.smtp_time), "00") & ":" & Format(Second(Config.smtp_time), "00"))
        PrintLine(file, "smtp_time0=" & Format(Hour(Config.smtp_time0), "00") & ":" & Format(Minute(Config.smtp_time0), "00") & ":" & Format(Second(Config.smtp_time0), "00"))
        PrintLine(file, "smtp_time1=" & Format(Hour(Config.smtp_time1), "00") & ":" & Format(Minute(Config.smtp_time1), "00") & ":" & Format(Second(Config.smtp_time1), "00"))
        PrintLine(file, "smtp_time2=" & Format(Hour(Config.smtp_time2), "00") & ":" & Format(Minute(Config.smtp_time2), "00") & ":" & Format(Second(Config.smtp_time2), "00"))
        PrintLine(file, "smtp_time3=" & Format(Hour(Config.smtp_time3), "00") & ":" & Format(Minute(Config.smtp_time3), "00") & ":" & Format(Second(Config.smtp_time3), "00"))
        PrintLine(file, "smtp_html=" & Config.smtp_html)

        ' There is no section header here, so language, display, colour and server-update keys
        ' through lastserverupdate all belong to [Email].
        PrintLine(file, "language=" & Config.Language)
        PrintLine(file, "ShowHidden=" & Config.ShowHidden)
        PrintLine(file, "SpecTax=" & Config.Spectax)
        PrintLine(file, "keyclick=" & Config.KeyClick)
        PrintLine(file, "resultclick=" & Config.ResultClick)
        PrintLine(file, "showfilter=" & Config.ShowFilter)
        PrintLine(file, "autosize=" & Config.AutoSize)
        PrintLine(file, "skin=" & Config.Skin)
        ' ToArgb stores the colour as one signed 32-bit integer with alpha in the top byte. Opaque
        ' white becomes -1, so the loader needs Color.FromArgb to rebuild it.
        PrintLine(file, "bgcolor_plus=" & Config.BGcolor_plus.ToArgb)
        PrintLine(file, "bgcolor_pluslight=" & Config.BGcolor_pluslight.ToArgb)
        PrintLine(file, "bgcolor_null=" & Config.BGcolor_null.ToArgb)
        PrintLine(file, "bgcolor_minuslight=" & Config.BGcolor_minuslight.ToArgb)
        PrintLine(file, "bgcolor_minus=" & Config.BGcolor_minus.ToArgb)
        PrintLine(file, "fgcolor_plus=" & Config.FGcolor_plus.ToArgb)
        PrintLine(file, "fgcolor_minus=" & Config.FGcolor_minus.ToArgb)
        ' fgcolor_on is written as its plain value, not as an ARGB integer like the colours before
        ' it.
        PrintLine(file, "fgcolor_on=" & Config.FGcolor_on)
        ' The key is "xth" while the member is X, so the loader must look up this exact key.
        PrintLine(file, "xth=" & Config.X)
        PrintLine(file, "serverupdate=" & Config.ServerUpdate)
        ' The last server update value uses the default string conversion, which depends on the
        ' current culture if it holds a date.
        PrintLine(file, "lastserverupdate=" & Config.LastServerUpdate)

        PrintLine(file, "")
        PrintLine(file, "[Ticker]")
        PrintLine(file, "rss_enabled=" & Config.RSS_Enabled)
        PrintLine(file, "ticker_on=" & Config.Ticker_on)
        PrintLine(file, "ticker_displaytime=" & Config.Ticker_DisplayTime)
        ' The fixed range 0 to 4 means Ticker, Ticker_url and Ticker_Color must each hold at least
        ' five elements, or an IndexOutOfRangeException stops the save with the file still open.
        ' Keys carry the index in parentheses, such as "ticker_url(2)=".
        For i = 0 To 4
            PrintLine(file, "ticker(" & i & ")=" & Trim(Config.Ticker(i)))
            PrintLine(file, "ticker_url(" & i & ")=" & Trim(Config.Ticker_url(i)))
            ' Ticker colours use the same signed ARGB integer form as the colours above.
            PrintLine(file, "ticker_color(" & i & ")=" & Config.Ticker_Color(i).ToArgb)
        Next
        ' Speed and reload follow the five ticker entries within the same section.
        PrintLine(file, "tickerspeed=" & Config.TickerSpeed)
        PrintLine(file, "tickerreload=" & Config.TickerReload)

        PrintLine(file, "")
        PrintLine(file, "[Window]")
        ' The window position and size are stored as separate keys so the form's bounds can be
        ' rebuilt from them.
        PrintLine(file, "windowstate=" & Config.WindowState)
        PrintLine(file, "windowleft=" & Config.WindowLeft)
        PrintLine(file, "windowtop=" & Config.WindowTop)
        PrintLine(file, "windowwidth=" & Config.WindowWidth)
        PrintLine(file, "windowheight=" & Config.WindowHeight)
        PrintLine(file, "portfolio=" & Config.Portfolio)

        PrintLine(file, "")
        PrintLine(file, "[Chart]")
        PrintLine(file, "chart_volume=" & Config.Chart_Volume)
        PrintLine(file, "chart_ma5=" & Config.Chart_MA5)
        PrintLine(file, "chart_ma38=" & Config.Chart_MA38)
        PrintLine(file, "chart_ma90=" & Config.Chart_MA90)
        PrintLine(file, "chart_ma200=" & Config.Chart_MA200)
        PrintLine(file, "chart_ma5_days=" & Config.Chart_MA5_Days)
        PrintLine(file, "chart_ma38_days=" & Config.Chart_MA38_Days)
        PrintLine(file, "chart_ma90_days=" & Config.Chart_MA90_Days)
        PrintLine(file, "chart_ma200_days=" & Config.Chart_MA200_Days)
        PrintLine(file, "chart_trans=" & Config.Chart_Trans)
        PrintLine(file, "chart_range=" & Config.Chart_Range)
        PrintLine(file, "chart_range2=" & Config.Chart_Range2)
        PrintLine(file, "diagram=" & Config.Diagram)
        PrintLine(file, "chart_start=" & Config.Chart_Start)
        PrintLine(file, "chart_end=" & Config.Chart_End)
        PrintLine(file, "chart_momentum=" & Config.Chart_Momentum)
        PrintLine(file, "chart_bb=" & Config.Chart_BB)
        ' If this factor is a fractional number, its decimal separator comes from the current
        ' culture.
        PrintLine(file, "chart_bb_factor=" & Config.Chart_BB_Factor)
        PrintLine(file, "chart_bb_days=" & Config.Chart_BB_Days)
        PrintLine(file, "chart_slsb=" & Config.Chart_slsb)
        PrintLine(file, "chart_aroon=" & Config.Chart_Aroon)
        PrintLine(file, "chart_type=" & Config.Chart_Type)
        PrintLine(file, "chart_width=" & Config.Chart_Width)
        PrintLine(file, "chart_height=" & Config.Chart_Height)
        PrintLine(file, "chart_left=" & Config.Chart_Left)
        PrintLine(file, "chart_top=" & Config.Chart_Top)
        PrintLine(file, "chart_linear=" & Config.Chart_Linear)
        ' bank is written inside [Chart] because no other header precedes it.
        PrintLine(file, "bank=" & Config.Bank)

        PrintLine(file, "")
        PrintLine(file, "[Backup]")
        ' The backup directory is written untrimmed, unlike the export and import paths.
        PrintLine(file, "backup_directory=" & Config.Backup_Directory)
        PrintLine(file, "backup_frequency=" & Config.Backup_Frequency)
        ' backup_last uses the default string conversion, so a date value takes the current
        ' culture's format.
        PrintLine(file, "backup_last=" & Config.Backup_Last)

        ' Closing flushes the buffered lines to disk and frees the file number. Until this call,
        ' the file on disk may be incomplete.
        FileClose(file)
    End Sub

End Module
