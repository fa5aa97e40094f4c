Imports System.Reflection
Imports System.Windows.Forms
Imports QC1x

' The database jobs of the program on the SQL Server stand-in, on the shared Start fixture: building
' a fresh database, upgrading an older one, backup and restore, writing a quote, and the QCview
' figures the main grid shows. Delete_Intraday is covered by StartJobsTests
' (Thin_intraday_keeps_the_last_quote_of_each_day).
<Collection("Start")>
Public Class DatabaseTests

    Private ReadOnly f As StartFixture

    Public Sub New(fixture As StartFixture)
        f = fixture
        f.Answer = Nothing
        ' kernel32's Beep is not there under Mono.
        Config.KeyClick = False
        Config.ResultClick = False
    End Sub

    Private Function NewItem(name As String, Optional curID As Integer = 0) As Integer
        f.Exec("INSERT Depots (DepotName,Pos) VALUES ('D" & name & "',99)")
        Dim depot As Integer = CInt(f.Scalar("SELECT MAX(DepotID) FROM Depots"))
        f.Exec("INSERT Items (DepotID,Item,WKN,CurID,Hide,Skip,ExcludeFromExport) VALUES (" & depot & ",'" & name & "','W" & name & "'," & curID & ",0,0,0)")
        Return CInt(f.Scalar("SELECT MAX(ID) FROM Items"))
    End Function

    ' Subs is a module of the program (Friend), so its subs are called by name.
    Private Shared Sub RunSubs(name As String)
        GetType(Start).Assembly.GetType("QC1x.Subs").GetMethod(name).Invoke(Nothing, Nothing)
    End Sub

    ' As on SQL Server, the column's default constraint goes first.
    Private Sub DropColumn(column As String)
        Dim constraint As Object = f.Scalar("SELECT cstr.name FROM sys.tables AS tbl INNER JOIN sys.all_columns AS clmns ON clmns.object_id = tbl.object_id INNER JOIN sys.default_constraints AS cstr ON cstr.object_id = clmns.default_object_id WHERE tbl.name = N'Items' AND clmns.name = N'" & column & "'")
        f.Exec("ALTER TABLE Items DROP CONSTRAINT [" & CStr(constraint) & "]")
        f.Exec("ALTER TABLE Items DROP COLUMN " & column)
    End Sub

    ' What the log gets while job runs.
    Private Function Logged(job As Action) As String
        Dim before As Long = If(File.Exists(Module1.file_Log), New FileInfo(Module1.file_Log).Length, 0)
        f.Ui(job)
        Using s As New FileStream(Module1.file_Log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            s.Seek(before, SeekOrigin.Begin)
            Return New StreamReader(s).ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub Fresh_database_is_current_for_ALTERDB()
        NewItem("Dropped")
        f.Ui(Sub() f.CallPrivate("Ini_DB"))
        Assert.Equal(0, CInt(f.Scalar("SELECT COUNT(*) FROM Items")))
        Assert.Equal(CLng(DBversion), CLng(f.Scalar("SELECT Version FROM DBstatus")))
        Assert.Equal(q(160), f.Scalar("SELECT CategoryRegion FROM CategoryRegion WHERE CatID=0"))
        Assert.Equal(0.6, CDbl(f.Scalar("SELECT Quote FROM CurHist INNER JOIN Currencies ON CurHist.CurID=Currencies.CurID WHERE Currency='USD'")))

        Dim log As String = Logged(Sub() RunSubs("ALTERDB"))
        Assert.Contains("DB Version: " & DBversion & ". Required: " & DBversion, log)
        Assert.DoesNotContain("DB modified", log)
        Assert.DoesNotContain(" - EXC - ", log)
    End Sub

    <Fact>
    Public Sub ALTERDB_upgrades_a_version_21_database()
        ' Version 21: no Link2 (step 22) and no HistSource (step 25) yet, and a view without Link2.
        Dim id As Integer = NewItem("Old21")
        f.Exec("DROP VIEW QCview")
        DropColumn("Link2")
        DropColumn("HistSource")
        f.Exec("UPDATE DBstatus SET Version=21")

        Dim log As String = Logged(Sub() RunSubs("ALTERDB"))
        Assert.Contains("DB modified. DB Version upgraded from 21 upto " & DBversion, log)
        Assert.Equal(CLng(DBversion), CLng(f.Scalar("SELECT Version FROM DBstatus")))
        Assert.Equal("", f.Scalar("SELECT Link2 FROM Items WHERE ID=" & id))
        Assert.Equal(0, CInt(f.Scalar("SELECT HistSource FROM Items WHERE ID=" & id)))
        Assert.Equal("Old21", f.Scalar("SELECT Item FROM QCview WHERE ID=" & id))
    End Sub

    <Fact>
    Public Sub Restore_brings_back_the_backed_up_rows()
        Dim id As Integer = NewItem("Saved")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",10,'20240102 10:00:00')")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",11,'20240103 10:00:00')")
        Dim folder As String = Path.Combine(f.Data, "backup")
        Directory.CreateDirectory(folder)
        Config.Backup_Directory = folder
        f.Ui(Sub() RunSubs("QCbackup"))
        Dim bak As String = Directory.GetFiles(folder, "QC_*.bak").Single()

        f.Exec("DELETE FROM Hist WHERE ID=" & id)
        f.Exec("UPDATE Items SET Item='Changed' WHERE ID=" & id)
        f.Answer = StartFixture.OpenFile(bak)
        f.Ui(Sub() RunSubs("QCrestore"))

        Assert.Equal(2, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
        Assert.Equal("Saved", f.Scalar("SELECT Item FROM Items WHERE ID=" & id))
        Assert.NotNull(f.Form.QCDataSet.QCview.FindById(id))
    End Sub

    <Fact>
    Public Sub Write_Hist_inserts_then_updates_the_same_date()
        Dim id As Integer = NewItem("Written")
        f.Ui(Sub() f.Form.Fill_Tables())
        Dim row As QCDataSet.QCviewRow = f.Form.QCDataSet.QCview.FindById(id)
        Dim first As String = Nothing, second As String = Nothing
        f.Ui(Sub()
                 first = f.Form.Write_Hist(row, 10.5, #1/2/2024 10:00:00 AM#, 1000, 10, -1, -1, -1)
                 second = f.Form.Write_Hist(row, 11.25, #1/2/2024 10:00:00 AM#, 2000, 0, -1, -1, -1)
             End Sub)
        Assert.Equal("ok", first)
        Assert.Equal(q(515), second)
        Assert.Equal(1, CInt(f.Scalar("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
        Assert.Equal(11.25, CDbl(f.Scalar("SELECT Quote FROM Hist WHERE ID=" & id)))
        Assert.Equal(2000L, CLng(f.Scalar("SELECT Volume FROM Hist WHERE ID=" & id)))
        ' On the update a 0 is written too; the insert leaves it out.
        Assert.Equal(0.0, CDbl(f.Scalar("SELECT Open1 FROM Hist WHERE ID=" & id)))
    End Sub

    <Fact>
    Public Sub Grid_shows_the_QCview_figures_of_a_buy_and_a_sell()
        Dim id As Integer = NewItem("Traded", 1)
        Dim depot As Integer = CInt(f.Scalar("SELECT DepotID FROM Items WHERE ID=" & id))
        f.Exec("INSERT CurHist (CurID,QuoteDate,Quote) VALUES (1,'20240103 12:00:00',0.5)")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee,CurrencyRate) VALUES (" & id & ",'20240101 09:00:00',1,10,20,5,0.5)")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee,CurrencyRate) VALUES (" & id & ",'20240102 09:00:00',2,-4,25,1,0.5)")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",28,'20240102 17:00:00')")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & id & ",30,'20240103 17:00:00')")
        f.Ui(Sub() f.Form.Fill_Tables())

        Dim cells As New Dictionary(Of String, Double)
        f.SelectDepot(depot)
        f.Ui(Sub()
                 Dim view As DevExpress.XtraGrid.Views.Grid.GridView = f.Member("GridView1")
                 For r As Integer = 0 To view.RowCount - 1
                     If CInt(view.GetRowCellValue(r, view.Columns("ID"))) = id Then
                         For Each c As String In {"Quote", "Last", "Quantity", "InvestX", "Invest", "CurRate", "Value", "Gain", "ChangeId"}
                             cells(c) = CDbl(view.GetRowCellValue(r, view.Columns(c)))
                         Next
                     End If
                 Next
             End Sub)
        Assert.Equal(30.0, cells("Quote"))
        Assert.Equal(28.0, cells("Last"))
        Assert.Equal(6.0, cells("Quantity"))
        Assert.Equal(106.0, cells("InvestX"))
        Assert.Equal(53.0, cells("Invest"))
        Assert.Equal(0.5, cells("CurRate"))
        Assert.Equal(90.0, cells("Value"))
        Assert.Equal(37.0, cells("Gain"))
        Assert.Equal(6.0, cells("ChangeId"))

        ' APR: 10 bought at 100 two years ago and 10 more at 110 a year ago, 121 now. The later
        ' 1100 counts for the half of the two years that it was held.
        Dim held As Integer = NewItem("Held")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & held & ",'" & Format(Now.AddDays(-730), "yyyyMMdd HH:mm:ss") & "',1,10,100,0)")
        f.Exec("INSERT Trans (ID,TransDate,Type,Shares,Price,Fee) VALUES (" & held & ",'" & Format(Now.AddDays(-365), "yyyyMMdd HH:mm:ss") & "',1,10,110,0)")
        f.Exec("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & held & ",121,'" & Format(Now, "yyyyMMdd HH:mm:ss") & "')")
        Dim apr As Double
        f.Ui(Sub()
                 f.Form.Fill_Tables()
                 apr = f.Form.QCDataSet.QCview.FindByID(held).APR
             End Sub)
        Assert.Equal(((1 + 320 / 1550) ^ 0.5 - 1) * 100, apr, 6)
    End Sub

End Class
