' Rebuilds the SQL Server schema from scratch and then reloads the form's typed dataset from it.
' Ini_DB drops the view and tables with children before parents, recreates the tables with seed
' rows, and creates QCview last because it reads from all of them. It then clears and saves the
' last server update setting and calls Fill_Tables, which fills each table adapter in turn and
' times the Fill_QC load. AutoUpdate_On arms Timer2 from Config, and Fill_QCview1 refreshes the
' QCview grid data while keeping the grid's focus and scroll position.
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted T-SQL literal, for example
    ''' O'Neil becomes O''Neil. The seed inserts below depend on this, because they build their SQL
    ''' by concatenation.
    ''' </summary>
    Private Function SqlLiteral(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Destroys all existing data. It runs a drop phase and a create phase, each with its own
    ''' connection open/close and its own Catch, so a failed drop still lets the create phase run.
    ''' The outer Try then wraps the config reset and the reload.
    ''' </summary>
    Private Sub Ini_DB()
        ' DoEvents pumps pending window messages so the UI can repaint before the long blocking
        ' SQL work starts.
        Application.DoEvents()
        Dim cmd As SqlClient.SqlCommand
        ' Becomes True only after every CREATE statement has run without an exception, and it
        ' gates the success log at the end.
        Dim DBok As Boolean = False
        Dim cnErzeugen As New SqlClient.SqlConnection(connectionString)
        ' One command object is reused for every statement; only CommandText changes between
        ' executions on the same connection.
        cmd = New SqlClient.SqlCommand("", cnErzeugen)
        Try
            Try

                Application.DoEvents()
                ' Empties every SqlClient connection pool, so the Open below gets a new physical
                ' connection instead of a pooled one.
                SqlClient.SqlConnection.ClearAllPools()
                cnErzeugen.Open()

                ' The drop order matters: QCview first because it reads every table, then CurHist,
                ' Hist, Trans and Docs before Items, Items before the tables it references, and
                ' Currencies before Servers. Dropping a referenced table earlier would fail on its
                ' foreign keys. The sysobjects check matches by name only, so each statement is a
                ' no-op when the object is absent.
                cmd.CommandText = "if exists (select * from sysobjects where name = 'QCview') drop view QCview"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'CurHist') drop table CurHist"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'Hist') drop table Hist"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'Trans') drop table Trans"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'Docs') drop table Docs"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'Items') drop table Items"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'Currencies') drop table Currencies"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'Depots') drop table Depots"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'Servers') drop table Servers"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'CategoryRegion') drop table CategoryRegion"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'CategoryType') drop table CategoryType"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'CategorySector') drop table CategorySector"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'CategoryCustom') drop table CategoryCustom"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'Config') drop table Config"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if exists (select * from sysobjects where name = 'DBstatus') drop table DBstatus"
                cmd.ExecuteNonQuery()
                ' Logged only when every drop succeeded; any exception jumps past this to the
                ' Catch blocks.
                Log(q(173))

            Catch sqlExc As SqlClient.SqlException
                ' A failed drop is logged and then ignored. The create phase still runs, and any
                ' CREATE TABLE on a table that still exists will raise and be logged there.
                LogExc(sqlExc)
            Catch exc As Exception
                LogExc(exc)
            Finally
                ' The connection is closed here, so the create phase below has to open it again.
                cnErzeugen.Close()
            End Try
            Application.DoEvents()
            Try 'New DB
                ' Reopened because the Finally above closed it after the drops.
                cnErzeugen.Open()
                Application.DoEvents()
                ' IDENTITY starts at 1 and exactly one row is inserted, so that row has ID 1, the
                ' row QCview reads for MinMax. MinMax defaults to 100 years before creation, so
                ' the view's Min and Max cover all stored history until the value is changed.
                ' DBversion is concatenated straight into the SQL.
                cmd.CommandText = "CREATE TABLE DBstatus (ID Int NOT NULL PRIMARY KEY IDENTITY ," & _
                                  "Version BIGINT NOT NULL, " & _
                                  "Created datetime NOT NULL DEFAULT GETDATE(), " & _
                                  "MinMax datetime NOT NULL DEFAULT DateAdd(YYYY,-100,Getdate())) " & _
                                  "INSERT DBstatus (Version) Values (" & DBversion & ")"
                cmd.ExecuteNonQuery()

                ' Depots has no seed rows. Items.DepotID cascades from it, so deleting a depot
                ' deletes its items and, through them, their Trans, Docs and Hist rows.
                cmd.CommandText = "CREATE TABLE Depots " & _
                  "(DepotID Int NOT NULL PRIMARY KEY IDENTITY ," & _
                  "DepotName NVarChar(64) NOT NULL, " & _
                  "Pos Int NOT NULL DEFAULT 0)"
                cmd.ExecuteNonQuery()

                ' IDENTITY (0,1) numbers the first insert 0. The q(160) value therefore gets CatID
                ' 0, and the other seven rows get 1 to 7. CategoryType, CategorySector and
                ' CategoryCustom use the same pattern, with q(160) as row 0 in each.
                cmd.CommandText = "CREATE TABLE CategoryRegion (CatID Int NOT NULL PRIMARY KEY IDENTITY (0,1)," & _
                                  "CategoryRegion NVarChar(64) NOT NULL) " & _
                                  " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlLiteral(q(160)) & "') " & _
                                  " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlLiteral(q(150)) & "') " & _
                                  " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlLiteral(q(151)) & "') " & _
                                  " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlLiteral(q(152)) & "') " & _
                                  " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlLiteral(q(153)) & "') " & _
                                  " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlLiteral(q(154)) & "') " & _
                                  " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlLiteral(q(155)) & "') " & _
                                  " INSERT CategoryRegion (CategoryRegion) Values ('" & SqlLiteral(q(156)) & "') "
                cmd.ExecuteNonQuery()
                ' Seven rows, CatID 0 to 6. q(145) is also the last row of CategorySector.
                cmd.CommandText = "CREATE TABLE CategoryType (CatID Int NOT NULL PRIMARY KEY IDENTITY (0,1)," & _
                     "CategoryType NVarChar(64) NOT NULL) " & _
                     " INSERT CategoryType (CategoryType) Values ('" & SqlLiteral(q(160)) & "') " & _
                     " INSERT CategoryType (CategoryType) Values ('" & SqlLiteral(q(140)) & "') " & _
                     " INSERT CategoryType (CategoryType) Values ('" & SqlLiteral(q(141)) & "') " & _
                     " INSERT CategoryType (CategoryType) Values ('" & SqlLiteral(q(142)) & "') " & _
                     " INSERT CategoryType (CategoryType) Values ('" & SqlLiteral(q(143)) & "') " & _
                     " INSERT CategoryType (CategoryType) Values ('" & SqlLiteral(q(144)) & "') " & _
                     " INSERT CategoryType (CategoryType) Values ('" & SqlLiteral(q(145)) & "') "
                cmd.ExecuteNonQuery()

                ' Fourteen rows, CatID 0 to 13.
                cmd.CommandText = "CREATE TABLE CategorySector (CatID Int NOT NULL PRIMARY KEY IDENTITY (0,1)," & _
                                  "CategorySector NVarChar(64) NOT NULL) " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(160)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(374)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(375)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(376)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(377)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(378)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(379)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(380)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(381)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(382)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(383)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(384)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(385)) & "') " & _
                                  " INSERT CategorySector (CategorySector) Values ('" & SqlLiteral(q(145)) & "') "
                cmd.ExecuteNonQuery()

                ' Seeded with only the row 0 entry, so any other custom categories must be
                ' inserted elsewhere.
                cmd.CommandText = "CREATE TABLE CategoryCustom (CatID Int NOT NULL PRIMARY KEY IDENTITY (0,1)," & _
                                  "CategoryCustom NVarChar(64) NOT NULL) " & _
                                  " INSERT CategoryCustom (CategoryCustom) Values ('" & SqlLiteral(q(160)) & "') "
                cmd.ExecuteNonQuery()

                ' Must exist before Currencies and Items, which both reference ServerID. ServerID
                ' starts at 1. Apart from the leading columns, the table holds eleven groups of
                ' six columns: String1 to 4, Html and Number, one group unprefixed and the others
                ' under the dd, dm, dy, th, tm, Vol, Open, Close, Low and High prefixes. All
                ' default to an empty string or 0. Thousand and Decimal default to '.' and ','.
                cmd.CommandText = "CREATE TABLE Servers (ZID Int NOT NULL DEFAULT 0," & _
                  "ServerID Int NOT NULL PRIMARY KEY IDENTITY," & _
                  "Name NVarChar(128) NOT NULL DEFAULT ''," & _
                  "URL NVarChar(512) NOT NULL DEFAULT ''," & _
                  "Comment NVarChar(1024) Not Null Default ''," & _
                  "Thousand NVarChar(1) Not Null Default '.'," & _
                  "Decimal NVarChar(1) Not Null Default ','," & _
                  "conv Bit NOT NULL DEFAULT 0," & _
                  "String1 NVarChar(30) " & _
                  " NOT NULL DEFAULT ''," & _
                  "String2 NVarChar(30) " & _
                  " NOT NULL DEFAULT ''," & _
                  "String3 NVarChar(30) " & _
                  " NOT NULL DEFAULT ''," & _
                  "String4 NVarChar(30) " & _
                  " NOT NULL DEFAULT ''," & _
                  "Html Int NOT NULL DEFAULT 0," & _
                  "Number Int NOT NULL DEFAULT 0," & _
                  "dd_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dd_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dd_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dd_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dd_Html Int NOT NULL DEFAULT 0," & _
                  "dd_Number Int NOT NULL DEFAULT 0," & _
                  "dm_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dm_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dm_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dm_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dm_Html Int NOT NULL DEFAULT 0," & _
                  "dm_Number Int NOT NULL DEFAULT 0," & _
                  "dy_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dy_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dy_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dy_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "dy_Html Int NOT NULL DEFAULT 0," & _
                  "dy_Number Int NOT NULL DEFAULT 0," & _
                  "th_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "th_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "th_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "th_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "th_Html Int NOT NULL DEFAULT 0," & _
                  "th_Number Int NOT NULL DEFAULT 0," & _
                  "tm_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "tm_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "tm_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "tm_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "tm_Html Int NOT NULL DEFAULT 0," & _
                  "tm_Number Int NOT NULL DEFAULT 0," & _
                  "Vol_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Vol_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Vol_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Vol_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Vol_Html Int NOT NULL DEFAULT 0," & _
                  "Vol_Number Int NOT NULL DEFAULT 0," & _
                  "Open_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Open_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Open_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Open_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Open_Html Int NOT NULL DEFAULT 0," & _
                  "Open_Number Int NOT NULL DEFAULT 0," & _
                  "Close_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Close_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Close_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Close_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Close_Html Int NOT NULL DEFAULT 0," & _
                  "Close_Number Int NOT NULL DEFAULT 0," & _
                  "Low_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Low_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Low_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Low_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "Low_Html Int NOT NULL DEFAULT 0," & _
                  "Low_Number Int NOT NULL DEFAULT 0," & _
                  "High_String1 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "High_String2 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "High_String3 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "High_String4 NVarChar(30)" & _
                  " NOT NULL DEFAULT ''," & _
                  "High_Html Int NOT NULL DEFAULT 0," & _
                  "High_Number Int NOT NULL DEFAULT 0)"
                cmd.ExecuteNonQuery()


                ' IDENTITY (0,1) gives EUR CurID 0, USD 1 and GBP 2. Items.CurID defaults to 0 and
                ' therefore points at EUR. EUR is inserted without a Symbol, so its Symbol is
                ' NULL.
                cmd.CommandText = "CREATE TABLE Currencies (CurID Int NOT NULL PRIMARY KEY " & _
                                  "IDENTITY (0,1) ,Currency NVarChar(3) NOT NULL," & _
                                  "AutoUpdate Bit NOT NULL Default 0,Symbol NVarChar(16),ServerID Int REFERENCES Servers(ServerID)) " & _
                                  "INSERT Currencies (Currency) " & _
                                  "Values ('EUR') " & _
                                  " INSERT Currencies (Currency,Symbol) Values ('USD','USD') " & _
                                  " INSERT Currencies (Currency,Symbol) Values ('GBP','GBP') "

                cmd.ExecuteNonQuery()

                ' The seed quotes look up CurID by currency code instead of hard-coding it. The
                ' unique index allows one quote per currency per timestamp, so inserting a second
                ' rate for the same CurID and QuoteDate fails.
                cmd.CommandText = "CREATE TABLE CurHist (CurHistID Int NOT NULL PRIMARY KEY IDENTITY, " & _
                                   "CurID Int NOT NULL references Currencies(CurID)  ON DELETE CASCADE, " & _
                                   "QuoteDate datetime NOT NULL, " & _
                                   "Quote float NOT NULL) " & _
                                   "CREATE UNIQUE INDEX Quote_IDX ON CurHist (CurID, QuoteDate) " & _
                                   "INSERT INTO CurHist (CurID, QuoteDate, Quote) SELECT CurID,'20000101 23:00:00',1 FROM Currencies WHERE Currency='EUR' " & _
                                   " INSERT INTO CurHist (CurID, QuoteDate, Quote) SELECT CurID,'20000101 23:00:00',0.6 FROM Currencies WHERE Currency='USD' " & _
                                   " INSERT INTO CurHist (CurID, QuoteDate, Quote) SELECT CurID,'20000101 23:00:00',1.5 FROM Currencies WHERE Currency='GBP' "

                cmd.ExecuteNonQuery()

                ' The category, server and currency references are nullable, so an item can exist
                ' without them. Only DepotID cascades on delete. Deleting a referenced category,
                ' server or currency row is refused while items still point at it.
                cmd.CommandText = "CREATE TABLE Items (ID Int NOT NULL PRIMARY KEY IDENTITY," & _
                                  "Item NVarChar(64) Not Null Default ''," & _
                                  "WKN NVarChar(16) Not Null Default ''," & _
                                  "ISIN NVarChar(16) Not Null Default ''," & _
                                  "TICKER NVarChar(16) Not Null Default ''," & _
                                  "CurID int REFERENCES Currencies(CurID) DEFAULT 0," & _
                                  "SL Float," & _
                                  "SB Float," & _
                                  "Comments Nvarchar(max) Not Null Default ''," & _
                                  "Link Nvarchar(max) Not Null Default ''," & _
                                  "Link2 Nvarchar(max) Not Null Default ''," & _
                                  "Hide bit NOT NULL DEFAULT 0," & _
                                  "ExcludeFromExport bit NOT NULL DEFAULT 0," & _
                                  "Skip bit NOT NULL DEFAULT 0," & _
                                  "StockExchange Int," & _
                                  "HistSource Int Not Null Default 0," & _
                                  "ServerID Int REFERENCES Servers(ServerID)," & _
                                  "CategoryTypeID Int REFERENCES CategoryType(CatID)," & _
                                  "CategoryRegionID Int REFERENCES CategoryRegion(CatID)," & _
                                  "CategorySectorID Int REFERENCES CategorySector(CatID)," & _
                                  "CategoryCustomID Int REFERENCES CategoryCustom(CatID)," & _
                                  "DepotID Int References Depots(DepotID) ON DELETE CASCADE)"
                cmd.ExecuteNonQuery()

                ' Each transaction belongs to one item and is removed with it. CurrencyRate
                ' defaults to 1 and Fee to 0, so a row inserted without them contributes its plain
                ' amounts to the view's converted sums.
                cmd.CommandText = "CREATE TABLE Trans (TransID Int NOT NULL PRIMARY KEY " & _
                                  "IDENTITY,ID Int NOT NULL references Items(ID) ON DELETE CASCADE ," & _
                                  "TransDate datetime NOT NULL,Type TinyInt NOT NULL,Shares float," & _
                                  "Price float,CurrencyRate float NOT NULL DEFAULT 1,Fee float NOT NULL DEFAULT 0)"
                cmd.ExecuteNonQuery()


                ' Stores the document bytes in Doc. QCview counts these rows per item as Docs1.
                cmd.CommandText = "CREATE TABLE Docs ( DocID Int NOT NULL PRIMARY KEY IDENTITY," & _
                                  " DocDate datetime NOT NULL," & _
                                  " ID Int NOT NULL references Items(ID) ON DELETE CASCADE ," & _
                                  " Name nvarchar(256)," & _
                                  " FileName nvarchar(256)," & _
                                  " FileType Int," & _
                                  " Doc varbinary(max))"
                cmd.ExecuteNonQuery()


                ' The unique (ID, QuoteDate) index allows at most one quote per item per
                ' timestamp. That is what lets QCview match the latest Hist row to exactly one row
                ' per item.
                cmd.CommandText = "CREATE TABLE Hist (HistID Int NOT NULL PRIMARY KEY IDENTITY, " & _
                                  "ID Int NOT NULL references Items(ID)  ON DELETE CASCADE, " & _
                                  "QuoteDate datetime NOT NULL, " & _
                                  "Quote float NOT NULL, " & _
                                  "Volume BigInt, " & _
                                  "Open1 float, Close1 float, " & _
                                  "Low float, High float) " & _
                                  " CREATE UNIQUE INDEX Quote_IDX ON Hist (ID, QuoteDate)"
                cmd.ExecuteNonQuery()


                ' Builds one row per item. The RIGHT OUTER JOIN keeps items with no history, and
                ' the COALESCE(...,0) test matches them because both sides become 0, leaving their
                ' quote columns NULL. Last is the quote at the latest date before the newest one,
                ' while Lastx is the newest quote dated before today. Volatility is the one-year
                ' STDEV divided by the current quote, times 100: a STDEV of 2 on a quote of 40
                ' gives 5. NULLIF turns a zero quote into NULL instead of a division error.
                cmd.CommandText = "CREATE View QCview AS " & _
                                  "SELECT     Items.ID,  Items.Item,  Items.WKN,  Items.ISIN,  Items.TICKER,  Hist_2.Quote,   " & _
                                  "(SELECT     Quote FROM Hist AS Hist_4 WHERE (ID = Items.ID) AND (QuoteDate =  " & _
                                  "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate <  " & _
                                  "                                         (SELECT     MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_2 WHERE (ID = Items.ID)))))) AS Last,   " & _
                                  "(SELECT     Quote FROM Hist AS Hist_5 WHERE (ID = Items.ID) AND (QuoteDate = " & _
                                  "                                 (SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (DATEDIFF(day, QuoteDate, GETDATE()) > 0)))) AS Lastx,  Hist_2.Volume,  Hist_2.Open1,  Hist_2.Close1,  Hist_2.Low,  Hist_2.High,  " & _
                                  " (SELECT     MIN(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52Low,   " & _
                                  "(SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_6 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE()))) AS W52High,   " & _
                                  "(SELECT     MIN(Quote) AS Expr1 FROM Hist WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                  "                                (SELECT MinMax FROM DBstatus WHERE (ID = 1)))) AS Min,   " & _
                                  "(SELECT     MAX(Quote) AS Expr1 FROM Hist AS Hist_3 WHERE (ID = Items.ID) AND (QuoteDate > " & _
                                  "                                (SELECT MinMax FROM  DBstatus AS DBstatus_1 WHERE (ID = 1)))) AS Max,   " & _
                                  " (SELECT     STDEV(Quote) AS Expr1 FROM Hist AS Hist_7 WHERE (ID = Items.ID) AND (QuoteDate > DATEADD(YYYY, - 1, GETDATE())))/NULLIF(Hist_2.Quote,0)*100 AS Volatility,   " & _
                                  "(SELECT     count(DocID) FROM Docs WHERE (ID = Items.ID)) AS Docs1 ,  Items.SL,  Items.SB,  0 AS APR,  Items.Comments,  " & _
                                  "Items.Link,  Items.Link2,  Items.Hide,  Items.ExcludeFromExport,  Items.Skip,  Items.StockExchange,  Items.ServerID,  " & _
                                  "Items.CategoryTypeID,  Items.CategoryRegionID,  Items.DepotID,  Hist_2.QuoteDate,  Items.CurID, " & _
                                  " COALESCE((SELECT Quote FROM CurHist WHERE (CurID = Items.CurID) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = Items.CurID))),1) AS CurRate ,  Items.CategorySectorID,  Items.CategoryCustomID,  (SELECT SUM(Fee) FROM Trans WHERE  " & _
                                  "(ID = Items.ID)) AS FeesX,  " & _
                                  "(SELECT SUM(Fee*CurrencyRate) FROM Trans WHERE  " & _
                                  "(ID = Items.ID)) AS Fees,  " & _
                                  "(SELECT ROUND(SUM(Shares),7) FROM Trans WHERE (ID = Items.ID)) AS Quantity,  " & _
                                  "(SELECT SUM(Shares*Price+Fee) FROM Trans WHERE (ID = Items.ID) AND (Type=1 OR Type=2)) AS InvestX,  " & _
                                  "(SELECT SUM(Shares*Price*CurrencyRate+Fee*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=1 OR Type=2)) AS Invest,  " & _
                                  "(SELECT SUM(Price) FROM Trans WHERE (ID = Items.ID) AND (Type=3)) AS DividendsX,  " & _
                                  "(SELECT SUM(Price*CurrencyRate) FROM Trans WHERE (ID = Items.ID) AND (Type=3)) AS Dividends  " & _
                                  "FROM Hist AS Hist_2 RIGHT OUTER JOIN  Items ON Hist_2.ID = Items.ID WHERE (COALESCE (Hist_2.QuoteDate, 0) =  " & _
                                  "                          (SELECT   COALESCE(MAX(QuoteDate),0) AS Expr1 FROM Hist AS Hist_1  " & _
                                  "                            WHERE      (ID = Items.ID)))"

                ' In the view, the X columns are sums in the item's own currency, and the others
                ' multiply each row by its CurrencyRate. For example, Shares 10, Price 20, Fee 5
                ' and CurrencyRate 0.5 give InvestX 205 and Invest 102.5. Invest only counts Type
                ' 1 and 2 rows, and Dividends only counts Type 3 rows, where Price holds the
                ' amount. CurRate falls back to 1 when the item's currency has no CurHist rows.
                cmd.ExecuteNonQuery()

                ' Closing here and again in Finally is harmless, because SqlConnection.Close does
                ' nothing on a connection that is already closed.
                cnErzeugen.Close()
                ' Reached only if every CREATE statement succeeded; any exception skips this and
                ' leaves DBok False.
                DBok = True

            Catch sqlExc As SqlClient.SqlException
                LogExc(sqlExc)
            Catch exc As Exception
                LogExc(exc)
            Finally
                cnErzeugen.Close()
            End Try
            ' Cleared and saved whether or not the create phase succeeded.
            Config.LastServerUpdate = ""
            save_Configfile()

            Check_Servers()
            ' Tables are refilled even when DBok is False. Errors are not raised, because the
            ' outer Catch logs and swallows everything.
            Fill_Tables()
            ' The success message needs DBok, so a partial rebuild reports only the errors LogExc
            ' recorded.
            If DBok Then Log(q(174)) ' new DB generated
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counter is set before Timer2 is enabled, so the timer starts from the configured
    ''' Config.autoupdatetime value each time this is called.
    ''' </summary>
    Public Sub AutoUpdate_On()
        Counter = Config.autoupdatetime
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads each dataset table from the database, advancing the splash progress to 7, 8 and 9 as
    ''' it goes. Tabs runs only after all the loads.
    ''' </summary>
    Public Sub Fill_Tables()
        ' With Resume Next, any Fill that fails, for example against a missing table after a
        ' failed rebuild, is skipped silently. The remaining loads, the progress updates and the
        ' timing log still run.
        On Error Resume Next
        Me.ItemsTableAdapter.Fill(Me.QCDataSet.Items)
        Me.DepotsTableAdapter.Fill(Me.QCDataSet.Depots)
        SplashScreen1.Prog.EditValue = 7
        Me.CategoryRegionTableAdapter.Fill(Me.QCDataSet.CategoryRegion)
        Me.CategoryTypeTableAdapter.Fill(Me.QCDataSet.CategoryType)
        Me.CategorySectorTableAdapter.Fill(Me.QCDataSet.CategorySector)
        Me.CategoryCustomTableAdapter.Fill(Me.QCDataSet.CategoryCustom)
        Me.CurrenciesTableAdapter.Fill(Me.QCDataSet.Currencies)
        Me.ServersTableAdapter.Fill(Me.QCDataSet.Servers)
        Me.DocsTableAdapter1.Fill(Me.QCDataSet.Docs)
        SplashScreen1.Prog.EditValue = 8

        ' Now is taken before Fill_QC so the log shows that call's wall time. For example, 1234 ms
        ' is formatted as "1.234 s", and 1500 ms as "1.5 s".
        Dim xt = Now
        Fill_QC()
        SplashScreen1.Prog.EditValue = 9
        Log("QC Table loading: " & Format((Now - xt).TotalMilliseconds / 1000, "0.### s"))
        Tabs()
    End Sub

    ''' <summary>
    ''' Refills the QCview table from the database while keeping the grid on the same focused row
    ''' and scroll position.
    ''' </summary>
    Public Sub Fill_QCview1()

        ' If the Fill fails, Resume Next still runs the two restore lines, so the grid position is
        ' reapplied to the existing data.
        On Error Resume Next
        ' The focus and top row are saved before the refill because reloading the data resets
        ' them.
        Dim r As Long = GridView1.FocusedRowHandle
        Dim t As Long = GridView1.TopRowIndex
        Me.QCviewTableAdapter.Fill(Me.QCDataSet.QCview)
        ' Restores the saved positions by handle and index, not by record, so if the refill
        ' changes row order the focus lands on whatever row now holds that position.
        GridView1.FocusedRowHandle = CInt(r)
        GridView1.TopRowIndex = CInt(t)
    End Sub

End Class
