Option Strict Off
Option Explicit On


Namespace QCDataSetTableAdapters
    
    Partial Public Class ServersTableAdapter
        Inherits System.ComponentModel.Component
        
        ''' <summary>
        ''' Builds the SqlDataAdapter behind this table adapter. It sets up the mapping that routes
        ''' query results into the Servers DataTable, and the DELETE, INSERT and UPDATE commands
        ''' that DataAdapter.Update runs for each changed row. The attribute names the typed DataSet
        ''' generator as the author of this method, so hand edits here are lost when the dataset
        ''' designer rewrites the file; column changes belong in the designer.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            ' Calling this method again replaces the adapter outright, so any command, parameter
            ' or mapping set on the previous instance is dropped along with it.
            Me._adapter = New System.Data.SqlClient.SqlDataAdapter()
            ' One mapping covers the whole table. The adapter uses it on Fill to decide where rows
            ' land, and on Update to resolve each parameter's source column to a DataTable column.
            Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping()
            ' "Table" is the name DbDataAdapter gives the first result set when Fill is called
            ' without a table name. Mapping that name here sends the rows into Servers instead of
            ' into a new DataTable called "Table".
            tableMapping.SourceTable = "Table"
            ' This must equal the TableName of the typed Servers table. Under any other name, Fill
            ' would load a different table than the one the typed accessors read.
            tableMapping.DataSetTable = "Servers"
            ' The first argument is the name in the result set and the second is the DataTable
            ' column. Every pair here is identical, so renaming a column on either side means
            ' changing this line and the matching parameters in all three commands below.
            tableMapping.ColumnMappings.Add("ServerID", "ServerID")
            ' Name is mapping 2 of 74. Its first argument has to equal the column name the SELECT
            ' returns. On Update, six parameters across the three commands name Name as their
            ' source column, and each is resolved through this entry.
            tableMapping.ColumnMappings.Add("Name", "Name")
            ' The collection refuses a second mapping for a source column it already holds. A
            ' duplicated line among these therefore throws when InitAdapter runs, instead of
            ' quietly replacing the earlier pair.
            tableMapping.ColumnMappings.Add("URL", "URL")
            ' Fill and Update look mappings up by name, so the order of these Add calls does not
            ' decide where a value lands; only the string pairs do. The order here follows the
            ' SELECT lists further down.
            tableMapping.ColumnMappings.Add("Comment", "Comment")
            ' Thousand and Decimal are bound as NVarChar in every command below, so they hold
            ' text, not numbers.
            tableMapping.ColumnMappings.Add("Thousand", "Thousand")
            ' Decimal is only a column name to the mapping, which compares strings and carries no
            ' type. Its SQL type comes from the NVarChar binding chosen in each command, so it
            ' travels as text in both directions.
            tableMapping.ColumnMappings.Add("Decimal", "Decimal")
            ' conv is the only column bound as Bit. Its parameters below must stay Bit, or the
            ' comparison in the WHERE clauses would convert types.
            tableMapping.ColumnMappings.Add("conv", "conv")
            ' This is the first of 11 groups of six columns with the same suffixes: String1 to
            ' String4, Html and Number. Each later group repeats that shape behind its own prefix,
            ' and all three commands list the groups in this same order.
            tableMapping.ColumnMappings.Add("String1", "String1")
            ' The adapter's default MissingMappingAction is Passthrough, so a result column
            ' missing from this list still lands in the DataTable column of the same name. Because
            ' every pair here is identical, leaving one out would not show on Fill. The pairs
            ' start to matter only when one side is renamed.
            tableMapping.ColumnMappings.Add("String2", "String2")
            ' String3 is mapping 10. Counting ServerID as 1, the header columns take 2 to 7 and
            ' this unprefixed group takes 8 to 13. Each prefixed group below adds six to that
            ' count.
            tableMapping.ColumnMappings.Add("String3", "String3")
            ' String4 is the last text column of the group. Like String1 to String3 it is bound as
            ' NVarChar with size 0, so the whole string goes to the server and the table's own
            ' column width decides whether it fits.
            tableMapping.ColumnMappings.Add("String4", "String4")
            ' Html is bound as Int in every command below, the same as Number, not as text.
            tableMapping.ColumnMappings.Add("Html", "Html")
            ' Number is mapping 13 and ends the unprefixed group. Its parameters are Int, like
            ' those of Html, so the DataTable value has to convert to a 32-bit integer when Update
            ' binds it.
            tableMapping.ColumnMappings.Add("Number", "Number")
            ' From here the six-column shape repeats with a prefix. A new group would need six
            ' mappings here, six SET and INSERT entries, six WHERE terms in both DELETE and
            ' UPDATE, and 6 + 6 + 12 + 12 parameters.
            tableMapping.ColumnMappings.Add("dd_String1", "dd_String1")
            ' dd_String2 is mapping 15. The dd group covers mappings 14 to 19, and each later
            ' group moves that window on by six.
            tableMapping.ColumnMappings.Add("dd_String2", "dd_String2")
            tableMapping.ColumnMappings.Add("dd_String3", "dd_String3")
            ' dd_String4 is mapping 17. It is a text column like String4, and the prefix is the
            ' only thing that tells the two apart.
            tableMapping.ColumnMappings.Add("dd_String4", "dd_String4")
            ' dd_Html takes the Int binding of the unprefixed Html. Within a group the prefix
            ' changes only the name, never the type that goes with a suffix.
            tableMapping.ColumnMappings.Add("dd_Html", "dd_Html")
            ' dd_Number, mapping 19, ends the dd group. The dm group takes mappings 20 to 25.
            tableMapping.ColumnMappings.Add("dd_Number", "dd_Number")
            ' dm_String1 is mapping 20. In the delete command, mapping k puts its flag at position
            ' 2k - 2 and its original at 2k - 1, so this column's pair is the 38th and 39th delete
            ' parameter.
            tableMapping.ColumnMappings.Add("dm_String1", "dm_String1")
            ' dm_String2, mapping 21, shares its suffix with String2 and dd_String2, and only the
            ' prefix separates the three. A line that kept a stale prefix would map one source
            ' column twice, and Add would reject it.
            tableMapping.ColumnMappings.Add("dm_String2", "dm_String2")
            tableMapping.ColumnMappings.Add("dm_String3", "dm_String3")
            tableMapping.ColumnMappings.Add("dm_String4", "dm_String4")
            tableMapping.ColumnMappings.Add("dm_Html", "dm_Html")
            ' dm_Number, mapping 25, ends the dm group.
            tableMapping.ColumnMappings.Add("dm_Number", "dm_Number")
            ' dy_String1 is mapping 26. The insert lists the columns in mapping order without
            ' ServerID, so this column is the 25th insert parameter.
            tableMapping.ColumnMappings.Add("dy_String1", "dy_String1")
            tableMapping.ColumnMappings.Add("dy_String2", "dy_String2")
            tableMapping.ColumnMappings.Add("dy_String3", "dy_String3")
            tableMapping.ColumnMappings.Add("dy_String4", "dy_String4")
            tableMapping.ColumnMappings.Add("dy_Html", "dy_Html")
            ' dy_Number ends the dy group at mapping 31.
            tableMapping.ColumnMappings.Add("dy_Number", "dy_Number")
            ' th_String1 is mapping 32. In the update it feeds the 31st SET value, and its flag
            ' and original are the 135th and 136th parameters.
            tableMapping.ColumnMappings.Add("th_String1", "th_String1")
            tableMapping.ColumnMappings.Add("th_String2", "th_String2")
            tableMapping.ColumnMappings.Add("th_String3", "th_String3")
            tableMapping.ColumnMappings.Add("th_String4", "th_String4")
            tableMapping.ColumnMappings.Add("th_Html", "th_Html")
            ' th_Number ends the th group at mapping 37.
            tableMapping.ColumnMappings.Add("th_Number", "th_Number")
            ' tm_String1 is mapping 38, the first column of the fifth prefixed group.
            tableMapping.ColumnMappings.Add("tm_String1", "tm_String1")
            tableMapping.ColumnMappings.Add("tm_String2", "tm_String2")
            tableMapping.ColumnMappings.Add("tm_String3", "tm_String3")
            tableMapping.ColumnMappings.Add("tm_String4", "tm_String4")
            tableMapping.ColumnMappings.Add("tm_Html", "tm_Html")
            ' tm_Number, mapping 43, ends the tm group. The five groups that follow take mappings
            ' 44 to 73.
            tableMapping.ColumnMappings.Add("tm_Number", "tm_Number")
            ' Vol, Open, Close, Low and High follow the same six-column layout as the groups
            ' above, with the same types per suffix.
            tableMapping.ColumnMappings.Add("Vol_String1", "Vol_String1")
            ' Vol_String2 is mapping 45. The Vol group spans mappings 44 to 49.
            tableMapping.ColumnMappings.Add("Vol_String2", "Vol_String2")
            tableMapping.ColumnMappings.Add("Vol_String3", "Vol_String3")
            tableMapping.ColumnMappings.Add("Vol_String4", "Vol_String4")
            ' Vol_Html keeps the Int binding, so a value put in it has to be numeric even though
            ' its String neighbours take free text.
            tableMapping.ColumnMappings.Add("Vol_Html", "Vol_Html")
            ' Vol_Number ends the Vol group at mapping 49.
            tableMapping.ColumnMappings.Add("Vol_Number", "Vol_Number")
            ' Open_String1 is mapping 50. OPEN is a T-SQL keyword, but the identifier here is
            ' Open_String1, so it needs no bracket quoting, even in the unbracketed SELECT lists.
            tableMapping.ColumnMappings.Add("Open_String1", "Open_String1")
            tableMapping.ColumnMappings.Add("Open_String2", "Open_String2")
            tableMapping.ColumnMappings.Add("Open_String3", "Open_String3")
            tableMapping.ColumnMappings.Add("Open_String4", "Open_String4")
            tableMapping.ColumnMappings.Add("Open_Html", "Open_Html")
            ' Open_Number ends the Open group at mapping 55.
            tableMapping.ColumnMappings.Add("Open_Number", "Open_Number")
            ' Close_String1 is mapping 56. As with Open, the underscore suffix keeps the
            ' identifier clear of the CLOSE keyword.
            tableMapping.ColumnMappings.Add("Close_String1", "Close_String1")
            tableMapping.ColumnMappings.Add("Close_String2", "Close_String2")
            tableMapping.ColumnMappings.Add("Close_String3", "Close_String3")
            tableMapping.ColumnMappings.Add("Close_String4", "Close_String4")
            tableMapping.ColumnMappings.Add("Close_Html", "Close_Html")
            ' Close_Number ends the Close group at mapping 61.
            tableMapping.ColumnMappings.Add("Close_Number", "Close_Number")
            ' Low_String1 is mapping 62 and starts the tenth of the 11 groups. In order they are
            ' the unprefixed group, dd, dm, dy, th, tm, Vol, Open, Close, Low and High.
            tableMapping.ColumnMappings.Add("Low_String1", "Low_String1")
            tableMapping.ColumnMappings.Add("Low_String2", "Low_String2")
            tableMapping.ColumnMappings.Add("Low_String3", "Low_String3")
            tableMapping.ColumnMappings.Add("Low_String4", "Low_String4")
            tableMapping.ColumnMappings.Add("Low_Html", "Low_Html")
            ' Low_Number ends the Low group at mapping 67.
            tableMapping.ColumnMappings.Add("Low_Number", "Low_Number")
            ' High_String1 is mapping 68, the first column of the last group.
            tableMapping.ColumnMappings.Add("High_String1", "High_String1")
            tableMapping.ColumnMappings.Add("High_String2", "High_String2")
            tableMapping.ColumnMappings.Add("High_String3", "High_String3")
            tableMapping.ColumnMappings.Add("High_String4", "High_String4")
            tableMapping.ColumnMappings.Add("High_Html", "High_Html")
            ' High_Number is mapping 73, which leaves only ZID to bring the count to 74.
            tableMapping.ColumnMappings.Add("High_Number", "High_Number")
            ' ZID ends the list. That makes 74 mapped columns: ServerID, six header columns (Name
            ' to conv), 11 groups of six (66) and ZID.
            tableMapping.ColumnMappings.Add("ZID", "ZID")
            ' Registering the mapping is what makes "Table" resolve to Servers on Fill and lets
            ' the commands' source column names resolve on Update.
            Me._adapter.TableMappings.Add(tableMapping)
            ' The delete runs once for each DataRow in Deleted state when Update is called. It
            ' removes the database row only if every column still holds the value this client
            ' originally loaded.
            Me._adapter.DeleteCommand = New System.Data.SqlClient.SqlCommand()
            ' The command captures the connection object that Connection returns at this moment.
            ' DbDataAdapter.Update opens a closed connection for the call and closes it again
            ' afterwards.
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Every term except the first has the same shape, a flag branch OR an equality branch,
            ' and all 74 terms are joined by AND. The statement therefore matches only rows that
            ' agree with the loaded snapshot in all 74 columns. The IS NULL branch is needed
            ' because with ANSI_NULLS ON, which SqlClient sessions use by default, [col] = NULL is
            ' never true. There is no trailing SELECT, because a deleted row has nothing to
            ' refresh.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Servers] WHERE (([ServerID] = @Original_ServerID)"& _ 
                " AND ((@IsNull_Name = 1 AND [Name] IS NULL) OR ([Name] = @Original_Name))"& _ 
                " AND ((@IsNull_URL = 1 AND [URL] IS NULL) OR ([URL] = @Original_URL))"& _ 
                " AND ((@IsNull_Comment = 1 AND [Comment] IS NULL) OR ([Comment] = @Original_Comment))"& _ 
                " AND ((@IsNull_Thousand = 1 AND [Thousand] IS NULL) OR ([Thousand] = @Original_Thousand))"& _ 
                " AND ((@IsNull_Decimal = 1 AND [Decimal] IS NULL) OR ([Decimal] = @Original_Decimal))"& _ 
                " AND ((@IsNull_conv = 1 AND [conv] IS NULL) OR ([conv] = @Original_conv))"& _ 
                " AND ((@IsNull_String1 = 1 AND [String1] IS NULL) OR ([String1] = @Original_String1))"& _ 
                " AND ((@IsNull_String2 = 1 AND [String2] IS NULL) OR ([String2] = @Original_String2))"& _ 
                " AND ((@IsNull_String3 = 1 AND [String3] IS NULL) OR ([String3] = @Original_String3))"& _ 
                " AND ((@IsNull_String4 = 1 AND [String4] IS NULL) OR ([String4] = @Original_String4))"& _ 
                " AND ((@IsNull_Html = 1 AND [Html] IS NULL) OR ([Html] = @Original_Html))"& _ 
                " AND ((@IsNull_Number = 1 AND [Number] IS NULL) OR ([Number] = @Original_Number))"& _ 
                " AND ((@IsNull_dd_String1 = 1 AND [dd_String1] IS NULL) OR ([dd_String1] = @Original_dd_String1))"& _ 
                " AND ((@IsNull_dd_String2 = 1 AND [dd_String2] IS NULL) OR ([dd_String2] = @Original_dd_String2))"& _ 
                " AND ((@IsNull_dd_String3 = 1 AND [dd_String3] IS NULL) OR ([dd_String3] = @Original_dd_String3))"& _ 
                " AND ((@IsNull_dd_String4 = 1 AND [dd_String4] IS NULL) OR ([dd_String4] = @Original_dd_String4))"& _ 
                " AND ((@IsNull_dd_Html = 1 AND [dd_Html] IS NULL) OR ([dd_Html] = @Original_dd_Html))"& _ 
                " AND ((@IsNull_dd_Number = 1 AND [dd_Number] IS NULL) OR ([dd_Number] = @Original_dd_Number))"& _ 
                " AND ((@IsNull_dm_String1 = 1 AND [dm_String1] IS NULL) OR ([dm_String1] = @Original_dm_String1))"& _ 
                " AND ((@IsNull_dm_String2 = 1 AND [dm_String2] IS NULL) OR ([dm_String2] = @Original_dm_String2))"& _ 
                " AND ((@IsNull_dm_String3 = 1 AND [dm_String3] IS NULL) OR ([dm_String3] = @Original_dm_String3))"& _ 
                " AND ((@IsNull_dm_String4 = 1 AND [dm_String4] IS NULL) OR ([dm_String4] = @Original_dm_String4))"& _ 
                " AND ((@IsNull_dm_Html = 1 AND [dm_Html] IS NULL) OR ([dm_Html] = @Original_dm_Html))"& _ 
                " AND ((@IsNull_dm_Number = 1 AND [dm_Number] IS NULL) OR ([dm_Number] = @Original_dm_Number))"& _ 
                " AND ((@IsNull_dy_String1 = 1 AND [dy_String1] IS NULL) OR ([dy_String1] = @Original_dy_String1))"& _ 
                " AND ((@IsNull_dy_String2 = 1 AND [dy_String2] IS NULL) OR ([dy_String2] = @Original_dy_String2))"& _ 
                " AND ((@IsNull_dy_String3 = 1 AND [dy_String3] IS NULL) OR ([dy_String3] = @Original_dy_String3))"& _ 
                " AND ((@IsNull_dy_String4 = 1 AND [dy_String4] IS NULL) OR ([dy_String4] = @Original_dy_String4))"& _ 
                " AND ((@IsNull_dy_Html = 1 AND [dy_Html] IS NULL) OR ([dy_Html] = @Original_dy_Html))"& _ 
                " AND ((@IsNull_dy_Number = 1 AND [dy_Number] IS NULL) OR ([dy_Number] = @Original_dy_Number))"& _ 
                " AND ((@IsNull_th_String1 = 1 AND [th_String1] IS NULL) OR ([th_String1] = @Original_th_String1))"& _ 
                " AND ((@IsNull_th_String2 = 1 AND [th_String2] IS NULL) OR ([th_String2] = @Original_th_String2))"& _ 
                " AND ((@IsNull_th_String3 = 1 AND [th_String3] IS NULL) OR ([th_String3] = @Original_th_String3))"& _ 
                " AND ((@IsNull_th_String4 = 1 AND [th_String4] IS NULL) OR ([th_String4] = @Original_th_String4))"& _ 
                " AND ((@IsNull_th_Html = 1 AND [th_Html] IS NULL) OR ([th_Html] = @Original_th_Html))"& _ 
                " AND ((@IsNull_th_Number = 1 AND [th_Number] IS NULL) OR ([th_Number] = @Original_th_Number))"& _ 
                " AND ((@IsNull_tm_String1 = 1 AND [tm_String1] IS NULL) OR ([tm_String1] = @Original_tm_String1))"& _ 
                " AND ((@IsNull_tm_String2 = 1 AND [tm_String2] IS NULL) OR ([tm_String2] = @Original_tm_String2))"& _ 
                " AND ((@IsNull_tm_String3 = 1 AND [tm_String3] IS NULL) OR ([tm_String3] = @Original_tm_String3))"& _ 
                " AND ((@IsNull_tm_String4 = 1 AND [tm_String4] IS NULL) OR ([tm_String4] = @Original_tm_String4))"& _ 
                " AND ((@IsNull_tm_Html = 1 AND [tm_Html] IS NULL) OR ([tm_Html] = @Original_tm_Html))"& _ 
                " AND ((@IsNull_tm_Number = 1 AND [tm_Number] IS NULL) OR ([tm_Number] = @Original_tm_Number))"& _ 
                " AND ((@IsNull_Vol_String1 = 1 AND [Vol_String1] IS NULL) OR ([Vol_String1] = @Original_Vol_String1))"& _ 
                " AND ((@IsNull_Vol_String2 = 1 AND [Vol_String2] IS NULL) OR ([Vol_String2] = @Original_Vol_String2))"& _ 
                " AND ((@IsNull_Vol_String3 = 1 AND [Vol_String3] IS NULL) OR ([Vol_String3] = @Original_Vol_String3))"& _ 
                " AND ((@IsNull_Vol_String4 = 1 AND [Vol_String4] IS NULL) OR ([Vol_String4] = @Original_Vol_String4))"& _ 
                " AND ((@IsNull_Vol_Html = 1 AND [Vol_Html] IS NULL) OR ([Vol_Html] = @Original_Vol_Html))"& _ 
                " AND ((@IsNull_Vol_Number = 1 AND [Vol_Number] IS NULL) OR ([Vol_Number] = @Original_Vol_Number))"& _ 
                " AND ((@IsNull_Open_String1 = 1 AND [Open_String1] IS NULL) OR ([Open_String1] = @Original_Open_String1))"& _ 
                " AND ((@IsNull_Open_String2 = 1 AND [Open_String2] IS NULL) OR ([Open_String2] = @Original_Open_String2))"& _ 
                " AND ((@IsNull_Open_String3 = 1 AND [Open_String3] IS NULL) OR ([Open_String3] = @Original_Open_String3))"& _ 
                " AND ((@IsNull_Open_String4 = 1 AND [Open_String4] IS NULL) OR ([Open_String4] = @Original_Open_String4))"& _ 
                " AND ((@IsNull_Open_Html = 1 AND [Open_Html] IS NULL) OR ([Open_Html] = @Original_Open_Html))"& _ 
                " AND ((@IsNull_Open_Number = 1 AND [Open_Number] IS NULL) OR ([Open_Number] = @Original_Open_Number))"& _ 
                " AND ((@IsNull_Close_String1 = 1 AND [Close_String1] IS NULL) OR ([Close_String1] = @Original_Close_String1))"& _ 
                " AND ((@IsNull_Close_String2 = 1 AND [Close_String2] IS NULL) OR ([Close_String2] = @Original_Close_String2))"& _ 
                " AND ((@IsNull_Close_String3 = 1 AND [Close_String3] IS NULL) OR ([Close_String3] = @Original_Close_String3))"& _ 
                " AND ((@IsNull_Close_String4 = 1 AND [Close_String4] IS NULL) OR ([Close_String4] = @Original_Close_String4))"& _ 
                " AND ((@IsNull_Close_Html = 1 AND [Close_Html] IS NULL) OR ([Close_Html] = @Original_Close_Html))"& _ 
                " AND ((@IsNull_Close_Number = 1 AND [Close_Number] IS NULL) OR ([Close_Number] = @Original_Close_Number))"& _ 
                " AND ((@IsNull_Low_String1 = 1 AND [Low_String1] IS NULL) OR ([Low_String1] = @Original_Low_String1))"& _ 
                " AND ((@IsNull_Low_String2 = 1 AND [Low_String2] IS NULL) OR ([Low_String2] = @Original_Low_String2))"& _ 
                " AND ((@IsNull_Low_String3 = 1 AND [Low_String3] IS NULL) OR ([Low_String3] = @Original_Low_String3))"& _ 
                " AND ((@IsNull_Low_String4 = 1 AND [Low_String4] IS NULL) OR ([Low_String4] = @Original_Low_String4))"& _ 
                " AND ((@IsNull_Low_Html = 1 AND [Low_Html] IS NULL) OR ([Low_Html] = @Original_Low_Html))"& _ 
                " AND ((@IsNull_Low_Number = 1 AND [Low_Number] IS NULL) OR ([Low_Number] = @Original_Low_Number))"& _ 
                " AND ((@IsNull_High_String1 = 1 AND [High_String1] IS NULL) OR ([High_String1] = @Original_High_String1))"& _ 
                " AND ((@IsNull_High_String2 = 1 AND [High_String2] IS NULL) OR ([High_String2] = @Original_High_String2))"& _ 
                " AND ((@IsNull_High_String3 = 1 AND [High_String3] IS NULL) OR ([High_String3] = @Original_High_String3))"& _ 
                " AND ((@IsNull_High_String4 = 1 AND [High_String4] IS NULL) OR ([High_String4] = @Original_High_String4))"& _ 
                " AND ((@IsNull_High_Html = 1 AND [High_Html] IS NULL) OR ([High_Html] = @Original_High_Html))"& _ 
                " AND ((@IsNull_High_Number = 1 AND [High_Number] IS NULL) OR ([High_Number] = @Original_High_Number))"& _ 
                " AND ((@IsNull_ZID = 1 AND [ZID] IS NULL) OR ([ZID] = @Original_ZID)))"
            ' Text is needed because the command is a literal SQL statement, not the name of a
            ' stored procedure.
            Me._adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
            ' ServerID gets no IsNull partner because the WHERE clause compares it with plain
            ' equality. DataRowVersion.Original is required throughout the delete, since a deleted
            ' DataRow has no Current version and reading one throws.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ServerID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "ServerID", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The true argument is sourceColumnNullMapping. It makes ADO.NET send 1 when the
            ' original Name is DBNull and 0 otherwise, instead of the value itself. For an
            ' original Name of DBNull the term reduces to "[Name] IS NULL". For an original Name
            ' of "abc" it reduces to "[Name] = 'abc'".
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Name", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Name", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' This carries the original value. When that value is DBNull, the equality is unknown,
            ' and only the IS NULL branch driven by @IsNull_Name can match. A size of 0 leaves
            ' SqlClient to take the length from the value sent.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Name", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Worked case: URL was loaded as NULL and another client has since stored a value. The
            ' flag is 1, but [URL] IS NULL is false and [URL] = NULL is unknown, so the term
            ' fails. The delete affects 0 rows, and DataAdapter.Update reports that as a
            ' DBConcurrencyException unless ContinueUpdateOnError is set.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_URL", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "URL", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The reverse case: URL was loaded as a value and has since been set to NULL. The flag
            ' is 0, so the first branch is false, and NULL compared with the value is unknown, so
            ' nothing matches. Only NULL-to-NULL or equal values pass.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_URL", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "URL", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' An empty Comment is a value, not DBNull. It sends flag 0 and compares [Comment] =
            ' '', which matches an empty string in the table but not a NULL.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Comment", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Comment", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' SQL Server ignores trailing spaces when it compares these strings, so an original
            ' 'ok' still matches a stored 'ok  '. Whether letter case counts is set by the
            ' column's collation, which the comparison follows.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Comment", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Thousand is mapping 5, so by the 2k - 2 and 2k - 1 rule its flag is the 8th delete
            ' parameter and its original the 9th.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Thousand", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Thousand", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Thousand and Decimal are compared as NVarChar text, in the same way as Name and URL.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Thousand", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Thousand", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Decimal is mapping 6, so its flag and original are the 10th and 11th delete
            ' parameters.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Decimal", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Decimal", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The comparison is on text, so '1.50' and '1.5' count as different values here. A
            ' stored value rewritten from one form to the other breaks the match.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Decimal", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Decimal", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' IsNull flags are Int for every column, including the Bit column conv. They only ever
            ' carry 1 or 0.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_conv", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "conv", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The Bit type must match conv's column type so that "[conv] = @Original_conv"
            ' compares bit to bit.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_conv", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, 0, 0, "conv", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' String1 is mapping 8, so this flag is the 14th delete parameter and its original the
            ' 15th.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' If String1 was loaded as 'a' and another client changed it to 'b', the term reduces
            ' to 'b' = 'a', which is false. The whole delete then matches no row, even when every
            ' other column is untouched.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The flag reads the Original version just like its value partner, so both always
            ' describe the same snapshot of the row.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The Nothing passed as the value is replaced with the row's data each time Update
            ' binds the parameter. The value argument in these constructors therefore plays no
            ' part.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The two zero bytes for precision and scale matter only for decimal-type parameters
            ' and leave these NVarChar and Int ones unaffected. The three empty strings name an
            ' XML schema collection, which only Xml parameters use.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' ParameterDirection.Input means nothing comes back through these parameters. For the
            ' delete, the only result the adapter reads is the affected row count.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' If a row is edited and then deleted before Update, the edits play no part here. The
            ' delete reads only the Original version, so the check is made against the values as
            ' loaded.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' A row that is added and then deleted before Update is detached from the table, so it
            ' never reaches this command.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Html is mapping 12, so its flag and original are the 22nd and 23rd delete
            ' parameters.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Html values are compared as Int, matching the type used for Html in the INSERT and
            ' UPDATE commands.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Worked case for an Int column: a Number loaded as 0 sends flag 0 and compares
            ' [Number] = 0, which a stored NULL does not satisfy. Zero and NULL therefore stay
            ' distinct, and a change from one to the other fails the check.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Number values are compared as Int. A null original takes the IsNull path the same
            ' way text columns do.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Each six-column group adds twelve parameters here: a flag and an original value for
            ' each column, in the same order as the mapping.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dd_String1 is mapping 14, which puts its flag and original at the 26th and 27th
            ' delete positions, the first of the 12 the dd group adds.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' With the adapter's default UpdateBatchSize of 1, each deleted row goes to the server
            ' as its own statement carrying all 147 parameters.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' After a delete succeeds, the adapter accepts the change, which removes the DataRow
            ' from the DataTable. AcceptChangesDuringUpdate defaults to True.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The check compares values, not row versions. A row that another client changed and
            ' then set back to the loaded values still matches and is deleted.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The sourceColumnNullMapping flag changes only how the value is derived, as 1 or 0.
            ' The parameter still reads the same source column and the same Original version as
            ' its partner.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' This flag is Int even though dd_Html is Int as well. Each flag is an Int regardless
            ' of its column's type and only feeds the "= 1" test.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dd_Html compares as Int like the unprefixed Html, so an original of 3 matches only a
            ' stored 3. Int parameters hold -2147483648 to 2147483647.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dd_Number, mapping 19, closes the dd pairs at the 36th and 37th delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The dm pairs start here at the 38th and 39th delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The adapter handles rows in DataTable order and picks the delete, insert or update
            ' command by each row's RowState, so deletes can interleave with the other two within
            ' one Update call.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' dm_Html, mapping 24, has its flag and original at the 46th and 47th delete
            ' positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dm_Number's pair sits at the 48th and 49th delete positions and ends the dm group.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The dy group starts here with dy_String1, mapping 26, at the 50th and 51st delete
            ' positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' If ServerID is unique in the table, the key term alone limits the statement to one
            ' row. The other 146 parameters can only turn that match into no match.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' dy_Html keeps the Int comparison, so the original and the stored value are compared
            ' as integers and no text rules such as trailing spaces apply.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dy_Number, mapping 31, ends the dy group at the 60th and 61st delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The th group starts here with th_String1, mapping 32, at the 62nd and 63rd delete
            ' positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The adapter raises RowUpdating before and RowUpdated after executing for each row.
            ' Within that window these parameters hold that row's Original values.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' th_Html's flag is the 70th delete parameter, since th_Html is mapping 36.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' th_Number, mapping 37, ends the th group at the 72nd and 73rd delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The tm group starts here with tm_String1, mapping 38, at the 74th and 75th delete
            ' positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' When ContinueUpdateOnError is set, a row whose delete matches nothing gets its
            ' RowError set and stays in Deleted state. Otherwise Update stops at that row with the
            ' exception.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' tm_Html, mapping 42, takes the 82nd and 83rd delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' tm_Number, mapping 43, ends the tm group at the 84th and 85th delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The Vol group starts here with Vol_String1, mapping 44, at the 86th and 87th delete
            ' positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Each statement runs on its own. Rows deleted earlier in the same Update call stay
            ' deleted even if a later row fails, unless a transaction is wrapped around the call.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Vol_Html's flag is the 94th delete parameter, since Vol_Html is mapping 48.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Vol_Number, mapping 49, ends the Vol group at the 96th and 97th delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The Open group starts here with Open_String1, mapping 50, at the 98th and 99th
            ' delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' As with the other text originals, an Open_String1 loaded as 'x' also matches a
            ' stored 'x ', because the trailing space is ignored.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Open_Html, mapping 54, takes the 106th and 107th delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Open_Number, mapping 55, ends the Open group at the 108th and 109th delete
            ' positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The Close group starts here with Close_String1, mapping 56, at the 110th and 111th
            ' delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The 147 parameters of the delete are far below SQL Server's limit of 2100 per
            ' request. Adding a group costs only 12 more.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Close_Html's flag is the 118th delete parameter, since Close_Html is mapping 60.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Close_Number, mapping 61, ends the Close group at the 120th and 121st delete
            ' positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The Low group starts here with Low_String1, mapping 62, at the 122nd and 123rd
            ' delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' A Low_String1 loaded as NULL sends flag 1 and an original of DBNull. The equality
            ' branch is then unknown, so only a stored NULL lets the term pass.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Low_Html, mapping 66, takes the 130th and 131st delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Low_Number, mapping 67, ends the Low group at the 132nd and 133rd delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The High group, the last of the 11, starts here with High_String1, mapping 68, at
            ' the 134th and 135th delete positions.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' One column out of line is enough to stop the delete. If High_String1 alone differs
            ' from what was loaded, the whole statement matches no row.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' High_Html's flag is the 142nd delete parameter, since High_Html is mapping 72.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' High_Number, mapping 73, puts its pair at the 144th and 145th delete positions,
            ' which leaves ZID's pair as the last two.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' ZID is nullable as far as this check goes. A row whose ZID was NULL when loaded
            ' matches only while ZID is still NULL in the table.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_ZID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "ZID", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' That completes 147 delete parameters: 1 for ServerID plus 2 for each of the 73 other
            ' columns. SqlClient binds by name, so the order of these Add calls does not have to
            ' follow the SQL text. However, every @name in the text needs a parameter here, or the
            ' server rejects the statement for an undeclared variable.
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ZID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "ZID", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The insert runs once for each DataRow in Added state. It writes the row and reads it
            ' back in the same round trip.
            Me._adapter.InsertCommand = New System.Data.SqlClient.SqlCommand()
            ' This binds to the same connection object as the delete command above.
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' ServerID is left out of the column list because the table assigns it;
            ' SCOPE_IDENTITY() is then used to read the value back. The SELECT must stay in this
            ' same batch after the INSERT. SCOPE_IDENTITY() returns the last identity created in
            ' the current scope, and a separate command would be a new scope where it yields NULL.
            ' It also ignores identities created by triggers in other scopes, which @@IDENTITY
            ' would not. The carriage return and line feed between the two statements are only
            ' whitespace inside one batch. The SELECT list must name the same 74 columns as the
            ' mapping, or the refreshed DataRow would miss values.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Servers] ([Name], [URL], [Comment], [Thousand], [Decimal], [conv], "& _ 
                "[String1], [String2], [String3], [String4], [Html], [Number], "& _ 
                "[dd_String1], [dd_String2], [dd_String3], [dd_String4], [dd_Html], [dd_Number], "& _ 
                "[dm_String1], [dm_String2], [dm_String3], [dm_String4], [dm_Html], [dm_Number], "& _ 
                "[dy_String1], [dy_String2], [dy_String3], [dy_String4], [dy_Html], [dy_Number], "& _ 
                "[th_String1], [th_String2], [th_String3], [th_String4], [th_Html], [th_Number], "& _ 
                "[tm_String1], [tm_String2], [tm_String3], [tm_String4], [tm_Html], [tm_Number], "& _ 
                "[Vol_String1], [Vol_String2], [Vol_String3], [Vol_String4], [Vol_Html], [Vol_Number], "& _ 
                "[Open_String1], [Open_String2], [Open_String3], [Open_String4], [Open_Html], [Open_Number], "& _ 
                "[Close_String1], [Close_String2], [Close_String3], [Close_String4], [Close_Html], [Close_Number], "& _ 
                "[Low_String1], [Low_String2], [Low_String3], [Low_String4], [Low_Html], [Low_Number], "& _ 
                "[High_String1], [High_String2], [High_String3], [High_String4], [High_Html], [High_Number], "& _ 
                "[ZID]) VALUES (@Name, @URL, @Comment, @Thousand, @Decimal, @conv, "& _ 
                "@String1, @String2, @String3, @String4, @Html, @Number, "& _ 
                "@dd_String1, @dd_String2, @dd_String3, @dd_String4, @dd_Html, @dd_Number, "& _ 
                "@dm_String1, @dm_String2, @dm_String3, @dm_String4, @dm_Html, @dm_Number, "& _ 
                "@dy_String1, @dy_String2, @dy_String3, @dy_String4, @dy_Html, @dy_Number, "& _ 
                "@th_String1, @th_String2, @th_String3, @th_String4, @th_Html, @th_Number, "& _ 
                "@tm_String1, @tm_String2, @tm_String3, @tm_String4, @tm_Html, @tm_Number, "& _ 
                "@Vol_String1, @Vol_String2, @Vol_String3, @Vol_String4, @Vol_Html, @Vol_Number, "& _ 
                "@Open_String1, @Open_String2, @Open_String3, @Open_String4, @Open_Html, @Open_Number, "& _ 
                "@Close_String1, @Close_String2, @Close_String3, @Close_String4, @Close_Html, @Close_Number, "& _ 
                "@Low_String1, @Low_String2, @Low_String3, @Low_String4, @Low_Html, @Low_Number, "& _ 
                "@High_String1, @High_String2, @High_String3, @High_String4, @High_Html, @High_Number, "& _ 
                "@ZID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ServerID, Name, URL, Comment, Thousand, Decimal, conv, "& _ 
                "String1, String2, String3, String4, Html, Number, "& _ 
                "dd_String1, dd_String2, dd_String3, dd_String4, dd_Html, dd_Number, "& _ 
                "dm_String1, dm_String2, dm_String3, dm_String4, dm_Html, dm_Number, "& _ 
                "dy_String1, dy_String2, dy_String3, dy_String4, dy_Html, dy_Number, "& _ 
                "th_String1, th_String2, th_String3, th_String4, th_Html, th_Number, "& _ 
                "tm_String1, tm_String2, tm_String3, tm_String4, tm_Html, tm_Number, "& _ 
                "Vol_String1, Vol_String2, Vol_String3, Vol_String4, Vol_Html, Vol_Number, "& _ 
                "Open_String1, Open_String2, Open_String3, Open_String4, Open_Html, Open_Number, "& _ 
                "Close_String1, Close_String2, Close_String3, Close_String4, Close_Html, Close_Number, "& _ 
                "Low_String1, Low_String2, Low_String3, Low_String4, Low_Html, Low_Number, "& _ 
                "High_String1, High_String2, High_String3, High_String4, High_Html, High_Number, "& _ 
                "ZID FROM Servers WHERE (ServerID = SCOPE_IDENTITY())"
            ' The batch of two statements is sent as plain text. The adapter writes the row
            ' returned by the trailing SELECT back into the DataRow, because a new SqlCommand's
            ' UpdatedRowSource defaults to Both. Setting it to None would leave the new ServerID
            ' unknown on the client.
            Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
            ' Insert values use DataRowVersion.Current, since an added row has no Original
            ' version. There are no IsNull flags: a DBNull value simply inserts NULL.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Name", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' URL is the 2nd insert parameter, since insert positions run one behind the mapping
            ' numbers. Because every column is named in the column list, a DBNull here inserts
            ' NULL rather than any default the column may declare.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@URL", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "URL", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' If the table declares Comment NOT NULL, a DBNull Comment makes the INSERT fail. The
            ' insert sends what the row holds and does not substitute a value.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Comment", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Thousand is sent exactly as the string in the row. No formatting is applied on the
            ' client, and the refresh SELECT reads the stored text back.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Thousand", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Thousand", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Decimal, the 5th insert parameter, follows the same text rule as Thousand. The
            ' trailing SELECT returns what the table stored for it.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Decimal", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Decimal", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' conv is bound as Bit for the insert as well, so a Boolean in the DataRow goes in as
            ' 0 or 1.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@conv", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, 0, 0, "conv", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' String1 is sent with its full length, because size 0 lets SqlClient size the
            ' parameter from the value. A string wider than the column makes the server fail the
            ' statement under the default ANSI_WARNINGS ON instead of cutting it.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' A row that is added and then edited before Update is still in Added state. Current
            ' then holds the latest edits, and those are what this insert writes.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' After a successful insert, the adapter accepts the row. It becomes Unchanged, and
            ' the refreshed values, including the new ServerID, become its Original version for
            ' later updates and deletes.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Each added row is sent on its own. If one insert fails, rows written earlier in the
            ' same Update call stay in the table, unless a transaction is wrapped around the call.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Html is sent as Int here, matching the delete and update commands.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Number travels as Int, so the row's value must fit in -2147483648 to 2147483647 for
            ' the statement to be sent.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' dd_String1 is the 13th insert parameter, since it is mapping 14 and insert positions
            ' run one behind.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' There are no IsNull or Original partners in the insert, so it has exactly one
            ' parameter per listed column: 73 names in the VALUES list and 73 parameters here.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' dd_Number, the 18th insert parameter, ends the dd group.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' dm_String1 is the 19th insert parameter.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' dm_Html is sent as Int, so a DBNull here stores NULL and any number stores that
            ' number; text is not accepted for it.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' dy_String1 is the 25th insert parameter.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Whatever value the table keeps for dy_Html comes back through the trailing SELECT
            ' and overwrites the DataRow's copy.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' th_String1 is the 31st insert parameter.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The precision and scale of 0 have no effect on this Int parameter. Int is a fixed
            ' four-byte type, so the size of 0 is also ignored.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' tm_String1 is the 37th insert parameter.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' tm_Html is read from DataRowVersion.Current, the only version an added row has.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Vol_String1 is the 43rd insert parameter.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Any new ServerID the DataRow held before the insert is replaced by the value the
            ' trailing SELECT returns.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Open_String1 is the 49th insert parameter.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Open_Html is bound by name to @Open_Html in the VALUES list. Renaming it on one side
            ' only would leave the SQL with an undeclared variable.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Close_String1 is the 55th insert parameter.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Close_Html follows the unprefixed Html and is sent as Int.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Low_String1 is the 61st insert parameter.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' With the default UpdateBatchSize of 1, each added row is one round trip carrying
            ' these 73 values and returning one refreshed row.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' High_String1 is the 67th insert parameter.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' High_Html is the 71st insert parameter, since it is mapping 72.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' High_Number is the 72nd insert parameter, one before ZID.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' ZID is written from the DataRow like any other column. That brings the total to 73
            ' insert parameters, one per column except ServerID.
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ZID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "ZID", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The update runs once for each DataRow in Modified state. It sets every column to its
            ' current value, but only where the stored row still matches the values originally
            ' loaded.
            Me._adapter.UpdateCommand = New System.Data.SqlClient.SqlCommand()
            ' This binds to the same connection object as the delete and insert commands.
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' The SET list covers all 73 columns except ServerID, so the key itself is never
            ' changed by this command. The WHERE clause is the same concurrency check as in the
            ' delete, including the IsNull pairs for nullable comparisons and the collation rules
            ' for text. The row count that DataAdapter.Update checks comes from the UPDATE alone,
            ' so a mismatch still raises DBConcurrencyException even though the SELECT follows.
            ' The trailing SELECT finds the row by @ServerID, not SCOPE_IDENTITY(), because no
            ' identity is created here. It refreshes the DataRow with what the table now holds.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Servers] SET [Name] = @Name, [URL] = @URL, [Comment] = @Comment, [Thousand] = @Thousand, [Decimal] = @Decimal, [conv] = @conv, "& _ 
                "[String1] = @String1, [String2] = @String2, [String3] = @String3, [String4] = @String4, [Html] = @Html, [Number] = @Number, "& _ 
                "[dd_String1] = @dd_String1, [dd_String2] = @dd_String2, [dd_String3] = @dd_String3, [dd_String4] = @dd_String4, [dd_Html] = @dd_Html, [dd_Number] = @dd_Number, "& _ 
                "[dm_String1] = @dm_String1, [dm_String2] = @dm_String2, [dm_String3] = @dm_String3, [dm_String4] = @dm_String4, [dm_Html] = @dm_Html, [dm_Number] = @dm_Number, "& _ 
                "[dy_String1] = @dy_String1, [dy_String2] = @dy_String2, [dy_String3] = @dy_String3, [dy_String4] = @dy_String4, [dy_Html] = @dy_Html, [dy_Number] = @dy_Number, "& _ 
                "[th_String1] = @th_String1, [th_String2] = @th_String2, [th_String3] = @th_String3, [th_String4] = @th_String4, [th_Html] = @th_Html, [th_Number] = @th_Number, "& _ 
                "[tm_String1] = @tm_String1, [tm_String2] = @tm_String2, [tm_String3] = @tm_String3, [tm_String4] = @tm_String4, [tm_Html] = @tm_Html, [tm_Number] = @tm_Number, "& _ 
                "[Vol_String1] = @Vol_String1, [Vol_String2] = @Vol_String2, [Vol_String3] = @Vol_String3, [Vol_String4] = @Vol_String4, [Vol_Html] = @Vol_Html, [Vol_Number] = @Vol_Number, "& _ 
                "[Open_String1] = @Open_String1, [Open_String2] = @Open_String2, [Open_String3] = @Open_String3, [Open_String4] = @Open_String4, [Open_Html] = @Open_Html, [Open_Number] = @Open_Number, "& _ 
                "[Close_String1] = @Close_String1, [Close_String2] = @Close_String2, [Close_String3] = @Close_String3, [Close_String4] = @Close_String4, [Close_Html] = @Close_Html, [Close_Number] = @Close_Number, "& _ 
                "[Low_String1] = @Low_String1, [Low_String2] = @Low_String2, [Low_String3] = @Low_String3, [Low_String4] = @Low_String4, [Low_Html] = @Low_Html, [Low_Number] = @Low_Number, "& _ 
                "[High_String1] = @High_String1, [High_String2] = @High_String2, [High_String3] = @High_String3, [High_String4] = @High_String4, [High_Html] = @High_Html, [High_Number] = @High_Number, "& _ 
                "[ZID] = @ZID WHERE (([ServerID] = @Original_ServerID)"& _ 
                " AND ((@IsNull_Name = 1 AND [Name] IS NULL) OR ([Name] = @Original_Name))"& _ 
                " AND ((@IsNull_URL = 1 AND [URL] IS NULL) OR ([URL] = @Original_URL))"& _ 
                " AND ((@IsNull_Comment = 1 AND [Comment] IS NULL) OR ([Comment] = @Original_Comment))"& _ 
                " AND ((@IsNull_Thousand = 1 AND [Thousand] IS NULL) OR ([Thousand] = @Original_Thousand))"& _ 
                " AND ((@IsNull_Decimal = 1 AND [Decimal] IS NULL) OR ([Decimal] = @Original_Decimal))"& _ 
                " AND ((@IsNull_conv = 1 AND [conv] IS NULL) OR ([conv] = @Original_conv))"& _ 
                " AND ((@IsNull_String1 = 1 AND [String1] IS NULL) OR ([String1] = @Original_String1))"& _ 
                " AND ((@IsNull_String2 = 1 AND [String2] IS NULL) OR ([String2] = @Original_String2))"& _ 
                " AND ((@IsNull_String3 = 1 AND [String3] IS NULL) OR ([String3] = @Original_String3))"& _ 
                " AND ((@IsNull_String4 = 1 AND [String4] IS NULL) OR ([String4] = @Original_String4))"& _ 
                " AND ((@IsNull_Html = 1 AND [Html] IS NULL) OR ([Html] = @Original_Html))"& _ 
                " AND ((@IsNull_Number = 1 AND [Number] IS NULL) OR ([Number] = @Original_Number))"& _ 
                " AND ((@IsNull_dd_String1 = 1 AND [dd_String1] IS NULL) OR ([dd_String1] = @Original_dd_String1))"& _ 
                " AND ((@IsNull_dd_String2 = 1 AND [dd_String2] IS NULL) OR ([dd_String2] = @Original_dd_String2))"& _ 
                " AND ((@IsNull_dd_String3 = 1 AND [dd_String3] IS NULL) OR ([dd_String3] = @Original_dd_String3))"& _ 
                " AND ((@IsNull_dd_String4 = 1 AND [dd_String4] IS NULL) OR ([dd_String4] = @Original_dd_String4))"& _ 
                " AND ((@IsNull_dd_Html = 1 AND [dd_Html] IS NULL) OR ([dd_Html] = @Original_dd_Html))"& _ 
                " AND ((@IsNull_dd_Number = 1 AND [dd_Number] IS NULL) OR ([dd_Number] = @Original_dd_Number))"& _ 
                " AND ((@IsNull_dm_String1 = 1 AND [dm_String1] IS NULL) OR ([dm_String1] = @Original_dm_String1))"& _ 
                " AND ((@IsNull_dm_String2 = 1 AND [dm_String2] IS NULL) OR ([dm_String2] = @Original_dm_String2))"& _ 
                " AND ((@IsNull_dm_String3 = 1 AND [dm_String3] IS NULL) OR ([dm_String3] = @Original_dm_String3))"& _ 
                " AND ((@IsNull_dm_String4 = 1 AND [dm_String4] IS NULL) OR ([dm_String4] = @Original_dm_String4))"& _ 
                " AND ((@IsNull_dm_Html = 1 AND [dm_Html] IS NULL) OR ([dm_Html] = @Original_dm_Html))"& _ 
                " AND ((@IsNull_dm_Number = 1 AND [dm_Number] IS NULL) OR ([dm_Number] = @Original_dm_Number))"& _ 
                " AND ((@IsNull_dy_String1 = 1 AND [dy_String1] IS NULL) OR ([dy_String1] = @Original_dy_String1))"& _ 
                " AND ((@IsNull_dy_String2 = 1 AND [dy_String2] IS NULL) OR ([dy_String2] = @Original_dy_String2))"& _ 
                " AND ((@IsNull_dy_String3 = 1 AND [dy_String3] IS NULL) OR ([dy_String3] = @Original_dy_String3))"& _ 
                " AND ((@IsNull_dy_String4 = 1 AND [dy_String4] IS NULL) OR ([dy_String4] = @Original_dy_String4))"& _ 
                " AND ((@IsNull_dy_Html = 1 AND [dy_Html] IS NULL) OR ([dy_Html] = @Original_dy_Html))"& _ 
                " AND ((@IsNull_dy_Number = 1 AND [dy_Number] IS NULL) OR ([dy_Number] = @Original_dy_Number))"& _ 
                " AND ((@IsNull_th_String1 = 1 AND [th_String1] IS NULL) OR ([th_String1] = @Original_th_String1))"& _ 
                " AND ((@IsNull_th_String2 = 1 AND [th_String2] IS NULL) OR ([th_String2] = @Original_th_String2))"& _ 
                " AND ((@IsNull_th_String3 = 1 AND [th_String3] IS NULL) OR ([th_String3] = @Original_th_String3))"& _ 
                " AND ((@IsNull_th_String4 = 1 AND [th_String4] IS NULL) OR ([th_String4] = @Original_th_String4))"& _ 
                " AND ((@IsNull_th_Html = 1 AND [th_Html] IS NULL) OR ([th_Html] = @Original_th_Html))"& _ 
                " AND ((@IsNull_th_Number = 1 AND [th_Number] IS NULL) OR ([th_Number] = @Original_th_Number))"& _ 
                " AND ((@IsNull_tm_String1 = 1 AND [tm_String1] IS NULL) OR ([tm_String1] = @Original_tm_String1))"& _ 
                " AND ((@IsNull_tm_String2 = 1 AND [tm_String2] IS NULL) OR ([tm_String2] = @Original_tm_String2))"& _ 
                " AND ((@IsNull_tm_String3 = 1 AND [tm_String3] IS NULL) OR ([tm_String3] = @Original_tm_String3))"& _ 
                " AND ((@IsNull_tm_String4 = 1 AND [tm_String4] IS NULL) OR ([tm_String4] = @Original_tm_String4))"& _ 
                " AND ((@IsNull_tm_Html = 1 AND [tm_Html] IS NULL) OR ([tm_Html] = @Original_tm_Html))"& _ 
                " AND ((@IsNull_tm_Number = 1 AND [tm_Number] IS NULL) OR ([tm_Number] = @Original_tm_Number))"& _ 
                " AND ((@IsNull_Vol_String1 = 1 AND [Vol_String1] IS NULL) OR ([Vol_String1] = @Original_Vol_String1))"& _ 
                " AND ((@IsNull_Vol_String2 = 1 AND [Vol_String2] IS NULL) OR ([Vol_String2] = @Original_Vol_String2))"& _ 
                " AND ((@IsNull_Vol_String3 = 1 AND [Vol_String3] IS NULL) OR ([Vol_String3] = @Original_Vol_String3))"& _ 
                " AND ((@IsNull_Vol_String4 = 1 AND [Vol_String4] IS NULL) OR ([Vol_String4] = @Original_Vol_String4))"& _ 
                " AND ((@IsNull_Vol_Html = 1 AND [Vol_Html] IS NULL) OR ([Vol_Html] = @Original_Vol_Html))"& _ 
                " AND ((@IsNull_Vol_Number = 1 AND [Vol_Number] IS NULL) OR ([Vol_Number] = @Original_Vol_Number))"& _ 
                " AND ((@IsNull_Open_String1 = 1 AND [Open_String1] IS NULL) OR ([Open_String1] = @Original_Open_String1))"& _ 
                " AND ((@IsNull_Open_String2 = 1 AND [Open_String2] IS NULL) OR ([Open_String2] = @Original_Open_String2))"& _ 
                " AND ((@IsNull_Open_String3 = 1 AND [Open_String3] IS NULL) OR ([Open_String3] = @Original_Open_String3))"& _ 
                " AND ((@IsNull_Open_String4 = 1 AND [Open_String4] IS NULL) OR ([Open_String4] = @Original_Open_String4))"& _ 
                " AND ((@IsNull_Open_Html = 1 AND [Open_Html] IS NULL) OR ([Open_Html] = @Original_Open_Html))"& _ 
                " AND ((@IsNull_Open_Number = 1 AND [Open_Number] IS NULL) OR ([Open_Number] = @Original_Open_Number))"& _ 
                " AND ((@IsNull_Close_String1 = 1 AND [Close_String1] IS NULL) OR ([Close_String1] = @Original_Close_String1))"& _ 
                " AND ((@IsNull_Close_String2 = 1 AND [Close_String2] IS NULL) OR ([Close_String2] = @Original_Close_String2))"& _ 
                " AND ((@IsNull_Close_String3 = 1 AND [Close_String3] IS NULL) OR ([Close_String3] = @Original_Close_String3))"& _ 
                " AND ((@IsNull_Close_String4 = 1 AND [Close_String4] IS NULL) OR ([Close_String4] = @Original_Close_String4))"& _ 
                " AND ((@IsNull_Close_Html = 1 AND [Close_Html] IS NULL) OR ([Close_Html] = @Original_Close_Html))"& _ 
                " AND ((@IsNull_Close_Number = 1 AND [Close_Number] IS NULL) OR ([Close_Number] = @Original_Close_Number))"& _ 
                " AND ((@IsNull_Low_String1 = 1 AND [Low_String1] IS NULL) OR ([Low_String1] = @Original_Low_String1))"& _ 
                " AND ((@IsNull_Low_String2 = 1 AND [Low_String2] IS NULL) OR ([Low_String2] = @Original_Low_String2))"& _ 
                " AND ((@IsNull_Low_String3 = 1 AND [Low_String3] IS NULL) OR ([Low_String3] = @Original_Low_String3))"& _ 
                " AND ((@IsNull_Low_String4 = 1 AND [Low_String4] IS NULL) OR ([Low_String4] = @Original_Low_String4))"& _ 
                " AND ((@IsNull_Low_Html = 1 AND [Low_Html] IS NULL) OR ([Low_Html] = @Original_Low_Html))"& _ 
                " AND ((@IsNull_Low_Number = 1 AND [Low_Number] IS NULL) OR ([Low_Number] = @Original_Low_Number))"& _ 
                " AND ((@IsNull_High_String1 = 1 AND [High_String1] IS NULL) OR ([High_String1] = @Original_High_String1))"& _ 
                " AND ((@IsNull_High_String2 = 1 AND [High_String2] IS NULL) OR ([High_String2] = @Original_High_String2))"& _ 
                " AND ((@IsNull_High_String3 = 1 AND [High_String3] IS NULL) OR ([High_String3] = @Original_High_String3))"& _ 
                " AND ((@IsNull_High_String4 = 1 AND [High_String4] IS NULL) OR ([High_String4] = @Original_High_String4))"& _ 
                " AND ((@IsNull_High_Html = 1 AND [High_Html] IS NULL) OR ([High_Html] = @Original_High_Html))"& _ 
                " AND ((@IsNull_High_Number = 1 AND [High_Number] IS NULL) OR ([High_Number] = @Original_High_Number))"& _ 
                " AND ((@IsNull_ZID = 1 AND [ZID] IS NULL) OR ([ZID] = @Original_ZID)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ServerID, Name, URL, Comment, Thousand, Decimal, conv, "& _ 
                "String1, String2, String3, String4, Html, Number, "& _ 
                "dd_String1, dd_String2, dd_String3, dd_String4, dd_Html, dd_Number, "& _ 
                "dm_String1, dm_String2, dm_String3, dm_String4, dm_Html, dm_Number, "& _ 
                "dy_String1, dy_String2, dy_String3, dy_String4, dy_Html, dy_Number, "& _ 
                "th_String1, th_String2, th_String3, th_String4, th_Html, th_Number, "& _ 
                "tm_String1, tm_String2, tm_String3, tm_String4, tm_Html, tm_Number, "& _ 
                "Vol_String1, Vol_String2, Vol_String3, Vol_String4, Vol_Html, Vol_Number, "& _ 
                "Open_String1, Open_String2, Open_String3, Open_String4, Open_Html, Open_Number, "& _ 
                "Close_String1, Close_String2, Close_String3, Close_String4, Close_Html, Close_Number, "& _ 
                "Low_String1, Low_String2, Low_String3, Low_String4, Low_Html, Low_Number, "& _ 
                "High_String1, High_String2, High_String3, High_String4, High_Html, High_Number, "& _ 
                "ZID FROM Servers WHERE (ServerID = @ServerID)"
            ' The update is sent as plain text, like the other two commands. The SELECT's row is
            ' copied back into the DataRow through the default UpdatedRowSource of Both.
            Me._adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
            ' The first 73 parameters feed the SET list and read DataRowVersion.Current, the
            ' values the user edited. A DBNull current value writes NULL.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Name", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' URL is written from Current on every update, even when only some other column
            ' changed. The SET list has the same shape for every modified row.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@URL", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "URL", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' SQL Server counts a row as affected even when the SET values equal what is stored. A
            ' modified row whose Current values match the stored values still reports one row and
            ' does not raise a concurrency error.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Comment", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The SET values read DataRowVersion.Current, while the WHERE clause reads Original.
            ' An edit of Thousand from '5' to '6' sends '6' here and '5' in @Original_Thousand.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Thousand", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Thousand", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' A DBNull Current for Decimal writes NULL. The concurrency check is still made
            ' against whatever Decimal held when the row was loaded.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Decimal", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Decimal", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' conv stays Bit in the SET list, matching the Original_conv comparison further down.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@conv", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, 0, 0, "conv", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' String1 is the 7th update parameter and the 7th SET value, the same position it has
            ' in the insert.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Clearing String2 to DBNull in the DataRow writes NULL, which is different from
            ' writing an empty string. The refresh SELECT then brings the NULL back.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' String3 is sent at full length, like every NVarChar parameter here, so the column's
            ' width alone decides whether the update fits.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Html is written as Int here, as in the insert.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Number is written as Int from Current and must fit in -2147483648 to 2147483647.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' dd_String1 is the 13th SET value. Its WHERE pair comes much later, as the 99th and
            ' 100th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' dd_Html is written as Int, the same type its original is compared as.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dd_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' dm_String1 is the 19th SET value, and its WHERE pair is the 111th and 112th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' A DBNull in dm_Html writes NULL, the same as it would through the insert.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' dy_String1 is the 25th SET value, and its WHERE pair is the 123rd and 124th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' After a successful update, the refreshed values are accepted as the row's new
            ' Original. A second edit and Update then compares against them, not against the first
            ' load.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@dy_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' th_String1 is the 31st SET value, and its WHERE pair is the 135th and 136th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' th_Html is read from Current, so edits made to it since the last accepted state are
            ' what get written.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@th_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' tm_String1 is the 37th SET value, and its WHERE pair is the 147th and 148th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Writing all 73 columns means an unchanged tm_Html is rewritten with its own value.
            ' The WHERE check stops that from overwriting a value another client changed in the
            ' meantime.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Vol_String1 is the 43rd SET value, and its WHERE pair is the 159th and 160th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Vol_Html keeps the Int type in the SET list as in every other command.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vol_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Open_String1 is the 49th SET value, and its WHERE pair is the 171st and 172nd update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Open_Html is bound by name to @Open_Html in the SET text. Renaming one side alone
            ' leaves the batch with an undeclared variable.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Open_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Close_String1 is the 55th SET value, and its WHERE pair is the 183rd and 184th
            ' update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' With the default UpdateBatchSize of 1, each modified row is its own round trip: the
            ' UPDATE, then the refresh SELECT.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Close_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Low_String1 is the 61st SET value, and its WHERE pair is the 195th and 196th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The 221 update parameters stay well inside SQL Server's limit of 2100 per request.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Low_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' High_String1 is the 67th SET value, and its WHERE pair is the 207th and 208th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String1", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String2", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String3", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String4", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' High_Html is the 71st SET value.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Html", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' High_Number is the 72nd SET value, one before ZID.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@High_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Number", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' ZID is the last SET value. The parameters after it switch to DataRowVersion.Original
            ' for the WHERE clause.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ZID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "ZID", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The WHERE clause picks the row by the ServerID originally loaded. Here too it takes
            ' plain equality with no IsNull partner.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ServerID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "ServerID", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The flag works as in the delete: 1 when the original Name was DBNull, 0 otherwise.
            ' That makes a NULL that was loaded as NULL still count as unchanged.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Name", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Name", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' This carries the original Name. When the row is modified, the Current and Original
            ' versions can differ, and only this version says what the client last saw.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Name", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Worked case: URL was loaded as NULL and the user set it to 'x'. SET sends 'x', the
            ' flag is 1, and the WHERE clause passes only while the table still holds NULL. The
            ' user's own edit does not affect the check.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_URL", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "URL", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' URL's original is the 78th update parameter, its flag the 77th, by the rule that
            ' mapping k puts its pair at 2k + 71 and 2k + 72.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_URL", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "URL", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Every column is checked, so two clients editing different columns of one row still
            ' conflict. The second to save fails, because its Original for the column the first
            ' one changed no longer matches.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Comment", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Comment", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Comment's original is compared with trailing spaces ignored and under the column's
            ' collation, just as in the delete.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Comment", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Thousand is mapping 5, so its flag and original are the 81st and 82nd update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Thousand", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Thousand", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The comparison is on text here, so an original of '1,0' fails against a stored
            ' '1.0'.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Thousand", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Thousand", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Decimal's flag is the 83rd update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Decimal", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Decimal", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Decimal's original is the 84th update parameter and is compared as NVarChar text.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Decimal", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Decimal", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Worked case: conv was loaded as True and the user sets it to False. SET sends 0, the
            ' flag is 0, and the WHERE clause requires [conv] = 1, so the update goes through only
            ' if no one else has changed conv.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_conv", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "conv", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The Bit type keeps the comparison on conv bit to bit, the same as in the delete
            ' command.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_conv", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, 0, 0, "conv", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' String1 is mapping 8, so its flag and original are the 87th and 88th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' If String1 was edited from 'a' to 'b', Current is 'b' for the SET and Original stays
            ' 'a' here until the update succeeds and the row is accepted.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' When an update matches no row, the adapter raises DBConcurrencyException unless
            ' ContinueUpdateOnError is set, in which case the row gets a RowError and stays
            ' Modified.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' An original String2 of '' sends flag 0 and matches only a stored empty string, never
            ' a NULL.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Only the Original version feeds the WHERE parameters, so undoing an edit in the
            ' DataRow before Update leaves the check unchanged.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The flag is computed from the Original version at bind time. It reads 1 only when
            ' that stored original is DBNull.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' String4's original is the 94th update parameter, since String4 is mapping 11.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Html is mapping 12, so its flag and original are the 95th and 96th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Html originals are compared as Int, consistent with the SET value above.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Number is mapping 13, so its flag is the 97th update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' An original Number of 0 matches only a stored 0. A stored NULL fails the check, as
            ' in the delete.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Each six-column group adds twelve WHERE parameters here, in the same order as the
            ' mapping.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dd_String1 is mapping 14, so this original is the 100th update parameter and its
            ' flag the 99th.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Checking the values again, rather than a row version, means a row that was changed
            ' and then restored by another client still passes.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dd_String3's pair is the 103rd and 104th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' dd_Html's flag is the 107th update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dd_Html's original is compared as Int, so 3 matches only 3.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dd_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dd_Number, mapping 19, ends the dd group at the 109th and 110th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dd_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dd_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The dm group's WHERE pairs start here at the 111th and 112th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dm_String1's original comes from the snapshot taken at load or at the last accepted
            ' update, whichever is later.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' dm_Html's flag is the 119th update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dm_Number, mapping 25, ends the dm group at the 121st and 122nd update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dm_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The dy group's WHERE pairs start here at the 123rd and 124th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' A dy_String1 loaded as NULL passes the check only while the table still holds NULL,
            ' whatever the user has typed into it since.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' dy_Html's flag is the 131st update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_dy_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' dy_Number, mapping 31, ends the dy group at the 133rd and 134th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_dy_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "dy_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The th group's WHERE pairs start here at the 135th and 136th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' With the ServerID term in place, a row deleted by another client also makes the
            ' update match nothing, and that case raises the same concurrency exception.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "th_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' th_Html's flag is the 143rd update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_th_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' th_Number, mapping 37, ends the th group at the 145th and 146th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_th_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "th_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The tm group's WHERE pairs start here at the 147th and 148th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The adapter raises RowUpdating and RowUpdated around each row, and within that
            ' window these parameters hold the row's Original values.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' tm_Html's flag is the 155th update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_tm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' tm_Number, mapping 43, ends the tm group at the 157th and 158th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tm_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "tm_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The Vol group's WHERE pairs start here at the 159th and 160th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Each modified row is sent on its own. Earlier rows updated in the same Update call
            ' stay written if a later one fails, unless a transaction wraps the call.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Vol_Html's flag is the 167th update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Vol_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Vol_Number, mapping 49, ends the Vol group at the 169th and 170th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vol_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Vol_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The Open group's WHERE pairs start here at the 171st and 172nd update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' An Open_String1 loaded as 'x' also matches a stored 'x ', because trailing spaces
            ' are ignored in the comparison.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Open_Html's flag is the 179th update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Open_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Open_Number, mapping 55, ends the Open group at the 181st and 182nd update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Open_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Open_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The Close group's WHERE pairs start here at the 183rd and 184th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' A change to Close_String1 by another client alone is enough to make this update
            ' match no row.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Close_Html's flag is the 191st update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Close_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Close_Number, mapping 61, ends the Close group at the 193rd and 194th update
            ' parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Close_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Close_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The Low group's WHERE pairs start here at the 195th and 196th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Low_String1's original is read from the Original version. For a modified row that
            ' version is what the client last loaded or accepted.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Low_Html's flag is the 203rd update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Low_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Low_Number, mapping 67, ends the Low group at the 205th and 206th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Low_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Low_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The High group's WHERE pairs start here at the 207th and 208th update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_String1", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String1", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' As everywhere in this clause, a High_String1 loaded as a value and since set to NULL
            ' by someone else fails the term. The flag is 0, and NULL compared with the value is
            ' unknown.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_String1", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String1", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_String2", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String2", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_String2", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String2", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_String3", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String3", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_String3", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String3", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_String4", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String4", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_String4", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "High_String4", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' High_Html's flag is the 215th update parameter.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Html", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' High_Html's original is the 216th update parameter and is compared as Int.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_Html", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Html", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_High_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Number", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' High_Number, mapping 73, puts its pair at the 217th and 218th update parameters,
            ' which leaves ZID's pair as the 219th and 220th.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_High_Number", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "High_Number", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The ZID pair ends the concurrency check. A ZID that another user changed, or set
            ' from NULL to a value, makes the update match no row.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_ZID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "ZID", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' ZID's original closes the WHERE clause as the 220th update parameter. A ZID loaded
            ' as 7 matches only a stored 7, and a ZID loaded as NULL matches only a stored NULL.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ZID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "ZID", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' @ServerID is read only by the refresh SELECT. It takes the Current version with a
            ' size of 4, the byte width of an int. ServerID is expected to stay unchanged in a
            ' modified DataRow. The WHERE clause matches the original value while this SELECT uses
            ' the current one, so the two must be equal for the refresh to read back the row just
            ' updated. That makes 221 update parameters: 73 SET values, 147 for the WHERE clause
            ' and this one.
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ServerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 0, 0, "ServerID", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
    End Class
    
End Namespace
