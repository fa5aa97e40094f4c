' Manages the currency and category settings of the configuration form. It reads and sets the base
' currency (the Currencies row with CurID 0), charts one currency's quote history, saves grid
' edits through table adapters, and handles a few proxy and export-file controls. A quote download
' runs from the SimpleButton2 handler through Download_Update_Currency, which builds the server
' URL and fetches the page. Update_Currency then parses the quote, and Write_Currency stores it in
' CurHist for the current day. The save methods reload shared data through Start only when at
' least one row changed, and database and download errors are caught inside the methods instead of
' reaching callers.
Imports System.Data.SqlClient

Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Sets the QC base currency - Updates Database
    ''' </summary>
    Private Sub set_BaseCurrency()
        ' A new connection is opened and closed for each call, so nothing is held between calls.
        Dim cnn As New SqlConnection(connectionString)
        Dim myCommand As New SqlCommand("", cnn)
        Dim count As Integer
        Try
            cnn.Open()
            myCommand.CommandText = "UPDATE Currencies SET Currency=@Currency WHERE CurID=0"
            ' Only the first three characters of TextEdit35 are stored; for example "EUR - Euro"
            ' is saved as "EUR".
            myCommand.Parameters.AddWithValue("@Currency", Mid(TextEdit35.Text, 1, 3))
            count = myCommand.ExecuteNonQuery
        Catch ex As Exception
            LogExc(ex)
        Finally
            cnn.Close()
        End Try
        ' count stays 0 when opening or updating fails or no CurID 0 row exists, so the shared
        ' tables are refilled only after a real change.
        If count > 0 Then Start.Fill_Tables()
    End Sub


    ''' <summary>
    ''' Gets the QC base currency from the database
    ''' </summary>
    Public ReadOnly Property BaseCurrency() As String
        Get
        ' Each read of this property makes its own database round trip, so callers that need the
        ' value repeatedly should keep it.
        Dim cnn As New SqlConnection(connectionString)
        Dim myCommand As New SqlCommand("", cnn)
        Dim count As Integer
        Dim Currency As String = ""
        Try
            cnn.Open()
            myCommand.CommandText = "SELECT Currency FROM Currencies WHERE CurID=0"
            ' If the query throws, the empty initial value is returned. If no CurID 0 row exists,
            ' ExecuteScalar yields Nothing, and that is what the property returns.
            Currency = myCommand.ExecuteScalar
        Catch ex As Exception
            LogExc(ex)
        Finally
            cnn.Close()
        End Try
        Return Currency
        End Get
    End Property

    ''' <summary>
    ''' Draws one currency's history into Chart1 in four steps: clear the chart, choose a date
    ''' window, read the newest quote for the title, then load all CurHist rows and trim them to the
    ''' window.
    ''' </summary>
    Private Sub Charting(ByVal curid As Integer)

        Dim cnn As New SqlConnection(connectionString)
        Dim myCommand As New SqlCommand("", cnn)

        ' Declarations
        Dim chart_start, chart_end, SeriesFrom As Date
        Dim ey As New dotnetCHARTING.WinForms.Element
        Dim eyy As New dotnetCHARTING.WinForms.Element
        Dim lastdate As Date
        Dim lastquote As Double
        Dim interval As Integer

        Dim reader As SqlDataReader
        Dim sc As dotnetCHARTING.WinForms.SeriesCollection
        Dim sColor As System.Drawing.Color
        Dim fillcolor As New dotnetCHARTING.WinForms.SeriesCollection
        Dim y As New dotnetCHARTING.WinForms.Series
        Dim x As New dotnetCHARTING.WinForms.Series
        Dim z As New dotnetCHARTING.WinForms.Series

        ' Chart Syles

        Const RotateStyle As Integer = 4
        Const ShowValue As Integer = 0
        Const ChartStyle As Integer = 0
        Const ColorPalette As Integer = 11
        Const InfoPosition As Integer = 3
        Const TitlePosition As Integer = 5

        '' Data Source
        ' 0: Load dates from Config.Chart_Start and Config.Chart_End
        ' 1: Today
        ' 2: last week
        ' 3: last month
        ' 4: last 3 months
        ' 5: last 6 months
        ' 6: last year
        ' 7: last 3 years
        ' 8: last 5 years
        ' 9: last 10 years
        ' 10: last 20 years
        interval = 10

        '' Clear Chart
        Chart1.SeriesCollection.Clear()
        Chart1.RefreshChart()

        ' The chart is cleared before this check, so a curid of 0 (the base currency) or less
        ' leaves an empty chart.
        If curid < 1 Then Exit Sub

        ' interval is fixed at 10, so only the twenty-year branch runs. Because DateAdd keeps the
        ' time of day, a call at 14:30 starts the window at 14:30 twenty years earlier, not at
        ' midnight.
        Select Case interval
            Case 0
                chart_start = Config.Chart_Start
                chart_end = Config.Chart_End
            Case 1
                chart_start = Now.Date
                chart_end = Now
            Case 2
                chart_start = DateAdd(DateInterval.Day, -7, Now)
                chart_end = Now
            Case 3
                chart_start = DateAdd(DateInterval.Month, -1, Now)
                chart_end = Now
            Case 4
                chart_start = DateAdd(DateInterval.Month, -3, Now)
                chart_end = Now
            Case 5
                chart_start = DateAdd(DateInterval.Month, -6, Now)
                chart_end = Now
            Case 6
                chart_start = DateAdd(DateInterval.Year, -1, Now)
                chart_end = Now
            Case 7
                chart_start = DateAdd(DateInterval.Year, -3, Now)
                chart_end = Now
            Case 8
                chart_start = DateAdd(DateInterval.Year, -5, Now)
                chart_end = Now
            Case 9
                chart_start = DateAdd(DateInterval.Year, -10, Now)
                chart_end = Now
            Case 10
                chart_start = DateAdd(DateInterval.Year, -20, Now)
                chart_end = Now
            Case Else
                chart_start = DateAdd(DateInterval.Year, -20, Now)
                chart_end = Now
        End Select

        ''''''''''''''''
        ' Chart Settings
        ''''''''''''''''

        Try
            '' General Chart Style
            Chart1.Type = CInt(ChartStyle)
            Chart1.XAxis.Scale = dotnetCHARTING.WinForms.Scale.Time
            Chart1.TempDirectory = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

            '' Background option
            Chart1.Background = New dotnetCHARTING.WinForms.Background(Color.Transparent)

            '' BackgroundX option
            Chart1.ChartArea.Background = New dotnetCHARTING.WinForms.Background(Color.White)

            '' Debug
            Chart1.Debug = True

            '' Shading effect option
            Chart1.ShadingEffect = True

            '' Legend settings
            Chart1.LegendBox.Orientation = InfoPosition
            Chart1.TitleBox.Position = CType(TitlePosition, dotnetCHARTING.WinForms.TitleBoxPosition)
            Chart1.LegendBox.Template = "%Icon%Name"

            '' Palette setting
            Chart1.PaletteName = CInt(ColorPalette)
            Chart1.DefaultSeries.DefaultElement.ShowValue = CBool(ShowValue)
            ' With RotateStyle 4, all three DateGrouping settings get 8, and the X-axis interval
            ' below becomes 2.0 * 4 = 8.
            Chart1.DateGrouping = 4 + RotateStyle
            Chart1.ChartArea.DateGrouping = 4 + RotateStyle
            Chart1.DefaultChartArea.DateGrouping = 4 + RotateStyle

            Chart1.DefaultChartArea.XAxis.Interval = CDbl(2.0 * RotateStyle)


            Chart1.DefaultSeries.Type = CType(3, dotnetCHARTING.WinForms.SeriesType)

            Chart1.YAxis.Scale = CType(1, dotnetCHARTING.WinForms.Scale)

            Chart1.ChartArea.XAxis.FormatString = "d"

            '' Lastquote Read
            myCommand.CommandText = "SELECT " & _
            "Quote, QuoteDate " & _
            "FROM " & _
            "CurHist " & _
            "WHERE " & _
            "(CurID =" & curid & " ) AND " & _
            "QuoteDate=" & _
            "(Select Max(QuoteDate) FROM CurHist " & _
            "WHERE " & _
            "(CurID = " & curid & " )) " & _
            "Order by QuoteDate Desc"

            Try
                cnn.Open()
                ' When the currency has no history, Read returns False and the Item access throws.
                ' The empty Catch swallows that, so lastquote stays 0 and lastdate stays
                ' Date.MinValue, and the title shows "0 (01.01.01)".
                reader = myCommand.ExecuteReader()
                reader.Read()
                lastquote = reader.Item(0)
                lastdate = reader.Item(1)
            Catch ex As Exception
            Finally
                ' reader has no initial value. If Open or ExecuteReader fails it is still Nothing
                ' here, and this check stops Close from throwing inside Finally.
                If reader IsNot Nothing Then reader.Close()
                cnn.Close()
            End Try
            Try
                ' If FindByCurID returns no row, the exception is ignored and the title keeps
                ' whatever it had before.
                Chart1.Title = C_QCDataset.Currencies.FindByCurID(curid).Currency & ": " & lastquote & " (" & Format(lastdate, "dd.MM.yy") & ")"
            Catch ex As Exception
            End Try
            ' Fehlermeldung, falls keine Daten in historischer Tabelle vorhanden sind

            Chart1.NoDataText = q(493)

            '' Create CHart
            Dim de As New dotnetCHARTING.WinForms.DataEngine
            de.ConnectionString = connectionString
            de.DataProviderType = CType(0, dotnetCHARTING.WinForms.DataProviderType)
            de.StartDate = chart_start

            de.EndDate = chart_end

            ' The statement selects every quote of the currency in date order; the window is
            ' applied afterwards by the axis limits and Trim in the Finally block.
            de.SqlStatement = "SELECT QuoteDate,Quote FROM CurHist WHERE CurID=" & curid & " ORDER BY QuoteDate"

            Try

                ' Only the first series returned is used. Its first element is the earliest quote
                ' because of the ORDER BY, so SeriesFrom marks where the data begins.
                sc = de.GetFinancialSeries()
                If sc.Count > 0 Then
                    x = sc(0)
                    x.Type = CType(3, dotnetCHARTING.WinForms.SeriesTypeFinancial)

                    x.Name = q(520) '"Values"
                    x.DefaultElement.Color = Color.Black
                    SeriesFrom = x.Elements.Item(0).XDateTime

                End If

            Catch ex As Exception
                LogExc(ex)
            End Try

            Chart1.ExtraChartAreas.Clear()

        Catch ex As Exception
            LogExc(ex)
        Finally

            ' Running in Finally means the axis limits are set even after an error. If data starts
            ' after the window start, the axis starts at the data. For example, a twenty-year
            ' window over quotes that begin three years ago gives a three-year axis. With no data,
            ' SeriesFrom stays Date.MinValue and the window is unchanged.
            If SeriesFrom > chart_start Then chart_start = SeriesFrom
            Chart1.XAxis.Minimum = chart_start
            Chart1.XAxis.Maximum = chart_end

            If x Is Nothing Then
                ' no data!

            Else
                x.Trim(chart_start, chart_end, CType(7, dotnetCHARTING.WinForms.ElementValue))
                Chart1.SeriesCollection.Add(x)
            End If
            Chart1.RefreshChart()

        End Try


    End Sub


#Region "Form Update"


    ''' <summary>
    ''' Updates the Currencies Grid Itself
    ''' </summary>
    Public Sub UpdateCurrencies()
        Dim i As Int32
        Try
            ' Validate and EndEdit push the grid's pending cell edit into the dataset first;
            ' without them the last edited value would not reach Update.
            Me.Validate()
            CurrenciesBindingSource.EndEdit()
            i = CurrenciesTableAdapter.Update(C_QCDataset.Currencies)

        Catch ex As Exception
            LogExc(ex)
            ' After a failed save the table is refilled from the database, so the grid again shows
            ' stored rows.
            CurrenciesTableAdapter.Fill(C_QCDataset.Currencies)
        End Try
        ' i is still 0 after an exception or when nothing changed, so Fill_QC runs only after rows
        ' were written.
        If i > 0 Then Start.Fill_QC()
    End Sub

    ''' <summary>
    ''' Update only Historical data currencies
    ''' </summary>
    Public Sub UpdateCurHist()
        Dim i As Int32
        Try
            Me.Validate()
            CurHistBindingSource.EndEdit()
            i = CurHistTableAdapter.Update(C_QCDataset.CurHist)
            ' The log line starts with the number of written rows, for example "3 " followed by
            ' the two text entries.
            If i > 0 Then Subs.Log(i.ToString & " " & q(187) & ": " & q(269))
        Catch ex As SqlException

            ' 2601 is SQL Server's duplicate key error on a unique index. That case gets its own
            ' message and other SQL errors are logged; the table is reloaded only for non-SQL exceptions.
            If ex.Number = 2601 Then
                LogErr(q(589))
            Else
                LogExc(ex)
            End If

        Catch ex2 As Exception
            LogExc(ex2)
            ' Unlike the SQL error branch above, this path reloads CurHist from the database.
            CurHistTableAdapter.Fill(C_QCDataset.CurHist)
        End Try
        If i > 0 Then Start.Fill_QC()
    End Sub

    ''' <summary>
    ''' Returns the number of rows written, or 0 when nothing changed or the save failed. The four
    ''' Category functions follow the same pattern and differ only in their binding source, table
    ''' adapter, dataset table and log label.
    ''' </summary>
    Private Function UpdateCategoryType() As Int32

        Dim i As Int32 = 0
        Try
            Me.Validate()
            CategoryTypeBindingSource.EndEdit()
            i = CategoryTypeTableAdapter.Update(C_QCDataset.CategoryType)
            If i > 0 Then Subs.Log(i.ToString & " " & q(187) & ": " & q(127))
        Catch ex As Exception
            LogExc(ex)
        End Try
        If i > 0 Then Start.Fill_QC()
        Return i
    End Function
    ''' <summary>
    ''' Same save, log and refresh sequence as UpdateCategoryType, applied to CategoryRegion.
    ''' </summary>
    Private Function UpdateCategoryRegion() As Int32

        Dim i As Int32 = 0
        Try
            Me.Validate()
            CategoryRegionBindingSource.EndEdit()
            i = CategoryRegionTableAdapter.Update(C_QCDataset.CategoryRegion)
            If i > 0 Then Subs.Log(i.ToString & " " & q(187) & ": " & q(128))
        Catch ex As Exception
            LogExc(ex)
        End Try
        If i > 0 Then Start.Fill_QC()
        Return i
    End Function
    ''' <summary>
    ''' Same save, log and refresh sequence as UpdateCategoryType, applied to CategorySector.
    ''' </summary>
    Private Function UpdateCategorySector() As Int32

        Dim i As Int32 = 0
        Try
            Me.Validate()
            CategorySectorBindingSource.EndEdit()
            i = CategorySectorTableAdapter.Update(C_QCDataset.CategorySector)
            If i > 0 Then Subs.Log(i.ToString & " " & q(187) & ": " & q(129))
        Catch ex As Exception
            LogExc(ex)
        End Try
        If i > 0 Then Start.Fill_QC()
        Return i
    End Function
    ''' <summary>
    ''' Same save, log and refresh sequence as UpdateCategoryType, applied to CategoryCustom.
    ''' </summary>
    Private Function UpdateCategoryCustom() As Int32

        Dim i As Int32 = 0
        Try
            Me.Validate()
            CategoryCustomBindingSource.EndEdit()
            i = CategoryCustomTableAdapter.Update(C_QCDataset.CategoryCustom)
            If i > 0 Then Subs.Log(i.ToString & " " & q(187) & ": " & q(130))
        Catch ex As Exception
            LogExc(ex)
        End Try
        If i > 0 Then Start.Fill_QC()
        Return i
    End Function


#End Region


    Private Sub KeyclickCheckEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeyclickCheckEdit.Click
        KeyClick()
    End Sub

    Private Sub KeyclickCheckEdit_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles KeyclickCheckEdit.Validated
    End Sub

    Private Sub ResultclickCheckEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResultclickCheckEdit.Click
        KeyClick()
    End Sub

    Private Sub ResultclickCheckEdit_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResultclickCheckEdit.Validated
    End Sub



#Region "Always On Top"
    Private Sub XtraTabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraTabControl1.Click
        KeyClick()
    End Sub


#End Region
    Private Sub UseProxyCheckEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseProxyCheckEdit.CheckedChanged
        ' Runs on every check change, so the proxy inputs are switched on or off as soon as the
        ' box is toggled.
        proxy_Access()
    End Sub

    Private Sub UseProxyCheckEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseProxyCheckEdit.Click
        KeyClick()
    End Sub

    Private Sub UseProxyCheckEdit_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseProxyCheckEdit.Validated

    End Sub

    Private Sub ProxyNameTextEdit_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProxyNameTextEdit.Validated

    End Sub

    Private Sub ProxyPortTextEdit_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles ProxyPortTextEdit.InvalidValue
        ' The editor raises InvalidValue when its value fails validation, for example when the
        ' Validating handler below cancels.
        e.ErrorText = q(261) 'Invalid Number!
    End Sub

    Private Sub ProxyPortTextEdit_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProxyPortTextEdit.Validated

    End Sub

    Private Sub ProxyUsernameTextEdit_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProxyUsernameTextEdit.Validated

    End Sub

    Private Sub ProxyPasswordTextEdit_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProxyPasswordTextEdit.Validated

    End Sub
    ''' <summary>
    ''' The four proxy inputs are editable only while UseProxyCheckEdit is checked; unchecking
    ''' disables them but leaves their text as it is.
    ''' </summary>
    Private Sub proxy_Access()

        If UseProxyCheckEdit.Checked = True Then

            ProxyNameTextEdit.Enabled = True
            ProxyPortTextEdit.Enabled = True
            ProxyUsernameTextEdit.Enabled = True
            ProxyPasswordTextEdit.Enabled = True

        Else
            ProxyNameTextEdit.Enabled = False
            ProxyPortTextEdit.Enabled = False
            ProxyUsernameTextEdit.Enabled = False
            ProxyPasswordTextEdit.Enabled = False
        End If
    End Sub

    Private Sub GridView1_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs)


    End Sub

    Private Sub GridView1_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)

    End Sub


    Private Sub GridView1_RowUpdated(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs)
        ' Each committed row edit is written to the database at once through UpdateCurrencies.
        UpdateCurrencies()

    End Sub
    ''' <summary>
    ''' Returns an empty string on success, or the logged error text. Every failure jumps to err
    ''' before the write, so a non-empty result means no quote was stored. CurQuote is passed ByRef
    ''' and carries the parsed quote back to the caller.
    ''' </summary>
    Public Function Download_Update_Currency(ByVal curID As Int32, ByVal ServerID As Int64, ByVal Symbol As String, ByRef CurQuote As Double, ByVal Serverrow As QCDataSet.ServersRow) As String
        Dim strHTML As String = ""
        Dim strResult As String
        Dim strURL As String
        Dim result As String
        Try
            ' Trim makes a URL of only spaces count as missing.
            strURL = Trim(Serverrow.URL)
            If strURL = "" Then
                strResult = q(215) '"No Server URL provided!"
                GoTo err
            End If
            ' All three placeholders are replaced by the same trimmed symbol. For example, a
            ' template containing "[&ticker]" with symbol " USD " gets "USD" in that position.
            strURL = Replace(strURL, "[&wkn]", Trim(Symbol))
            strURL = Replace(strURL, "[&isin]", Trim(Symbol))
            strURL = Replace(strURL, "[&ticker]", Trim(Symbol))
            strResult = DL2(strURL, strHTML)
            ' A non-empty return from DL2 is treated as the error text, and the page text is
            ' expected in strHTML.
            If strResult <> "" Then
                strResult = q(219) & ": " & strResult '"Download Error"
                GoTo err
            End If

            ' A response beginning with "N/A" means the server had no data for the symbol. DL2
            ' puts the page in quotes, so the text starts at the second character.
            If Mid(strHTML, 2, 3) = "N/A" Then
                strResult = q(252) '"Parse error! No Data found!"
                GoTo err
            End If

            ' Servers whose conv flag is set have their page run through HtmlConvert before
            ' parsing.
            If Serverrow.conv = True Then
                HtmlConvert(strHTML)
            End If

            strResult = Update_Currency(ServerID, strHTML, Symbol, CurQuote, Serverrow)
            If strResult <> "" Then
                strResult = q(220) & ": " & strResult '"Parse Error
                GoTo err
            End If

        Catch ex As Exception
            strResult = ex.Message
            GoTo err
        End Try
        result = ""

        Log(q(85) & " " & curID & ": " & Now & " - " & CurQuote)
        ' Write_Currency is given Now but keeps only the date, so several downloads on the same
        ' day leave one row holding the latest quote.
        Write_Currency(curID, Now, CurQuote)


        GoTo 1
