' Brings the application's SQL Server schema up to the number held in DBversion. ALTERDB opens one
' connection and creates the DBstatus table if it is absent. It then reads the stored Version and
' runs every numbered block whose number exceeds that value, in ascending order, through a single
' reused SqlCommand. The blocks rework triggers, columns, defaults, indexes, tables and the QCview
' view, and a few adjust in-memory settings or the configuration file. The new Version is written
' only after all blocks finish. A statement that throws outside its own Try therefore skips the
' remaining steps and that write, and the next call starts again from the old number.
Imports System.Data.SqlClient
Partial Module Subs
    ''' <summary>
    ''' Takes no arguments and returns nothing. Its effects are the changed schema, the Version
    ''' stored in DBstatus and the lines written through Log and LogExc. It can be called on a
    ''' database at any stored version. A database already at or above DBversion leaves at the
    ''' version check, and nothing is changed beyond the possible creation of DBstatus.
    ''' </summary>
    Public Sub ALTERDB()
        ' One connection and one SqlCommand serve every statement below, and each step only swaps
        ' CommandText, so every command runs on conn. ob is reused with three meanings: the result
        ' of the sysobjects probe, the loop counter in the version-4 block and the deleted-row
        ' count in the version-12 block.
        Dim ob As Object : Dim sc As SqlCommand : Dim conn As New SqlConnection(connectionString) : sc = New SqlCommand("", conn)
        ' idlist collects Depots keys in the version-4 block before any row is updated. i walks
        ' the ticker URL slots in the version-23 block.
        Dim i As Integer : Dim idlist As New List(Of Integer) : Dim busy_flag As Boolean = False
        ' Empties every SqlClient connection pool before the connection is opened, so the Open
        ' below starts a new physical connection instead of reusing one taken from a pool.
        SqlConnection.ClearAllPools()
        Try
            ' Everything from here on runs inside this one Try. An exception from any statement
            ' that lacks its own Try jumps to the Catch blocks at the end, skips every later step
            ' and leaves the stored Version untouched.
            conn.Open()
            ' ExecuteScalar returns the first column of the first row, or Nothing when no object
            ' named DBstatus exists. Only that Nothing case is tested below.
            sc.CommandText = "select * from sysobjects where name = 'DBstatus'"
            ' ob keeps this probe result only until the check on the next line; it is reused later
            ' for other values.
            ob = sc.ExecuteScalar()
            If ob Is Nothing Then
                ' Creates the version table and seeds it with one row whose Version is 0, so a
                ' database without DBstatus is treated as version 0. For example, with DBversion
                ' at 32, every block from version_old < 1 through version_old < 32 runs in the
                ' same call. On a newly created table the IDENTITY key gives this row ID 1, which
                ' is the row the later MinMax subqueries look up with Id=1.
                sc.CommandText = "CREATE TABLE DBstatus (ID Int NOT NULL PRIMARY KEY IDENTITY ,Version BIGINT NOT NULL, Created datetime NOT NULL DEFAULT GETDATE()) INSERT DBstatus (Version) Values (" & 0 & ")"
                sc.ExecuteNonQuery()
            End If


            ' ExecuteScalar returns the Version of the first row read, which is converted to Long
            ' on assignment. If the table has no rows, ExecuteScalar returns Nothing, which
            ' converts to 0, so every block runs.
            sc.CommandText = "SELECT Version from DBstatus" : Dim version_old As Long = sc.ExecuteScalar
            ' Logs both numbers before any decision is made, so the log shows the starting point
            ' even when nothing needs changing.
            Log("DB Version: " & version_old & ". Required: " & DBversion)
            ' A stored Version equal to or above DBversion returns here, and a higher stored value
            ' is left as it is. The Exit Sub still passes through Finally, which closes the
            ' connection. Nothing below runs in that case, including the final Version update.
            If Not version_old < DBversion Then Exit Sub

            ' The first block expects Hist1_Trigger, Hist2_Trigger and the listed Items and
            ' Servers columns to exist already, because ALTER TRIGGER and ALTER COLUMN fail on
            ' missing objects. None of the ALTER TRIGGER or ALTER COLUMN statements in this block
            ' has its own Try, so a failure in any of them aborts the whole upgrade through the
            ' outer Catch.
            If version_old < 1 Then
                ' Redefines the insert/update trigger so that it recomputes cached figures on the
                ' Items row whose ID matches the changed Hist rows. Min and Max cover all quotes,
                ' and W52High and W52Low cover quotes newer than one year before now. Quote,
                ' Volume, Low, High, Open1, Close1 and QuoteDate come from the newest Hist row.
                ' Last is the quote at the second-newest date, and Lastx is the quote at the
                ' newest date at least one calendar day before today. Each (SELECT ID FROM
                ' inserted) is a scalar subquery, so a statement changing rows of two IDs makes
                ' the trigger raise an error.
                sc.CommandText = "ALTER TRIGGER Hist1_Trigger ON Hist AFTER INSERT,UPDATE AS UPDATE Items Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)), W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM inserted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted) ), Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)), Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 WHERE ID=(SELECT ID FROM inserted) "
                ' Volatility in the statement above divides the population standard deviation of
                ' the last year's quotes by Quote and multiplies by 100. Inside an UPDATE, Quote
                ' on the right-hand side reads the row's value from before this statement, not the
                ' newest quote set earlier in the same SET list. With STDEVP 2 and a stored Quote
                ' of 50, the result is 2/50*100 = 4, even if the new quote differs.
                sc.ExecuteNonQuery()

                ' Gives the delete trigger the same recomputation, reading the affected ID from
                ' deleted instead of inserted. After the last Hist row of an ID is removed, every
                ' subquery finds no row and yields NULL for that item.
                sc.CommandText = "ALTER TRIGGER Hist2_Trigger ON Hist AFTER DELETE AS UPDATE Items Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted)), W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM deleted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted) ), Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted)), Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 WHERE ID=(SELECT ID FROM deleted) "
                sc.ExecuteNonQuery()

                ' Each Items column is converted in three steps: replace NULLs with the empty
                ' value, tighten the column to NOT NULL, then add a default. The UPDATE must come
                ' first, because ALTER COLUMN ... NOT NULL fails while any row still holds NULL.
                sc.CommandText = "UPDATE Items SET Item = '' WHERE Item IS NULL" : sc.ExecuteNonQuery()
                ' This statement has no Try of its own. If the type change fails, for example
                ' because existing text is longer than 64 characters, the outer Catch ends the
                ' upgrade.
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN Item NVarChar(64) Not Null" : sc.ExecuteNonQuery()
                ' ADD DEFAULT fails when the column already has a default constraint. The empty
                ' Catch ignores that, so a rerun of this block after a partial upgrade continues
                ' instead of stopping here.
                Try : sc.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR Item" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                ' WKN, ISIN and Ticker get the same NULL-to-empty treatment, each with a
                ' 16-character limit.
                sc.CommandText = "UPDATE Items SET WKN = '' WHERE WKN IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN WKN NVarChar(16) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR WKN" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Items SET ISIN = '' WHERE ISIN IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN ISIN NVarChar(16) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR ISIN" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Items SET Ticker = '' WHERE Ticker IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN Ticker NVarChar(16) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR Ticker" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Items SET Comments = '' WHERE Comments IS NULL" : sc.ExecuteNonQuery()
                ' NVarChar(max) sets no length limit on Comments, and the Error column below gets
                ' the same type.
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN Comments NVarChar(max) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR Comments" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Items SET Error = '' WHERE Error IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN Error NVarChar(max) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Items ADD DEFAULT '' FOR Error" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                ' The bit flags Hide, Skip and ExcludeFromExport use 0 instead of the empty
                ' string, both for the NULL fill and for the default.
                sc.CommandText = "UPDATE Items SET Hide = 0 WHERE Hide IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN Hide bit Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Items ADD DEFAULT 0 FOR Hide" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Items SET Skip = 0 WHERE Skip IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN Skip bit Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Items ADD DEFAULT 0 FOR Skip" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Items SET ExcludeFromExport = 0 WHERE ExcludeFromExport IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN ExcludeFromExport bit Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Items ADD DEFAULT 0 FOR ExcludeFromExport" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try

                ' The Servers table follows the same pattern, and each UPDATE still precedes its
                ' ALTER COLUMN for the same NOT NULL reason.
                sc.CommandText = "UPDATE Servers SET URL = '' WHERE URL IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN URL NVarChar(512) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR URL" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Name = '' WHERE Name IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Name NVarChar(128) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Name" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Comment = '' WHERE Comment IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Comment NVarChar(1024) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Comment" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                ' Thousand and Decimal hold single characters. Existing NULLs become the empty
                ' string, while rows inserted later without a value get '.' or ',' from the
                ' defaults added below, so old and new rows can hold different values.
                sc.CommandText = "UPDATE Servers SET Thousand = '' WHERE Thousand IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Thousand NVarChar(1) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '.' FOR Thousand" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Decimal = '' WHERE Decimal IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Decimal NVarChar(1) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT ',' FOR Decimal" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                ' String1 to String4, and the prefixed groups dd_, dm_, dy_, th_, tm_, Vol_,
                ' Open_, Close_, Low_ and High_, each hold four 30-character strings and are
                ' handled identically. That makes 44 columns, and changing the limit means
                ' changing the ALTER COLUMN of each one separately.
                sc.CommandText = "UPDATE Servers SET String1 = '' WHERE String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET String2 = '' WHERE String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET String3 = '' WHERE String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET String4 = '' WHERE String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                ' The dd_ group is the first of the ten prefixed copies. Each copy repeats the
                ' UPDATE, ALTER COLUMN and ADD DEFAULT triple of the unprefixed String columns.
                sc.CommandText = "UPDATE Servers SET dd_String1 = '' WHERE dd_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dd_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dd_String2 = '' WHERE dd_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dd_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dd_String3 = '' WHERE dd_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dd_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dd_String4 = '' WHERE dd_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dd_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dm_String1 = '' WHERE dm_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dm_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dm_String2 = '' WHERE dm_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dm_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dm_String3 = '' WHERE dm_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dm_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dm_String4 = '' WHERE dm_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dm_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dy_String1 = '' WHERE dy_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dy_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dy_String2 = '' WHERE dy_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dy_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dy_String3 = '' WHERE dy_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dy_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dy_String4 = '' WHERE dy_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR dy_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET th_String1 = '' WHERE th_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN th_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR th_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET th_String2 = '' WHERE th_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN th_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR th_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET th_String3 = '' WHERE th_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN th_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR th_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET th_String4 = '' WHERE th_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN th_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR th_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET tm_String1 = '' WHERE tm_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR tm_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET tm_String2 = '' WHERE tm_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR tm_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET tm_String3 = '' WHERE tm_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR tm_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET tm_String4 = '' WHERE tm_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR tm_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                ' The Vol_, Open_, Close_, Low_ and High_ groups continue the same triple with the
                ' same 30-character type and empty default.
                sc.CommandText = "UPDATE Servers SET Vol_String1 = '' WHERE Vol_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Vol_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Vol_String2 = '' WHERE Vol_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Vol_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Vol_String3 = '' WHERE Vol_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Vol_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Vol_String4 = '' WHERE Vol_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Vol_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Open_String1 = '' WHERE Open_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Open_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Open_String2 = '' WHERE Open_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Open_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Open_String3 = '' WHERE Open_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Open_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Open_String4 = '' WHERE Open_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Open_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Close_String1 = '' WHERE Close_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Close_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Close_String2 = '' WHERE Close_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Close_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Close_String3 = '' WHERE Close_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Close_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Close_String4 = '' WHERE Close_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Close_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Low_String1 = '' WHERE Low_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Low_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Low_String2 = '' WHERE Low_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Low_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Low_String3 = '' WHERE Low_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Low_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Low_String4 = '' WHERE Low_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR Low_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET High_String1 = '' WHERE High_String1 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN High_String1 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR High_String1" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET High_String2 = '' WHERE High_String2 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN High_String2 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR High_String2" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET High_String3 = '' WHERE High_String3 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN High_String3 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR High_String3" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET High_String4 = '' WHERE High_String4 IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN High_String4 NVarChar(30) Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT '' FOR High_String4" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try

                ' Html and Number, plus their copies for the same ten prefixes, are 22 Int
                ' columns, each filled with 0 where NULL and defaulted to 0.
                sc.CommandText = "UPDATE Servers SET Html = 0 WHERE Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Number = 0 WHERE Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dd_Html = 0 WHERE dd_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dd_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dd_Number = 0 WHERE dd_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dd_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dd_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dm_Html = 0 WHERE dm_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dm_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dm_Number = 0 WHERE dm_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dm_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dm_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dy_Html = 0 WHERE dy_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dy_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET dy_Number = 0 WHERE dy_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN dy_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR dy_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET th_Html = 0 WHERE th_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN th_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR th_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET th_Number = 0 WHERE th_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN th_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR th_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET tm_Html = 0 WHERE tm_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR tm_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET tm_Number = 0 WHERE tm_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN tm_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR tm_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Vol_Html = 0 WHERE Vol_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Vol_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Vol_Number = 0 WHERE Vol_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Vol_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Vol_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Open_Html = 0 WHERE Open_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Open_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Open_Number = 0 WHERE Open_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Open_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Open_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Close_Html = 0 WHERE Close_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Close_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Close_Number = 0 WHERE Close_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Close_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Close_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Low_Html = 0 WHERE Low_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Low_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET Low_Number = 0 WHERE Low_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN Low_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR Low_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET High_Html = 0 WHERE High_Html IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN High_Html Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR High_Html" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET High_Number = 0 WHERE High_Number IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN High_Number Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR High_Number" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                ' conv is a bit column and ZID an Int column. Both get 0 for NULLs and as their
                ' default, which completes the first block.
                sc.CommandText = "UPDATE Servers SET conv = 0 WHERE conv IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN conv bit Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR conv" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
                sc.CommandText = "UPDATE Servers SET ZID = 0 WHERE ZID IS NULL" : sc.ExecuteNonQuery()
                sc.CommandText = "ALTER TABLE Servers ALTER COLUMN ZID Int Not Null" : sc.ExecuteNonQuery()
                Try : sc.CommandText = "ALTER TABLE Servers ADD DEFAULT 0 FOR ZID" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
            End If

            ' Version 2 adds a cutoff date to DBstatus and limits Min and Max in both triggers to
            ' quotes newer than that date.
            If version_old < 2 Then
                Try
                    ' Adding a NOT NULL column with a DEFAULT fills existing rows with that
                    ' default, here the time of the ALTER minus 100 years. Min and Max therefore
                    ' keep covering every quote newer than that until the stored cutoff is
                    ' changed. The Try absorbs the error raised when the column already exists.
                    sc.CommandText = "ALTER TABLE DBstatus ADD MinMax datetime NOT NULL DEFAULT DateAdd(YYYY,-100,Getdate())" : sc.ExecuteNonQuery()
                Catch ex As Exception : End Try

                ' Matches the first insert/update trigger except that Min and Max count only
                ' quotes whose QuoteDate lies after MinMax in the DBstatus row with Id=1. A quote
                ' from before the cutoff no longer sets Min or Max even if it was the lowest or
                ' highest. If no row has Id=1, the comparison is against NULL, no quote qualifies,
                ' and Min and Max become NULL. An error from this ALTER is discarded without
                ' logging.
                sc.CommandText = "ALTER TRIGGER Hist1_Trigger ON Hist AFTER INSERT,UPDATE AS UPDATE Items Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM inserted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted) ), Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)  AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 WHERE ID=(SELECT ID FROM inserted) " : Try : sc.ExecuteNonQuery() : Catch ex As Exception : End Try

                ' Gives the delete trigger the same MinMax filter on Min and Max.
                sc.CommandText = "ALTER TRIGGER Hist2_Trigger ON Hist AFTER DELETE AS UPDATE Items Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM deleted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted) ), Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 WHERE ID=(SELECT ID FROM deleted) " : Try : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
            End If

            ' The version-3 block issues the same statements as the version-2 block. Coming from
            ' below 2, both blocks run: the second ADD MinMax fails because the column exists and
            ' is ignored, and both triggers are altered twice to the same text. Coming from
            ' exactly 2, only this block runs.
            If version_old < 3 Then
                Try
                    ' Fails and is ignored whenever the version-2 block already added MinMax in
                    ' this or an earlier run.
                    sc.CommandText = "ALTER TABLE DBstatus ADD MinMax datetime NOT NULL DEFAULT DateAdd(YYYY,-100,Getdate())" : sc.ExecuteNonQuery()
                Catch ex As Exception : End Try

                ' Same text as the version-2 insert/update trigger, so running it again leaves the
                ' trigger unchanged.
                sc.CommandText = "ALTER TRIGGER Hist1_Trigger ON Hist AFTER INSERT,UPDATE AS UPDATE Items Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM inserted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted) ), Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)  AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 WHERE ID=(SELECT ID FROM inserted) " : Try : sc.ExecuteNonQuery() : Catch ex As Exception : End Try

                sc.CommandText = "ALTER TRIGGER Hist2_Trigger ON Hist AFTER DELETE AS UPDATE Items Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM deleted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted) ), Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/Quote*100 WHERE ID=(SELECT ID FROM deleted) " : Try : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
            End If

            ' Version 4 adds an ordering column to Depots and numbers the existing depots.
            If version_old < 4 Then
                Try
                    ' Existing depots all receive 0 through the NOT NULL default, and the loop
                    ' below replaces that with 1 to n. If the column already exists, the error is
                    ' ignored and the renumbering still runs, overwriting positions already
                    ' stored.
                    sc.CommandText = "ALTER TABLE Depots ADD Pos Int NOT NULL DEFAULT 0" : sc.ExecuteNonQuery()
                Catch ex As Exception : End Try
                Try
                    ' The query has no ORDER BY, so the numbering follows whatever order SQL
                    ' Server returns the rows in.
                    sc.CommandText = "Select DepotID from Depots"
                    Dim dr As SqlDataReader : dr = sc.ExecuteReader()
                    ' All keys are read into idlist, and the reader is closed before any UPDATE
                    ' runs. A SqlConnection without multiple active result sets refuses a second
                    ' command while a reader is still open on it.
                    idlist.Clear() : While dr.Read : idlist.Add(dr.GetInt32(0)) : End While : dr.Close()
                    ' ob is the loop counter here, running from 0 to idlist.Count - 1. With no
                    ' depots the loop body never runs.
                    For ob = 0 To idlist.Count - 1
                        ' Position is the index plus one. For example, DepotIDs read in the order
                        ' 7, 3, 9 get Pos 1, 2 and 3 in that order. An error on one row ends the
                        ' loop, leaves the remaining rows at 0 and is ignored by the surrounding
                        ' Try.
                        sc.CommandText = "Update Depots Set Pos=" & ob + 1 & " WHERE DepotID=" & idlist(ob) : sc.ExecuteNonQuery()
                    Next
                Catch ex As Exception : End Try

            End If

            ' No SQL runs in this block. It calls ClearColumnsFilter on Start.GridView1 and
            ' discards any exception from that call.
            If version_old < 5 Then
                '//version 5 : Grid Filters introduced
                Try : Start.GridView1.ClearColumnsFilter() : Catch ex As Exception : End Try
            End If

            ' Version 6 turns on AUTO_SHRINK for the database named by DB.
            If version_old < 6 Then
                ' The name is put in brackets with each ] doubled, so a name such as a]b becomes
                ' [a]]b] and stays one identifier. Any failure, for example a lack of permission
                ' for ALTER DATABASE, is ignored.
                Try : sc.CommandText = "ALTER DATABASE [" & Replace(DB, "]", "]]") & "] SET AUTO_SHRINK ON" : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
            End If

            ' There is no block numbered 7, so a database at 6 goes straight to this one. Version
            ' 8 redefines both triggers so that Volatility is the standard deviation divided by
            ' 100, no longer relative to Quote.
            If version_old < 8 Then
                ' Apart from Volatility, the text matches the version-2 trigger. With STDEVP of
                ' the year's quotes at 2, Volatility is now 2/100 = 0.02, where the previous text
                ' gave 4 for a Quote of 50.
                sc.CommandText = "ALTER TRIGGER Hist1_Trigger ON Hist AFTER INSERT,UPDATE AS UPDATE Items Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM inserted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM inserted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM inserted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted) ), Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM inserted))), Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted)  AND QuoteDate > (SELECT MinMax from DBstatus  Where Id=1)), Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM inserted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/100 WHERE ID=(SELECT ID FROM inserted) " : Try : sc.ExecuteNonQuery() : Catch ex As Exception : End Try

                ' Gives the delete trigger the same Volatility change. Failures of both ALTERs are
                ' discarded without logging.
                sc.CommandText = "ALTER TRIGGER Hist2_Trigger ON Hist AFTER DELETE AS UPDATE Items Set Min=(SELECT MIN(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), W52High=(SELECT Max(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), W52Low=(SELECT Min(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate())), Quote=(SELECT Quote FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Last=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (QuoteDate < (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = (SELECT ID FROM deleted))))))),Lastx=(SELECT Quote FROM Hist WHERE(ID = (SELECT ID FROM deleted)) AND (QuoteDate=(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = (SELECT ID FROM deleted)) AND (DATEDIFF(day, QuoteDate, GETDATE())>0)))), QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted) ), Volume=(SELECT Volume FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Low=(SELECT Low FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), High=(SELECT High FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Open1=(SELECT Open1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Close1=(SELECT Close1 FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate=(SELECT Max(QuoteDate) FROM Hist WHERE ID=(SELECT ID FROM deleted))), Max=(SELECT MAX(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > (SELECT MinMax from DBstatus Where Id=1)), Volatility=(SELECT STDEVP(Quote) FROM Hist WHERE ID=(SELECT ID FROM deleted) AND QuoteDate > DateAdd(YYYY,-1,Getdate()))/100 WHERE ID=(SELECT ID FROM deleted) " : Try : sc.ExecuteNonQuery() : Catch ex As Exception : End Try
            End If

            ' Widens Hist.Volume to BigInt. From here on, most failed steps are reported through
            ' LogExc instead of being discarded, and the upgrade continues either way.
            If version_old < 9 Then
                sc.CommandText = "ALTER TABLE Hist ALTER COLUMN Volume BigInt " : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If
            ' Version 10 introduces the view QCview, which computes the figures the triggers used
            ' to store on Items each time it is queried. It then removes the triggers and those
            ' stored columns.
            If version_old < 10 Then
                ' The view joins each Items row to its newest Hist row, Hist_2. The RIGHT OUTER
                ' JOIN keeps items without quotes, and the WHERE compares
                ' COALESCE(Hist_2.QuoteDate, 0) with COALESCE of the item's MAX(QuoteDate). For an
                ' item with quotes only the newest row matches, while for an item with none both
                ' sides are 0, so it appears once with NULL quote columns. The other figures come
                ' from correlated subqueries as in the triggers, except that Volatility uses
                ' STDEV, the sample standard deviation, without any division.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                        "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                        "                                         (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                        "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                        "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                " Items.Updated,  Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                        "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                        "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                        "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                        "                                 (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                        "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                        "                                 (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS Volatility, " & _
                     " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Error,  Items.Hide,  Items.ExcludeFromExport, " & _
                     " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                     " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  Items.CurRate,  Items.CategorySectorID, " & _
                     " Items.CategoryCustomID, " & _
                     " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                     " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                     " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS InvestX, " & _
                     " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX" & _
                     " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                        "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                        "                           (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                        "                            WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' Each trigger is disabled and then dropped only when sysobjects lists it, so
                ' these statements do nothing on a database that never had the trigger or already
                ' lost it. After this, Items no longer receives cached figures when Hist or Trans
                ' changes.
                sc.CommandText = "if exists (select * from sysobjects where name = 'Hist2_Trigger') ALTER TABLE Hist DISABLE TRIGGER Hist2_Trigger" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "if exists (select * from sysobjects where name = 'Hist1_Trigger') ALTER TABLE Hist DISABLE TRIGGER Hist1_Trigger" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "if exists (select * from sysobjects where name = 'Hist2_Trigger') drop trigger Hist2_Trigger" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "if exists (select * from sysobjects where name = 'Hist1_Trigger') drop trigger Hist1_Trigger" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' Trans1_Trigger and Trans2_Trigger on Trans are disabled and dropped the same
                ' way, each step logged on failure.
                sc.CommandText = "if exists (select * from sysobjects where name = 'Trans2_Trigger') ALTER TABLE Trans DISABLE TRIGGER Trans2_Trigger" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "if exists (select * from sysobjects where name = 'Trans1_Trigger') ALTER TABLE Trans DISABLE TRIGGER Trans1_Trigger" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "if exists (select * from sysobjects where name = 'Trans2_Trigger') drop trigger Trans2_Trigger" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "if exists (select * from sysobjects where name = 'Trans1_Trigger') drop trigger Trans1_Trigger" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                ' Each stored column is dropped only if syscolumns lists it for Items, so a rerun
                ' finds nothing to drop. A drop fails and is logged while a constraint, such as a
                ' default, still depends on the column.
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Quote') ALTER TABLE Items DROP COLUMN Quote" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Last') ALTER TABLE Items DROP COLUMN Last" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Lastx') ALTER TABLE Items DROP COLUMN Lastx" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'QuoteDate') ALTER TABLE Items DROP COLUMN QuoteDate" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Volume') ALTER TABLE Items DROP COLUMN Volume" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Open1') ALTER TABLE Items DROP COLUMN Open1" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Close1') ALTER TABLE Items DROP COLUMN Close1" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Low') ALTER TABLE Items DROP COLUMN Low" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'High') ALTER TABLE Items DROP COLUMN High" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'W52Low') ALTER TABLE Items DROP COLUMN W52Low" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'W52High') ALTER TABLE Items DROP COLUMN W52High" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' Min, Max and their date columns are dropped as well. QCview computes Min and Max
                ' directly from Hist with the MinMax cutoff.
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Min') ALTER TABLE Items DROP COLUMN Min" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'MinDate') ALTER TABLE Items DROP COLUMN MinDate" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Max') ALTER TABLE Items DROP COLUMN Max" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'MaxDate') ALTER TABLE Items DROP COLUMN MaxDate" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Volatility') ALTER TABLE Items DROP COLUMN Volatility" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' Quantity, InvestX, DividendsX and FeesX are dropped. QCview supplies all four as
                ' sums over Trans.
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Quantity') ALTER TABLE Items DROP COLUMN Quantity" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'InvestX') ALTER TABLE Items DROP COLUMN InvestX" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'DividendsX') ALTER TABLE Items DROP COLUMN DividendsX" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'FeesX') ALTER TABLE Items DROP COLUMN FeesX" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                ' QCview supplies APR as the constant 0, so the stored column is dropped too.
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'APR') ALTER TABLE Items DROP COLUMN APR" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' Rebuild_Database runs after the triggers and columns are gone. An exception from
                ' it ends the upgrade through the outer Catch.
                Configform.Rebuild_Database()
            End If

            ' Version 11 drops Error and Updated from Items. The version-10 QCview selects both,
            ' so the view is recreated without them first. A view left referring to a dropped
            ' column fails on every query.
            If version_old < 11 Then
                ' The view drop has no Try. An error here ends the upgrade, so CREATE View never
                ' meets an existing QCview.
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' Same definition as in version 10, minus Items.Updated and Items.Error.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                      "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                      "                                         (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                      "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                      "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                      "                                 (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                      "                                 (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                      "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS Volatility, " & _
                      " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Hide,  Items.ExcludeFromExport, " & _
                      " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                      " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  Items.CurRate,  Items.CategorySectorID, " & _
                      " Items.CategoryCustomID, " & _
                      " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                      " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                      " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS InvestX, " & _
                      " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX" & _
                      " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                      "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                      "                           (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                      "                            WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                ' Dropped only after the new view no longer mentions the column.
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Error') ALTER TABLE Items DROP COLUMN Error"
                Try
                    sc.ExecuteNonQuery()
                Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'Updated') ALTER TABLE Items DROP COLUMN Updated" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 12 removes duplicate quotes and then enforces one Hist row per ID and
            ' QuoteDate.
            If version_old < 12 Then
                ' Deletes Hist rows whose (ID, QuoteDate) pair occurs more than once and whose
                ' HistID is below the MAX(HistID) of the duplicated rows with the same (ID,
                ' QuoteDate) pair in the second subquery.
                sc.CommandText = "DELETE FROM Hist WHERE (HistID IN " & _
