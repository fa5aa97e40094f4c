' Stand-in for SQL Server Express: translation of T-SQL expressions, queries and DML to SQLite,
' the T-SQL functions SQLite lacks, and result sets typed as SQL Server types them.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite
Imports Microsoft.SqlServer.TransactSql.ScriptDom

''' <summary>The state of one batch's translation.</summary>
Friend Class Tx
    Public Eng As Engine
    Public Toks As IList(Of TSqlParserToken)
    Public Session As Session
    Public Binds As Dictionary(Of String, Object)
    Public Skip As New HashSet(Of Integer)
    Public BulkCount As Integer
    Public Pseudo As Dictionary(Of String, String)    ' inside a trigger: inserted/deleted as the row
End Class

Partial Public Class Engine

    Private Shared ReadOnly CatalogNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"sysobjects", "qc_sysobjects"}, {"syscolumns", "qc_syscolumns"}, {"sysindexes", "qc_sysindexes"},
        {"sys.master_files", "qc_master_files"}, {"sys.tables", "qc_tables"}, {"sys.all_columns", "qc_all_columns"},
        {"sys.columns", "qc_all_columns"}, {"sys.default_constraints", "qc_default_constraints"}, {"sys.objects", "qc_sysobjects"},
        {"sys.databases", "qc_databases"}, {"information_schema.columns", "qc_information_schema_columns"}}

    Private Shared Function NextTok(ByVal c As Tx, ByVal i As Integer, ByVal last As Integer) As Integer
        Dim j = i + 1
        While j <= last AndAlso IsBlank(c.Toks(j))
            j += 1
        End While
        Return j
    End Function

    Private Shared Function IsBlank(ByVal t As TSqlParserToken) As Boolean
        Return t.TokenType = TSqlTokenType.WhiteSpace OrElse t.TokenType = TSqlTokenType.SingleLineComment OrElse t.TokenType = TSqlTokenType.MultilineComment
    End Function

    Private Shared Function TokName(ByVal t As TSqlParserToken) As String
        If t.TokenType = TSqlTokenType.QuotedIdentifier Then
            Dim s = t.Text
            If s.StartsWith("[") Then Return s.Substring(1, s.Length - 2).Replace("]]", "]")
            Return s.Substring(1, s.Length - 2).Replace("""""", """")
        End If
        Return t.Text
    End Function

    Private Shared Function IsWordTok(ByVal t As TSqlParserToken) As Boolean
        Return t.TokenType = TSqlTokenType.Identifier OrElse t.TokenType = TSqlTokenType.QuotedIdentifier OrElse (t.Text.Length > 0 AndAlso Char.IsLetter(t.Text(0)))
    End Function

    Private Shared Sub Emit(ByVal sb As StringBuilder, ByVal s As String)
        If s.Length = 0 Then Return
        If sb.Length > 0 Then
            Dim a = sb(sb.Length - 1), b = s(0)
            If (Char.IsLetterOrDigit(a) OrElse a = "_"c OrElse a = "'"c OrElse a = """"c) AndAlso (Char.IsLetterOrDigit(b) OrElse b = "_"c OrElse b = "@"c) Then sb.Append(" "c)
        End If
        sb.Append(s)
    End Sub

    ''' <summary>A string literal for SQLite; date strings become 'yyyy-MM-dd HH:mm:ss'.</summary>
    Friend Shared Function Lit(ByVal s As String) As String
        Dim d = ParseDateText(s)
        If d.HasValue AndAlso Regex.IsMatch(s.Trim(), "^\d{8} \d") Then s = DateText(d.Value)
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    Private Shared Function StringValue(ByVal t As TSqlParserToken) As String
        Dim s = t.Text
        If s.StartsWith("N") OrElse s.StartsWith("n") Then s = s.Substring(1)
        Return s.Substring(1, s.Length - 2).Replace("''", "'")
    End Function

    ''' <summary>Translates tokens a..b of the batch to SQLite text.</summary>
    Friend Function Tr(ByVal c As Tx, ByVal a As Integer, ByVal b As Integer) As String
        Dim sb As New StringBuilder
        Dim i = a
        While i <= b
            Dim t = c.Toks(i)
            If c.Skip.Contains(i) Then i += 1 : Continue While
            Select Case t.TokenType
                Case TSqlTokenType.WhiteSpace, TSqlTokenType.SingleLineComment, TSqlTokenType.MultilineComment
                    If sb.Length > 0 AndAlso sb(sb.Length - 1) <> " "c Then sb.Append(" "c)
                    i += 1 : Continue While
                Case TSqlTokenType.Semicolon, TSqlTokenType.EndOfFile
                    i += 1 : Continue While
                Case TSqlTokenType.AsciiStringLiteral, TSqlTokenType.UnicodeStringLiteral
                    Emit(sb, Lit(StringValue(t)))
                    i += 1 : Continue While
                Case TSqlTokenType.Variable
                    If t.Text.StartsWith("@@") Then
                        If t.Text.ToLowerInvariant() = "@@identity" Then Emit(sb, IdentityText(c)) Else Emit(sb, "NULL")
                    Else
                        If Not c.Binds.ContainsKey(t.Text) Then Throw New SqlServerException(137, "Must declare the scalar variable """ & t.Text & """.")
                        Emit(sb, t.Text)
                    End If
                    i += 1 : Continue While
                Case TSqlTokenType.Insert
                    Emit(sb, "INSERT")
                    Dim n = NextTok(c, i, b)
                    If n > b OrElse c.Toks(n).TokenType <> TSqlTokenType.Into Then Emit(sb, " INTO")
                    i += 1 : Continue While
                Case TSqlTokenType.GreaterThan, TSqlTokenType.LessThan, TSqlTokenType.Bang
                    Dim n = NextTok(c, i, b)
                    If n <= b AndAlso c.Toks(n).TokenType = TSqlTokenType.EqualsSign Then
                        sb.Append(" " & t.Text & "= ")
                        i = n + 1 : Continue While
                    End If
                    sb.Append(t.Text)
                    i += 1 : Continue While
                Case TSqlTokenType.AsciiStringOrQuotedIdentifier
                    Emit(sb, """" & TokName(t).Replace("""", """""") & """")
                    i += 1 : Continue While
                Case TSqlTokenType.HexLiteral
                    Emit(sb, "X'" & t.Text.Substring(2) & "'")
                    i += 1 : Continue While
            End Select
            If IsWordTok(t) Then
                Dim name = TokName(t)
                Dim n = NextTok(c, i, b)
                ' dbo. prefix
                If String.Equals(name, "dbo", StringComparison.OrdinalIgnoreCase) AndAlso n <= b AndAlso c.Toks(n).TokenType = TSqlTokenType.Dot Then
                    i = n + 1 : Continue While
                End If
                ' two-part catalog names (sys.x, INFORMATION_SCHEMA.x)
                If n <= b AndAlso c.Toks(n).TokenType = TSqlTokenType.Dot AndAlso (String.Equals(name, "sys", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(name, "information_schema", StringComparison.OrdinalIgnoreCase)) Then
                    Dim n2 = NextTok(c, n, b)
                    Dim full = name & "." & TokName(c.Toks(n2))
                    If CatalogNames.ContainsKey(full) Then
                        Emit(sb, CatalogNames(full))
                        i = n2 + 1 : Continue While
                    End If
                End If
                If c.Pseudo IsNot Nothing AndAlso c.Pseudo.ContainsKey(name) Then
                    Emit(sb, c.Pseudo(name) & " AS " & name)
                    i += 1 : Continue While
                End If
                If CatalogNames.ContainsKey(name) AndAlso t.TokenType <> TSqlTokenType.QuotedIdentifier Then
                    Emit(sb, CatalogNames(name))
                    i += 1 : Continue While
                End If
                If n <= b AndAlso c.Toks(n).TokenType = TSqlTokenType.LeftParenthesis AndAlso t.TokenType <> TSqlTokenType.QuotedIdentifier Then
                    Dim close = MatchParen(c, n, b)
                    Dim f = TrFunction(c, name.ToLowerInvariant(), n, close)
                    If f IsNot Nothing Then
                        Emit(sb, f)
                        i = close + 1 : Continue While
                    End If
                End If
                If t.TokenType = TSqlTokenType.QuotedIdentifier Then
                    Emit(sb, """" & name.Replace("""", """""") & """")
                ElseIf String.Equals(name, "current_timestamp", StringComparison.OrdinalIgnoreCase) Then
                    Emit(sb, "datetime('now','localtime')")
                Else
                    Emit(sb, t.Text)
                End If
                i += 1 : Continue While
            End If
            Emit(sb, t.Text)
            i += 1
        End While
        Return sb.ToString().Trim()
    End Function

    Private Shared Function IdentityText(ByVal c As Tx) As String
        Dim v = c.Session.LastIdentity
        If v Is Nothing OrElse IsDBNull(v) Then Return "qc_identity(NULL)"
        Return "qc_identity(" & CStr(v) & ")"
    End Function

    Private Shared Function MatchParen(ByVal c As Tx, ByVal open As Integer, ByVal last As Integer) As Integer
        Dim depth = 0
        For j = open To last
            If c.Toks(j).TokenType = TSqlTokenType.LeftParenthesis Then depth += 1
            If c.Toks(j).TokenType = TSqlTokenType.RightParenthesis Then
                depth -= 1
                If depth = 0 Then Return j
            End If
        Next
        Return last
    End Function

    ''' <summary>The top-level comma-separated argument ranges between open and close.</summary>
    Private Shared Function Args(ByVal c As Tx, ByVal open As Integer, ByVal close As Integer) As List(Of Integer())
        Dim r As New List(Of Integer())
        Dim depth = 0, start = open + 1
        For j = open + 1 To close - 1
            Dim tt = c.Toks(j).TokenType
            If tt = TSqlTokenType.LeftParenthesis Then depth += 1
            If tt = TSqlTokenType.RightParenthesis Then depth -= 1
            If tt = TSqlTokenType.Comma AndAlso depth = 0 Then
                r.Add(New Integer() {start, j - 1})
                start = j + 1
            End If
        Next
        If close - 1 >= start Then r.Add(New Integer() {start, close - 1})
        Return r
    End Function

    Private Function RawText(ByVal c As Tx, ByVal a As Integer, ByVal b As Integer) As String
        Dim sb As New StringBuilder
        For j = a To b
            If Not IsBlank(c.Toks(j)) Then sb.Append(TokName(c.Toks(j)))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>T-SQL functions that SQLite names or computes otherwise; Nothing leaves the call as it is.</summary>
    Private Function TrFunction(ByVal c As Tx, ByVal name As String, ByVal open As Integer, ByVal close As Integer) As String
        Dim a As List(Of Integer())
        Select Case name
            Case "getdate", "sysdatetime", "current_timestamp"
                Return "datetime('now','localtime')"
            Case "dateadd"
                a = Args(c, open, close)
                Dim part = RawText(c, a(0)(0), a(0)(1)).Trim("'"c).ToLowerInvariant()
                Dim n = "(" & Tr(c, a(1)(0), a(1)(1)) & ")"
                Dim d = Tr(c, a(2)(0), a(2)(1))
                Dim unit As String
                Select Case part
                    Case "yyyy", "yy", "year" : unit = "years"
                    Case "qq", "q", "quarter" : unit = "months" : n = "(" & n & "*3)"
                    Case "mm", "m", "month" : unit = "months"
                    Case "wk", "ww", "week" : unit = "days" : n = "(" & n & "*7)"
                    Case "hh", "hour" : unit = "hours"
                    Case "mi", "n", "minute" : unit = "minutes"
                    Case "ss", "s", "second" : unit = "seconds"
                    Case Else : unit = "days"
                End Select
                Return "datetime(" & d & ", " & n & " || ' " & unit & "')"
            Case "datediff"
                a = Args(c, open, close)
                Return "qc_datediff('" & RawText(c, a(0)(0), a(0)(1)).Trim("'"c) & "', " & Tr(c, a(1)(0), a(1)(1)) & ", " & Tr(c, a(2)(0), a(2)(1)) & ")"
            Case "datepart"
                a = Args(c, open, close)
                Return "qc_datepart('" & RawText(c, a(0)(0), a(0)(1)).Trim("'"c) & "', " & Tr(c, a(1)(0), a(1)(1)) & ")"
            Case "year", "month", "day"
                Return "qc_datepart('" & name & "', " & Tr(c, open + 1, close - 1) & ")"
            Case "isnull"
                Return "ifnull(" & Tr(c, open + 1, close - 1) & ")"
            Case "len"
                Return "length(rtrim(" & Tr(c, open + 1, close - 1) & "))"
            Case "scope_identity"
                Return IdentityText(c)
            Case "convert"
                a = Args(c, open, close)
                Dim ty = RawText(c, a(0)(0), a(0)(1))
                Dim style = If(a.Count > 2, Tr(c, a(2)(0), a(2)(1)), "NULL")
                Return ConvertExpr(ty, Tr(c, a(1)(0), a(1)(1)), style)
            Case "cast"
                ' CAST(expr AS type)
                Dim asAt = -1, depth = 0
                For j = open + 1 To close - 1
                    Dim tt = c.Toks(j).TokenType
                    If tt = TSqlTokenType.LeftParenthesis Then depth += 1
                    If tt = TSqlTokenType.RightParenthesis Then depth -= 1
                    If tt = TSqlTokenType.As AndAlso depth = 0 Then asAt = j
                Next
                If asAt < 0 Then Return Nothing
                Return ConvertExpr(RawText(c, asAt + 1, close - 1), Tr(c, open + 1, asAt - 1), "NULL")
            Case "openrowset"
                ' OPENROWSET(BULK 'file', SINGLE_BLOB): the file's bytes as column BulkColumn
                Dim file As String = Nothing
                For j = open To close
                    If c.Toks(j).TokenType = TSqlTokenType.AsciiStringLiteral OrElse c.Toks(j).TokenType = TSqlTokenType.UnicodeStringLiteral Then file = StringValue(c.Toks(j)) : Exit For
                Next
                If file Is Nothing Then Return Nothing
                Dim p = MapPath(file)
                If Not IO.File.Exists(p) Then Throw New SqlServerException(4860, "Cannot bulk load. The file """ & file & """ does not exist or you don't have file access rights.")
                c.BulkCount += 1
                Dim pn = "@qc_bulk" & c.BulkCount
                c.Binds(pn) = IO.File.ReadAllBytes(p)
                Return "(SELECT " & pn & " AS BulkColumn)"
        End Select
        Return Nothing
    End Function

    Private Shared Function ConvertExpr(ByVal ty As String, ByVal expr As String, ByVal style As String) As String
        Dim t = ty.ToLowerInvariant()
        If t.StartsWith("varbinary") OrElse t.StartsWith("binary") OrElse t.StartsWith("image") Then Return "qc_tobinary(" & expr & ")"
        Return "qc_convert('" & t & "', " & expr & ", " & style & ")"
    End Function

#Region "functions"
    Private Sub RegisterFunctions(ByVal c As SqliteConnection)
        c.CreateFunction(Of String, Object, Object, Object)("qc_datediff", Function(p, x, y) DateDiff(p, x, y), False)
        c.CreateFunction(Of String, Object, Object)("qc_datepart", Function(p, x) DatePart(p, x), True)
        c.CreateFunction(Of String, Object, Object, Object)("qc_convert", Function(t, x, st) ConvertValue(t, x, st), True)
        c.CreateFunction(Of Object, Object)("qc_tobinary", Function(x) ToBinary(x), True)
        c.CreateFunction(Of Object, Object)("qc_identity", Function(x) x, True)
        c.CreateFunction(Of Object, Object)("DB_ID", Function(x) DbId(x), False)
        c.CreateFunction(Of Object, Object)("OBJECT_ID", Function(x) If(x Is Nothing OrElse IsDBNull(x), DBNull.Value, CObj(ObjectId(CStr(x)))), True)
        c.CreateFunction(Of Object, Object)("SCHEMA_NAME", Function(x) "dbo", True)
        c.CreateFunction(Of Object, Object)("SERVERPROPERTY", Function(x) ServerProperty(x), True)
        c.CreateFunction(Of Object)("DB_NAME", Function() DBNull.Value, False)
        c.CreateAggregate(Of Object, Double(), Object)("STDEV", New Double() {0, 0, 0}, Function(acc, v) Accumulate(acc, v), Function(acc) StDev(acc, 1), True)
        c.CreateAggregate(Of Object, Double(), Object)("STDEVP", New Double() {0, 0, 0}, Function(acc, v) Accumulate(acc, v), Function(acc) StDev(acc, 0), True)
    End Sub

    Private Shared Function Accumulate(ByVal acc As Double(), ByVal v As Object) As Double()
        If v Is Nothing OrElse IsDBNull(v) Then Return acc
        Dim x = Convert.ToDouble(v, Globalization.CultureInfo.InvariantCulture)
        Return New Double() {acc(0) + 1, acc(1) + x, acc(2) + x * x}
    End Function

    Private Shared Function StDev(ByVal acc As Double(), ByVal sample As Integer) As Object
        Dim n = acc(0)
        If n - sample <= 0 Then Return DBNull.Value
        Dim var = (acc(2) - acc(1) * acc(1) / n) / (n - sample)
        If var < 0 Then var = 0
        Return Math.Sqrt(var)
    End Function

    Private Shared Function ServerProperty(ByVal x As Object) As Object
        Select Case CStr(x).ToLowerInvariant()
            Case "productversion" : Return "10.50.1600.1"
            Case "productlevel" : Return "RTM"
            Case "edition" : Return "Express Edition"
            Case "machinename", "servername" : Return Environment.MachineName & "\SQLEXPRESS"
            Case "instancename" : Return "SQLEXPRESS"
        End Select
        Return DBNull.Value
    End Function

    Friend Shared Function ObjectId(ByVal name As String) As Integer
        name = name.Trim().Trim("["c, "]"c).ToLowerInvariant()
        If name.StartsWith("dbo.") Then name = name.Substring(4)
        Dim h As Long = 17
        For Each ch In name
            h = (h * 31 + AscW(ch)) And &HFFFFFFFL
        Next
        Return CInt(h) + 1000
    End Function

    ''' <summary>A SQLite value read as a date: text 'yyyy-MM-dd HH:mm:ss', or a number of days since 1900-01-01.</summary>
    Friend Shared Function AsDate(ByVal v As Object) As DateTime?
        If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
        If TypeOf v Is String Then
            Dim d = ParseDateText(CStr(v))
            If d.HasValue Then Return d
            Dim dd As DateTime
            If DateTime.TryParse(CStr(v), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dd) Then Return dd
            Return Nothing
        End If
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return New DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v))
        Return Nothing
    End Function

    Private Shared Function DateDiff(ByVal part As String, ByVal x As Object, ByVal y As Object) As Object
        Dim a = AsDate(x), b = AsDate(y)
        If Not a.HasValue OrElse Not b.HasValue Then Return DBNull.Value
        Select Case part.ToLowerInvariant()
            Case "yyyy", "yy", "year" : Return CLng(b.Value.Year - a.Value.Year)
            Case "mm", "m", "month" : Return CLng((b.Value.Year - a.Value.Year) * 12 + b.Value.Month - a.Value.Month)
            Case "hh", "hour" : Return CLng(Math.Floor((b.Value - b.Value.Date).TotalHours) - Math.Floor((a.Value - a.Value.Date).TotalHours) + (b.Value.Date - a.Value.Date).TotalDays * 24)
            Case "mi", "n", "minute" : Return CLng((New DateTime(b.Value.Year, b.Value.Month, b.Value.Day, b.Value.Hour, b.Value.Minute, 0) - New DateTime(a.Value.Year, a.Value.Month, a.Value.Day, a.Value.Hour, a.Value.Minute, 0)).TotalMinutes)
            Case "ss", "s", "second" : Return CLng((b.Value - a.Value).TotalSeconds)
            Case "wk", "ww", "week" : Return CLng(Math.Floor((b.Value.Date.AddDays(-CInt(b.Value.DayOfWeek)) - a.Value.Date.AddDays(-CInt(a.Value.DayOfWeek))).TotalDays / 7))
            Case Else : Return CLng((b.Value.Date - a.Value.Date).TotalDays)
        End Select
    End Function

    Private Shared Function DatePart(ByVal part As String, ByVal x As Object) As Object
        Dim a = AsDate(x)
        If Not a.HasValue Then Return DBNull.Value
        Select Case part.ToLowerInvariant()
            Case "yyyy", "yy", "year" : Return CLng(a.Value.Year)
            Case "qq", "q", "quarter" : Return CLng((a.Value.Month - 1) \ 3 + 1)
            Case "mm", "m", "month" : Return CLng(a.Value.Month)
            Case "dy", "y", "dayofyear" : Return CLng(a.Value.DayOfYear)
            Case "dw", "weekday" : Return CLng(CInt(a.Value.DayOfWeek) + 1)
            Case "hh", "hour" : Return CLng(a.Value.Hour)
            Case "mi", "n", "minute" : Return CLng(a.Value.Minute)
            Case "ss", "s", "second" : Return CLng(a.Value.Second)
            Case Else : Return CLng(a.Value.Day)
        End Select
    End Function

    Private Shared Function ConvertValue(ByVal ty As String, ByVal x As Object, ByVal style As Object) As Object
        If x Is Nothing OrElse IsDBNull(x) Then Return DBNull.Value
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim len = -1
        Dim m = Regex.Match(ty, "\((\d+)\)")
        If m.Success Then len = CInt(m.Groups(1).Value)
        Dim st = If(style Is Nothing OrElse IsDBNull(style), -1, CInt(Convert.ToInt64(style)))
        If ty.Contains("date") Then
            Dim d = AsDate(x)
            If d.HasValue Then Return DateText(d.Value)
            Throw New SqlServerException(241, "Conversion failed when converting date and/or time from character string.")
        End If
        If ty.Contains("char") OrElse ty.Contains("text") Then
            Dim s As String
            Dim d = If(TypeOf x Is String, ParseDateText(CStr(x)), Nothing)
            If d.HasValue AndAlso Regex.IsMatch(CStr(x), "^\d{4}-\d{2}-\d{2} ") Then
                Select Case st
                    Case 112 : s = d.Value.ToString("yyyyMMdd", inv)
                    Case 104 : s = d.Value.ToString("dd.MM.yyyy", inv)
                    Case 103 : s = d.Value.ToString("dd/MM/yyyy", inv)
                    Case 101 : s = d.Value.ToString("MM/dd/yyyy", inv)
                    Case 120, 20 : s = d.Value.ToString("yyyy-MM-dd HH:mm:ss", inv)
                    Case 108 : s = d.Value.ToString("HH:mm:ss", inv)
                    Case Else : s = d.Value.ToString("MMM d yyyy h:mmtt", inv)
                End Select
            ElseIf TypeOf x Is Double Then
                s = CDbl(x).ToString("R", inv)
            ElseIf TypeOf x Is Byte() Then
                s = Text.Encoding.Latin1.GetString(CType(x, Byte()))
            Else
                s = Convert.ToString(x, inv)
            End If
            If len >= 0 AndAlso s.Length > len Then s = s.Substring(0, len)
            Return s
        End If
        If ty.Contains("int") OrElse ty = "bit" Then
            If TypeOf x Is String Then Return CLng(Double.Parse(CStr(x), inv))
            If ty = "bit" Then Return If(Convert.ToDouble(x) <> 0, 1L, 0L)
            Return CLng(Math.Truncate(Convert.ToDouble(x)))
        End If
        If ty.StartsWith("float") OrElse ty.StartsWith("real") OrElse ty.StartsWith("decimal") OrElse ty.StartsWith("numeric") OrElse ty.StartsWith("money") Then
            Return Convert.ToDouble(x, inv)
        End If
        Return x
    End Function

    Private Shared Function ToBinary(ByVal x As Object) As Object
        If x Is Nothing OrElse IsDBNull(x) Then Return DBNull.Value
        If TypeOf x Is Byte() Then Return x
        If TypeOf x Is String Then Return Text.Encoding.Latin1.GetBytes(CStr(x))
        Return BitConverter.GetBytes(Convert.ToInt64(x))
    End Function
#End Region

#Region "queries and DML"
    Private Function RunDml(ByVal c As Tx, ByVal st As TSqlStatement) As StatementResult
        Dim conn = ConnFor(c.Session.Database)
        c.Skip.Clear()
        Dim into As SchemaObjectName = Nothing
        If TypeOf st Is SelectStatement Then
            into = CType(st, SelectStatement).Into
            If into IsNot Nothing Then
                ' drop "INTO name" from the select
                For j = into.FirstTokenIndex To into.LastTokenIndex : c.Skip.Add(j) : Next
                Dim k = into.FirstTokenIndex - 1
                While k >= 0 AndAlso IsBlank(c.Toks(k)) : k -= 1 : End While
                If k >= 0 AndAlso c.Toks(k).TokenType = TSqlTokenType.Into Then c.Skip.Add(k)
            End If
        End If
        Dim sql = Tr(c, st.FirstTokenIndex, st.LastTokenIndex)
        c.Skip.Clear()
        If TypeOf st Is SelectStatement Then
            If into IsNot Nothing Then Return SelectInto(c, conn, into.BaseIdentifier.Value, sql)
            Return Query(c, conn, sql)
        End If
        Dim table As String = Nothing
        If TypeOf st Is InsertStatement Then
            Dim tgt = TryCast(CType(st, InsertStatement).InsertSpecification.Target, NamedTableReference)
            If tgt IsNot Nothing Then table = tgt.SchemaObject.BaseIdentifier.Value
        End If
        Dim hadSeq As Boolean = True
        Dim seed As Long = 1
        If table IsNot Nothing Then
            seed = IdentitySeed(conn, table)
            If seed <> 1 Then hadSeq = Scalar(conn, "SELECT count(*) FROM sqlite_sequence WHERE name=@p0 COLLATE NOCASE", table) IsNot Nothing AndAlso CLng(Scalar(conn, "SELECT count(*) FROM sqlite_sequence WHERE name=@p0 COLLATE NOCASE", table)) > 0
        End If
        RefreshCatalogViews(conn, sql)
        Dim n As Integer
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            AddBinds(c, cmd, sql)
            n = cmd.ExecuteNonQuery()
        End Using
        If table IsNot Nothing AndAlso n > 0 Then
            Dim last = CLng(Scalar(conn, "SELECT last_insert_rowid()"))
            If Not hadSeq Then
                ' IDENTITY(seed,1): the first rows got 1..n, they become seed..seed+n-1
                Dim pk = IdentityColumn(conn, table)
                If pk IsNot Nothing Then
                    Exec(conn, "UPDATE """ & table & """ SET """ & pk & """=""" & pk & """+(" & (seed - 1) & ")")
                    Exec(conn, "UPDATE sqlite_sequence SET seq=@p0 WHERE name=@p1 COLLATE NOCASE", last + seed - 1, table)
                    last += seed - 1
                End If
            End If
            If IdentityColumn(conn, table) IsNot Nothing Then c.Session.LastIdentity = CDec(last)
        End If
        Return New StatementResult With {.RowCount = n}
    End Function

    Private Shared Sub AddBinds(ByVal c As Tx, ByVal cmd As SqliteCommand, ByVal sql As String)
        For Each kv In c.Binds
            If Regex.IsMatch(sql, Regex.Escape(kv.Key) & "\b", RegexOptions.IgnoreCase) Then cmd.Parameters.AddWithValue(kv.Key, kv.Value)
        Next
    End Sub

    Friend Function QueryScalar(ByVal c As Tx, ByVal conn As SqliteConnection, ByVal sql As String) As Object
        RefreshCatalogViews(conn, sql)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            AddBinds(c, cmd, sql)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Runs a query and types its columns as SQL Server would: the declared type of a table column,
    ''' else the type of the values (integer → int or bigint, real → float, date text → datetime, text → nvarchar, blob → varbinary).</summary>
    Friend Function Query(ByVal c As Tx, ByVal conn As SqliteConnection, ByVal sql As String) As StatementResult
        RefreshCatalogViews(conn, sql)
        Dim r As New StatementResult With {.Columns = New List(Of ResultColumn)}
        Dim raw As New List(Of Object())
        Dim decl As New List(Of String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            AddBinds(c, cmd, sql)
            Using rd = cmd.ExecuteReader()
                For i = 0 To rd.FieldCount - 1
                    Dim nm = rd.GetName(i)
                    Dim ident = nm.StartsWith("qc_identity(", StringComparison.OrdinalIgnoreCase)
                    If Not Regex.IsMatch(nm, "^[A-Za-z_@#][\w@#$ ]*$") OrElse Regex.IsMatch(nm, "^\d") Then nm = ""
                    r.Columns.Add(New ResultColumn With {.Name = nm})
                    Dim dt As String = Nothing
                    Try
                        dt = rd.GetDataTypeName(i)
                    Catch ex As Exception
                    End Try
                    decl.Add(If(ident, "decimal", dt))
                Next
                While rd.Read()
                    Dim row(rd.FieldCount - 1) As Object
                    rd.GetValues(row)
                    raw.Add(row)
                End While
            End Using
        End Using
        For i = 0 To r.Columns.Count - 1
            r.Columns(i).SqlType = ColumnType(decl(i), raw, i)
            For Each row In raw
                row(i) = ToSqlValue(row(i), r.Columns(i).SqlType)
            Next
        Next
        r.Rows = raw
        r.RowCount = raw.Count
        Return r
    End Function

    ''' <summary>The SQL Server type of a declared SQLite column type; value-based for expressions.</summary>
    Friend Shared Function ColumnType(ByVal decl As String, ByVal rows As List(Of Object()), ByVal i As Integer) As String
        Dim d = If(decl, "")
        If d = "INTEGER" OrElse d = "REAL" OrElse d = "TEXT" OrElse d = "BLOB" OrElse d = "" Then
            Dim kind As String = Nothing
            Dim big = False, allDates = True, anyText = False
            For Each row In rows
                Dim v = row(i)
                If v Is Nothing OrElse IsDBNull(v) Then Continue For
                If TypeOf v Is Double Then
                    kind = "float"
                ElseIf TypeOf v Is Long Then
                    If kind Is Nothing Then kind = "int"
                    If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then big = True
                ElseIf TypeOf v Is String Then
                    anyText = True
                    If Not Regex.IsMatch(CStr(v), "^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}$") Then allDates = False
                ElseIf TypeOf v Is Byte() Then
                    Return "varbinary"
                End If
            Next
            If anyText Then Return If(allDates, "datetime", "nvarchar")
            If kind = "int" AndAlso big Then Return "bigint"
            If kind IsNot Nothing Then Return kind
            If d = "REAL" Then Return "float"
            If d = "TEXT" Then Return "nvarchar"
            If d = "BLOB" AndAlso rows.Count > 0 Then Return "int"
            Return "int"
        End If
        Return SqlTypeOf(d)
    End Function

    Friend Shared Function SqlTypeOf(ByVal declared As String) As String
        Dim d = Regex.Replace(declared.ToLowerInvariant(), "\(.*$", "").Trim()
        Select Case d
            Case "int", "integer" : Return "int"
            Case "bigint", "smallint", "tinyint", "bit", "float", "real", "money", "datetime" : Return d
            Case "smallmoney" : Return "money"
            Case "decimal", "numeric" : Return "decimal"
            Case "date", "smalldatetime", "datetime2" : Return "datetime"
            Case "varbinary", "binary", "image" : Return "varbinary"
            Case Else : Return "nvarchar"
        End Select
    End Function

    Friend Shared Function ToSqlValue(ByVal v As Object, ByVal t As String) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Try
            Select Case t
                Case "int" : Return If(TypeOf v Is String, CInt(Double.Parse(CStr(v), inv)), CInt(Convert.ToInt64(v)))
                Case "bigint" : Return If(TypeOf v Is String, CLng(Double.Parse(CStr(v), inv)), Convert.ToInt64(v))
                Case "smallint" : Return CShort(Convert.ToInt64(v))
                Case "tinyint" : Return CByte(Convert.ToInt64(v))
                Case "bit"
                    If TypeOf v Is String Then Return CStr(v) = "1" OrElse String.Equals(CStr(v), "true", StringComparison.OrdinalIgnoreCase)
                    Return Convert.ToDouble(v) <> 0
                Case "float" : Return If(TypeOf v Is String, Double.Parse(CStr(v), inv), Convert.ToDouble(v))
                Case "real" : Return CSng(Convert.ToDouble(v))
                Case "money", "decimal" : Return If(TypeOf v Is String, Decimal.Parse(CStr(v), inv), Convert.ToDecimal(v))
                Case "datetime"
                    Dim d = AsDate(v)
                    If d.HasValue Then Return d.Value
                    Return DBNull.Value
                Case "varbinary"
                    If TypeOf v Is Byte() Then Return v
                    Return Text.Encoding.UTF8.GetBytes(Convert.ToString(v, inv))
                Case Else
                    If TypeOf v Is Double Then Return CDbl(v).ToString("R", inv)
                    If TypeOf v Is Byte() Then Return Text.Encoding.UTF8.GetString(CType(v, Byte()))
                    Return Convert.ToString(v, inv)
            End Select
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException OrElse TypeOf ex Is InvalidCastException
            Throw New SqlServerException(245, "Conversion failed when converting the value '" & Convert.ToString(v, inv) & "' to data type " & t & ".")
        End Try
    End Function

    ''' <summary>SELECT … INTO t: a new table with the declared types of the selected columns.</summary>
    Private Function SelectInto(ByVal c As Tx, ByVal conn As SqliteConnection, ByVal table As String, ByVal sql As String) As StatementResult
        If Scalar(conn, "SELECT count(*) FROM sqlite_master WHERE name=@p0 COLLATE NOCASE", table) <> 0 Then Throw New SqlServerException(2714, "There is already an object named '" & table & "' in the database.")
        RefreshCatalogViews(conn, sql)
        Dim cols As New List(Of String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT * FROM (" & sql & ") LIMIT 0"
            AddBinds(c, cmd, sql)
            Using rd = cmd.ExecuteReader()
                For i = 0 To rd.FieldCount - 1
                    Dim dt = rd.GetDataTypeName(i)
                    If dt = "INTEGER" OrElse dt = "REAL" OrElse dt = "TEXT" OrElse dt = "BLOB" Then dt = ""
                    cols.Add("""" & rd.GetName(i).Replace("""", """""") & """ " & dt & If(SqlTypeOf(If(dt = "", "x", dt)) = "nvarchar" AndAlso dt <> "", " COLLATE NOCASE", ""))
                Next
            End Using
        End Using
        Exec(conn, "CREATE TABLE """ & table & """ (" & Environment.NewLine & "  " & String.Join("," & Environment.NewLine & "  ", cols) & Environment.NewLine & ")")
        Dim n As Integer
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "INSERT INTO """ & table & """ " & sql
            AddBinds(c, cmd, sql)
            n = cmd.ExecuteNonQuery()
        End Using
        Return New StatementResult With {.RowCount = n}
    End Function
#End Region

End Class
