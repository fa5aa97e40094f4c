''' <summary>
''' The settings held in the global Config (Module1). load_Configfile sets the defaults and reads
''' them from the ini file, save_Configfile writes them back (Subs).
''' </summary>
Public Class ConfigType

    '@@@@@@@@@ Export
    Public exportfile As String
    Public exporttype As Integer
    Public exportall As Boolean
    Public exportoverwrite As Boolean
    Public exportintraday As Boolean
    Public exportseparate As Boolean
    Public exportafterupdate As Boolean
    Public exportFrom As Date
    Public exportTo As Date
    Public exportformat_quicken As String
    Public exportformat_custom1 As String
    Public exportformat_custom2 As String
    Public exportformat_custom3 As String
    Public exportheader_quicken As String
    Public exportheader_custom1 As String
    Public exportheader_custom2 As String
    Public exportheader_custom3 As String
    Public exportfooter_quicken As String
    Public exportfooter_custom1 As String
    Public exportfooter_custom2 As String
    Public exportfooter_custom3 As String
    Public exportexe_quicken As String
    Public exportexe_custom1 As String
    Public exportexe_custom2 As String
    Public exportexe_custom3 As String
    ' Check box values stored as CByte: 255 checked, 0 not.
    Public exportlaunch_quicken As Byte
    Public exportlaunch_custom1 As Byte
    Public exportlaunch_custom2 As Byte
    Public exportlaunch_custom3 As Byte
    Public exportlaunchParam_quicken As Byte
    Public exportlaunchParam_custom1 As Byte
    Public exportlaunchParam_custom2 As Byte
    Public exportlaunchParam_custom3 As Byte

    '@@@@@@@@@ Import
    Public importfile As String
    Public importtype As Integer
    Public importformat0 As String
    Public importformat1 As String
    Public importformat2 As String
    Public importformat3 As String
    Public importHeader0 As Byte
    Public importHeader1 As Byte
    Public importHeader2 As Byte
    Public importHeader3 As Byte
    Public importFooter0 As Byte
    Public importFooter1 As Byte
    Public importFooter2 As Byte
    Public importFooter3 As Byte

    '@@@@@@@@@ Download
    Public AutoUpdate As Boolean
    Public autoupdatetime As Integer
    Public autoupdatealllists As Boolean
    Public autoupdate24 As Boolean
    Public autoupdatefrom As Date
    Public autoupdateto As Date
    Public UseProxy As Boolean
    Public ProxyName As String
    Public ProxyPort As Integer
    Public ProxyUsername As String
    Public ProxyPassword As String
    Public timeout As Integer
    Public Intraday As Boolean
    Public stoploss As Boolean
    Public Vola_days As Integer

    '@@@@@@@@@ Email
    Public smtp_host As String
    Public smtp_authentication As Integer
    Public smtp_pophost As String
    Public smtp_username As String
    Public smtp_password As String
    Public smtp_from As String
    Public smtp_to As String
    Public smtp_slsb As Integer
    Public smtp_list As Integer
    Public smtp_scheduled_list As Integer
    Public smtp_scheduled_0 As Integer
    Public smtp_scheduled_1 As Integer
    Public smtp_scheduled_2 As Integer
    Public smtp_scheduled_3 As Integer
    Public smtp_time As Date
    Public smtp_time0 As Date
    Public smtp_time1 As Date
    Public smtp_time2 As Date
    Public smtp_time3 As Date
    Public smtp_html As Integer

    '@@@@@@@@@ Display
    Public Language As Integer
    Public ShowHidden As Boolean
    Public Spectax As Boolean
    Public KeyClick As Boolean
    Public ResultClick As Boolean
    Public ShowFilter As Boolean
    Public AutoSize As Boolean
    Public Skin As String
    Public BGcolor_plus As Color
    Public BGcolor_pluslight As Color
    Public BGcolor_null As Color
    Public BGcolor_minuslight As Color
    Public BGcolor_minus As Color
    Public FGcolor_plus As Color
    Public FGcolor_minus As Color
    Public FGcolor_on As Boolean
    ' Colour threshold of the grid in percent.
    Public X As Double
    Public ServerUpdate As Boolean
    Public LastServerUpdate As String

    '@@@@@@@@@ Ticker
    Public RSS_Enabled As Boolean
    Public Ticker_on As Boolean
    Public Ticker_DisplayTime As Integer
    Public Ticker() As Boolean
    Public Ticker_url() As String
    Public Ticker_Color() As Color
    Public TickerSpeed As Integer
    Public TickerReload As Integer

    '@@@@@@@@@ Window
    Public WindowState As FormWindowState
    Public WindowLeft As Integer
    Public WindowTop As Integer
    Public WindowWidth As Integer
    Public WindowHeight As Integer
    Public Portfolio As Integer

    '@@@@@@@@@ Chart
    Public Chart_Volume As Boolean
    Public Chart_MA5 As Boolean
    Public Chart_MA38 As Boolean
    Public Chart_MA90 As Boolean
    Public Chart_MA200 As Boolean
    Public Chart_MA5_Days As Integer
    Public Chart_MA38_Days As Integer
    Public Chart_MA90_Days As Integer
    Public Chart_MA200_Days As Integer
    Public Chart_Trans As Boolean
    Public Chart_Range As Integer
    Public Chart_Range2 As Integer
    Public Diagram As Integer
    Public Chart_Start As Date
    Public Chart_End As Date
    Public Chart_Momentum As Boolean
    Public Chart_BB As Boolean
    Public Chart_BB_Factor As Double
    Public Chart_BB_Days As Integer
    Public Chart_slsb As Boolean
    Public Chart_Aroon As Boolean
    Public Chart_Type As Integer
    Public Chart_Width As Integer
    Public Chart_Height As Integer
    Public Chart_Left As Integer
    Public Chart_Top As Integer
    Public Chart_Linear As Boolean
    Public Bank As String

    '@@@@@@@@@ Backup
    Public Backup_Directory As String
    ' 0 none, 1 daily, 2 weekly, 3 monthly.
    Public Backup_Frequency As Integer
    Public Backup_Last As Date

    ''' <summary>
    ''' Allocates the five ticker slots (0 to 4) that Reset_Tickers and the ini file fill.
    ''' </summary>
    Public Sub Init()
        ReDim Ticker(4)
        ReDim Ticker_url(4)
        ReDim Ticker_Color(4)
    End Sub

End Class
