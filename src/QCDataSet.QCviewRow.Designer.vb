Option Strict Off
Option Explicit On

Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class QCviewRow
        Inherits Global.System.Data.DataRow
        
        Private tableQCview As QCviewDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableQCview = CType(Me.Table,QCviewDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Id() As Integer
            Get
                Return CType(Me(Me.tableQCview.IdColumn),Integer)
            End Get
            Set
                Me(Me.tableQCview.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Property Item() As String
            Get
                Return CType(Me(Me.tableQCview.ItemColumn),String)
            End Get
            Set
                Me(Me.tableQCview.ItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WKN() As String
            Get
                Return CType(Me(Me.tableQCview.WKNColumn),String)
            End Get
            Set
                Me(Me.tableQCview.WKNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ISIN() As String
            Get
                Return CType(Me(Me.tableQCview.ISINColumn),String)
            End Get
            Set
                Me(Me.tableQCview.ISINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Quote() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.QuoteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Quote in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.QuoteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Last() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.LastColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Last in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.LastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lastx() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.LastxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Lastx in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.LastxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Volume() As Long
            Get
                Try 
                    Return CType(Me(Me.tableQCview.VolumeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Volume in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.VolumeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Open1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.Open1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Open1 in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.Open1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Close1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.Close1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Close1 in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.Close1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Low() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.LowColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Low in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.LowColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property High() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.HighColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte High in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.HighColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property W52Low() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.W52LowColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte W52Low in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.W52LowColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property W52High() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.W52HighColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte W52High in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.W52HighColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Min() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.MinColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Min in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.MinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Max() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.MaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Max in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.MaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Volatility() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.VolatilityColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Volatility in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.VolatilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SL() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.SLColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte SL in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.SLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SB() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.SBColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte SB in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.SBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Quantity() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.QuantityColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Quantity in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property APR() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.APRColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte APR in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.APRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comments() As String
            Get
                Return CType(Me(Me.tableQCview.CommentsColumn),String)
            End Get
            Set
                Me(Me.tableQCview.CommentsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hide() As Boolean
            Get
                Return CType(Me(Me.tableQCview.HideColumn),Boolean)
            End Get
            Set
                Me(Me.tableQCview.HideColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExcludeFromExport() As Boolean
            Get
                Return CType(Me(Me.tableQCview.ExcludeFromExportColumn),Boolean)
            End Get
            Set
                Me(Me.tableQCview.ExcludeFromExportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Skip() As Boolean
            Get
                Return CType(Me(Me.tableQCview.SkipColumn),Boolean)
            End Get
            Set
                Me(Me.tableQCview.SkipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property StockExchange() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableQCview.StockExchangeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte StockExchange in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.StockExchangeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ServerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableQCview.ServerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ServerID in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.ServerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CategoryTypeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableQCview.CategoryTypeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte CategoryTypeID in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.CategoryTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CategoryRegionID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableQCview.CategoryRegionIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte CategoryRegionID in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.CategoryRegionIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DepotID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableQCview.DepotIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte DepotID in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.DepotIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QuoteDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableQCview.QuoteDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte QuoteDate in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.QuoteDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableQCview.CurIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte CurID in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.CurIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurRate() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.CurRateColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte CurRate in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.CurRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvestX() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.InvestXColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte InvestX in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.InvestXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DividendsX() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.DividendsXColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte DividendsX in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.DividendsXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FeesX() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.FeesXColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte FeesX in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.FeesXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Paid() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.PaidColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Paid in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.PaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Invest() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.InvestColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Invest in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.InvestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Value() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.ValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Value in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValueX() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.ValueXColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ValueX in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.ValueXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Dividends() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.DividendsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Dividends in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.DividendsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fees() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.FeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Fees in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.FeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ChangeId() As Double
            Get
                Try 
                    Return CType(Me(Me.tableQCview.ChangeIdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ChangeId in Tabelle QCview ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableQCview.ChangeIdColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
