' Stand-in for SQL Server Express: the T-SQL engine. It keeps the server's list of databases and
' their files, and runs the program's T-SQL on one SQLite file per database (Microsoft.Data.Sqlite).
' Statements are split and classified by Microsoft's T-SQL parser (ScriptDom); DML and queries are
' translated token by token (EngineTranslate.vb), DDL is rebuilt for SQLite (EngineSchema.vb).
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite
Imports Microsoft.SqlServer.TransactSql.ScriptDom

''' <summary>One database of the server: its name, files and state.</summary>
Public Class DbInfo
    Public Name As String
    Public Id As Integer
    Public LogicalName As String
    Public Mdf As String            ' physical name as the client gave it
    Public LogLogicalName As String
    Public Ldf As String
    Public State As String = "ONLINE"
    Public AutoShrink As Boolean
End Class

Public Class Engine
    Private ReadOnly Lock As New Object
    Private ReadOnly DataFolder As String
    Private ReadOnly CatalogFile As String
    Friend ReadOnly Dbs As New List(Of DbInfo)
    Private ReadOnly Config As New Dictionary(Of String, Integer())(StringComparer.OrdinalIgnoreCase)   ' name -> {config_value, run_value}
    Private ReadOnly Conns As New Dictionary(Of String, SqliteConnection)(StringComparer.OrdinalIgnoreCase)
    Private MasterConn As SqliteConnection
    Private TxSession As Session      ' the session whose local transaction is open; other sessions wait for its end
    Private TxDatabase As String

    Public Sub New(ByVal dataFolder As String)
        Me.DataFolder = Path.GetFullPath(dataFolder)
        Directory.CreateDirectory(Me.DataFolder)
        CatalogFile = Path.Combine(Me.DataFolder, "catalog.txt")
        Config("user instances enabled") = New Integer() {0, 0}
        LoadCatalog()
    End Sub

#Region "catalog"
    Private Sub LoadCatalog()
        If Not File.Exists(CatalogFile) Then Return
        For Each line In File.ReadAllLines(CatalogFile)
            Dim f = line.Split(ChrW(9))
            If f(0) = "db" AndAlso f.Length >= 9 Then
                Dbs.Add(New DbInfo With {.Name = f(1), .Id = CInt(f(2)), .LogicalName = f(3), .Mdf = f(4), .LogLogicalName = f(5), .Ldf = f(6), .State = f(7), .AutoShrink = f(8) = "1"})
            ElseIf f(0) = "config" AndAlso f.Length >= 4 Then
                Config(f(1)) = New Integer() {CInt(f(2)), CInt(f(3))}
            End If
        Next
    End Sub

    Private Sub SaveCatalog()
        Dim lines As New List(Of String)
        For Each d In Dbs
            lines.Add(String.Join(ChrW(9), "db", d.Name, d.Id, d.LogicalName, d.Mdf, d.LogLogicalName, d.Ldf, d.State, If(d.AutoShrink, "1", "0")))
        Next
        For Each kv In Config
            lines.Add(String.Join(ChrW(9), "config", kv.Key, kv.Value(0), kv.Value(1)))
        Next
        File.WriteAllLines(CatalogFile, lines)
    End Sub

    Friend Function FindDb(ByVal name As String) As DbInfo
        For Each d In Dbs
            If String.Equals(d.Name, name, StringComparison.OrdinalIgnoreCase) Then Return d
        Next
        Return Nothing
    End Function

    ''' <summary>DB_ID: 1-4 for the system databases, the stored id for the others, Nothing when unknown.</summary>
    Friend Function DbId(ByVal name As Object) As Object
        If name Is Nothing OrElse IsDBNull(name) Then Return DBNull.Value
        Select Case CStr(name).ToLowerInvariant()
            Case "master" : Return 1
            Case "tempdb" : Return 2
            Case "model" : Return 3
            Case "msdb" : Return 4
        End Select
        Dim d = FindDb(CStr(name))
        If d Is Nothing Then Return DBNull.Value
        Return d.Id
    End Function

    ''' <summary>Maps a path the client names (Windows or this machine's) to a path on this machine:
    ''' backslashes become slashes; a drive path X:\a\b goes to dataFolder/X/a/b, a share \\h\s\a to dataFolder/unc/h/s/a.</summary>
    Friend Function MapPath(ByVal p As String) As String
        If p Is Nothing Then Return Nothing
        Dim m = Regex.Match(p, "^([A-Za-z]):[\\/](.*)$")
        If m.Success Then Return Path.Combine(DataFolder, m.Groups(1).Value.ToUpperInvariant(), m.Groups(2).Value.Replace("\"c, "/"c))
        If p.StartsWith("\\") Then Return Path.Combine(DataFolder, "unc", p.Substring(2).Replace("\"c, "/"c))
        Return p.Replace("\"c, "/"c)
    End Function
#End Region

#Region "connections"
    Private Function OpenSqlite(ByVal file As String) As SqliteConnection
        Dim c As New SqliteConnection("Data Source=" & file & ";Pooling=False")
        c.Open()
        RegisterFunctions(c)
        Exec(c, "PRAGMA foreign_keys=ON")
        Return c
    End Function

    Friend Function ConnFor(ByVal dbName As String) As SqliteConnection
        If String.Equals(dbName, "master", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(dbName, "tempdb", StringComparison.OrdinalIgnoreCase) Then
            If MasterConn Is Nothing Then MasterConn = OpenSqlite(":memory:")
            Return MasterConn
        End If
        Dim d = FindDb(dbName)
        If d Is Nothing Then Throw New SqlServerException(911, "Database '" & dbName & "' does not exist. Make sure that the name is entered correctly.")
        If d.State <> "ONLINE" Then Throw New SqlServerException(942, "Database '" & d.Name & "' cannot be opened because it is offline.")
        Dim c As SqliteConnection = Nothing
        If Not Conns.TryGetValue(d.Name, c) Then
            Dim f = MapPath(d.Mdf)
            If Not File.Exists(f) Then Throw New SqlServerException(5120, "Unable to open the physical file """ & d.Mdf & """.")
            c = OpenSqlite(f)
            Conns(d.Name) = c
        End If
        Return c
    End Function

    Private Sub CloseConn(ByVal dbName As String)
        Dim c As SqliteConnection = Nothing
        If Conns.TryGetValue(dbName, c) Then
            c.Close()
            c.Dispose()
            Conns.Remove(dbName)
        End If
    End Sub

    Friend Shared Sub Exec(ByVal c As SqliteConnection, ByVal sql As String, ByVal ParamArray args() As Object)
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            For i = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Friend Shared Function Scalar(ByVal c As SqliteConnection, ByVal sql As String, ByVal ParamArray args() As Object) As Object
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            For i = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function
#End Region

    Public Function Login(ByVal s As Session, ByVal initialCatalog As String, ByVal attachDbFilename As String) As String
        SyncLock Lock
            Dim name = initialCatalog
            If Not String.IsNullOrEmpty(attachDbFilename) Then
                Dim found As DbInfo = Nothing
                For Each d In Dbs
                    If String.Equals(MapPath(d.Mdf), MapPath(attachDbFilename), StringComparison.Ordinal) Then found = d
                Next
                If found Is Nothing Then
                    If String.IsNullOrEmpty(name) Then name = Path.GetFileNameWithoutExtension(MapPath(attachDbFilename))
                    If FindDb(name) IsNot Nothing Then Throw New SqlServerException(1801, "Database '" & name & "' already exists. Choose a different database name.")
                    If Not File.Exists(MapPath(attachDbFilename)) Then Throw New SqlServerException(5120, "Unable to open the physical file """ & attachDbFilename & """.")
                    found = AddDb(name, name, attachDbFilename, name & "_log", Regex.Replace(attachDbFilename, "\.mdf$", "_log.LDF", RegexOptions.IgnoreCase))
                End If
                name = found.Name
            End If
            If String.IsNullOrEmpty(name) Then name = "master"
            If IsDBNull(DbId(name)) Then Throw New SqlServerException(4060, "Cannot open database """ & name & """ requested by the login. The login failed.")
            Dim db = FindDb(name)
            If db IsNot Nothing AndAlso db.State <> "ONLINE" Then Throw New SqlServerException(4060, "Cannot open database """ & name & """ requested by the login. The login failed.")
            If db IsNot Nothing Then name = db.Name
            s.Database = name
            Return name
        End SyncLock
    End Function

    Private Function AddDb(ByVal name As String, ByVal logical As String, ByVal mdf As String, ByVal logLogical As String, ByVal ldf As String) As DbInfo
        Dim id = 5
        For Each d In Dbs
            If d.Id >= id Then id = d.Id + 1
        Next
        Dim db As New DbInfo With {.Name = name, .Id = id, .LogicalName = logical, .Mdf = mdf, .LogLogicalName = logLogical, .Ldf = ldf}
        Dbs.Add(db)
        SaveCatalog()
        Return db
    End Function

    Public Function Execute(ByVal s As Session, ByVal sql As String, ByVal params As IList(Of SqlParam)) As List(Of StatementResult)
        SyncLock Lock
            Do While TxSession IsNot Nothing AndAlso TxSession IsNot s
                Threading.Monitor.Wait(Lock)
            Loop
            Dim results As New List(Of StatementResult)
            Dim parser As New TSql160Parser(True)
            Dim errs As IList(Of ParseError) = Nothing
            Dim script = parser.Parse(New StringReader(sql), errs)
            If errs IsNot Nothing AndAlso errs.Count > 0 Then
                results.Add(New StatementResult With {.Error = New SqlServerException(102, "Incorrect syntax near '" & TokenNear(sql, errs(0).Offset) & "'. (" & errs(0).Message & ")")})
                Return results
            End If
            Dim binds As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            If params IsNot Nothing Then
                For Each p In params
                    binds(p.Name) = BindValue(p)
                Next
            End If
            Dim ctx As New Tx With {.Eng = Me, .Toks = script.ScriptTokenStream, .Session = s, .Binds = binds}
            Try
                For Each b In CType(script, TSqlScript).Batches
                    For Each st In b.Statements
                        RunStatement(ctx, st, results)
                    Next
                Next
            Catch ex As SqlServerException
                results.Add(New StatementResult With {.Error = ex})
            Catch ex As SqliteException
                results.Add(New StatementResult With {.Error = MapError(ex)})
            Catch ex As Exception
                results.Add(New StatementResult With {.Error = New SqlServerException(50000, ex.Message)})
            End Try
            Return results
        End SyncLock
    End Function

    ''' <summary>A local transaction (SqlConnection.BeginTransaction) runs as a SQLite transaction on the
    ''' session's database.</summary>
    Public Sub Transaction(ByVal s As Session, ByVal request As String)
        SyncLock Lock
            If request = "BEGIN" Then
                Do While TxSession IsNot Nothing AndAlso TxSession IsNot s
                    Threading.Monitor.Wait(Lock)
                Loop
                Exec(ConnFor(s.Database), "BEGIN")
                TxSession = s
                TxDatabase = s.Database
            ElseIf TxSession Is s Then
                TxSession = Nothing
                Threading.Monitor.PulseAll(Lock)
                Exec(ConnFor(TxDatabase), request)
            End If
        End SyncLock
    End Sub

    Private Shared Function TokenNear(ByVal sql As String, ByVal offset As Integer) As String
        If offset < 0 OrElse offset >= sql.Length Then Return ""
        Dim m = Regex.Match(sql.Substring(offset), "^\S+")
        Return m.Value
    End Function

    ''' <summary>SQLite errors as the SQL Server errors the client tests.</summary>
    Friend Function MapError(ByVal ex As SqliteException) As SqlServerException
        Dim msg = ex.Message
        Dim m = Regex.Match(msg, "UNIQUE constraint failed: (\w+)\.")
        If m.Success Then
            If msg.Contains(".rowid") OrElse ex.SqliteExtendedErrorCode = 1555 Then
                Return New SqlServerException(2627, "Violation of PRIMARY KEY constraint. Cannot insert duplicate key in object 'dbo." & m.Groups(1).Value & "'.") With {.Severity = 14}
            End If
            Return New SqlServerException(2601, "Cannot insert duplicate key row in object 'dbo." & m.Groups(1).Value & "' with unique index. The statement has been terminated.") With {.Severity = 14}
        End If
        If msg.Contains("FOREIGN KEY constraint failed") Then Return New SqlServerException(547, "The statement conflicted with a FOREIGN KEY constraint. The statement has been terminated.")
        m = Regex.Match(msg, "NOT NULL constraint failed: (\w+)\.(\w+)")
        If m.Success Then Return New SqlServerException(515, "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table 'dbo." & m.Groups(1).Value & "'; column does not allow nulls. INSERT fails.")
        m = Regex.Match(msg, "no such table: ([^'\s]+)")
        If m.Success Then Return New SqlServerException(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "no such column: ([^'\s]+)")
        If m.Success Then Return New SqlServerException(207, "Invalid column name '" & m.Groups(1).Value & "'.")
        If msg.Contains("syntax error") Then Return New SqlServerException(102, "Incorrect syntax (" & msg & ")")
        m = Regex.Match(msg, "(table|view|index|trigger) (\S+) already exists")
        If m.Success Then Return New SqlServerException(2714, "There is already an object named '" & m.Groups(2).Value.Trim(""""c) & "' in the database.")
        Return New SqlServerException(50000, msg)
    End Function

    ''' <summary>A parameter value as SQLite stores it: dates as 'yyyy-MM-dd HH:mm:ss' text, bits as 0/1.</summary>
    Private Shared Function BindValue(ByVal p As SqlParam) As Object
        Dim v = p.Value
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        Dim t = If(p.SqlType, "").ToLowerInvariant()
        If TypeOf v Is DateTime Then Return DateText(CDate(v))
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is String Then
            Dim sv = CStr(v)
            Dim d = ParseDateText(sv)
            If d.HasValue AndAlso (t.Contains("date") OrElse Regex.IsMatch(sv, "^\d{8} \d")) Then Return DateText(d.Value)
        End If
        Return v
    End Function

    Friend Shared Function DateText(ByVal d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Reads the date strings SQL Server accepts that the program sends: 'yyyyMMdd[ HH:mm[:ss[.fff]]]' and ISO forms.</summary>
    Friend Shared Function ParseDateText(ByVal s As String) As DateTime?
        If s Is Nothing Then Return Nothing
        Dim m = Regex.Match(s.Trim(), "^(\d{4})-?(\d{2})-?(\d{2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2})(?:\.\d+)?)?)?$")
        If Not m.Success Then Return Nothing
        Try
            Dim y = CInt(m.Groups(1).Value)
            If y < 1753 Then Return Nothing
            Return New DateTime(y, CInt(m.Groups(2).Value), CInt(m.Groups(3).Value),
                                If(m.Groups(4).Success, CInt(m.Groups(4).Value), 0), If(m.Groups(5).Success, CInt(m.Groups(5).Value), 0), If(m.Groups(6).Success, CInt(m.Groups(6).Value), 0))
        Catch ex As ArgumentException
            Return Nothing
        End Try
    End Function

#Region "statements"
    Private Sub RunStatement(ByVal c As Tx, ByVal st As TSqlStatement, ByVal results As List(Of StatementResult))
        Dim text = Regex.Replace(StatementText(c, st), "\s+", " ").Trim()
        Select Case True
            Case TypeOf st Is IfStatement
                Dim ifs = CType(st, IfStatement)
                Dim conn = ConnFor(c.Session.Database)
                ' the tokens between IF and the statement (the parser leaves EXISTS out of its predicate)
                Dim cond = Tr(c, ifs.FirstTokenIndex + 1, ifs.ThenStatement.FirstTokenIndex - 1)
                Dim r = QueryScalar(c, conn, "SELECT CASE WHEN " & cond & " THEN 1 ELSE 0 END")
                If CLng(r) = 1 Then
                    RunStatement(c, ifs.ThenStatement, results)
                ElseIf ifs.ElseStatement IsNot Nothing Then
                    RunStatement(c, ifs.ElseStatement, results)
                Else
                    results.Add(New StatementResult)
                End If
            Case TypeOf st Is BeginEndBlockStatement
                For Each x In CType(st, BeginEndBlockStatement).StatementList.Statements
                    RunStatement(c, x, results)
                Next
            Case TypeOf st Is UseStatement
                Dim n = CType(st, UseStatement).DatabaseName.Value
                If IsDBNull(DbId(n)) Then Throw New SqlServerException(911, "Database '" & n & "' does not exist. Make sure that the name is entered correctly.")
                Dim d = FindDb(n)
                c.Session.Database = If(d Is Nothing, n.ToLowerInvariant(), d.Name)
                results.Add(New StatementResult)
            Case TypeOf st Is ExecuteStatement
                results.Add(RunExec(c, CType(st, ExecuteStatement), text))
            Case TypeOf st Is ReconfigureStatement
                For Each kv In Config
                    kv.Value(1) = kv.Value(0)
                Next
                SaveCatalog()
                results.Add(New StatementResult)
            Case TypeOf st Is CreateDatabaseStatement
                results.Add(CreateDatabase(text))
            Case TypeOf st Is DropDatabaseStatement
                For Each n In CType(st, DropDatabaseStatement).Databases
                    DropDatabase(n.Value)
                Next
                results.Add(New StatementResult)
            Case TypeOf st Is AlterDatabaseStatement
                results.Add(AlterDatabase(c, text))
            Case TypeOf st Is BackupDatabaseStatement
                results.Add(BackupDatabase(c, CType(st, BackupDatabaseStatement).DatabaseName.Value, text))
            Case TypeOf st Is RestoreStatement
                results.Add(RestoreDatabase(c, CType(st, RestoreStatement).DatabaseName.Value, text))
            Case TypeOf st Is PredicateSetStatement, TypeOf st Is SetIdentityInsertStatement
                results.Add(New StatementResult)
            Case TypeOf st Is SelectStatement, TypeOf st Is InsertStatement, TypeOf st Is UpdateStatement, TypeOf st Is DeleteStatement
                results.Add(RunDml(c, st))
            Case Else
                results.Add(RunDdl(c, st, text))
        End Select
    End Sub

    Private Shared Function StatementText(ByVal c As Tx, ByVal st As TSqlFragment) As String
        Dim sb As New Text.StringBuilder
        For i = st.FirstTokenIndex To st.LastTokenIndex
            sb.Append(c.Toks(i).Text)
        Next
        Return sb.ToString()
    End Function

    Private Function RunExec(ByVal c As Tx, ByVal st As ExecuteStatement, ByVal text As String) As StatementResult
        Dim proc = TryCast(st.ExecuteSpecification.ExecutableEntity, ExecutableProcedureReference)
        Dim name = ""
        If proc IsNot Nothing AndAlso proc.ProcedureReference IsNot Nothing Then name = proc.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value
        If Not String.Equals(name, "sp_configure", StringComparison.OrdinalIgnoreCase) Then Throw New SqlServerException(2812, "Could not find stored procedure '" & name & "'.")
        Dim args As New List(Of String)
        For Each p In proc.Parameters
            Dim v = p.ParameterValue
            If TypeOf v Is Literal Then
                args.Add(CType(v, Literal).Value)
            ElseIf TypeOf v Is VariableReference AndAlso c.Binds.ContainsKey(CType(v, VariableReference).Name) Then
                args.Add(CStr(c.Binds(CType(v, VariableReference).Name)))
            End If
        Next
        Dim r As New StatementResult
        If args.Count = 0 Then
            r.Columns = ConfigColumns()
            For Each kv In Config
                r.Rows.Add(New Object() {kv.Key, 0, 1, kv.Value(0), kv.Value(1)})
            Next
            Return r
        End If
        If Not Config.ContainsKey(args(0)) Then Config(args(0)) = New Integer() {0, 0}
        If args.Count = 1 Then
            r.Columns = ConfigColumns()
            Dim v = Config(args(0))
            r.Rows.Add(New Object() {args(0), 0, 1, v(0), v(1)})
            Return r
        End If
        Config(args(0))(0) = CInt(Val(args(1)))
        SaveCatalog()
        Return r
    End Function

    Private Shared Function ConfigColumns() As List(Of ResultColumn)
        Return New List(Of ResultColumn) From {
            New ResultColumn With {.Name = "name", .SqlType = "nvarchar"},
            New ResultColumn With {.Name = "minimum", .SqlType = "int"},
            New ResultColumn With {.Name = "maximum", .SqlType = "int"},
            New ResultColumn With {.Name = "config_value", .SqlType = "int"},
            New ResultColumn With {.Name = "run_value", .SqlType = "int"}}
    End Function

    Private Function CreateDatabase(ByVal text As String) As StatementResult
        Dim m = Regex.Match(text, "^CREATE\s+DATABASE\s+(\[[^\]]+\]|\w+)", RegexOptions.IgnoreCase)
        Dim name = m.Groups(1).Value.Trim("["c, "]"c)
        If FindDb(name) IsNot Nothing OrElse Not IsDBNull(DbId(name)) Then Throw New SqlServerException(1801, "Database '" & name & "' already exists. Choose a different database name.")
        Dim files = Regex.Matches(text, "NAME\s*=\s*N?'?([^,'\)]+?)'?\s*,\s*FILENAME\s*=\s*N?'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
        Dim logical = name, mdf = "", logLogical = name & "_log", ldf = ""
        If files.Count > 0 Then
            logical = files(0).Groups(1).Value.Trim() : mdf = files(0).Groups(2).Value.Replace("''", "'")
        Else
            mdf = Path.Combine(DataFolder, name & ".mdf")
        End If
        If files.Count > 1 Then
            logLogical = files(1).Groups(1).Value.Trim() : ldf = files(1).Groups(2).Value.Replace("''", "'")
        Else
            ldf = Regex.Replace(mdf, "\.mdf$", "", RegexOptions.IgnoreCase) & "_log.LDF"
        End If
        Dim f = MapPath(mdf)
        If File.Exists(f) Then Throw New SqlServerException(5170, "Cannot create file '" & mdf & "' because it already exists. Change the file path or the file name, and retry the operation.")
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        Using cn = OpenSqlite(f)
            Exec(cn, "PRAGMA user_version=1")
        End Using
        Dim lf = MapPath(ldf)
        Directory.CreateDirectory(Path.GetDirectoryName(lf))
        File.WriteAllBytes(lf, New Byte() {})
        AddDb(name, logical, mdf, logLogical, ldf)
        Return New StatementResult
    End Function

    Private Sub DropDatabase(ByVal name As String)
        Dim d = FindDb(name)
        If d Is Nothing Then Throw New SqlServerException(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
        CloseConn(d.Name)
        If d.State = "ONLINE" Then
            If File.Exists(MapPath(d.Mdf)) Then File.Delete(MapPath(d.Mdf))
            If File.Exists(MapPath(d.Ldf)) Then File.Delete(MapPath(d.Ldf))
        End If
        Dbs.Remove(d)
        SaveCatalog()
    End Sub

    Private Function AlterDatabase(ByVal c As Tx, ByVal text As String) As StatementResult
        Dim m = Regex.Match(text, "^ALTER\s+DATABASE\s+(\[(?:[^\]]|\]\])+\]|\w+)\s+(.*)$", RegexOptions.IgnoreCase)
        Dim name = m.Groups(1).Value
        If name.StartsWith("[") Then name = name.Substring(1, name.Length - 2).Replace("]]", "]")
        Dim d = FindDb(name)
        If d Is Nothing Then Throw New SqlServerException(5011, "User does not have permission to alter database '" & name & "', the database does not exist, or the database is not in a state that allows access checks.")
        Dim rest = m.Groups(2).Value
        If Regex.IsMatch(rest, "^SET\s+OFFLINE", RegexOptions.IgnoreCase) Then
            CloseConn(d.Name)
            d.State = "OFFLINE"
        ElseIf Regex.IsMatch(rest, "^SET\s+ONLINE", RegexOptions.IgnoreCase) Then
            If Not File.Exists(MapPath(d.Mdf)) Then Throw New SqlServerException(5120, "Unable to open the physical file """ & d.Mdf & """. Operating system error 2.")
            d.State = "ONLINE"
        ElseIf Regex.IsMatch(rest, "^SET\s+AUTO_SHRINK\s+(ON|OFF)", RegexOptions.IgnoreCase) Then
            d.AutoShrink = Regex.IsMatch(rest, "AUTO_SHRINK\s+ON", RegexOptions.IgnoreCase)
        ElseIf Regex.IsMatch(rest, "^MODIFY\s+FILE", RegexOptions.IgnoreCase) Then
            Dim f = Regex.Match(rest, "NAME\s*=\s*N?'?([^,'\)\s]+)'?\s*,\s*FILENAME\s*=\s*N?'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
            Dim logical = f.Groups(1).Value, fn = f.Groups(2).Value.Replace("''", "'")
            If String.Equals(logical, d.LogicalName, StringComparison.OrdinalIgnoreCase) Then
                d.Mdf = fn
            ElseIf String.Equals(logical, d.LogLogicalName, StringComparison.OrdinalIgnoreCase) Then
                d.Ldf = fn
            Else
                Throw New SqlServerException(5041, "MODIFY FILE failed. File '" & logical & "' does not exist.")
            End If
        ElseIf Not Regex.IsMatch(rest, "^SET\s", RegexOptions.IgnoreCase) Then
            Throw New SqlServerException(102, "Incorrect syntax near '" & rest & "'.")
        End If
        SaveCatalog()
        Return New StatementResult
    End Function

    Private Function DiskFile(ByVal c As Tx, ByVal text As String) As String
        Dim m = Regex.Match(text, "DISK\s*=\s*(@\w+|N?'((?:[^']|'')*)')", RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New SqlServerException(102, "Incorrect syntax: DISK expected.")
        If m.Groups(1).Value.StartsWith("@") Then
            If Not c.Binds.ContainsKey(m.Groups(1).Value) Then Throw New SqlServerException(137, "Must declare the scalar variable """ & m.Groups(1).Value & """.")
            Return CStr(c.Binds(m.Groups(1).Value))
        End If
        Return m.Groups(2).Value.Replace("''", "'")
    End Function

    Private Function BackupDatabase(ByVal c As Tx, ByVal name As String, ByVal text As String) As StatementResult
        Dim d = FindDb(name)
        If d Is Nothing Then Throw New SqlServerException(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Dim target = MapPath(DiskFile(c, text))
        Dim src = ConnFor(d.Name)
        If File.Exists(target) Then File.Delete(target)
        Using dst As New SqliteConnection("Data Source=" & target & ";Pooling=False")
            dst.Open()
            src.BackupDatabase(dst)
        End Using
        Return New StatementResult
    End Function

    Private Function RestoreDatabase(ByVal c As Tx, ByVal name As String, ByVal text As String) As StatementResult
        Dim source = MapPath(DiskFile(c, text))
        If Not File.Exists(source) Then Throw New SqlServerException(3201, "Cannot open backup device '" & source & "'. Operating system error 2.")
        Dim d = FindDb(name)
        If d Is Nothing Then
            d = AddDb(name, name, Path.Combine(DataFolder, name & ".mdf"), name & "_log", Path.Combine(DataFolder, name & "_log.LDF"))
        ElseIf Not Regex.IsMatch(text, "\bREPLACE\b", RegexOptions.IgnoreCase) AndAlso d.State = "ONLINE" Then
            Throw New SqlServerException(3159, "The tail of the log for the database """ & name & """ has not been backed up.")
        End If
        CloseConn(d.Name)
        Dim target = MapPath(d.Mdf)
        Directory.CreateDirectory(Path.GetDirectoryName(target))
        File.Copy(source, target, True)
        For Each ext In {"-wal", "-shm", "-journal"}
            If File.Exists(target & ext) Then File.Delete(target & ext)
        Next
        d.State = "ONLINE"
        SaveCatalog()
        Return New StatementResult
    End Function
#End Region

End Class
