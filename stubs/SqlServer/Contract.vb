' Stand-in for SQL Server Express: the contract between the TDS server (Tds*.vb, the protocol)
' and the T-SQL engine (Engine*.vb, which runs the program's T-SQL on SQLite files).

''' <summary>One parameter of an RPC (sp_executesql) request.</summary>
Public Class SqlParam
    Public Name As String       ' with its leading @
    Public SqlType As String    ' lower case as the client declares it: int, bigint, float, bit, money, decimal, datetime, nvarchar, varbinary, image, ntext ...
    Public Value As Object      ' Integer, Long, Short, Byte, Double, Single, Boolean, Decimal, DateTime, String, Byte() or DBNull.Value
End Class

''' <summary>One column of a result set, typed as SQL Server would type it.</summary>
Public Class ResultColumn
    Public Name As String
    Public SqlType As String    ' int, bigint, smallint, tinyint, float, real, bit, money, decimal, datetime, nvarchar, varbinary
    Public Nullable As Boolean = True
End Class

''' <summary>What one statement of a batch gives back.</summary>
Public Class StatementResult
    Public Columns As List(Of ResultColumn)        ' Nothing when the statement gives no result set
    Public Rows As New List(Of Object())           ' values as .NET types that fit SqlType, or DBNull.Value
    Public RowCount As Integer = -1                ' rows affected (DONE count); -1 when not counted
    Public [Error] As SqlServerException           ' set when the statement failed
End Class

''' <summary>A SQL Server error: number, state and class as the client reports them.</summary>
Public Class SqlServerException
    Inherits Exception
    Public Number As Integer
    Public State As Byte = 1
    Public Severity As Byte = 16
    Sub New(ByVal nNumber As Integer, ByVal sMessage As String)
        MyBase.New(sMessage)
        Number = nNumber
    End Sub
End Class

''' <summary>The state of one connection.</summary>
Public Class Session
    Public Database As String = "master"   ' current database; USE changes it
    Public LastIdentity As Object = DBNull.Value
End Class

' The engine (Engine*.vb) provides:
'   Public Sub New(ByVal dataFolder As String)
'   Public Function Login(ByVal s As Session, ByVal initialCatalog As String, ByVal attachDbFilename As String) As String
'       attaches the file if given (under the catalog's name, or the file's name) and returns the database name; throws SqlServerException 4060 when the database is unknown
'   Public Function Execute(ByVal s As Session, ByVal sql As String, ByVal params As IList(Of SqlParam)) As List(Of StatementResult)
'       runs a batch; one StatementResult per statement that the client sees (DONE token), a failed statement carries its Error
'   Public Sub Transaction(ByVal s As Session, ByVal request As String)
'       BEGIN, COMMIT or ROLLBACK of the session's local transaction; COMMIT and ROLLBACK do nothing when it has none
' It is thread safe: the server calls it from several connections at once.
