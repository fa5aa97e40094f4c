' Maintains depots, items, currencies and quote history for the Start form against a SQL Server
' database, and imports a depot file. Each database routine opens its own SqlConnection from
' connectionString and closes it before the dataset adapters and views are refilled. The import
' adds one Depots row, then reads fixed-length records from the chosen .qci file. For each record
' it inserts an Items row, Trans rows from a matching .qct file and Hist rows from a matching .qch
' file. Write_Hist writes a single quote by trying an INSERT and, if that collides with an
' existing row, running an UPDATE.
Imports DevExpress.XtraCharts
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Local
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Delete_Item"
    ''' <summary>
    ''' Deletes the Items row whose ID sits in the focused grid row, after the user confirms. A
    ''' negative FocusedRowHandle means no data row is focused; in that case q(442) is logged and
    ''' nothing is sent to the database.
    ''' </summary>
    Private Sub Delete_Item(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem15.ItemClick

        Dim r As Integer
        Dim Command As SqlCommand
        Dim connection As SqlConnection

        connection = New SqlConnection(connectionString)
        Command = New SqlCommand("", connection)

        If GridView1.FocusedRowHandle >= 0 Then
            ' The ID is read as display text and converted to Long by implicit conversion.
            Dim itemID As Long = GridView1.GetRowCellDisplayText(GridView1.FocusedRowHandle, colID)
            Dim itemName As String = GridView1.GetRowCellDisplayText(GridView1.FocusedRowHandle, colItem)
            If XtraMessageBox.Show(q(212) + itemName + "?", "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then

                Try
                    connection.Open()
                    Try
                        Command.CommandText = "DELETE FROM Items WHERE ID=" & itemID & ""
                        r = Command.ExecuteNonQuery()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' The refill, Fill_QC and logging run even when the DELETE threw, because the
                    ' inner Catch swallows the error, so the grid is reloaded from the database
                    ' either way.
                    connection.Close()
                    ItemsTableAdapter.Fill(QCDataSet.Items)
                    Fill_QC()
                    ' r is the affected row count: 1 for a deleted row, and 0 if no row matched or
                    ' the DELETE failed, since r keeps its default.
                    LogSQL(r, Command.CommandText)
                    Log(r.ToString + " " + q(213))

                    ResultClick()
                Catch ex As Exception
                    LogExc(ex)
                End Try
            End If
        Else
            LogErr(q(442))
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Releasing the right button anywhere over the grid opens PopupMenu1 at the cursor's screen
    ''' position.
    ''' </summary>
    Private Sub GridControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseUp
        If e.Button = MouseButtons.Right Then
            PopupMenu1.ShowPopup(Cursor.Position)
        End If
    End Sub

#Region "Update Item"
    ''' <summary>
    ''' The focused row handle is passed unchecked to Download_Update_Item, between WaitOn and
    ''' WaitOff. Focus then goes back to the grid.
    ''' </summary>
    Private Sub BarButtonItem17_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem17.ItemClick
        WaitOn()
        Download_Update_Item(GridView1.FocusedRowHandle)
        ResultClick()
        WaitOff()
        GridControl1.Focus()
    End Sub
#End Region

#Region "Update Currencies"
    ''' <summary>
    ''' The adapter sends every pending insert, update and delete in QCDataSet.Currencies and
    ''' returns the number of rows affected. Fill_QC runs only if that Update succeeds.
    ''' </summary>
    Private Sub UpdateCurrencies()
        Dim r As Integer

        Try
            r = CurrenciesTableAdapter.Update(QCDataSet.Currencies)
            LogSQL(r, "UpdateCurrencies")
            Fill_QC()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
#End Region

#Region "Write History"
    ''' <summary>
    ''' Returns "ok" after a fresh INSERT, q(515) after an UPDATE of an existing row, and otherwise
    ''' a rejection text or an exception message.
    ''' </summary>
    Public Function Write_Hist(ByRef Itemsrow As QCDataSet.QCviewRow, ByVal Quote As Double, ByVal QuoteDate As Date, ByVal Vol As Long, _
                               ByVal Open1 As Double, ByVal Close1 As Double, ByVal Low As Double, ByVal High As Double) As String

        'method: update || insert
        Dim r As Integer
        Dim Command As SqlCommand
        Dim connection As SqlConnection

        connection = New SqlConnection(connectionString)
        Command = New SqlCommand("", connection)

        ' Both checks return without touching the database. At noon, for example, a QuoteDate of
        ' 11:00 tomorrow passes, while 13:00 tomorrow is rejected; a Quote of 0 or less is
        ' rejected as well.
        If QuoteDate > DateAdd(DateInterval.Day, 1, Now()) Then Return q(549) + " (" + CStr(QuoteDate) + ")"
        If Quote <= 0 Then Return q(603) + " (" + CStr(Quote) + ")"

        Dim lst1, lst2 As String
        Try
            ' The column list and the value list are built in parallel, so each optional column is
            ' added together with its value. Vol is included when it is 0 or more, and the price
            ' fields only when they are above 0. Str always writes a period as the decimal
            ' separator, whatever the culture.
            lst1 = ("INSERT Hist (ID,Quote,QuoteDate")
            lst2 = (") Values (" & Itemsrow.Id & "," & Str(Quote) & ",'" & Format(QuoteDate, "yyyyMMdd HH:mm:ss") & "'")
            If Vol >= 0 Then
                lst1 += (",Volume")
                lst2 += ("," & Str(Vol))
            End If
            If Open1 > 0 Then
                lst1 += (",Open1")
                lst2 += ("," & Str(Open1))
            End If
            If Close1 > 0 Then
                lst1 += (",Close1")
                lst2 += ("," & Str(Close1))
            End If
            If Low > 0 Then
                lst1 += (",Low")
                lst2 += ("," & Str(Low))
            End If
            If High > 0 Then
                lst1 += (",High")
                lst2 += ("," & Str(High))
            End If
            Command.CommandText = lst1 + lst2 + ")"

            connection.Open()
            r = Command.ExecuteNonQuery()
            Log(q(218) & " (" & Itemsrow.Item & ")")
            Return "ok"
        Catch sqlex As SqlException
            'quotedate with same id allready in database
            'update it:
            Write_Hist = sqlex.Message
            ' SQL Server raises 2601 for a duplicate key in a unique index; here that is a row
            ' with the same ID and QuoteDate. The UPDATE uses >= 0 rather than the > 0 used on
            ' insert, so an Open1, Close1, Low or High of 0 overwrites the stored value.
            If sqlex.Number = 2601 Then
                Command.CommandText = "UPDATE Hist SET Quote=" & Str(Quote)
                If Vol >= 0 Then Command.CommandText += ",Volume=" & Str(Vol)
                If Open1 >= 0 Then Command.CommandText += ",Open1=" & Str(Open1)
                If Close1 >= 0 Then Command.CommandText += ",Close1=" & Str(Close1)
                If Low >= 0 Then Command.CommandText += ",Low=" & Str(Low)
                If High >= 0 Then Command.CommandText += ",High=" & Str(High)
                Command.CommandText += " WHERE ID=" & Itemsrow.Id & " AND QuoteDate='" & Format(QuoteDate, "yyyyMMdd HH:mm:ss") & "'"
                Try
                    ' The connection is still open from the failed INSERT, because Finally has not
                    ' run yet.
                    Command.ExecuteNonQuery()
                    Write_Hist = q(515)
                    Log(q(515) & " (" & Itemsrow.Item & ")")
                Catch cpex As Exception
                    Write_Hist = cpex.Message
                End Try
            End If
        Catch ex As Exception
            Write_Hist = ex.Message
        Finally
            connection.Close()
        End Try

    End Function
#End Region

#Region "Items Row Double Click"
    Private Sub BarButtonItem18_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem18.ItemClick
        Update_View()
    End Sub
#End Region

    ''' <summary>
    ''' KeyClick runs first. Configform then receives this form's BindingContext and dataset and is
    ''' shown modally, and the title is rebuilt only after the dialog closes.
    ''' </summary>
    Private Sub BarButtonItem20_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem20.ItemClick
        KeyClick()
        Dim m As New Configform
        m.SetData(BindingContext, QCDataSet)
        m.ShowDialog()
        MeText()
    End Sub

    ''' <summary>
    ''' The title carries the running application's ProductVersion.
    ''' </summary>
    Private Sub MeText()
        Me.Text = "QuoteCompiler by Lanrira. Rel. " & System.Windows.Forms.Application.ProductVersion
    End Sub

    ''' <summary>
    ''' Control runs as follows: choose a .qci file, create a depot named after it, then read every
    ''' fixed-length record. Each record becomes one Items row plus optional Trans and Hist rows
    ''' from companion files. Every GoTo lands on NextItem or Done, and Done always runs
    ''' ResultClick, FileClose and WaitOff.
    ''' </summary>
    Private Sub Import_QCI(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem21.ItemClick

        Dim Command As SqlCommand
        Dim Command2 As SqlCommand
        Dim connection As SqlConnection

        connection = New SqlConnection(connectionString)
        Command = New SqlCommand("", connection)
        Command2 = New SqlCommand("", connection)

        Dim i, j, k, y As Integer
        Dim itemid, depotid As Long
        Dim r, m, f, n, hf, qciFile As Integer
        Dim cur As Short
        Dim sym As String
        Dim obj
        Dim rec As Stocktype 'QC0.x
        Dim HistRec As HistType
        Dim TransRec As TransType

        ' Clearing FileName makes a cancelled dialog fail File.Exists, so control jumps to Done.
        ' WaitOff then runs there without a matching WaitOn.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "QC 0.x Depotdateien (*.qci)|*.qci"
        OpenFileDialog1.ShowDialog()
        If Not File.Exists(OpenFileDialog1.FileName) Then
            GoTo Done
        End If

        WaitOn()

        Try
            ' The late-bound FileSystemObject's GetBaseName returns the file name without folder
            ' or extension, and that name becomes the depot name.
            obj = CreateObject("Scripting.FileSystemObject")

            connection.Open()

            ' The new depot gets Pos = count + 1; with 3 existing depots, for example, it gets Pos
            ' 4.
            Command.CommandText = "SELECT COUNT(DepotID) FROM Depots"
            i = Command.ExecuteScalar

            Command.CommandText = "INSERT Depots (DepotName, Pos) VALUES (@DepotName, " & i + 1 & " )"
            Command.Parameters.AddWithValue("@DepotName", obj.GetBaseName(OpenFileDialog1.FileName))
            i = Command.ExecuteNonQuery()
            LogSQL(i, Command.CommandText)

            ' Depot names are not unique here, so the highest DepotID with this name is taken as
            ' the row just inserted.
            Command.CommandText = "Select DepotID from Depots Where DepotName=@DepotName ORDER BY DepotID DESC"
            Command.Parameters.Clear()
            Command.Parameters.AddWithValue("@DepotName", obj.GetBaseName(OpenFileDialog1.FileName))
            depotid = Command.ExecuteScalar
        Catch ex As Exception
            LogExc(ex)
            connection.Close()
            ' Any failure while creating the depot ends the import before the file is opened.
            GoTo Done
        End Try

        connection.Close()
        DepotsTableAdapter.Fill(QCDataSet.Depots)
        Tabs()
        XtraTabControl1.SelectedTabPageIndex = XtraTabControl1.TabPages.Count - 1

        ' The record count is the file length integer-divided by the record length. A 1000-byte
        ' file with 200-byte records gives y = 5, and a trailing partial record is ignored.
        ' Random-mode records are numbered from 1.
        qciFile = FreeFile()
        n = Len(rec)
        FileOpen(qciFile, OpenFileDialog1.FileName, OpenMode.Random, RecordLength:=n)
        y = LOF(qciFile) \ n
        Prog.Minimum = 0
        Prog.Maximum = y

        connection.Open()

        For i = 1 To y
            Try
                BarEditItem1.EditValue = i
                FileGet(qciFile, rec, i)

                Command.Parameters.Clear()
                Command.Parameters.AddWithValue("@Item", Trim(rec.Item))
                ' The INSERT text is built in two stages. This prefix carries depotid as a
                ' literal, and CurID plus the remaining values are appended after the currency
                ' lookup.
                Command.CommandText = "INSERT Items (DepotID,Item,CurID,Comments,WKN,ISIN,TICKER" & _
                                  ",CategoryTypeId,CategoryRegionId,StockExchange,SL,SB,Hide,Skip,ExcludeFromExport) Values (" _
                                  & depotid & ",@Item,"

                Command2.Parameters.Clear()
                Command2.Parameters.AddWithValue("@Currency", Trim(rec.Currency))
                Command2.CommandText = "SELECT CurID FROM Currencies WHERE Currency=@Currency"
                Try
                    ' An unknown currency code makes ExecuteScalar return Nothing, which converts
                    ' to 0 for a Short. An exception also yields 0.
                    cur = Command2.ExecuteScalar()
                Catch ex As Exception
                    cur = 0
                End Try
                Command2.CommandText = "SELECT CurRate FROM Currencies WHERE CurID=" & cur

                Try
                Catch ex As Exception
                End Try

                Command.Parameters.AddWithValue("@Comments", Trim(rec.comment))
                Command.Parameters.AddWithValue("@WKN", Trim(rec.WKN))
                Command.Parameters.AddWithValue("@ISIN", Trim(rec.ISIN))
                Command.Parameters.AddWithValue("@Ticker", Trim(rec.Ticker))
                Command.Parameters.AddWithValue("@CategoryTypeId", Trim(rec.category_type))
                Command.Parameters.AddWithValue("@CategoryRegionId", Trim(rec.category_region))
                ' sl and sb are rounded to 4 decimals and written with Str, so 1.234567 becomes "
                ' 1.2346". stockExchange, hide, skip and ExcludeFromExport are concatenated as
                ' literals.
                Command.CommandText = Command.CommandText & cur & ",@Comments,@WKN,@ISIN,@Ticker" + _
                ",@CategoryTypeId,@CategoryRegionId," & rec.stockExchange & "," + Str(Math.Round(rec.sl, 4)) + "," + _
                Str(Math.Round(rec.sb, 4)) + "," & rec.hide & "," & rec.skip & "," & rec.ExcludeFromExport & ")"
                ' A failed item insert is only logged. The lookup that follows then returns the
                ' newest existing item with that name, if there is one.
                Try
                    r = Command.ExecuteNonQuery()
                    LogSQL(r, Command.CommandText)
                Catch ex As Exception
                    LogErr(Trim(rec.Item) & " Item : " & ex.Message)
                    LogExc(ex)
                End Try
                ' Command.Parameters was not cleared after the insert, so @Item is still bound for
                ' this lookup.
                Command.CommandText = "Select ID from Items Where Item=@Item ORDER BY ID DESC"
                itemid = Command.ExecuteScalar

                ' DoEvents lets the form process pending messages between records.
                Application.DoEvents()

                ' Symbol_Is picks the symbol that names the companion files: 1 gives WKN, 2 gives
                ' ISIN, 3 gives Ticker, and any other value keeps WKN.
                sym = rec.WKN
                Select Case rec.Symbol_Is
                    Case 1
                        sym = rec.WKN
                    Case 2
                        sym = rec.ISIN
                    Case 3
                        sym = rec.Ticker
                End Select
                Dim dtefile As String
                ' The last four characters of the path (".qci") are replaced, so depot.qci with
                ' symbol ABC gives depot_ABC.qct.
                dtefile = Mid(OpenFileDialog1.FileName, 1, Len(OpenFileDialog1.FileName) - 4) + "_" & Trim(sym) + ".qct"
                If File.Exists(dtefile) Then
                    n = Len(TransRec)
                    f = FreeFile()
                    FileOpen(f, dtefile, OpenMode.Random, RecordLength:=n)
                    j = LOF(f) \ n

                    For m = 1 To j
                        FileGet(f, TransRec, m)

                        ' Type 2 transactions are stored with negated shares, for example 10
                        ' becomes -10.
                        If TransRec.Type = 2 Then
                            TransRec.shares = -TransRec.shares
                        End If

                        Command.CommandText = "INSERT Trans (Id,TransDate,Type,Shares,Price,Fee) Values (" & itemid & ",'" & Format(TransRec.Date1, "yyyyMMdd HH:mm:ss") & "'," _
                                              & TransRec.Type & "," + Str(Math.Round(TransRec.shares, 4)) & "," & Str(Math.Round(TransRec.price, 4)) + "," + Str(Math.Round(TransRec.fee, 4)) + ")"
                        Try
                            r = Command.ExecuteNonQuery()
                            Log(Trim(rec.Item) & ": " & TransRec.Date1 & "  " & m & " [" & j & "]")
                        Catch ex As Exception
                            LogErr(Trim(rec.Item) & " Trans : " & ex.Message)
                            LogExc(ex)
                        End Try
                        Application.DoEvents()
                    Next m
                    FileClose(f)
                End If

                Dim lf As String
                lf = Mid(OpenFileDialog1.FileName, 1, Len(OpenFileDialog1.FileName) - 4) + "_" & Trim(sym) + ".qch"
                Dim Fin As String

                Dim dat As Date

                ' With no history file, or one shorter than a record, control jumps to NextItem
                ' and skips FileClose(hf). The argument-less FileClose at Done closes any file
                ' numbers still open.
                If Not File.Exists(lf) Then
                    GoTo NextItem
                End If
                n = Len(HistRec)
                hf = FreeFile()
                FileOpen(hf, lf, OpenMode.Random, RecordLength:=n)
                k = LOF(hf) \ n

                If k = 0 Then
                    GoTo NextItem
                End If

                For m = 1 To k

                    FileGet(hf, HistRec, m)
                    Fin = "(Id,Quote,QuoteDate"
                    Dim vals As String
                    ' Value is rounded to 4 decimals and volume to a whole number. Volume, Open1,
                    ' Close1, Low and High are added only when above 0.
                    vals = (itemid & "," & Str(Math.Round(HistRec.value, 4)) & ",'" & Format(HistRec.Value_date, "yyyyMMdd HH:mm:ss") & "'")

                    If HistRec.volume > 0 Then
                        Fin = Fin + ",Volume"
                        vals = vals + "," & Str(Math.Round(HistRec.volume, 0))
                    End If
                    If HistRec.open > 0 Then
                        Fin = Fin + ",Open1"
                        vals = vals + "," & Str(Math.Round(HistRec.open, 4))
                    End If
                    If HistRec.Close > 0 Then
                        Fin = Fin + ",Close1"
                        vals = vals + "," & Str(Math.Round(HistRec.Close, 4))
                    End If
                    If HistRec.Low > 0 Then
                        Fin = Fin + ",Low"
                        vals = vals + "," & Str(Math.Round(HistRec.Low, 4))
                    End If
                    If HistRec.High > 0 Then
                        Fin = Fin + ",High"
                        vals = vals + "," & Str(Math.Round(HistRec.High, 4))
                    End If

                    Command.CommandText = "INSERT Hist " & Fin & ") Values (" & vals & ")"
                    ' Unlike Write_Hist, a duplicate history row here is not updated; the error is
                    ' logged and the loop moves on to the next record.
                    Try
                        Command.ExecuteNonQuery()
                        Log(Trim(rec.Item) & ": " & HistRec.Value_date & "  " & m & " [" & k & "]")
                    Catch ex As Exception
                        LogErr(Trim(rec.Item) & " Hist: " & ex.Message)
                        LogExc(ex)
                    End Try
                    Application.DoEvents()
                    dat = Now
                Next

            Catch ex As Exception
                LogErr(Trim(rec.Item) + ": " + ex.Message)
                LogExc(ex)
            End Try
            FileClose(hf)
NextItem:
            ' Fill_QC runs after every record, including those that jump here early.
            Fill_QC()

        Next i
        connection.Close()
        FileClose(qciFile)
        Fill_Tables()
Done:
        ResultClick()
        FileClose()

        WaitOff()
    End Sub

    ''' <summary>
    ''' Renumbers Pos as 1..count in the order the unsorted SELECT returns the depots; IDs read as
    ''' 5, 9, 12, for example, get Pos 1, 2, 3.
    ''' </summary>
    Private Sub Reset_DepotPos()
        Dim i As Integer
        Dim connection As SqlConnection
        Dim Command As SqlCommand
        Dim d As New List(Of Integer)

        connection = New SqlConnection(connectionString)
        Command = New SqlCommand("", connection)

        Try
            connection.Open()

            Command.CommandText = "Select DepotID from Depots"
            Dim dr As SqlDataReader = Command.ExecuteReader
            d.Clear()
            While dr.Read
                d.Add(dr.GetInt32(0))
            End While
            ' The reader must be closed before the UPDATEs run, because a SqlConnection without
            ' MARS allows only one open reader.
            dr.Close()

            For i = 0 To d.Count - 1
                Command.CommandText = "Update Depots Set Pos=" + CStr(i + 1) + " WHERE DepotID=" & d.Item(i)
                Command.ExecuteNonQuery()
            Next
        Catch ex As Exception
            LogExc(ex)
        Finally
            connection.Close()
        End Try

    End Sub

End Class