" (SELECT HistID AS Expr1 FROM Hist AS Hist_2 " & _
                                 " WHERE (HistID IN " & _
         " (SELECT HistID FROM   Hist AS t " & _
       " WHERE ((SELECT COUNT(*) AS Expr1 FROM Hist AS Hist_1 " & _
                                 " WHERE (ID = t.ID) AND (QuoteDate = t.QuoteDate)) > 1)))))" & _
           " AND (HistID < " & _
              " (SELECT MAX(HistID) AS Expr1 FROM   Hist AS Hist_3 " & _
                " WHERE (Hist_3.ID = Hist.ID) AND (Hist_3.QuoteDate = Hist.QuoteDate) AND (HistID IN " & _
                                    " (SELECT HistID AS Expr1 FROM   Hist AS Hist_2 " & _
                                 " WHERE (HistID IN " & _
                                 " (SELECT HistID  FROM   Hist AS t " & _
                           " WHERE ((SELECT COUNT(*) AS Expr1 FROM Hist AS Hist_1 " & _
                    " WHERE (ID = t.ID) AND (QuoteDate = t.QuoteDate)) > 1)))))))"
                ' Example: rows with ID 5 at the same QuoteDate and HistIDs 10, 14 and 20 lose 10
                ' and 14 and keep 20, while a pair that occurs once is untouched. ExecuteNonQuery
                ' returns the number of deleted rows, and ob carries it into the log line.
                Try : ob = sc.ExecuteNonQuery() : Log(ob.ToString & " duplicates deleted.") : Catch ex As Exception : LogExc(ex) : End Try

                ' An existing Quote_IDX is dropped first so that the CREATE below does not fail on
                ' the name.
                sc.CommandText = "IF EXISTS (SELECT name FROM sysindexes WHERE name = 'Quote_IDX') DROP INDEX Hist.Quote_IDX "
                Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' The unique index can be built only once the duplicates are gone. If any remain,
                ' creation fails, is logged and the block continues without the index. Once the
                ' index exists, SQL Server rejects a second row for the same ID and QuoteDate.
                sc.CommandText = "CREATE UNIQUE INDEX Quote_IDX ON Hist (ID, QuoteDate) "
                Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                ' Rebuild_Database is called again after the index change.
                Configform.Rebuild_Database()
            End If

            ' Version 13 changes only the Volatility column of QCview.
            If version_old < 13 Then
                ' As in version 11, the drop has no Try, so a failure stops the upgrade before the
                ' CREATE runs.
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' Volatility is now the sample standard deviation of the last year's quotes as a
                ' percentage of the newest quote, Hist_2.Quote. For example, STDEV 2 with a quote
                ' of 50 gives 4. The rest of the definition matches version 11.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                      "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                      "                                         (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                      "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                      "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                      "                                 (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                      "                                 (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                      "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " & _
                      " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Hide,  Items.ExcludeFromExport, " & _
                      " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                      " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  Items.CurRate,  Items.CategorySectorID, " & _
                      " Items.CategoryCustomID, " & _
                      " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                      " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                      " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS InvestX, " & _
                      " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX" & _
                      " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                      "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                      "                           (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                      "                            WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 14 moves the currency rate out of Items, and QCview now reads it from
            ' Currencies.
            If version_old < 14 Then
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' CurRate is now a subquery on Currencies matched by Items.CurID, so an item whose
                ' CurID has no Currencies row gets NULL. The view is recreated before
                ' Items.CurRate is dropped below, because the previous view selected that column.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
