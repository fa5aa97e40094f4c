Option Strict Off
Option Explicit On

Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class QCviewDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddQCviewRow(ByVal row As QCviewRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddQCviewRow( _
                    ByVal Id As Integer,  _
                    ByVal Item As String,  _
                    ByVal WKN As String,  _
                    ByVal ISIN As String,  _
                    ByVal Quote As Double,  _
                    ByVal Last As Double,  _
                    ByVal Lastx As Double,  _
                    ByVal Volume As Long,  _
                    ByVal Open1 As Double,  _
                    ByVal Close1 As Double,  _
                    ByVal Low As Double,  _
                    ByVal High As Double,  _
                    ByVal W52Low As Double,  _
                    ByVal W52High As Double,  _
                    ByVal Min As Double,  _
                    ByVal Max As Double,  _
                    ByVal Volatility As Double,  _
                    ByVal SL As Double,  _
                    ByVal SB As Double,  _
                    ByVal Quantity As Double,  _
                    ByVal APR As Double,  _
                    ByVal Comments As String,  _
                    ByVal Hide As Boolean,  _
                    ByVal ExcludeFromExport As Boolean,  _
                    ByVal Skip As Boolean,  _
                    ByVal StockExchange As Integer,  _
                    ByVal ServerID As Integer,  _
                    ByVal CategoryTypeID As Integer,  _
                    ByVal CategoryRegionID As Integer,  _
                    ByVal DepotID As Integer,  _
                    ByVal QuoteDate As Date,  _
                    ByVal CurID As Integer,  _
                    ByVal CurRate As Double,  _
                    ByVal InvestX As Double,  _
                    ByVal DividendsX As Double,  _
                    ByVal FeesX As Double,  _
                    ByVal Paid As Double,  _
                    ByVal Invest As Double,  _
                    ByVal Value As Double,  _
                    ByVal ValueX As Double,  _
                    ByVal Dividends As Double,  _
                    ByVal Fees As Double,  _
                    ByVal ChangeId As Double,  _
                    ByVal Change As Double,  _
                    ByVal Gain As Double,  _
                    ByVal GainPro As Double,  _
                    ByVal Intraday As Double,  _
                    ByVal IntradayPro As Double,  _
                    ByVal Plusminus As Double,  _
                    ByVal PlusminusPro As Double,  _
                    ByVal CategorySectorID As Integer,  _
                    ByVal CategoryCustomID As Integer,  _
                    ByVal TICKER As String,  _
                    ByVal Status As String,  _
                    ByVal Updated As String,  _
                    ByVal Link As String,  _
                    ByVal Docs1 As Integer,  _
                    ByVal Link2 As String) As QCviewRow
            Dim rowQCviewRow As QCviewRow = CType(Me.NewRow,QCviewRow)
            Dim columnValuesArray() As Object = New Object() {Id, Item, WKN, ISIN, Quote, Last, Lastx, Volume, Open1, Close1, Low, High, W52Low, W52High, Min, Max, Volatility, SL, SB, Quantity, APR, Comments, Hide, ExcludeFromExport, Skip, StockExchange, ServerID, CategoryTypeID, CategoryRegionID, DepotID, QuoteDate, CurID, CurRate, InvestX, DividendsX, FeesX, Paid, Invest, Value, ValueX, Dividends, Fees, ChangeId, Change, Gain, GainPro, Intraday, IntradayPro, Plusminus, PlusminusPro, CategorySectorID, CategoryCustomID, TICKER, Status, Updated, Link, Docs1, Link2}
            rowQCviewRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowQCviewRow)
            Return rowQCviewRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddQCviewRow( _
                    ByVal Id As Integer,  _
                    ByVal Item As String,  _
                    ByVal WKN As String,  _
                    ByVal ISIN As String,  _
                    ByVal Quote As Double,  _
                    ByVal Last As Double,  _
                    ByVal Lastx As Double,  _
                    ByVal Volume As Long,  _
                    ByVal Open1 As Double,  _
                    ByVal Close1 As Double,  _
                    ByVal Low As Double,  _
                    ByVal High As Double,  _
                    ByVal W52Low As Double,  _
                    ByVal W52High As Double,  _
                    ByVal Min As Double,  _
                    ByVal Max As Double,  _
                    ByVal Volatility As Double,  _
                    ByVal SL As Double,  _
                    ByVal SB As Double,  _
                    ByVal Quantity As Double,  _
                    ByVal APR As Double,  _
                    ByVal Comments As String,  _
                    ByVal Hide As Boolean,  _
                    ByVal ExcludeFromExport As Boolean,  _
                    ByVal Skip As Boolean,  _
                    ByVal StockExchange As Integer,  _
                    ByVal ServerID As Integer,  _
                    ByVal CategoryTypeID As Integer,  _
                    ByVal CategoryRegionID As Integer,  _
                    ByVal DepotID As Integer,  _
                    ByVal QuoteDate As Date,  _
                    ByVal CurID As Integer,  _
                    ByVal CurRate As Double,  _
                    ByVal InvestX As Double,  _
                    ByVal DividendsX As Double,  _
                    ByVal FeesX As Double,  _
                    ByVal Invest As Double,  _
                    ByVal Dividends As Double,  _
                    ByVal Fees As Double,  _
                    ByVal CategorySectorID As Integer,  _
                    ByVal CategoryCustomID As Integer,  _
                    ByVal TICKER As String,  _
                    ByVal Status As String,  _
                    ByVal Updated As String,  _
                    ByVal Link As String,  _
                    ByVal Docs1 As Integer,  _
                    ByVal Link2 As String) As QCviewRow
            Dim rowQCviewRow As QCviewRow = CType(Me.NewRow,QCviewRow)
            Dim columnValuesArray() As Object = New Object() {Id, Item, WKN, ISIN, Quote, Last, Lastx, Volume, Open1, Close1, Low, High, W52Low, W52High, Min, Max, Volatility, SL, SB, Quantity, APR, Comments, Hide, ExcludeFromExport, Skip, StockExchange, ServerID, CategoryTypeID, CategoryRegionID, DepotID, QuoteDate, CurID, CurRate, InvestX, DividendsX, FeesX, Nothing, Invest, Nothing, Nothing, Dividends, Fees, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, CategorySectorID, CategoryCustomID, TICKER, Status, Updated, Link, Docs1, Link2}
            rowQCviewRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowQCviewRow)
            Return rowQCviewRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindById(ByVal Id As Integer) As QCviewRow
            Return CType(Me.Rows.Find(New Object() {Id}),QCviewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As QCviewDataTable = CType(MyBase.Clone,QCviewDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New QCviewDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnId = MyBase.Columns("ID")
            Me.columnItem = MyBase.Columns("Item")
            Me.columnWKN = MyBase.Columns("WKN")
            Me.columnISIN = MyBase.Columns("ISIN")
            Me.columnQuote = MyBase.Columns("Quote")
            Me.columnLast = MyBase.Columns("Last")
            Me.columnLastx = MyBase.Columns("Lastx")
            Me.columnVolume = MyBase.Columns("Volume")
            Me.columnOpen1 = MyBase.Columns("Open1")
            Me.columnClose1 = MyBase.Columns("Close1")
            Me.columnLow = MyBase.Columns("Low")
            Me.columnHigh = MyBase.Columns("High")
            Me.columnW52Low = MyBase.Columns("W52Low")
            Me.columnW52High = MyBase.Columns("W52High")
            Me.columnMin = MyBase.Columns("Min")
            Me.columnMax = MyBase.Columns("Max")
            Me.columnVolatility = MyBase.Columns("Volatility")
            Me.columnSL = MyBase.Columns("SL")
            Me.columnSB = MyBase.Columns("SB")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnAPR = MyBase.Columns("APR")
            Me.columnComments = MyBase.Columns("Comments")
            Me.columnHide = MyBase.Columns("Hide")
            Me.columnExcludeFromExport = MyBase.Columns("ExcludeFromExport")
            Me.columnSkip = MyBase.Columns("Skip")
            Me.columnStockExchange = MyBase.Columns("StockExchange")
            Me.columnServerID = MyBase.Columns("ServerID")
            Me.columnCategoryTypeID = MyBase.Columns("CategoryTypeID")
            Me.columnCategoryRegionID = MyBase.Columns("CategoryRegionID")
            Me.columnDepotID = MyBase.Columns("DepotID")
            Me.columnQuoteDate = MyBase.Columns("QuoteDate")
            Me.columnCurID = MyBase.Columns("CurID")
            Me.columnCurRate = MyBase.Columns("CurRate")
            Me.columnInvestX = MyBase.Columns("InvestX")
            Me.columnDividendsX = MyBase.Columns("DividendsX")
            Me.columnFeesX = MyBase.Columns("FeesX")
            Me.columnPaid = MyBase.Columns("Paid")
            Me.columnInvest = MyBase.Columns("Invest")
            Me.columnValue = MyBase.Columns("Value")
            Me.columnValueX = MyBase.Columns("ValueX")
            Me.columnDividends = MyBase.Columns("Dividends")
            Me.columnFees = MyBase.Columns("Fees")
            Me.columnChangeId = MyBase.Columns("ChangeId")
            Me.columnChange = MyBase.Columns("Change")
            Me.columnGain = MyBase.Columns("Gain")
            Me.columnGainPro = MyBase.Columns("GainPro")
            Me.columnIntraday = MyBase.Columns("Intraday")
            Me.columnIntradayPro = MyBase.Columns("IntradayPro")
            Me.columnPlusminus = MyBase.Columns("Plusminus")
            Me.columnPlusminusPro = MyBase.Columns("PlusminusPro")
            Me.columnCategorySectorID = MyBase.Columns("CategorySectorID")
            Me.columnCategoryCustomID = MyBase.Columns("CategoryCustomID")
            Me.columnTICKER = MyBase.Columns("TICKER")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnUpdated = MyBase.Columns("Updated")
            Me.columnLink = MyBase.Columns("Link")
            Me.columnDocs1 = MyBase.Columns("Docs1")
            Me.columnLink2 = MyBase.Columns("Link2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.columnId.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Id")
            Me.columnId.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "IdColumn")
            Me.columnId.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnId")
            Me.columnId.ExtendedProperties.Add("Generator_UserColumnName", "ID")
            MyBase.Columns.Add(Me.columnId)
            Me.columnItem = New Global.System.Data.DataColumn("Item", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnItem.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Item")
            Me.columnItem.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ItemColumn")
            Me.columnItem.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnItem")
            Me.columnItem.ExtendedProperties.Add("Generator_UserColumnName", "Item")
            MyBase.Columns.Add(Me.columnItem)
            Me.columnWKN = New Global.System.Data.DataColumn("WKN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWKN)
            Me.columnISIN = New Global.System.Data.DataColumn("ISIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISIN)
            Me.columnQuote = New Global.System.Data.DataColumn("Quote", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuote)
            Me.columnLast = New Global.System.Data.DataColumn("Last", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast)
            Me.columnLastx = New Global.System.Data.DataColumn("Lastx", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastx)
            Me.columnVolume = New Global.System.Data.DataColumn("Volume", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVolume)
            Me.columnOpen1 = New Global.System.Data.DataColumn("Open1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpen1)
            Me.columnClose1 = New Global.System.Data.DataColumn("Close1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClose1)
            Me.columnLow = New Global.System.Data.DataColumn("Low", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow)
            Me.columnHigh = New Global.System.Data.DataColumn("High", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh)
            Me.columnW52Low = New Global.System.Data.DataColumn("W52Low", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnW52Low)
            Me.columnW52High = New Global.System.Data.DataColumn("W52High", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnW52High)
            Me.columnMin = New Global.System.Data.DataColumn("Min", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMin)
            Me.columnMax = New Global.System.Data.DataColumn("Max", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMax)
            Me.columnVolatility = New Global.System.Data.DataColumn("Volatility", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVolatility)
            Me.columnSL = New Global.System.Data.DataColumn("SL", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSL)
            Me.columnSB = New Global.System.Data.DataColumn("SB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSB)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnAPR = New Global.System.Data.DataColumn("APR", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPR)
            Me.columnComments = New Global.System.Data.DataColumn("Comments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComments)
            Me.columnHide = New Global.System.Data.DataColumn("Hide", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHide)
            Me.columnExcludeFromExport = New Global.System.Data.DataColumn("ExcludeFromExport", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExcludeFromExport)
            Me.columnSkip = New Global.System.Data.DataColumn("Skip", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkip)
            Me.columnStockExchange = New Global.System.Data.DataColumn("StockExchange", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStockExchange)
            Me.columnServerID = New Global.System.Data.DataColumn("ServerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServerID)
            Me.columnCategoryTypeID = New Global.System.Data.DataColumn("CategoryTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryTypeID)
            Me.columnCategoryRegionID = New Global.System.Data.DataColumn("CategoryRegionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryRegionID)
            Me.columnDepotID = New Global.System.Data.DataColumn("DepotID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepotID)
            Me.columnQuoteDate = New Global.System.Data.DataColumn("QuoteDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuoteDate)
            Me.columnCurID = New Global.System.Data.DataColumn("CurID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurID)
            Me.columnCurRate = New Global.System.Data.DataColumn("CurRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurRate)
            Me.columnInvestX = New Global.System.Data.DataColumn("InvestX", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvestX)
            Me.columnDividendsX = New Global.System.Data.DataColumn("DividendsX", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDividendsX)
            Me.columnFeesX = New Global.System.Data.DataColumn("FeesX", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFeesX)
            Me.columnPaid = New Global.System.Data.DataColumn("Paid", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaid)
            Me.columnInvest = New Global.System.Data.DataColumn("Invest", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvest)
            Me.columnValue = New Global.System.Data.DataColumn("Value", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue)
            Me.columnValueX = New Global.System.Data.DataColumn("ValueX", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueX)
            Me.columnDividends = New Global.System.Data.DataColumn("Dividends", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDividends)
            Me.columnFees = New Global.System.Data.DataColumn("Fees", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFees)
            Me.columnChangeId = New Global.System.Data.DataColumn("ChangeId", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangeId)
            Me.columnChange = New Global.System.Data.DataColumn("Change", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChange)
            Me.columnGain = New Global.System.Data.DataColumn("Gain", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGain)
            Me.columnGainPro = New Global.System.Data.DataColumn("GainPro", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGainPro)
            Me.columnIntraday = New Global.System.Data.DataColumn("Intraday", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntraday)
            Me.columnIntradayPro = New Global.System.Data.DataColumn("IntradayPro", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntradayPro)
            Me.columnPlusminus = New Global.System.Data.DataColumn("Plusminus", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlusminus)
            Me.columnPlusminusPro = New Global.System.Data.DataColumn("PlusminusPro", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlusminusPro)
            Me.columnCategorySectorID = New Global.System.Data.DataColumn("CategorySectorID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategorySectorID)
            Me.columnCategoryCustomID = New Global.System.Data.DataColumn("CategoryCustomID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryCustomID)
            Me.columnTICKER = New Global.System.Data.DataColumn("TICKER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTICKER)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnUpdated = New Global.System.Data.DataColumn("Updated", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdated)
            Me.columnLink = New Global.System.Data.DataColumn("Link", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLink)
            Me.columnDocs1 = New Global.System.Data.DataColumn("Docs1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocs1)
            Me.columnLink2 = New Global.System.Data.DataColumn("Link2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLink2)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
            Me.columnId.AllowDBNull = false
            Me.columnId.Unique = true
            Me.columnId.Caption = "Id"
            Me.columnItem.AllowDBNull = false
            Me.columnItem.MaxLength = 64
            Me.columnWKN.AllowDBNull = false
            Me.columnWKN.MaxLength = 16
            Me.columnISIN.AllowDBNull = false
            Me.columnISIN.MaxLength = 16
            Me.columnComments.AllowDBNull = false
            Me.columnComments.MaxLength = 2147483647
            Me.columnHide.AllowDBNull = false
            Me.columnExcludeFromExport.AllowDBNull = false
            Me.columnSkip.AllowDBNull = false
            Me.columnPaid.ReadOnly = true
            Me.columnValue.ReadOnly = true
            Me.columnValueX.ReadOnly = true
            Me.columnChangeId.ReadOnly = true
            Me.columnChange.ReadOnly = true
            Me.columnGain.ReadOnly = true
            Me.columnGainPro.ReadOnly = true
            Me.columnIntraday.ReadOnly = true
            Me.columnIntradayPro.ReadOnly = true
            Me.columnPlusminus.ReadOnly = true
            Me.columnPlusminusPro.ReadOnly = true
            Me.columnTICKER.AllowDBNull = false
            Me.columnTICKER.MaxLength = 16
            Me.columnLink.AllowDBNull = false
            Me.columnLink.DefaultValue = ""
            Me.columnLink.MaxLength = 2147483647
            Me.columnLink2.AllowDBNull = false
            Me.columnLink2.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewQCviewRow() As QCviewRow
            Return CType(Me.NewRow,QCviewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New QCviewRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(QCviewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitExpressions()
            Me.PaidColumn.Expression = "IIF(Quantity<>0,InvestX/Quantity,0)"
            Me.ValueColumn.Expression = "Quote*Quantity*CurRate"
            Me.ValueXColumn.Expression = "Quote*Quantity"
            Me.ChangeIdColumn.Expression = "(Quote-Last)*Quantity*CurRate"
            Me.ChangeColumn.Expression = "(Quote-Lastx)*Quantity*CurRate"
            Me.GainColumn.Expression = "iif(dividends is null,value-invest,Value-Invest+Dividends)"
            Me.GainProColumn.Expression = "iif(dividends is null,IIF(Quantity<>0,(Value-Invest)/Invest*100,0),IIF(Quantity<>0,(Valu"& _ 
                "e-Invest+Dividends)/Invest*100,0))"
            Me.IntradayColumn.Expression = "Quote-Last"
            Me.IntradayProColumn.Expression = "IIF(Last<>0,(Quote-Last)/Last*100,0)"
            Me.PlusminusColumn.Expression = "Quote-Lastx"
            Me.PlusminusProColumn.Expression = "IIF (Lastx<>0,(Quote-Lastx)/Lastx*100,0)"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.QCviewRowChangedEvent) Is Nothing) Then
                RaiseEvent QCviewRowChanged(Me, New QCviewRowChangeEvent(CType(e.Row,QCviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.QCviewRowChangingEvent) Is Nothing) Then
                RaiseEvent QCviewRowChanging(Me, New QCviewRowChangeEvent(CType(e.Row,QCviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.QCviewRowDeletedEvent) Is Nothing) Then
                RaiseEvent QCviewRowDeleted(Me, New QCviewRowChangeEvent(CType(e.Row,QCviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.QCviewRowDeletingEvent) Is Nothing) Then
                RaiseEvent QCviewRowDeleting(Me, New QCviewRowChangeEvent(CType(e.Row,QCviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveQCviewRow(ByVal row As QCviewRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As QCDataSet = New QCDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "QCviewDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub QCviewDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs)
            If (e.Column.ColumnName = Me.DividendsColumn.ColumnName) Then
            End If

        End Sub
    End Class
    
End Class
