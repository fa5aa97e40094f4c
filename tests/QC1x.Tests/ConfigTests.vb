Imports System.Drawing
Imports QC1x

' The settings file (load_Configfile / save_Configfile) and the language file (Set_Language) of
' module Subs, run on the program's globals in Module1.
Public Class ConfigTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "qc1x-config-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly oldIni As String = Module1.file_Ini
    Private ReadOnly oldLog As String = Module1.file_Log
    Private ReadOnly oldLng As String = Module1.file_Lng
    Private ReadOnly oldConfig As ConfigType = Module1.Config

    Public Sub New()
        Directory.CreateDirectory(dir)
        Module1.file_Ini = Path.Combine(dir, "QC.ini")
        Module1.file_Log = Path.Combine(dir, "QC.log")
        Module1.Config = New ConfigType()
        Module1.Config.Init()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        FileClose()
        Module1.file_Ini = oldIni
        Module1.file_Log = oldLog
        Module1.file_Lng = oldLng
        Module1.Config = oldConfig
        Directory.Delete(dir, True)
    End Sub

    ' Subs is a module of the program (Friend), so its subs are called by name.
    Private Shared Sub Run(name As String)
        GetType(ConfigType).Assembly.GetType("QC1x.Subs").GetMethod(name).Invoke(Nothing, Nothing)
    End Sub

    Private Sub WriteIni(ParamArray lines As String())
        File.WriteAllLines(Module1.file_Ini, New String() {"[Stats]", ""}.Concat(lines).ToArray())
    End Sub

    <Fact>
    Public Sub Load_reads_typed_values_keeps_defaults_and_save_writes_them_back()
        WriteIni("[Download]", "proxyport=8080", "autoupdatefrom=08:30:00", "useproxy=True",
                 "exportlaunch_quicken=255", "importheader2=3",
                 "bgcolor_plus=" & Color.FromArgb(10, 20, 30).ToArgb(), "chart_bb_factor=" & CStr(2.5),
                 "windowstate=2", "chart_trans=False", "ticker_url(3)=http://feeds.example/x.rss", "language=0")
        Run("load_Configfile")

        Dim c As ConfigType = Module1.Config
        Assert.Equal(8080, c.ProxyPort)
        Assert.Equal(New TimeSpan(8, 30, 0), c.autoupdatefrom.TimeOfDay)
        Assert.True(c.UseProxy)
        Assert.Equal(CByte(255), c.exportlaunch_quicken)
        Assert.Equal(CByte(3), c.importHeader2)
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), c.BGcolor_plus.ToArgb())
        Assert.Equal(2.5, c.Chart_BB_Factor)
        Assert.Equal(System.Windows.Forms.FormWindowState.Maximized, c.WindowState)
        Assert.False(c.Chart_Trans)
        Assert.Equal("http://feeds.example/x.rss", c.Ticker_url(3))
        ' Keys not in the file keep their defaults.
        Assert.Equal(60, c.timeout)
        Assert.Equal(New TimeSpan(17, 45, 0), c.autoupdateto.TimeOfDay)
        Assert.Equal(Color.Gold.ToArgb(), c.Ticker_Color(1).ToArgb())

        ' load_Configfile saved the file again; a fresh load of it gives the same settings.
        Module1.Config = New ConfigType()
        Module1.Config.Init()
        Run("load_Configfile")
        c = Module1.Config
        Assert.Equal(8080, c.ProxyPort)
        Assert.Equal(New TimeSpan(8, 30, 0), c.autoupdatefrom.TimeOfDay)
        Assert.Equal(CByte(255), c.exportlaunch_quicken)
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), c.BGcolor_plus.ToArgb())
        Assert.Equal(2.5, c.Chart_BB_Factor)
        Assert.Equal(System.Windows.Forms.FormWindowState.Maximized, c.WindowState)
        Assert.False(c.Chart_Trans)
        Assert.Equal("http://feeds.example/x.rss", c.Ticker_url(3))
        Assert.Contains("chart_trans=False", File.ReadAllLines(Module1.file_Ini))
    End Sub

    <Fact>
    Public Sub Intraday_is_not_read_from_the_exportintraday_key()
        WriteIni("[Export]", "exportintraday=True", "[Download]", "intraday=False", "language=0")
        Run("load_Configfile")
        Assert.True(Module1.Config.exportintraday)
        Assert.False(Module1.Config.Intraday)
    End Sub

    <Fact>
    Public Sub Set_Language_switches_the_texts_between_the_two_languages()
        ' The language file shipped beside the program.
        Assert.True(File.Exists(Module1.file_Lng), Module1.file_Lng)
        Module1.Config.Language = 0
        Run("Set_Language")
        Assert.Equal("File", Module1.q(2))
        Assert.Equal("Portfolio", Module1.q(5))
        Module1.Config.Language = 1
        Run("Set_Language")
        Assert.Equal("Datei", Module1.q(2))
        Assert.Equal("Depot", Module1.q(5))
        Assert.Equal("Alle aufklappen", DevExpress.XtraGrid.Localization.GridLocalizer.Active.GetLocalizedString(DevExpress.XtraGrid.Localization.GridStringId.MenuGroupPanelFullExpand))
        ' Without a language file the texts stay as they are.
        Module1.file_Lng = Path.Combine(dir, "missing.lng")
        Run("Set_Language")
        Assert.Equal("Datei", Module1.q(2))
    End Sub

End Class