' Shared failure exit: the message is logged and returned to the caller.
err:
        LogErr(strResult)
        result = strResult
1:
        Return result
    End Function
    ''' <summary>
    ''' Returns an empty string on success and passes the quote back through Quote; otherwise it
    ''' returns a parse error message. The number formatting of the whole page text is normalised so
    ''' Val can read it.
    ''' </summary>
    Private Function Update_Currency(ByVal ServerID As Long, ByVal strText As String, ByVal Symbol As String, ByRef Quote As Double, ByVal ServerRow As QCDataSet.ServersRow) As String
        Dim result As String
        result = ""
        Dim Describtor1, Describtor2, Describtor3, Describtor4, tousandstring, decimalstring, CurrentString As String
        Dim html As Integer
        Dim length, position As Long

        CurrentString = strText 'upperclass

        'tousandstring
        tousandstring = ServerRow.Thousand
        ' Thousands separators are removed before the decimal separator is replaced. With Thousand
        ' "." and _Decimal ",", "1.234,56" becomes "1234,56" and then "1234.56". In the other
        ' order, the new decimal point would be stripped as well, giving "123456".
        strText = Replace(strText, tousandstring, "")

        'decimal
        decimalstring = ServerRow._Decimal
        strText = Replace(strText, decimalstring, ".")

        'Describtions
        Describtor1 = ServerRow.String1
        Describtor2 = ServerRow.String2
        Describtor3 = ServerRow.String3
        Describtor4 = ServerRow.String4

        'HTML
        html = ServerRow.Html
        Dim number As Integer = ServerRow.Number

        'Check style
        Dim holdErrorText As String = ""

        ' position and length start at 0 and are only given values through this call, so the Mid
        ' below depends on Parse setting them when it succeeds.
        If Start.Parse(strText, Describtor1, Describtor2, Describtor3, Describtor4, html, number, holdErrorText, position, length, Trim(Symbol), Trim(Symbol), Trim(Symbol), tousandstring, decimalstring) = False Then
            result = q(220) & " (" & q(246) & "): " & holdErrorText 'Parsing Error(ISIN):
        Else
            ' Val always reads "." as the decimal point whatever the system culture, which is why
            ' the decimal separator was rewritten to "."; for example Val("1234.56") is 1234.56.
            Quote = Val(Mid(strText, position, length))
            result = ""
        End If

        Return result
    End Function


    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        ' Download 
        Dim rowhandler As Integer
        Dim CurQuote As Double
        Dim CurrenciesRow As QCDataSet.CurrenciesRow
        Dim ServerID As Long

        Dim error_curreny As String
        Dim ServerRow As QCDataSet.ServersRow

        ' Only rows whose AutoUpdate cell is true are downloaded. Each row has its own Try, so a
        ' failure on one currency does not stop the rest.
        For rowhandler = 0 To Me.GridView6.DataRowCount - 1
            If Me.GridView6.GetRowCellValue(rowhandler, Me.colAutoUpdate1) Then
                'Autoupdate = True
                Try
                    ServerID = Me.GridView6.GetRowCellValue(rowhandler, Me.colServerID1)
                    ' The server row is found by the row's ServerID and passed on, so the URL
                    ' template and parse settings come from that server.
                    ServerRow = Me.C_QCDataset.Servers.FindByServerID(ServerID)


                    error_curreny = Download_Update_Currency(Me.GridView6.GetRowCellValue(rowhandler, Me.colCurID), ServerID, CStr(Me.GridView6.GetRowCellValue(rowhandler, colSymbol1)), CurQuote, ServerRow)

                Catch ex As Exception
                    LogExc(ex)

                End Try

            End If
        Next
        ' CurHist is reloaded after the loop so the history grid shows the quotes just written.
        Me.CurHistTableAdapter.Fill(Me.C_QCDataset.CurHist)
        ResultClick()

    End Sub

    ''' <summary>
    ''' Write Data to Database (inserts or update if the quote is already on the database)
    ''' </summary>
    ''' <param name="curID">Currency ID</param>
    ''' <param name="quotedate">Date of quote</param>
    ''' <param name="quote">Quote</param>

    Public Sub Write_Currency(ByVal curID As Int32, ByVal quotedate As Date, ByVal quote As Double)
        ' Inserts the quote first. If the insert fails with 2601 (duplicate key), it updates the
        ' existing row for the same currency and day instead. CurID 0, the base currency, is never
        ' written.
        Dim cnn As New SqlConnection(connectionString)
        Dim myCommand As New SqlCommand("", cnn)
        Dim count As Integer
        If curID = 0 Then Exit Sub
        Try
            cnn.Open()
            Dim mystatement, tempstring As String
            mystatement = "INSERT CurHist (CurID,Quote,QuoteDate"
            ' Str always writes "." as the decimal point, for example Str(1.25) gives " 1.25" with
            ' a leading space, so the SQL number does not depend on culture. The date is formatted
            ' with the time fixed at midnight, so every quote of one day targets the same row.
            tempstring = ") Values (" & curID & "," & Str(quote) _
                & ",'" & Format(quotedate, "yyyyMMdd 00:00:00") & "'"

            myCommand.CommandText = mystatement & tempstring & ")"
            count = myCommand.ExecuteNonQuery
        Catch ex As SqlException
            If ex.Number = 2601 Then
                myCommand.CommandText = "UPDATE CurHist SET Quote=" & Str(quote)
                ' The same date formatting as the insert is used, so the WHERE clause matches the
                ' row that caused the duplicate key error.
                myCommand.CommandText = myCommand.CommandText & " WHERE curID=" & curID & " AND QuoteDate='" & Format(quotedate, "yyyyMMdd 00:00:00") & "'"
                Try
                    myCommand.ExecuteNonQuery()
                    Log(q(515) & " (" & q(85) & " " & curID & ")")
                Catch ex2 As Exception
                    LogExc(ex2)
                End Try
            Else
                LogExc(ex)
            End If
        Catch ex3 As Exception
            LogExc(ex3)
        Finally
            cnn.Close()
        End Try
    End Sub

    Private Sub ProxyPortTextEdit_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ProxyPortTextEdit.Validating

        Try
            ' An empty port is turned into "0" so that clearing the field still passes validation.
            If ProxyPortTextEdit.Text = "" Then ProxyPortTextEdit.Text = "0"
            ' Assigning the text to an Int32 throws for text that is not a number, such as "80a"
            ' or a value beyond the Int32 range. The Catch then cancels validation and keeps focus
            ' in the editor.
            Dim z As Int32 = ProxyPortTextEdit.Text 'Check

            e.Cancel = False
        Catch ex As Exception
            e.Cancel = True

        End Try
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' The dialog starts from the current path. If the user cancels, FileName keeps that seeded
        ' text, so the stored value stays the same apart from trimming.
        SaveFileDialog1.FileName = ButtonEdit1.Text
        Try
            SaveFileDialog1.ShowDialog()
            Config.exportfile = Trim(SaveFileDialog1.FileName)
            ButtonEdit1.Text = Config.exportfile

        Catch ex As Exception
            LogExc(ex)
        End Try

    End Sub
End Class
