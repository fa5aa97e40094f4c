Option Strict Off
Option Explicit On

Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DepotsRow
        Inherits Global.System.Data.DataRow
        
        Private tableDepots As DepotsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDepots = CType(Me.Table,DepotsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DepotID() As Integer
            Get
                Return CType(Me(Me.tableDepots.DepotIDColumn),Integer)
            End Get
            Set
                Me(Me.tableDepots.DepotIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DepotName() As String
            Get
                Return CType(Me(Me.tableDepots.DepotNameColumn),String)
            End Get
            Set
                Me(Me.tableDepots.DepotNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pos() As Integer
            Get
                Return CType(Me(Me.tableDepots.PosColumn),Integer)
            End Get
            Set
                Me(Me.tableDepots.PosColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TransRow
        Inherits Global.System.Data.DataRow
        
        Private tableTrans As TransDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTrans = CType(Me.Table,TransDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TransID() As Integer
            Get
                Return CType(Me(Me.tableTrans.TransIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTrans.TransIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableTrans.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableTrans.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TransDate() As Date
            Get
                Return CType(Me(Me.tableTrans.TransDateColumn),Date)
            End Get
            Set
                Me(Me.tableTrans.TransDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Type() As Byte
            Get
                Return CType(Me(Me.tableTrans.TypeColumn),Byte)
            End Get
            Set
                Me(Me.tableTrans.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Shares() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTrans.SharesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Shares in Tabelle Trans ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrans.SharesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Price() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTrans.PriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Price in Tabelle Trans ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrans.PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fee() As Double
            Get
                Return CType(Me(Me.tableTrans.FeeColumn),Double)
            End Get
            Set
                Me(Me.tableTrans.FeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurrencyRate() As Double
            Get
                Return CType(Me(Me.tableTrans.CurrencyRateColumn),Double)
            End Get
            Set
                Me(Me.tableTrans.CurrencyRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Total() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTrans.TotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Total in Tabelle Trans ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrans.TotalColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DocsRow
        Inherits Global.System.Data.DataRow
        
        Private tableDocs As DocsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDocs = CType(Me.Table,DocsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocID() As Integer
            Get
                Return CType(Me(Me.tableDocs.DocIDColumn),Integer)
            End Get
            Set
                Me(Me.tableDocs.DocIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DocDate() As Date
            Get
                Return CType(Me(Me.tableDocs.DocDateColumn),Date)
            End Get
            Set
                Me(Me.tableDocs.DocDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableDocs.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableDocs.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocs.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Name in Tabelle Docs ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocs.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FileName() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocs.FileNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte FileName in Tabelle Docs ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocs.FileNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FileType() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDocs.FileTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte FileType in Tabelle Docs ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocs.FileTypeColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CurrenciesRow
        Inherits Global.System.Data.DataRow
        
        Private tableCurrencies As CurrenciesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCurrencies = CType(Me.Table,CurrenciesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurID() As Integer
            Get
                Return CType(Me(Me.tableCurrencies.CurIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCurrencies.CurIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Currency() As String
            Get
                Return CType(Me(Me.tableCurrencies.CurrencyColumn),String)
            End Get
            Set
                Me(Me.tableCurrencies.CurrencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AutoUpdate() As Boolean
            Get
                Return CType(Me(Me.tableCurrencies.AutoUpdateColumn),Boolean)
            End Get
            Set
                Me(Me.tableCurrencies.AutoUpdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Symbol() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrencies.SymbolColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Symbol in Tabelle Currencies ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrencies.SymbolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ServerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCurrencies.ServerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ServerID in Tabelle Currencies ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrencies.ServerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsServerIDNull() As Boolean
            Return Me.IsNull(Me.tableCurrencies.ServerIDColumn)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CurHistRow
        Inherits Global.System.Data.DataRow
        
        Private tableCurHist As CurHistDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCurHist = CType(Me.Table,CurHistDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurHistID() As Integer
            Get
                Return CType(Me(Me.tableCurHist.CurHistIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCurHist.CurHistIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurID() As Integer
            Get
                Return CType(Me(Me.tableCurHist.CurIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCurHist.CurIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QuoteDate() As Date
            Get
                Return CType(Me(Me.tableCurHist.QuoteDateColumn),Date)
            End Get
            Set
                Me(Me.tableCurHist.QuoteDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Quote() As Double
            Get
                Return CType(Me(Me.tableCurHist.QuoteColumn),Double)
            End Get
            Set
                Me(Me.tableCurHist.QuoteColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ServersRow
        Inherits Global.System.Data.DataRow
        
        Private tableServers As ServersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableServers = CType(Me.Table,ServersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ServerID() As Integer
            Get
                Return CType(Me(Me.tableServers.ServerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.ServerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableServers.NameColumn),String)
            End Get
            Set
                Me(Me.tableServers.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property URL() As String
            Get
                Return CType(Me(Me.tableServers.URLColumn),String)
            End Get
            Set
                Me(Me.tableServers.URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comment() As String
            Get
                Return CType(Me(Me.tableServers.CommentColumn),String)
            End Get
            Set
                Me(Me.tableServers.CommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Thousand() As String
            Get
                Return CType(Me(Me.tableServers.ThousandColumn),String)
            End Get
            Set
                Me(Me.tableServers.ThousandColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Decimal() As String
            Get
                Return CType(Me(Me.tableServers.DecimalColumn),String)
            End Get
            Set
                Me(Me.tableServers.DecimalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property conv() As Boolean
            Get
                Return CType(Me(Me.tableServers.convColumn),Boolean)
            End Get
            Set
                Me(Me.tableServers.convColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property String1() As String
            Get
                Return CType(Me(Me.tableServers.String1Column),String)
            End Get
            Set
                Me(Me.tableServers.String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property String2() As String
            Get
                Return CType(Me(Me.tableServers.String2Column),String)
            End Get
            Set
                Me(Me.tableServers.String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property String3() As String
            Get
                Return CType(Me(Me.tableServers.String3Column),String)
            End Get
            Set
                Me(Me.tableServers.String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property String4() As String
            Get
                Return CType(Me(Me.tableServers.String4Column),String)
            End Get
            Set
                Me(Me.tableServers.String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Html() As Integer
            Get
                Return CType(Me(Me.tableServers.HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Number() As Integer
            Get
                Return CType(Me(Me.tableServers.NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dd_String1() As String
            Get
                Return CType(Me(Me.tableServers.dd_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.dd_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dd_String2() As String
            Get
                Return CType(Me(Me.tableServers.dd_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.dd_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dd_String3() As String
            Get
                Return CType(Me(Me.tableServers.dd_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.dd_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dd_String4() As String
            Get
                Return CType(Me(Me.tableServers.dd_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.dd_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dd_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.dd_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dd_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dd_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.dd_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dd_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dm_String1() As String
            Get
                Return CType(Me(Me.tableServers.dm_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.dm_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dm_String2() As String
            Get
                Return CType(Me(Me.tableServers.dm_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.dm_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dm_String3() As String
            Get
                Return CType(Me(Me.tableServers.dm_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.dm_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dm_String4() As String
            Get
                Return CType(Me(Me.tableServers.dm_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.dm_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dm_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.dm_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dm_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dm_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.dm_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dm_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dy_String1() As String
            Get
                Return CType(Me(Me.tableServers.dy_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.dy_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dy_String2() As String
            Get
                Return CType(Me(Me.tableServers.dy_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.dy_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dy_String3() As String
            Get
                Return CType(Me(Me.tableServers.dy_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.dy_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dy_String4() As String
            Get
                Return CType(Me(Me.tableServers.dy_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.dy_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dy_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.dy_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dy_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dy_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.dy_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dy_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_String1() As String
            Get
                Return CType(Me(Me.tableServers.th_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.th_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_String2() As String
            Get
                Return CType(Me(Me.tableServers.th_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.th_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_String3() As String
            Get
                Return CType(Me(Me.tableServers.th_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.th_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_String4() As String
            Get
                Return CType(Me(Me.tableServers.th_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.th_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.th_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.th_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.th_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.th_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tm_String1() As String
            Get
                Return CType(Me(Me.tableServers.tm_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.tm_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tm_String2() As String
            Get
                Return CType(Me(Me.tableServers.tm_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.tm_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tm_String3() As String
            Get
                Return CType(Me(Me.tableServers.tm_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.tm_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tm_String4() As String
            Get
                Return CType(Me(Me.tableServers.tm_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.tm_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tm_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.tm_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.tm_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tm_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.tm_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.tm_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vol_String1() As String
            Get
                Return CType(Me(Me.tableServers.Vol_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.Vol_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vol_String2() As String
            Get
                Return CType(Me(Me.tableServers.Vol_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.Vol_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vol_String3() As String
            Get
                Return CType(Me(Me.tableServers.Vol_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.Vol_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vol_String4() As String
            Get
                Return CType(Me(Me.tableServers.Vol_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.Vol_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vol_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.Vol_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Vol_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vol_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.Vol_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Vol_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Open_String1() As String
            Get
                Return CType(Me(Me.tableServers.Open_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.Open_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Open_String2() As String
            Get
                Return CType(Me(Me.tableServers.Open_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.Open_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Open_String3() As String
            Get
                Return CType(Me(Me.tableServers.Open_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.Open_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Open_String4() As String
            Get
                Return CType(Me(Me.tableServers.Open_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.Open_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Open_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.Open_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Open_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Open_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.Open_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Open_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Close_String1() As String
            Get
                Return CType(Me(Me.tableServers.Close_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.Close_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Close_String2() As String
            Get
                Return CType(Me(Me.tableServers.Close_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.Close_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Close_String3() As String
            Get
                Return CType(Me(Me.tableServers.Close_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.Close_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Close_String4() As String
            Get
                Return CType(Me(Me.tableServers.Close_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.Close_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Close_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.Close_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Close_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Close_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.Close_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Close_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Low_String1() As String
            Get
                Return CType(Me(Me.tableServers.Low_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.Low_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Low_String2() As String
            Get
                Return CType(Me(Me.tableServers.Low_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.Low_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Low_String3() As String
            Get
                Return CType(Me(Me.tableServers.Low_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.Low_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Low_String4() As String
            Get
                Return CType(Me(Me.tableServers.Low_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.Low_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Low_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.Low_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Low_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Low_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.Low_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Low_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property High_String1() As String
            Get
                Return CType(Me(Me.tableServers.High_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.High_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property High_String2() As String
            Get
                Return CType(Me(Me.tableServers.High_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.High_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property High_String3() As String
            Get
                Return CType(Me(Me.tableServers.High_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.High_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property High_String4() As String
            Get
                Return CType(Me(Me.tableServers.High_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.High_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property High_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.High_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.High_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property High_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.High_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.High_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZID() As Integer
            Get
                Return CType(Me(Me.tableServers.ZIDColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.ZIDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CategoryTypeRow
        Inherits Global.System.Data.DataRow
        
        Private tableCategoryType As CategoryTypeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCategoryType = CType(Me.Table,CategoryTypeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CatID() As Integer
            Get
                Return CType(Me(Me.tableCategoryType.CatIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCategoryType.CatIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CategoryType() As String
            Get
                Return CType(Me(Me.tableCategoryType.CategoryTypeColumn),String)
            End Get
            Set
                Me(Me.tableCategoryType.CategoryTypeColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CategoryRegionRow
        Inherits Global.System.Data.DataRow
        
        Private tableCategoryRegion As CategoryRegionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCategoryRegion = CType(Me.Table,CategoryRegionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CatID() As Integer
            Get
                Return CType(Me(Me.tableCategoryRegion.CatIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCategoryRegion.CatIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CategoryRegion() As String
            Get
                Return CType(Me(Me.tableCategoryRegion.CategoryRegionColumn),String)
            End Get
            Set
                Me(Me.tableCategoryRegion.CategoryRegionColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CategoryCustomRow
        Inherits Global.System.Data.DataRow
        
        Private tableCategoryCustom As CategoryCustomDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCategoryCustom = CType(Me.Table,CategoryCustomDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CatID() As Integer
            Get
                Return CType(Me(Me.tableCategoryCustom.CatIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCategoryCustom.CatIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CategoryCustom() As String
            Get
                Return CType(Me(Me.tableCategoryCustom.CategoryCustomColumn),String)
            End Get
            Set
                Me(Me.tableCategoryCustom.CategoryCustomColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CategorySectorRow
        Inherits Global.System.Data.DataRow
        
        Private tableCategorySector As CategorySectorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCategorySector = CType(Me.Table,CategorySectorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CatID() As Integer
            Get
                Return CType(Me(Me.tableCategorySector.CatIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCategorySector.CatIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CategorySector() As String
            Get
                Return CType(Me(Me.tableCategorySector.CategorySectorColumn),String)
            End Get
            Set
                Me(Me.tableCategorySector.CategorySectorColumn) = value
            End Set
        End Property
    End Class
    
    Partial Public Class QCviewRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Change() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.ChangeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Change in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.ChangeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gain() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.GainColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Gain in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.GainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GainPro() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.GainProColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GainPro in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.GainProColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Intraday() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.IntradayColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Intraday in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.IntradayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IntradayPro() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.IntradayProColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte IntradayPro in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.IntradayProColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Plusminus() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.PlusminusColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Plusminus in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.PlusminusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlusminusPro() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.PlusminusProColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PlusminusPro in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.PlusminusProColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CategorySectorID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableQCview.CategorySectorIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte CategorySectorID in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.CategorySectorIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CategoryCustomID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableQCview.CategoryCustomIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte CategoryCustomID in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.CategoryCustomIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TICKER() As String
            Get
                Return CType(Me(Me.tableQCview.TICKERColumn),String)
            End Get
            Set
                Me(Me.tableQCview.TICKERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableQCview.StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Status in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Updated() As String
            Get
                Try 
                    Return CType(Me(Me.tableQCview.UpdatedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Updated in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.UpdatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Link() As String
            Get
                Return CType(Me(Me.tableQCview.LinkColumn),String)
            End Get
            Set
                Me(Me.tableQCview.LinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Docs1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableQCview.Docs1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Docs1 in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.Docs1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Link2() As String
            Get
                Return CType(Me(Me.tableQCview.Link2Column),String)
            End Get
            Set
                Me(Me.tableQCview.Link2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsServerIDNull() As Boolean
            Return Me.IsNull(Me.tableQCview.ServerIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsStockExchangeNull() As Boolean
            Return Me.IsNull(Me.tableQCview.StockExchangeColumn)
        End Function
    End Class
    
End Class