"  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
      "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
      "   (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
      "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
      "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
" Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
      "   (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
      "   (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
      "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " & _
      " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Hide,  Items.ExcludeFromExport, " & _
      " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
      " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  (SELECT Rate FROM Currencies WHERE (CurID = Items.CurID)) AS CurRate,  Items.CategorySectorID, " & _
      " Items.CategoryCustomID, " & _
      " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
      " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
      " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS InvestX, " & _
      " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX" & _
      " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
      "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
      "   (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
      "    WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                ' Items.CurRate is dropped only when present, and any error is logged.
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Items') AND name = 'CurRate') ALTER TABLE Items DROP COLUMN CurRate"
                Try
                    sc.ExecuteNonQuery()
                Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 15 adds dated currency rates in a CurHist table and points QCview at them.
            If version_old < 15 Then
                ' Deleting a currency deletes its CurHist rows through ON DELETE CASCADE, and the
                ' unique index allows one rate per currency per QuoteDate. Index names need to be
                ' unique only per table, so reusing Quote_IDX alongside the Hist index is
                ' accepted. Both statements go in one batch, and if the table already exists the
                ' batch fails and is logged.
                sc.CommandText = "CREATE TABLE CurHist (CurHistID Int NOT NULL PRIMARY KEY IDENTITY, CurID Int NOT NULL references Currencies(CurID)  ON DELETE CASCADE, QuoteDate datetime NOT NULL, Quote float NOT NULL) " & _
                        "CREATE UNIQUE INDEX Quote_IDX ON CurHist (CurID, QuoteDate)" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' Seeds CurHist with each currency's current Rate at one fixed timestamp, so every
                ' currency starts with one history row. On a rerun, the unique index makes this
                ' insert fail for currencies already seeded, and the error is logged.
                sc.CommandText = " INSERT INTO CurHist (CurID, QuoteDate, Quote) SELECT CurID,'20000101 09:00:00',Rate FROM Currencies " : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                '//Update View
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' CurRate now takes the Quote of the newest CurHist row for the item's currency
                ' and is NULL when that currency has no CurHist rows. Because the view no longer
                ' reads Currencies.Rate, version 16 can drop that column.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                      "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                      "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                      "   (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                      "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                      "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                      "   (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                      "   (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                      "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " & _
                      " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Hide,  Items.ExcludeFromExport, " & _
                      " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                      " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate ,  Items.CategorySectorID, " & _
                      " Items.CategoryCustomID, " & _
                      " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                      " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                      " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS InvestX, " & _
                      " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX" & _
                      " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                      "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                      "   (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                      "    WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

            End If

            ' Version 16 drops Currencies.Rate, whose values version 15 copied into CurHist.
            If version_old < 16 Then
                sc.CommandText = "IF EXISTS (SELECT * FROM syscolumns WHERE id = object_id('Currencies') AND name = 'Rate') ALTER TABLE Currencies DROP COLUMN Rate" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If


            ' Version 17 adds Items.Link and Trans.CurrencyRate.
            If version_old < 17 Then
                ' Adding a NOT NULL column with a DEFAULT fills every existing Items row with ''.
                ' If Link already exists, the error is logged and the next statement still runs.
                sc.CommandText = "ALTER TABLE Items ADD Link NVarChar(max) NOT NULL DEFAULT ''" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' Existing transactions receive CurrencyRate 1, so the currency-adjusted sums that
                ' version 19 adds to QCview equal the unadjusted ones for those rows.
                sc.CommandText = "ALTER TABLE Trans ADD CurrencyRate float NOT NULL DEFAULT 1" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            If version_old < 18 Then '//add link to qcview
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' Each view block repeats the whole definition, so a change to one column needs a
                ' new block with a higher version number that recreates the view. Editing an older
                ' block has no effect on databases already past it. Here the only difference from
                ' version 15 is Items.Link.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                      "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                      "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                      "   (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                      "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                      "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                      "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                      "   (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                      "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                      "   (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                      "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " & _
                      " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Hide,  Items.ExcludeFromExport, " & _
                      " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                      " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate ,  Items.CategorySectorID, " & _
                      " Items.CategoryCustomID, " & _
                      " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                      " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                      " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS InvestX, " & _
                      " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX" & _
                      " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                      "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                      "   (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                      "    WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            If version_old < 19 Then '//Modify Quotecenter VIEW: add dividends and fees adjusted for currency
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' The sums with an X suffix keep the raw Trans amounts, while the new ones
                ' multiply each row by its CurrencyRate. InvestX sums Shares*Price+Fee over Type 1
                ' or 2 rows, DividendsX sums Price over Type 3 rows, Quantity sums Shares and
                ' FeesX sums Fee over all rows. For example, one Type 1 row with Shares 10, Price
                ' 5, Fee 1 and CurrencyRate 2 gives InvestX 51, Invest 102, FeesX 1 and Fees 2.
                ' Items without Trans rows get NULL sums.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                    "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                    "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                    "   (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                    "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                    "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                    " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                          "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                          "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                          "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                          "   (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                          "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                          "   (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                          "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " & _
                          " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Hide,  Items.ExcludeFromExport, " & _
                          " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                          " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate ,  Items.CategorySectorID, " & _
                          " Items.CategoryCustomID, " & _
                          " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                          " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " & _
                          " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                          " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS InvestX, " & _
                          " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS Invest, " & _
                          " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX," & _
                          " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS Dividends" & _
                          " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                          "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                          "   (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                          "    WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 20 creates the Docs table, whose rows belong to an Items row and hold binary
            ' content in Doc.
            If version_old < 20 Then
                ' Deleting an Items row deletes its Docs rows through the cascade. Only DocID,
                ' DocDate and ID are required, and the remaining columns may be NULL.
                sc.CommandText = "CREATE TABLE Docs ( DocID Int NOT NULL PRIMARY KEY IDENTITY, DocDate datetime NOT NULL, ID Int NOT NULL references Items(ID) ON DELETE CASCADE , Name nvarchar(256), FileName nvarchar(256), FileType Int, Doc varbinary(max))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 21 adds a per-item document count to QCview.
            If version_old < 21 Then
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' Docs1 counts the Docs rows per item. COUNT in a subquery returns 0, not NULL,
                ' for items without any rows.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                        "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                                              "   (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                                              "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                  "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " & _
                                                   "  (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " & _
                                              " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Hide,  Items.ExcludeFromExport, " & _
                                              " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                                              " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate ,  Items.CategorySectorID, " & _
                                              " Items.CategoryCustomID, " & _
                                              " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                                              " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " & _
                                              " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                                              " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS InvestX, " & _
                                              " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS Invest, " & _
                                              " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX," & _
                                              " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS Dividends" & _
                                              " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                                              "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                                              "   (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                                              "    WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 22 adds Link2 and exposes it in QCview.
            If version_old < 22 Then
                ' Link2 is added the same way as Link in version 17. The ADD must come before the
                ' view is rebuilt, because CREATE View fails on a column that does not exist.
                sc.CommandText = "ALTER TABLE Items ADD Link2 NVarChar(max) NOT NULL DEFAULT ''" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                        "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                                              "   (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                                              "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                  "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/Hist_2.Quote*100 AS Volatility, " & _
                                                   "  (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " & _
                                              " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide,  Items.ExcludeFromExport, " & _
                                              " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                                              " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate ,  Items.CategorySectorID, " & _
                                              " Items.CategoryCustomID, " & _
                                              " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                                              " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " & _
                                              " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                                              " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS InvestX, " & _
                                              " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & "OR Type=" & 2 & ")) AS Invest, " & _
                                              " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX," & _
                                              " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS Dividends" & _
                                              " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                                              "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                                              "   (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                                              "    WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 23 changes the stored configuration, not the database.
            If version_old < 23 Then
                Try
                    ' Checks slots 0 to 4 of Config.Ticker_url. An index outside the array raises
                    ' an exception, which is logged and stops the loop.
                    For i = 0 To 4
                        ' A slot holding exactly this one URL is replaced with the other URL, and
                        ' the configuration file is saved right away, once per matching slot.
                        ' Slots with any other value, including a near match, are left alone.
                        If Config.Ticker_url(i) = "http://www.finanzkasper.de/index.php?id=32&type=334&feed_id=147&no_cache=1" Then
                            Config.Ticker_url(i) = "http://www.finanzkasper.de/index.php?id=66&type=100" : save_Configfile()
                        End If
                    Next
                Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 24 sets DockNewsPanel to True once, for databases coming from below 24. The
            ' block does not touch the database.
            If version_old < 24 Then
                DockNewsPanel = True
            End If

            If version_old < 25 Then
                ' HistSource is added as a NOT NULL Int with a default, so existing items get 0.
                ' If the column exists, the error is logged.
                sc.CommandText = "ALTER TABLE Items ADD HistSource Int Not Null Default 0" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If
            If version_old < 26 Then
                ' Version 26 only drops Currencies_Trigger, and only if sysobjects lists it.
                sc.CommandText = "if exists (select * from sysobjects where name = 'Currencies_Trigger') drop trigger Currencies_Trigger" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 27 rebuilds QCview with two small changes to version 22's text.
            If version_old < 27 Then
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' NULLIF(Hist_2.Quote,0) turns a quote of 0 into NULL, so Volatility becomes NULL
                ' instead of raising a division error for that item. For a quote of 50 with STDEV
                ' 2 it is still 4. The Trans filters also gain a space, giving Type=1 OR Type=2 in
                ' the generated SQL.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                        "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                                              "   (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                                              "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                  "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility, " & _
                                                   "  (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " & _
                                              " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide,  Items.ExcludeFromExport, " & _
                                              " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                                              " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  (SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))) AS CurRate ,  Items.CategorySectorID, " & _
                                              " Items.CategoryCustomID, " & _
                                              " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                                              " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " & _
                                              " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                                              " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & " OR Type=" & 2 & ")) AS InvestX, " & _
                                              " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & " OR Type=" & 2 & ")) AS Invest, " & _
                                              " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX," & _
                                              " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS Dividends" & _
                                              " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                                              "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                                              "   (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                                              "    WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            If version_old < 28 Then
                DockValuePanel = True  '//so that new users see the value panel after deleting their layout in 28
            End If

            ' Version 29 gives CurRate a fallback value in QCview.
            If version_old < 29 Then
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' CurRate is wrapped in COALESCE(...,1). An item whose currency has no CurHist
                ' rows, or whose CurID matches none, now reads rate 1 instead of NULL. The rest
                ' matches version 27.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                        "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                                              "   (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                                              "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                  "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility, " & _
                                                   "  (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " & _
                                              " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide,  Items.ExcludeFromExport, " & _
                                              " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                                              " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate ,  Items.CategorySectorID, " & _
                                              " Items.CategoryCustomID, " & _
                                              " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                                              " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " & _
                                              " (SELECT SUM(Shares) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                                              " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & " OR Type=" & 2 & ")) AS InvestX, " & _
                                              " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & " OR Type=" & 2 & ")) AS Invest, " & _
                                              " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX," & _
                                              " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS Dividends" & _
                                              " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                                              "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                                              "   (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                                              "    WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            If version_old < 30 Then '//add ON UPDATE CASCADE to Items_Server foreign key
                ' strEx carries the name found by each catalog lookup into the Drop Constraint
                ' that follows. It is replaced only when ExecuteScalar returns, so an exception in
                ' a lookup leaves the previous column's name in place.
                Dim strEx As String = ""
                '//first drop the Default constraints
                '//then re-add cacades (see config.rebuild)
                '//These are named hex values, so we must query for injection...
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN CategoryTypeID Int" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' Looks up the name of the default constraint on Items.CategoryTypeID in the dbo
                ' schema. A default added without a name gets a generated one, so the name must be
                ' read from sys.default_constraints before the constraint can be dropped.
                sc.CommandText = "SELECT cstr.name AS Name FROM   sys.tables AS tbl INNER JOIN  sys.all_columns AS clmns ON clmns.object_id = tbl.object_id INNER JOIN  sys.default_constraints AS cstr ON cstr.object_id = clmns.default_object_id WHERE        (tbl.name = N'Items') AND (SCHEMA_NAME(tbl.schema_id) = N'dbo') AND (clmns.name = N'CategoryTypeID')"
                ' If the column has no default, the query returns no row and strEx becomes
                ' Nothing.
                Try : strEx = sc.ExecuteScalar() : Catch ex As Exception : LogExc(ex) : End Try
                ' The name is bracketed with each ] doubled, as for the database name in version
                ' 6. With strEx Nothing or empty, the statement reads Drop Constraint [] and
                ' fails. The error is logged, and the new default is still attempted.
                sc.CommandText = "ALTER TABLE Items Drop Constraint [" & Replace(strEx, "]", "]]") & "]" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                ' DEFAULT Null gives NULL to rows inserted without this column. A column holds
                ' only one default, so this fails and is logged if the old one could not be
                ' dropped.
                sc.CommandText = "ALTER TABLE Items ADD DEFAULT Null FOR CategoryTypeID" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                ' CategoryRegionID, CategorySectorID and CategoryCustomID go through the same four
                ' steps, each lookup filtered by its own column name.
                sc.CommandText = "ALTER TABLE Items ALTER COLUMN CategoryRegionID Int" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "SELECT cstr.name AS Name FROM sys.tables AS tbl INNER JOIN  sys.all_columns AS clmns ON clmns.object_id = tbl.object_id INNER JOIN  sys.default_constraints AS cstr ON cstr.object_id = clmns.default_object_id WHERE (tbl.name = N'Items') AND (SCHEMA_NAME(tbl.schema_id) = N'dbo') AND (clmns.name = N'CategoryRegionID')"
                Try : strEx = sc.ExecuteScalar() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "ALTER TABLE Items Drop Constraint [" & Replace(strEx, "]", "]]") & "]" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "ALTER TABLE Items ADD DEFAULT Null FOR CategoryRegionID" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                sc.CommandText = "ALTER TABLE Items ALTER COLUMN CategorySectorID Int" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "SELECT cstr.name AS Name FROM   sys.tables AS tbl INNER JOIN  sys.all_columns AS clmns ON clmns.object_id = tbl.object_id INNER JOIN  sys.default_constraints AS cstr ON cstr.object_id = clmns.default_object_id WHERE        (tbl.name = N'Items') AND (SCHEMA_NAME(tbl.schema_id) = N'dbo') AND (clmns.name = N'CategorySectorID')"
                Try : strEx = sc.ExecuteScalar() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "ALTER TABLE Items Drop Constraint [" & Replace(strEx, "]", "]]") & "]" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "ALTER TABLE Items ADD DEFAULT Null FOR CategorySectorID" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                sc.CommandText = "ALTER TABLE Items ALTER COLUMN CategoryCustomID Int" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "SELECT cstr.name AS Name FROM   sys.tables AS tbl INNER JOIN  sys.all_columns AS clmns ON clmns.object_id = tbl.object_id INNER JOIN  sys.default_constraints AS cstr ON cstr.object_id = clmns.default_object_id WHERE        (tbl.name = N'Items') AND (SCHEMA_NAME(tbl.schema_id) = N'dbo') AND (clmns.name = N'CategoryCustomID')"
                Try : strEx = sc.ExecuteScalar() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "ALTER TABLE Items Drop Constraint [" & Replace(strEx, "]", "]]") & "]" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
                sc.CommandText = "ALTER TABLE Items ADD DEFAULT Null FOR CategoryCustomID" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try

                ' Rebuild_Database runs after all four category columns have been changed.
                Configform.Rebuild_Database()
            End If

            ' Version 31 changes only the Quantity column of QCview.
            If version_old < 31 Then
                sc.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview" : sc.ExecuteNonQuery()
                ' ROUND(SUM(Shares),7) rounds the summed share count to seven decimal places, so
                ' float leftovers from buys and sells that cancel out come out as 0. For example,
                ' 0.1 + 0.2 - 0.3 summed in float is about 5.6E-17 and rounds to 0.
                sc.CommandText = "CREATE View QCview AS SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote, " & _
                        "  (SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate < " & _
                                              "   (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last, " & _
                                              "  (SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                              "   (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx, " & _
                        " Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High, " & _
                                              "  (SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min, " & _
                                              "  (SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                              "   (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max, " & _
                  "   (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility, " & _
                                                   "  (SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 , " & _
                                              " Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  Items.Link,  Items.Link2,  Items.Hide,  Items.ExcludeFromExport, " & _
                                              " Items.Skip,  Items.StockExchange,  Items.ServerID,  Items.CategoryTypeID,  Items.CategoryRegionID, " & _
                                              " Items.DepotID,  Hist_2.QuoteDate,  Items.CurID,  COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate ,  Items.CategorySectorID, " & _
                                              " Items.CategoryCustomID, " & _
                                              " (SELECT SUM(Fee) FROM Trans WHERE  (ID = Items.ID)) AS FeesX, " & _
                                              " (SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  (ID = Items.ID)) AS Fees, " & _
                                              " (SELECT ROUND(SUM(Shares),7) FROM Trans WHERE (ID = Items.ID)) AS Quantity," & _
                                              " (SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & " OR Type=" & 2 & ")) AS InvestX, " & _
                                              " (SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 1 & " OR Type=" & 2 & ")) AS Invest, " & _
                                              " (SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS DividendsX," & _
                                              " (SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=" & 3 & ")) AS Dividends" & _
                                              " FROM Hist AS Hist_2 RIGHT OUTER JOIN " & _
                                              "  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) = " & _
                                              "   (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1 " & _
                                              "    WHERE      (ID = Items.ID)))" : Try : sc.ExecuteNonQuery() : Catch ex As Exception : LogExc(ex) : End Try
            End If

            ' Version 32 checks the actual type of Hist.Volume instead of relying on the version-9
            ' step, whose failure was only logged.
            If version_old < 32 Then
                Try
                    sc.CommandText = "SELECT DATA_TYPE FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = 'Hist') AND (COLUMN_NAME = 'Volume')"
                    ' INFORMATION_SCHEMA gives the type name in lower case, and Log records it
                    ' before any change.
                    Dim columntype As String = sc.ExecuteScalar : Log("Hist Table Volume Column is: " & columntype)
                    ' The comparison is with "int" exactly, so any other type, bigint included,
                    ' skips the change.
                    If columntype = "int" Then
                        sc.CommandText = "ALTER TABLE Hist ALTER COLUMN Volume BigInt" : sc.ExecuteNonQuery()
                        ' Reading the type again after the ALTER puts the new type in the log, so
                        ' the log shows whether the change took effect.
                        sc.CommandText = "SELECT DATA_TYPE FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = 'Hist') AND (COLUMN_NAME = 'Volume')"
                        columntype = sc.ExecuteScalar : Log("Hist Table Volume Column is now: " & columntype)
                    End If
                    ' Rebuild_Database runs whether or not the column changed. Any exception in
                    ' this block, including one from the rebuild, is dropped without logging, and
                    ' the version is still written.
                    Configform.Rebuild_Database()
                Catch ex As Exception
                End Try
            End If

            ' Reached only when no statement outside its own Try failed. The UPDATE has no WHERE,
            ' so every DBstatus row gets DBversion, and a later call with the same DBversion
            ' returns at the version check. For example, starting from 20 with DBversion 32,
            ' blocks 21 to 32 run and Version becomes 32.
            sc.CommandText = "Update DBstatus SET Version=" & DBversion : sc.ExecuteNonQuery()
            ' The log line records both ends of the upgrade that just completed.
            Log("DB modified. DB Version upgraded from " & version_old & " upto " & DBversion)

        Catch ex As SqlException
            ' SqlException, whether from the server or from the connection, is caught before the
            ' general handler, and both handlers only log. Steps that already ran stay applied,
            ' since no transaction wraps them, and the Version row keeps its old value. The next
            ' call then replays every block above that value, and the IF EXISTS checks and
            ' per-step Try blocks let replayed steps run again.
            LogExc(ex)
        Catch ex As Exception
            ' Any other exception type, such as one raised by Rebuild_Database outside a Try, is
            ' logged the same way and likewise leaves Version unchanged.
            LogExc(ex)
        Finally
            ' Closes the connection on every path, including the early Exit Sub and both Catch
            ' branches.
            conn.Close()
        End Try

    End Sub


End Module
