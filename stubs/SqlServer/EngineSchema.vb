' Stand-in for SQL Server Express: T-SQL DDL (tables, IDENTITY, defaults, indexes, views, triggers,
' ALTER TABLE) rebuilt for SQLite, and the catalog views (sysobjects, sys.master_files …) the program reads.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Partial Public Class Engine

    ''' <summary>One column of a table as this engine writes it into the SQLite schema.</summary>
    Private Class ColDef
        Public Name As String
        Public Type As String
        Public Identity As Boolean
        Public PrimaryKey As Boolean
        Public NotNull As Boolean
        Public DefaultName As String
        Public DefaultExpr As String
        Public Refs As String           ' " REFERENCES ..." or Nothing

        Public Function Sql() As String
            Dim sb As New StringBuilder("""" & Name.Replace("""", """""") & """ ")
            If Identity Then
                sb.Append("INTEGER PRIMARY KEY AUTOINCREMENT")
            Else
                sb.Append(Type)
                If PrimaryKey Then sb.Append(" PRIMARY KEY")
            End If
            If NotNull Then sb.Append(" NOT NULL")
            If DefaultExpr IsNot Nothing Then sb.Append(" CONSTRAINT """ & DefaultName & """ DEFAULT (" & DefaultExpr & ")")
            If Not Identity AndAlso SqlTypeOf(Type) = "nvarchar" Then sb.Append(" COLLATE NOCASE")
            If Refs IsNot Nothing Then sb.Append(Refs)
            Return sb.ToString()
        End Function

        Public Shared Function Parse(ByVal s As String) As ColDef
            Dim m = Regex.Match(s, "^""((?:[^""]|"""")+)"" (INTEGER PRIMARY KEY AUTOINCREMENT|\S+)( PRIMARY KEY)?( NOT NULL)?(?: CONSTRAINT ""([^""]+)"" DEFAULT \((.*)\)(?= COLLATE| REFERENCES|$))?( COLLATE NOCASE)?( REFERENCES .*)?$", RegexOptions.Singleline)
            If Not m.Success Then Return Nothing
            Dim c As New ColDef With {.Name = m.Groups(1).Value.Replace("""""", """"), .Type = m.Groups(2).Value}
            If c.Type = "INTEGER PRIMARY KEY AUTOINCREMENT" Then c.Identity = True : c.Type = "int"
            c.PrimaryKey = m.Groups(3).Success OrElse c.Identity
            c.NotNull = m.Groups(4).Success
            If m.Groups(5).Success Then c.DefaultName = m.Groups(5).Value : c.DefaultExpr = m.Groups(6).Value
            If m.Groups(8).Success Then c.Refs = m.Groups(8).Value
            Return c
        End Function
    End Class

    Private Shared Function Q(ByVal name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

#Region "table text"
    ''' <summary>The items of a table's CREATE TABLE text (columns and table constraints).</summary>
    Private Shared Function TableItems(ByVal conn As SqliteConnection, ByVal table As String) As List(Of String)
        Dim sql = Scalar(conn, "SELECT sql FROM sqlite_master WHERE type='table' AND name=@p0 COLLATE NOCASE", table)
        If sql Is Nothing OrElse IsDBNull(sql) Then Throw New SqlServerException(4902, "Cannot find the object """ & table & """ because it does not exist or you do not have permissions.")
        Dim s = CStr(sql)
        Dim body = s.Substring(s.IndexOf("("c) + 1, s.LastIndexOf(")"c) - s.IndexOf("("c) - 1)
        Dim items As New List(Of String)
        Dim depth = 0, inQ As Char = Nothing, start = 0
        For i = 0 To body.Length - 1
            Dim ch = body(i)
            If inQ <> Nothing Then
                If ch = inQ Then inQ = Nothing
                Continue For
            End If
            If ch = "'"c OrElse ch = """"c Then inQ = ch : Continue For
            If ch = "("c Then depth += 1
            If ch = ")"c Then depth -= 1
            If ch = ","c AndAlso depth = 0 Then
                items.Add(body.Substring(start, i - start).Trim())
                start = i + 1
            End If
        Next
        items.Add(body.Substring(start).Trim())
        Return items
    End Function

    Private Shared Sub WriteTable(ByVal conn As SqliteConnection, ByVal table As String, ByVal items As List(Of String))
        Dim realName = CStr(Scalar(conn, "SELECT name FROM sqlite_master WHERE type='table' AND name=@p0 COLLATE NOCASE", table))
        Dim sql = "CREATE TABLE " & Q(realName) & " (" & Environment.NewLine & "  " & String.Join("," & Environment.NewLine & "  ", items) & Environment.NewLine & ")"
        Dim ver = CLng(Scalar(conn, "PRAGMA schema_version"))
        Exec(conn, "PRAGMA writable_schema=ON")
        Try
            Exec(conn, "UPDATE sqlite_master SET sql=@p0 WHERE type='table' AND name=@p1", sql, realName)
            Exec(conn, "PRAGMA schema_version=" & (ver + 1))
        Finally
            Exec(conn, "PRAGMA writable_schema=RESET")
        End Try
    End Sub

    Private Shared Function FindCol(ByVal items As List(Of String), ByVal col As String, ByRef def As ColDef) As Integer
        For i = 0 To items.Count - 1
            Dim c = ColDef.Parse(items(i))
            If c IsNot Nothing AndAlso String.Equals(c.Name, col, StringComparison.OrdinalIgnoreCase) Then def = c : Return i
        Next
        Return -1
    End Function

    Friend Shared Function IdentityColumn(ByVal conn As SqliteConnection, ByVal table As String) As String
        Dim sql = Scalar(conn, "SELECT sql FROM sqlite_master WHERE type='table' AND name=@p0 COLLATE NOCASE", table)
        If sql Is Nothing OrElse IsDBNull(sql) Then Return Nothing
        Dim m = Regex.Match(CStr(sql), """((?:[^""]|"""")+)"" INTEGER PRIMARY KEY AUTOINCREMENT")
        If m.Success Then Return m.Groups(1).Value.Replace("""""", """")
        Return Nothing
    End Function

    Friend Shared Function IdentitySeed(ByVal conn As SqliteConnection, ByVal table As String) As Long
        If CLng(Scalar(conn, "SELECT count(*) FROM sqlite_master WHERE name='__qc_seed'")) = 0 Then Return 1
        Dim v = Scalar(conn, "SELECT seed FROM __qc_seed WHERE tbl=@p0 COLLATE NOCASE", table)
        If v Is Nothing OrElse IsDBNull(v) Then Return 1
        Return CLng(v)
    End Function
#End Region

    ''' <summary>A column of CREATE TABLE or ALTER TABLE ADD in this engine's form.</summary>
    Private Function MakeCol(ByVal c As Tx, ByVal table As String, ByVal cd As ColumnDefinition, ByRef seed As Long) As ColDef
        Dim col As New ColDef With {.Name = cd.ColumnIdentifier.Value, .Type = TypeText(c, cd.DataType)}
        If cd.IdentityOptions IsNot Nothing Then
            col.Identity = True
            col.NotNull = False
            If cd.IdentityOptions.IdentitySeed IsNot Nothing Then seed = CLng(Val(RawText(c, cd.IdentityOptions.IdentitySeed.FirstTokenIndex, cd.IdentityOptions.IdentitySeed.LastTokenIndex)))
        End If
        If cd.DefaultConstraint IsNot Nothing Then
            col.DefaultName = If(cd.DefaultConstraint.ConstraintIdentifier IsNot Nothing, cd.DefaultConstraint.ConstraintIdentifier.Value, "DF__" & table & "__" & col.Name)
            col.DefaultExpr = Tr(c, cd.DefaultConstraint.Expression.FirstTokenIndex, cd.DefaultConstraint.Expression.LastTokenIndex)
        End If
        For Each k In cd.Constraints
            If TypeOf k Is NullableConstraintDefinition Then
                col.NotNull = Not CType(k, NullableConstraintDefinition).Nullable AndAlso Not col.Identity
            ElseIf TypeOf k Is UniqueConstraintDefinition AndAlso CType(k, UniqueConstraintDefinition).IsPrimaryKey Then
                col.PrimaryKey = True
            ElseIf TypeOf k Is ForeignKeyConstraintDefinition Then
                col.Refs = RefsText(CType(k, ForeignKeyConstraintDefinition))
            End If
        Next
        If col.PrimaryKey AndAlso Not col.Identity Then col.NotNull = True
        Return col
    End Function

    ''' <summary>A declared type as SQLite takes it: (max) becomes (-1).</summary>
    Private Function TypeText(ByVal c As Tx, ByVal dt As DataTypeReference) As String
        Return Regex.Replace(RawText(c, dt.FirstTokenIndex, dt.LastTokenIndex), "\(\s*max\s*\)", "(-1)", RegexOptions.IgnoreCase)
    End Function

    Private Shared Function RefsText(ByVal fk As ForeignKeyConstraintDefinition) As String
        Dim s = " REFERENCES " & Q(fk.ReferenceTableName.BaseIdentifier.Value)
        If fk.ReferencedTableColumns.Count > 0 Then s &= "(" & String.Join(", ", fk.ReferencedTableColumns.Select(Function(x) Q(x.Value))) & ")"
        If fk.DeleteAction = DeleteUpdateAction.Cascade Then s &= " ON DELETE CASCADE"
        If fk.DeleteAction = DeleteUpdateAction.SetNull Then s &= " ON DELETE SET NULL"
        If fk.UpdateAction = DeleteUpdateAction.Cascade Then s &= " ON UPDATE CASCADE"
        Return s
    End Function

    Private Function RunDdl(ByVal c As Tx, ByVal st As TSqlStatement, ByVal text As String) As StatementResult
        Dim conn = ConnFor(c.Session.Database)
        Select Case True
            Case TypeOf st Is CreateTableStatement
                CreateTable(c, conn, CType(st, CreateTableStatement))
            Case TypeOf st Is CreateIndexStatement
                Dim ci = CType(st, CreateIndexStatement)
                Dim table = ci.OnName.BaseIdentifier.Value
                Dim cols = String.Join(", ", ci.Columns.Select(Function(x) Q(x.Column.MultiPartIdentifier.Identifiers.Last().Value) & If(x.SortOrder = SortOrder.Descending, " DESC", "")))
                If CLng(Scalar(conn, "SELECT count(*) FROM sqlite_master WHERE type='index' AND name=@p0 COLLATE NOCASE", table & "__" & ci.Name.Value)) > 0 Then
                    Throw New SqlServerException(1913, "The operation failed because an index or statistics with name '" & ci.Name.Value & "' already exists on table 'dbo." & table & "'.")
                End If
                Try
                    Exec(conn, "CREATE " & If(ci.Unique, "UNIQUE ", "") & "INDEX " & Q(table & "__" & ci.Name.Value) & " ON " & Q(table) & " (" & cols & ")")
                Catch ex As SqliteException When ex.Message.Contains("UNIQUE")
                    Throw New SqlServerException(1505, "The CREATE UNIQUE INDEX statement terminated because a duplicate key was found for the object name 'dbo." & table & "' and the index name '" & ci.Name.Value & "'.")
                End Try
            Case TypeOf st Is DropIndexStatement
                Dim m = Regex.Match(text, "^DROP\s+INDEX\s+(?:\[?(\w+)\]?\s*\.\s*\[?(\w+)\]?|\[?(\w+)\]?\s+ON\s+(?:\[?dbo\]?\.)?\[?(\w+)\]?)", RegexOptions.IgnoreCase)
                Dim table = If(m.Groups(1).Success, m.Groups(1).Value, m.Groups(4).Value)
                Dim idx = If(m.Groups(1).Success, m.Groups(2).Value, m.Groups(3).Value)
                If CLng(Scalar(conn, "SELECT count(*) FROM sqlite_master WHERE type='index' AND name=@p0 COLLATE NOCASE", table & "__" & idx)) = 0 Then
                    Throw New SqlServerException(3701, "Cannot drop the index '" & table & "." & idx & "', because it does not exist or you do not have permission.")
                End If
                Exec(conn, "DROP INDEX " & Q(table & "__" & idx))
            Case TypeOf st Is DropTableStatement
                For Each o In CType(st, DropTableStatement).Objects
                    Dim n = o.BaseIdentifier.Value
                    If CLng(Scalar(conn, "SELECT count(*) FROM sqlite_master WHERE type='table' AND name=@p0 COLLATE NOCASE", n)) = 0 Then
                        If CType(st, DropTableStatement).IsIfExists Then Continue For
                        Throw New SqlServerException(3701, "Cannot drop the table '" & n & "', because it does not exist or you do not have permission.")
                    End If
                    Dim refs = Scalar(conn, "SELECT group_concat(m.name) FROM sqlite_master m, pragma_foreign_key_list(m.name) f WHERE m.type='table' AND f.""table""=@p0 COLLATE NOCASE AND m.name<>@p0 COLLATE NOCASE", n)
                    If refs IsNot Nothing AndAlso Not IsDBNull(refs) Then Throw New SqlServerException(3726, "Could not drop object '" & n & "' because it is referenced by a FOREIGN KEY constraint.")
                    Exec(conn, "DROP TABLE " & Q(n))
                    If IdentitySeedTableExists(conn) Then Exec(conn, "DELETE FROM __qc_seed WHERE tbl=@p0 COLLATE NOCASE", n)
                Next
            Case TypeOf st Is DropViewStatement
                For Each o In CType(st, DropViewStatement).Objects
                    If CLng(Scalar(conn, "SELECT count(*) FROM sqlite_master WHERE type='view' AND name=@p0 COLLATE NOCASE", o.BaseIdentifier.Value)) = 0 Then
                        If CType(st, DropViewStatement).IsIfExists Then Continue For
                        Throw New SqlServerException(3701, "Cannot drop the view '" & o.BaseIdentifier.Value & "', because it does not exist or you do not have permission.")
                    End If
                    Exec(conn, "DROP VIEW " & Q(o.BaseIdentifier.Value))
                Next
            Case TypeOf st Is CreateViewStatement
                Dim cv = CType(st, CreateViewStatement)
                Dim n = cv.SchemaObjectName.BaseIdentifier.Value
                If CLng(Scalar(conn, "SELECT count(*) FROM sqlite_master WHERE name=@p0 COLLATE NOCASE", n)) > 0 Then Throw New SqlServerException(2714, "There is already an object named '" & n & "' in the database.")
                Dim sel = Tr(c, cv.SelectStatement.FirstTokenIndex, cv.SelectStatement.LastTokenIndex)
                Exec(conn, "CREATE VIEW " & Q(n) & " AS " & sel)
            Case TypeOf st Is TriggerStatementBody
                CreateTrigger(c, conn, CType(st, TriggerStatementBody))
            Case TypeOf st Is DropTriggerStatement
                For Each o In CType(st, DropTriggerStatement).Objects
                    If DropTriggers(conn, o.BaseIdentifier.Value) = 0 AndAlso Not CType(st, DropTriggerStatement).IsIfExists Then
                        Throw New SqlServerException(3701, "Cannot drop the trigger '" & o.BaseIdentifier.Value & "', because it does not exist or you do not have permission.")
                    End If
                Next
            Case TypeOf st Is AlterTableTriggerModificationStatement
                ' ENABLE/DISABLE TRIGGER: the program drops the triggers right after disabling them
            Case TypeOf st Is AlterIndexStatement
                Dim ai = CType(st, AlterIndexStatement)
                Exec(conn, "REINDEX " & Q(ai.OnName.BaseIdentifier.Value))
            Case TypeOf st Is AlterTableAddTableElementStatement
                AlterTableAdd(c, conn, CType(st, AlterTableAddTableElementStatement))
            Case TypeOf st Is AlterTableAlterColumnStatement
                AlterColumn(c, conn, CType(st, AlterTableAlterColumnStatement), text)
            Case TypeOf st Is AlterTableDropTableElementStatement
                AlterTableDrop(conn, CType(st, AlterTableDropTableElementStatement))
            Case Else
                Throw New SqlServerException(40000, "The stand-in does not run " & st.GetType().Name & ": " & text)
        End Select
        Return New StatementResult
    End Function

    Private Shared Function IdentitySeedTableExists(ByVal conn As SqliteConnection) As Boolean
        Return CLng(Scalar(conn, "SELECT count(*) FROM sqlite_master WHERE name='__qc_seed'")) > 0
    End Function

    Private Sub CreateTable(ByVal c As Tx, ByVal conn As SqliteConnection, ByVal ct As CreateTableStatement)
        Dim table = ct.SchemaObjectName.BaseIdentifier.Value
        If CLng(Scalar(conn, "SELECT count(*) FROM sqlite_master WHERE name=@p0 COLLATE NOCASE", table)) > 0 Then Throw New SqlServerException(2714, "There is already an object named '" & table & "' in the database.")
        Dim items As New List(Of String)
        Dim seed As Long = 1
        For Each cd In ct.Definition.ColumnDefinitions
            items.Add(MakeCol(c, table, cd, seed).Sql())
        Next
        For Each k In ct.Definition.TableConstraints
            If TypeOf k Is UniqueConstraintDefinition Then
                Dim u = CType(k, UniqueConstraintDefinition)
                items.Add(If(u.IsPrimaryKey, "PRIMARY KEY", "UNIQUE") & " (" & String.Join(", ", u.Columns.Select(Function(x) Q(x.Column.MultiPartIdentifier.Identifiers.Last().Value))) & ")")
            ElseIf TypeOf k Is ForeignKeyConstraintDefinition Then
                Dim f = CType(k, ForeignKeyConstraintDefinition)
                items.Add("FOREIGN KEY (" & String.Join(", ", f.Columns.Select(Function(x) Q(x.Value))) & ")" & RefsText(f))
            End If
        Next
        Exec(conn, "CREATE TABLE " & Q(table) & " (" & Environment.NewLine & "  " & String.Join("," & Environment.NewLine & "  ", items) & Environment.NewLine & ")")
        If seed <> 1 Then
            Exec(conn, "CREATE TABLE IF NOT EXISTS __qc_seed (tbl TEXT PRIMARY KEY COLLATE NOCASE, seed INTEGER)")
            Exec(conn, "INSERT OR REPLACE INTO __qc_seed (tbl, seed) VALUES (@p0, @p1)", table, seed)
        End If
    End Sub

    Private Sub AlterTableAdd(ByVal c As Tx, ByVal conn As SqliteConnection, ByVal st As AlterTableAddTableElementStatement)
        Dim table = st.SchemaObjectName.BaseIdentifier.Value
        For Each cd In st.Definition.ColumnDefinitions
            Dim items = TableItems(conn, table)
            Dim existing As ColDef = Nothing
            If FindCol(items, cd.ColumnIdentifier.Value, existing) >= 0 Then Throw New SqlServerException(2705, "Column names in each table must be unique. Column name '" & cd.ColumnIdentifier.Value & "' in table '" & table & "' is specified more than once.")
            Dim seed As Long = 1
            Dim col = MakeCol(c, table, cd, seed)
            ' first the bare column, then its value for the rows there are, then its constraints
            Dim bare As New ColDef With {.Name = col.Name, .Type = col.Type}
            items.Add(bare.Sql())
            WriteTable(conn, table, items)
            If col.DefaultExpr IsNot Nothing Then Exec(conn, "UPDATE " & Q(table) & " SET " & Q(col.Name) & "=(" & col.DefaultExpr & ")")
            items(items.Count - 1) = col.Sql()
            WriteTable(conn, table, items)
        Next
        For Each k In st.Definition.TableConstraints
            If TypeOf k Is DefaultConstraintDefinition Then
                Dim dc = CType(k, DefaultConstraintDefinition)
                Dim items = TableItems(conn, table)
                Dim col As ColDef = Nothing
                Dim i = FindCol(items, dc.Column.Value, col)
                If i < 0 Then Throw New SqlServerException(1752, "Column '" & dc.Column.Value & "' in table '" & table & "' is invalid for creating a default constraint.")
                If col.DefaultExpr IsNot Nothing Then Throw New SqlServerException(1781, "Column already has a DEFAULT bound to it.")
                col.DefaultName = If(dc.ConstraintIdentifier IsNot Nothing, dc.ConstraintIdentifier.Value, "DF__" & table & "__" & col.Name)
                col.DefaultExpr = Tr(c, dc.Expression.FirstTokenIndex, dc.Expression.LastTokenIndex)
                items(i) = col.Sql()
                WriteTable(conn, table, items)
            Else
                Throw New SqlServerException(40000, "The stand-in does not add this constraint.")
            End If
        Next
    End Sub

    Private Sub AlterColumn(ByVal c As Tx, ByVal conn As SqliteConnection, ByVal st As AlterTableAlterColumnStatement, ByVal text As String)
        Dim table = st.SchemaObjectName.BaseIdentifier.Value
        Dim items = TableItems(conn, table)
        Dim col As ColDef = Nothing
        Dim i = FindCol(items, st.ColumnIdentifier.Value, col)
        If i < 0 Then Throw New SqlServerException(4924, "ALTER TABLE ALTER COLUMN failed because column '" & st.ColumnIdentifier.Value & "' does not exist in table '" & table & "'.")
        If st.DataType IsNot Nothing Then col.Type = TypeText(c, st.DataType)
        col.NotNull = Regex.IsMatch(text, "\bNOT\s+NULL\s*;?\s*$", RegexOptions.IgnoreCase)
        If col.NotNull AndAlso CLng(Scalar(conn, "SELECT count(*) FROM " & Q(table) & " WHERE " & Q(col.Name) & " IS NULL")) > 0 Then
            Throw New SqlServerException(515, "Cannot insert the value NULL into column '" & col.Name & "', table 'dbo." & table & "'; column does not allow nulls. UPDATE fails.")
        End If
        items(i) = col.Sql()
        WriteTable(conn, table, items)
    End Sub

    Private Sub AlterTableDrop(ByVal conn As SqliteConnection, ByVal st As AlterTableDropTableElementStatement)
        Dim table = st.SchemaObjectName.BaseIdentifier.Value
        For Each el In st.AlterTableDropTableElements
            If el.TableElementType = TableElementType.Column Then
                Dim items = TableItems(conn, table)
                Dim col As ColDef = Nothing
                If FindCol(items, el.Name.Value, col) < 0 Then Throw New SqlServerException(4924, "ALTER TABLE DROP COLUMN failed because column '" & el.Name.Value & "' does not exist in table '" & table & "'.")
                If col.DefaultExpr IsNot Nothing Then Throw New SqlServerException(5074, "The object '" & col.DefaultName & "' is dependent on column '" & col.Name & "'.")
                Exec(conn, "ALTER TABLE " & Q(table) & " DROP COLUMN " & Q(col.Name))
            Else
                ' a constraint: the defaults are the only named constraints the program drops
                Dim items = TableItems(conn, table)
                Dim done = False
                For i = 0 To items.Count - 1
                    Dim col = ColDef.Parse(items(i))
                    If col IsNot Nothing AndAlso String.Equals(col.DefaultName, el.Name.Value, StringComparison.OrdinalIgnoreCase) Then
                        col.DefaultName = Nothing : col.DefaultExpr = Nothing
                        items(i) = col.Sql()
                        done = True
                    End If
                Next
                If Not done Then Throw New SqlServerException(3728, "'" & el.Name.Value & "' is not a constraint.")
                WriteTable(conn, table, items)
            End If
        Next
    End Sub

#Region "triggers"
    Private Shared Function DropTriggers(ByVal conn As SqliteConnection, ByVal name As String) As Integer
        Dim names As New List(Of String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT name FROM sqlite_master WHERE type='trigger' AND (name=@p0 COLLATE NOCASE OR name LIKE @p1 ESCAPE '\')"
            cmd.Parameters.AddWithValue("@p0", name)
            cmd.Parameters.AddWithValue("@p1", name & "\_\_%")
            Using rd = cmd.ExecuteReader()
                While rd.Read() : names.Add(rd.GetString(0)) : End While
            End Using
        End Using
        For Each n In names
            Exec(conn, "DROP TRIGGER " & Q(n))
        Next
        Return names.Count
    End Function

    ''' <summary>CREATE/ALTER TRIGGER … AFTER INSERT, UPDATE, DELETE: one SQLite row trigger per action, where the
    ''' pseudo-tables inserted/deleted are the NEW/OLD row.</summary>
    Private Sub CreateTrigger(ByVal c As Tx, ByVal conn As SqliteConnection, ByVal trg As TriggerStatementBody)
        Dim name = trg.Name.BaseIdentifier.Value
        Dim table = trg.TriggerObject.Name.BaseIdentifier.Value
        Dim n = DropTriggers(conn, name)
        If TypeOf trg Is AlterTriggerStatement AndAlso n = 0 Then Throw New SqlServerException(208, "Invalid object name '" & name & "'.")
        Dim cols As New List(Of String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT name FROM pragma_table_info(@p0)"
            cmd.Parameters.AddWithValue("@p0", table)
            Using rd = cmd.ExecuteReader()
                While rd.Read() : cols.Add(rd.GetString(0)) : End While
            End Using
        End Using
        For Each a In trg.TriggerActions
            Dim ev = a.TriggerActionType.ToString().ToUpperInvariant()
            Dim rowRef = If(ev = "DELETE", "OLD", "NEW")
            c.Pseudo = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim sel = "(SELECT " & String.Join(", ", cols.Select(Function(x) rowRef & "." & Q(x) & " AS " & Q(x))) & ")"
            c.Pseudo(If(ev = "DELETE", "deleted", "inserted")) = sel
            If ev = "UPDATE" Then c.Pseudo("deleted") = "(SELECT " & String.Join(", ", cols.Select(Function(x) "OLD." & Q(x) & " AS " & Q(x))) & ")"
            Dim body As New StringBuilder
            For Each s In trg.StatementList.Statements
                body.Append(Tr(c, s.FirstTokenIndex, s.LastTokenIndex) & ";" & Environment.NewLine)
            Next
            c.Pseudo = Nothing
            Exec(conn, "CREATE TRIGGER " & Q(name & "__" & ev.ToLowerInvariant()) & " AFTER " & ev & " ON " & Q(table) & " FOR EACH ROW BEGIN " & body.ToString() & " END")
        Next
    End Sub
#End Region

#Region "catalog views"
    ''' <summary>Fills the temporary tables that stand for sysobjects, syscolumns, sysindexes, sys.master_files,
    ''' sys.tables, sys.all_columns, sys.default_constraints and INFORMATION_SCHEMA.COLUMNS when the SQL reads them.</summary>
    Friend Sub RefreshCatalogViews(ByVal conn As SqliteConnection, ByVal sql As String)
        If sql.IndexOf("qc_", StringComparison.OrdinalIgnoreCase) < 0 Then Return
        Exec(conn, "CREATE TEMP TABLE IF NOT EXISTS qc_sysobjects (name TEXT COLLATE NOCASE, id INT, object_id INT, xtype TEXT COLLATE NOCASE, type TEXT COLLATE NOCASE, uid INT, parent_obj INT, parent_object_id INT, type_desc TEXT)")
        Exec(conn, "CREATE TEMP TABLE IF NOT EXISTS qc_syscolumns (id INT, name TEXT COLLATE NOCASE, colid INT, xtype INT)")
        Exec(conn, "CREATE TEMP TABLE IF NOT EXISTS qc_sysindexes (id INT, name TEXT COLLATE NOCASE, indid INT)")
        Exec(conn, "CREATE TEMP TABLE IF NOT EXISTS qc_master_files (database_id INT, file_id INT, name TEXT COLLATE NOCASE, physical_name TEXT, type INT, type_desc TEXT, state INT, state_desc TEXT)")
        Exec(conn, "CREATE TEMP TABLE IF NOT EXISTS qc_databases (database_id INT, name TEXT COLLATE NOCASE, state_desc TEXT)")
        Exec(conn, "CREATE TEMP TABLE IF NOT EXISTS qc_tables (object_id INT, name TEXT COLLATE NOCASE, schema_id INT)")
        Exec(conn, "CREATE TEMP TABLE IF NOT EXISTS qc_all_columns (object_id INT, name TEXT COLLATE NOCASE, column_id INT, default_object_id INT, is_nullable INT)")
        Exec(conn, "CREATE TEMP TABLE IF NOT EXISTS qc_default_constraints (object_id INT, name TEXT COLLATE NOCASE, parent_object_id INT, parent_column_id INT, definition TEXT)")
        Exec(conn, "CREATE TEMP TABLE IF NOT EXISTS qc_information_schema_columns (TABLE_CATALOG TEXT, TABLE_SCHEMA TEXT, TABLE_NAME TEXT COLLATE NOCASE, COLUMN_NAME TEXT COLLATE NOCASE, ORDINAL_POSITION INT, COLUMN_DEFAULT TEXT, IS_NULLABLE TEXT, DATA_TYPE TEXT)")
        For Each t In {"qc_sysobjects", "qc_syscolumns", "qc_sysindexes", "qc_master_files", "qc_databases", "qc_tables", "qc_all_columns", "qc_default_constraints", "qc_information_schema_columns"}
            Exec(conn, "DELETE FROM temp." & t)
        Next
        For Each d In Dbs
            Exec(conn, "INSERT INTO temp.qc_master_files VALUES (@p0, 1, @p1, @p2, 0, 'ROWS', @p3, @p4)", d.Id, d.LogicalName, d.Mdf, If(d.State = "ONLINE", 0, 6), d.State)
            Exec(conn, "INSERT INTO temp.qc_master_files VALUES (@p0, 2, @p1, @p2, 1, 'LOG', @p3, @p4)", d.Id, d.LogLogicalName, d.Ldf, If(d.State = "ONLINE", 0, 6), d.State)
            Exec(conn, "INSERT INTO temp.qc_databases VALUES (@p0, @p1, @p2)", d.Id, d.Name, d.State)
        Next
        Dim objs As New List(Of String())
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT type, name, tbl_name FROM main.sqlite_master WHERE name NOT LIKE 'sqlite\_%' ESCAPE '\' AND name NOT LIKE '\_\_qc%' ESCAPE '\'"
            Using rd = cmd.ExecuteReader()
                While rd.Read() : objs.Add(New String() {rd.GetString(0), rd.GetString(1), rd.GetString(2)}) : End While
            End Using
        End Using
        Dim seenTriggers As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each o In objs
            Dim kind = o(0), name = o(1), tbl = o(2)
            Select Case kind
                Case "table", "view"
                    Dim id = ObjectId(name)
                    Dim x = If(kind = "table", "U", "V")
                    Exec(conn, "INSERT INTO temp.qc_sysobjects VALUES (@p0, @p1, @p1, @p2, @p2, 1, 0, 0, @p3)", name, id, x, If(kind = "table", "USER_TABLE", "VIEW"))
                    If kind = "table" Then Exec(conn, "INSERT INTO temp.qc_tables VALUES (@p0, @p1, 1)", id, name)
                    Dim cols As New List(Of Object())
                    Using cmd = conn.CreateCommand()
                        cmd.CommandText = "SELECT cid, name, type, ""notnull"" FROM pragma_table_info(@p0)"
                        cmd.Parameters.AddWithValue("@p0", name)
                        Using rd = cmd.ExecuteReader()
                            While rd.Read() : cols.Add(New Object() {rd.GetInt64(0), rd.GetString(1), rd.GetString(2), rd.GetInt64(3)}) : End While
                        End Using
                    End Using
                    Dim defs As New Dictionary(Of String, ColDef)(StringComparer.OrdinalIgnoreCase)
                    If kind = "table" Then
                        For Each it In TableItems(conn, name)
                            Dim cd = ColDef.Parse(it)
                            If cd IsNot Nothing Then defs(cd.Name) = cd
                        Next
                    End If
                    For Each col In cols
                        Dim cname = CStr(col(1))
                        Dim coltype = CStr(col(2))
                        Dim cd As ColDef = Nothing
                        defs.TryGetValue(cname, cd)
                        If cd IsNot Nothing Then coltype = If(cd.Identity, "int", cd.Type)
                        Dim dataType = Regex.Replace(coltype.ToLowerInvariant(), "\(.*$", "")
                        If dataType = "integer" OrElse dataType = "" Then dataType = "int"
                        Dim defId As Object = 0
                        If cd IsNot Nothing AndAlso cd.DefaultExpr IsNot Nothing Then
                            defId = ObjectId(cd.DefaultName)
                            Exec(conn, "INSERT INTO temp.qc_default_constraints VALUES (@p0, @p1, @p2, @p3, @p4)", defId, cd.DefaultName, id, CLng(col(0)) + 1, "(" & cd.DefaultExpr & ")")
                            Exec(conn, "INSERT INTO temp.qc_sysobjects VALUES (@p0, @p1, @p1, 'D', 'D', 1, @p2, @p2, 'DEFAULT_CONSTRAINT')", cd.DefaultName, defId, id)
                        End If
                        Dim nullable = If(cd IsNot Nothing, Not cd.NotNull AndAlso Not cd.PrimaryKey, CLng(col(3)) = 0)
                        Exec(conn, "INSERT INTO temp.qc_syscolumns VALUES (@p0, @p1, @p2, 0)", id, cname, CLng(col(0)) + 1)
                        Exec(conn, "INSERT INTO temp.qc_all_columns VALUES (@p0, @p1, @p2, @p3, @p4)", id, cname, CLng(col(0)) + 1, defId, If(nullable, 1, 0))
                        Exec(conn, "INSERT INTO temp.qc_information_schema_columns VALUES (@p0, 'dbo', @p1, @p2, @p3, @p4, @p5, @p6)", "", name, cname, CLng(col(0)) + 1, If(cd Is Nothing OrElse cd.DefaultExpr Is Nothing, Nothing, "(" & cd.DefaultExpr & ")"), If(nullable, "YES", "NO"), dataType)
                    Next
                Case "index"
                    Dim idxName = name
                    Dim p = idxName.IndexOf("__", StringComparison.Ordinal)
                    If p >= 0 Then idxName = idxName.Substring(p + 2)
                    Exec(conn, "INSERT INTO temp.qc_sysindexes VALUES (@p0, @p1, 2)", ObjectId(tbl), idxName)
                Case "trigger"
                    Dim trName = Regex.Replace(name, "__(insert|update|delete)$", "", RegexOptions.IgnoreCase)
                    If seenTriggers.Add(trName) Then Exec(conn, "INSERT INTO temp.qc_sysobjects VALUES (@p0, @p1, @p1, 'TR', 'TR', 1, @p2, @p2, 'SQL_TRIGGER')", trName, ObjectId(trName), ObjectId(tbl))
            End Select
        Next
    End Sub
#End Region

End Class
