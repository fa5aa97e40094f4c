Imports System.IO
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' The program's globals: database and file locations, the language texts q(), the settings
''' object Config, the state shared by Start's timers and downloads, and the record layouts of the
''' QC0.x files that the import reads.
''' </summary>
Public Module Module1

#Region "Database"
    ' Instance of the service MSSQL$SQLEXPRESS that SQLservice checks.
    Public Instance As String = ".\SQLEXPRESS"
    ' Database name, logical file name and ini base name (the settings dialog copies the ini as
    ' QC.ini); file_DB_short is the base name of the .mdf and _log.LDF files.
    Public DB As String = "QC"
    Public file_DB_short As String = "QC"
    ' Schema version that the last upgrade step of ALTERDB reaches.
    Public Const DBversion As Integer = 32
    ' Major version text of the server, e.g. "10." (Get_FilePath).
    Public SQLversion As String = ""

    ''' <summary>
    ''' Connection to the program's database in the data folder QCpath, so it follows every change
    ''' of QCpath (Set_Path, moving the data folder).
    ''' </summary>
    Public ReadOnly Property connectionString() As String
        Get
            Return "Data Source=" & Instance & ";AttachDbFilename=" & QCpath & file_DB_short & ".mdf;Initial Catalog=" & DB & ";Integrated Security=True;Connect Timeout=30;User Instance=True"
        End Get
    End Property
#End Region

#Region "Files"
    ' Data folder with a trailing "\"; the file_ paths below it are set by Start.Set_Path.
    Public QCpath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\"
    Public file_Ini As String
    Public file_Layout As String
    Public file_Layout_Card As String
    Public file_LayoutPanels As String
    Public file_LayoutPanels_Default As String
    Public file_LayoutCustom As String
    Public file_DB As String
    Public file_DBlog As String
    Public file_Export As String

    ' Grid layouts saved as Layout 1 and Layout 2 in the settings dialog; they live in the data
    ' folder like the other layouts.
    Public ReadOnly Property file_Layout1() As String
        Get
            Return QCpath & "Layout1.xml"
        End Get
    End Property
    Public ReadOnly Property file_Layout2() As String
        Get
            Return QCpath & "Layout2.xml"
        End Get
    End Property

    ' The language file ships with the program and lies beside the .exe.
    Public file_Lng As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "QC1x.lng")
    ' The log is written before the data folder is known, so it has a fixed place.
    Public file_Log As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "QC.log")
    ' Scratch file that the import deletes before it starts.
    Public file_Tmp As String = Path.Combine(Path.GetTempPath(), "QC.tmp")
#End Region

#Region "Language and settings"
    ' Texts of the chosen language, filled by Set_Language from file_Lng.
    Public q(810) As String
    Public Config As New ConfigType
    ' Result of the Language dialog (index of the chosen language).
    Public askforLanguage As Integer
#End Region

#Region "Main window state"
    ' Set when the main window has finished starting.
    Public Loaded As Boolean
    ' A quote download of the list is running; Stopp asks it to stop.
    Public DownLoading As Boolean
    Public Stopp As Boolean
    ' The next export writes only the focused row.
    Public Export1Quote As Boolean
    ' Auto-update countdown in Timer2 ticks.
    Public Counter As Integer
    ' News ticker: current feed (0..4), full cycles since the last reload, settings changed,
    ' texts per feed, row and field (0 title, 1 link, 2 date) and the scrolling labels.
    Public TickerType As Short
    Public TickerLoad As Integer
    Public TickerChanged As Boolean
    Public TickerText(,,) As String
    Public TickerLabel() As LabelControl
    ' Last index of the chart range list q(495 + i) and of the value chart range list q(677 + j).
    Public Const TimeRange As Integer = 10
    Public Const TimeRange2 As Integer = 6
    ' ID of the item the Item dialog shows (the Chart reads its history).
    Public Index As Integer
    ' Server preselected for the server dialog.
    Public ServerId As Integer
    ' In/out of the portfolio name dialog: "New"/"Change" in, the name out, blank = cancelled.
    Public Action As String = ""
    ' Progress range of the running job; Start points it at its progress bar.
    Public Prog As New RepositoryItemProgressBar
    ' Parallel quote downloads: per grid row (state or page, message, item ID) and the workers.
    Public Result(,) As String
    Public BGW() As BackgroundWorker
    ' Time of the last version check.
    Public DLversion As Date
    ' Set by the schema upgrade so that the news and value panels are docked again.
    Public DockNewsPanel As Boolean
    Public DockValuePanel As Boolean
#End Region

#Region "Lookup lists of the Item dialog"
    ''' <summary>
    ''' StockExchangeTable: the exchanges the history download maps to Yahoo suffixes, Ariva and
    ''' boerse-online ids (Item.Hist_Quotes). HistSourceTable: the history sources it tries.
    ''' </summary>
    Public TypeDS1 As DataSet = Build_TypeDS1()

    Private Function Build_TypeDS1() As DataSet
        Dim ds As New DataSet
        Dim t As DataTable
        Dim i As Integer
        Dim Exchanges() As String = {"Xetra", "Frankfurt", "Stuttgart", "München", "Düsseldorf", "Berlin", "USA", "Wien", "Investmentfonds"}
        Dim Sources() As String = {"Yahoo, Ariva, boerse-online", "Yahoo", "Ariva", "boerse-online"}

        t = ds.Tables.Add("StockExchangeTable")
        t.Columns.Add("Nr", GetType(Integer))
        t.Columns.Add("Name", GetType(String))
        For i = 0 To UBound(Exchanges)
            t.Rows.Add(i, Exchanges(i))
        Next
        t = ds.Tables.Add("HistSourceTable")
        t.Columns.Add("Nr", GetType(Integer))
        t.Columns.Add("Name", GetType(String))
        For i = 0 To UBound(Sources)
            t.Rows.Add(i, Sources(i))
        Next
        Return ds
    End Function
#End Region

#Region "QC0.x records"
    ' Records of the QC0.x random-access files, read with FileGet: Len() of a record is its
    ' length in the file, so strings have a fixed length and numbers the VB6 sizes (Integer and
    ' Boolean 2 bytes, Single 4, Double and Date 8).

    ''' <summary>Item record of a .qci file.</summary>
    Public Structure Stocktype
        <VBFixedString(64)> Public Item As String
        <VBFixedString(3)> Public Currency As String
        <VBFixedString(255)> Public comment As String
        <VBFixedString(16)> Public WKN As String
        <VBFixedString(16)> Public ISIN As String
        <VBFixedString(16)> Public Ticker As String
        Public category_type As Short
        Public category_region As Short
        Public stockExchange As Short
        ' 1 WKN, 2 ISIN, 3 Ticker names the item's .qct/.qch files.
        Public Symbol_Is As Short
        Public sl As Double
        Public sb As Double
        ' VB6 Booleans: -1 True, 0 False.
        Public hide As Short
        Public skip As Short
        Public ExcludeFromExport As Short
    End Structure

    ''' <summary>Transaction record of a .qct file (Type 1 buy, 2 sell, 3 dividend).</summary>
    Public Structure TransType
        Public Date1 As Date
        Public Type As Short
        Public shares As Double
        Public price As Double
        Public fee As Double
    End Structure

    ''' <summary>Quote record of a .qch file; also one quote of the import and export (-1 = none).</summary>
    Public Structure HistType
        Public Value_date As Date
        Public value As Double
        Public volume As Single
        Public Open As Double
        Public Close As Double
        Public High As Double
        Public Low As Double
    End Structure
#End Region

End Module
