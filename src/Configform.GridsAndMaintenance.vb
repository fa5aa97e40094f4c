' Configuration-form logic that writes quotes into the Hist table, runs database maintenance,
' edits category and currency grids, resets ticker settings, validates numeric inputs and loads
' historical quotes for items. Grid edits are pushed to the database through the matching Update
' function. Deletes are confirmed first, pushed, and then the table is refilled from the database.
' Historical loading runs getListofItems, then getLastDate for each item, then Item.Hist_Quotes,
' then Start.FillQCID. The routines that talk to SQL Server directly open their own SqlConnection
' from connectionString and close it in a Finally block.
Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlException
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts
Imports System.Math
Imports System.Convert

Partial Public Class Configform
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Inserts one Hist row for item ID, or does nothing when ID is negative. A value of -1 falls
	''' back to Close, and if Close is also -1 nothing is stored. Each optional price field is
	''' written only when it is zero or more, so a negative field means "not supplied". Errors are
	''' logged and not rethrown.
	''' </summary>
	Private Sub saveQuote(ByVal ID As Long, ByVal hist As HistType)
		Dim conn As New SqlConnection(connectionString)
		Dim comq As New SqlCommand("", conn)
		Dim numr As Int32
		Dim sqlr As String 
		Dim sqlv As String
		Dim dat As QCDataSet.ItemsRow
		Dim name As String

		If hist.value=-1 Then
			If hist.Close=-1 Then Return
			hist.value=hist.Close
		End If
		' A Value_date equal to the fixed date in the code counts as unset and is replaced by the
		' current time.
		If hist.Value_date=CDate("01.01.2000") Then hist.Value_date=Now
		If ID>=0 Then
			Try
				' Store a new quote for specified indicator
				sqlr="INSERT Hist (ID,Quote,QuoteDate"
				' Column names and parameter names are built in parallel, so each optional column
				' lines up with its parameter.
				sqlv=") Values (@ID,@Quote,@QuoteDate"
				comq.Parameters.AddWithValue("@ID", ID)
				comq.Parameters.AddWithValue("@Quote", hist.value)
				comq.Parameters.AddWithValue("@QuoteDate", hist.Value_date)
				If hist.volume>= 0 Then 
					sqlr+=",Volume"
					sqlv+=",@Volume"
					comq.Parameters.AddWithValue("@Volume", hist.volume)
				end If
				If hist.Open>= 0 Then 
					sqlr+=",Open1"
					sqlv+=",@Open1"
					comq.Parameters.AddWithValue("@Open1", hist.Open)
				end if
				If hist.Close>= 0 Then 
					sqlr+=",Close1"
					sqlv+=",@Close1"
					comq.Parameters.AddWithValue("@Close1", hist.Close)
				End If
				If hist.Low>= 0 Then 
					sqlr+=",Low"
					sqlv+=",@Low"
					comq.Parameters.AddWithValue("@Low", hist.Low)
				end If
				If hist.High>= 0 Then 
					sqlr+=",High"
					sqlv+=",@High"
					comq.Parameters.AddWithValue("@High", hist.High)
				End If

				' With only Close supplied this yields "INSERT Hist (ID,Quote,QuoteDate,Close1)
				' Values (@ID,@Quote,@QuoteDate,@Close1)".
				comq.CommandText = sqlr & sqlv & ")"
				conn.Open
				numr = comq.ExecuteNonQuery
				LogSQL(numr,comq.CommandText)
				' The item name for the log line is read from Start's in-memory Items table after
				' the insert has already run.
				dat=Start.QCDataSet.Items.FindByID(ID)
				name=dat.Item
				Log(q(218) & " " & name & " : " & hist.Value_date & " - " & hist.value)
			Catch exc As Exception
                LogExc(exc)
			Finally
				conn.Close()
			End Try
		End If
	End Sub

    ''' <summary>
    ''' A cleared editor leaves the stored export start date as it was.
    ''' </summary>
    Private Sub DateEdit1_EditValueChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        If DateEdit1.EditValue Is Nothing Then Return

        Config.exportFrom = DateEdit1.EditValue

    End Sub

    ''' <summary>
    ''' As above, for the end of the export range.
    ''' </summary>
    Private Sub DateEdit7_EditValueChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit7.EditValueChanged
        If DateEdit7.EditValue Is Nothing Then Return

        Config.exportTo = DateEdit7.EditValue

    End Sub

    Private Sub RadioGroup4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup4.Click
        KeyClick()
    End Sub

    Private Sub CheckEdit22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit22.Click
        KeyClick()
    End Sub


    ''' <summary>
    ''' Writes the layout of Start's main grid to the first layout file. A failure is logged, not
    ''' shown to the user.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Try
            Start.GridView1.SaveLayoutToXml(file_Layout1)
			Log( q(56) &  " " &  file_Layout1)
			ResultClick
        Catch exc As Exception
            LogExc(exc)
        End Try

    End Sub

    ''' <summary>
    ''' Same as SimpleButton3, but writes to the second layout slot.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Try
            Start.GridView1.SaveLayoutToXml(file_Layout2)
			Log( q(56) &  " " &  file_Layout2)
			ResultClick
        Catch exc As Exception
            LogExc(exc)
        End Try
    End Sub

    Private Sub XtraTabPage19_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XtraTabPage19.Paint

    End Sub

    ''' <summary>
    ''' Pushes an edited type-category row to the database as soon as the grid commits it.
    ''' </summary>
    Private Sub GridView2_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView2.RowUpdated
        UpdateCategoryType()
    End Sub


    Private Sub GridView3_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView3.RowUpdated
        UpdateCategoryRegion()
    End Sub


    Private Sub GridView4_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView4.RowUpdated
        UpdateCategorySector()
    End Sub

    Private Sub GridView5_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView5.RowUpdated
        UpdateCategoryCustom()
    End Sub


    ''' <summary>
    ''' Deletes the focused type category after confirmation. An Update result of 0 is treated as
    ''' failure and is both logged and shown. The table is refilled in either case, so the grid ends
    ''' up showing what the database holds.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        KeyClick()
        If (XtraMessageBox.Show(q(391) & " " & GridView2.GetFocusedDisplayText() & " ?", q(391), MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK) Then
            GridView2.DeleteRow(GridView2.FocusedRowHandle)
            If UpdateCategoryType() = 0 Then
                LogErr(q(390))
                XtraMessageBox.Show(q(390), q(391), MessageBoxButtons.OK)
            Else
                ResultClick()
            End If
            Me.CategoryTypeTableAdapter.Fill(Me.C_QCDataset.CategoryType)
        End If
    End Sub

    ''' <summary>
    ''' Same confirm, delete, push and refill sequence as above, applied to the region categories.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        KeyClick()
        If (XtraMessageBox.Show(q(391) & " " & GridView3.GetFocusedDisplayText() & " ?", q(391), MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK) Then
            GridView3.DeleteRow(GridView3.FocusedRowHandle)
            If UpdateCategoryRegion() = 0 Then
                LogErr(q(390))
                XtraMessageBox.Show(q(390), q(391), MessageBoxButtons.OK)
            Else
                ResultClick()
            End If
            Me.CategoryRegionTableAdapter.Fill(Me.C_QCDataset.CategoryRegion)
        End If
    End Sub

    ''' <summary>
    ''' Same sequence, applied to the sector categories.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        KeyClick()
        If (XtraMessageBox.Show(q(391) & " " & GridView4.GetFocusedDisplayText() & " ?", q(391), MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK) Then
            GridView4.DeleteRow(GridView4.FocusedRowHandle)
            If UpdateCategorySector() = 0 Then
                LogErr(q(390))
                XtraMessageBox.Show(q(390), q(391), MessageBoxButtons.OK)
            Else
                ResultClick()
            End If
            Me.CategorySectorTableAdapter.Fill(Me.C_QCDataset.CategorySector)
        End If
    End Sub


    ''' <summary>
    ''' Same sequence, applied to the custom categories.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit4.ButtonClick
        KeyClick()
        If (XtraMessageBox.Show(q(391) & " " & GridView5.GetFocusedDisplayText() & " ?", q(391), MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK) Then
            GridView5.DeleteRow(GridView5.FocusedRowHandle)
            If UpdateCategoryCustom() = 0 Then
                LogErr(q(390))
                XtraMessageBox.Show(q(390), q(391), MessageBoxButtons.OK)
            Else
                ResultClick()
            End If
            Me.CategoryCustomTableAdapter.Fill(Me.C_QCDataset.CategoryCustom)
        End If
    End Sub

    Private Sub XtraTabPage20_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XtraTabPage20.Paint

    End Sub

    Private Sub GridView1_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs)

    End Sub


    Private Sub CheckEdit28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit28.Click
        KeyClick()
    End Sub

    Private Sub CheckEdit29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit29.Click
        KeyClick()
    End Sub

    Private Sub CheckEdit23_27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit23.Click, CheckEdit24.Click, CheckEdit25.Click, CheckEdit26.Click, CheckEdit27.Click
        KeyClick()
    End Sub

    Private Sub XtraTabControl4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XtraTabControl4.Click

    End Sub

    ''' <summary>
    ''' This link runs one way only: the radio group drives XtraTabControl4.
    ''' </summary>
    Private Sub RadioGroup3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup3.SelectedIndexChanged
        XtraTabControl4.SelectedTabPageIndex = RadioGroup3.SelectedIndex
    End Sub

    ''' <summary>
    ''' This handler and RadioGroup1_SelectedIndexChanged keep XtraTabControl2 and RadioGroup1 on
    ''' the same index in both directions.
    ''' </summary>
    Private Sub XtraTabControl2_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl2.SelectedPageChanged
        RadioGroup1.SelectedIndex = XtraTabControl2.SelectedTabPageIndex
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        XtraTabControl2.SelectedTabPageIndex = RadioGroup1.SelectedIndex
    End Sub

    Private Sub XtraTabPage1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XtraTabPage1.Paint

    End Sub

    Private Sub XtraTabPage21_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XtraTabPage21.Paint

    End Sub

    ''' <summary>
    ''' Removes quotes dated in the future. The cutoff is tomorrow at 00:00 and the test is strictly
    ''' greater. So if today is day D, rows stamped D+1 at 00:00 survive and anything later is
    ''' deleted. The form is disabled while the delete runs and re-enabled in Finally, even on
    ''' error.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        KeyClick()
        If (XtraMessageBox.Show(q(547) & ". " & q(548), q(548), MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK) Then
            Dim numr As Int32
            Dim comq As SqlCommand
            Dim conn As New SqlConnection(connectionString) 
            comq=new SqlCommand("", conn)
            KeyClick()
            Try
                Me.Enabled = False
                Log(q(547))
                conn.Open()
                comq.CommandText = "DELETE FROM Hist WHERE QuoteDate >@QuoteDate"
                comq.Parameters.AddWithValue("@QuoteDate", DateAdd(DateInterval.Day, 1, Now).Date)
                numr = comq.ExecuteNonQuery
                Log(numr.ToString & " " & q(187))
                ResultClick()
            Catch exc As Exception
                LogExc(exc)
            Finally
                conn.Close()
                Me.Enabled = True
            End Try
        End If
    End Sub

    Private Sub ButtonEdit12_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit12.ButtonClick
        FolderBrowserDialog1.SelectedPath = QCpath
        ' Cancelling the dialog leaves the field unchanged. A backslash is appended here, while
        ' the backup path in ButtonEdit13 gets none.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then ButtonEdit12.Text = FolderBrowserDialog1.SelectedPath & "\"
    End Sub

    Private Sub ButtonEdit12_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit12.EditValueChanged

    End Sub

    ''' <summary>
    ''' The dialog result is not checked. After Cancel, SelectedPath still holds the preset backup
    ''' directory, so the field is refilled with that value.
    ''' </summary>
    Private Sub ButtonEdit13_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit13.ButtonClick
        FolderBrowserDialog1.SelectedPath = Config.Backup_Directory
        FolderBrowserDialog1.ShowDialog()
        ButtonEdit13.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub ButtonEdit13_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit13.EditValueChanged

    End Sub


	''' <summary>
	''' Reloads Start's QCview table, then rebuilds every index on Items, Hist, Trans, Servers and
	''' Depots, then reloads QCview again. The two reloads time the load before and after the
	''' rebuild. Each rebuild sits in its own Try, so one failing table is logged and the remaining
	''' tables are still processed.
	''' </summary>
	Sub Rebuild_Database()
		Dim startT As DateTime
		Dim comq As SqlCommand
		Dim conn As New SqlConnection(connectionString) 
		comq=new SqlCommand("", conn)
		Try
			startT = Now
			Start.QCviewTableAdapter.Fill(Start.QCDataSet.QCview)

		Catch exc As Exception
			LogExc(exc)
		End Try
		' The duration is logged in seconds with up to three decimals, so 1234 ms prints as "1.234
		' s". startT is set before the Fill, so a time is logged even when the Fill throws.
		Log("QC Table loading: " & Format((Now - startT).TotalMilliseconds / 1000, "0.### s"))

		Log(q(570))
        
		Try
			conn.Open()
			comq.CommandText="ALTER INDEX ALL ON Items REBUILD"
			Try
				comq.ExecuteNonQuery()
			Catch exc As Exception
				LogExc(exc)
			End Try
			comq.CommandText="ALTER INDEX ALL ON Hist REBUILD"
			Try
				comq.ExecuteNonQuery()
			Catch exc As Exception
				LogExc(exc)
			End Try
			comq.CommandText="ALTER INDEX ALL ON Trans REBUILD"
			Try
				comq.ExecuteNonQuery()
			Catch exc As Exception
				LogExc(exc)
			End Try
			comq.CommandText="ALTER INDEX ALL ON Servers REBUILD"
			Try
				comq.ExecuteNonQuery()
			Catch exc As Exception
				LogExc(exc)
			End Try
			comq.CommandText="ALTER INDEX ALL ON Depots REBUILD"
			Try
				comq.ExecuteNonQuery()
			Catch exc As Exception
				LogExc(exc)
			End Try
			' The second reload shows the effect of the fresh indexes on load time.
			Try
                startT = Now
                Start.QCviewTableAdapter.Fill(Start.QCDataSet.QCview)
            Catch exc As Exception
                LogExc(exc)
            End Try
            Log("QC Table loading: " & Format((Now - startT).TotalMilliseconds / 1000, "0.### s"))

            Log(q(572))
            ResultClick()
        Catch exc As Exception
		Finally
			conn.Close()
		End Try 
	End Sub

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        KeyClick()
        Rebuild_Database()
    End Sub

    Private Sub XtraTabPage3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XtraTabPage3.Paint

    End Sub

    ''' <summary>
    ''' Strips the time of day from an edited CurHist row before saving. The table is then refilled
    ''' so the grid matches the stored rows.
    ''' </summary>
    Private Sub GridView7_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView7.RowUpdated
        Dim dat As QCDataSet.CurHistRow
        dat = e.Row.row
        dat.QuoteDate = dat.QuoteDate.Date
        UpdateCurHist()
        CurHistTableAdapter.Fill(C_QCDataset.CurHist)
    End Sub

	''' <summary>
	''' Shared delete button for the currency master and history grids. Validate and EndEdit first
	''' commit any pending edit into both binding sources. FocusedView then tells which grid was
	''' clicked, and only that grid's table is pushed, matched by view name.
	''' </summary>
	Private Sub RepositoryItemButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit5.ButtonClick
		Dim view As GridView
		KeyClick
		Try
			Me.Validate()
			Me.CurHistBindingSource.EndEdit()
            Me.CurrenciesBindingSource.EndEdit()
			view = CurrenciesGridControl1.FocusedView()
            view.DeleteRow(view.FocusedRowHandle)
            If view.Name = "GridView6" Then UpdateCurrencies()
            If view.Name = "GridView7" Then UpdateCurHist()
            ResultClick
		Catch exc As Exception
			LogExc(exc)
		End Try
	End Sub

	

    ''' <summary>
    ''' Focus changes in either grid redraw the chart for the currency focused in GridView6. Moving
    ''' between history rows therefore redraws the same currency.
    ''' </summary>
    Private Sub GridView6_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView6.FocusedRowChanged, GridView7.FocusedRowChanged
        Charting(CInt(GridView6.GetRowCellValue(GridView6.FocusedRowHandle, colCurID)))

    End Sub

	Private Sub GridView6_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView6.RowUpdated
		UpdateCurrencies
	End Sub

	''' <summary>
	''' Runs after TextEdit35 passes validation and loses focus.
	''' </summary>
	Private Sub TextEdit35_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit35.Validated
        set_BaseCurrency()
    End Sub

	''' <summary>
	''' After Reset_Tickers, reloads the editors from Config. Ticker slots 0 to 4 map in order onto
	''' CheckEdit23–27, TextEdit29–33 and ColorEdit6–10. Speed and reload interval go to the two
	''' spin editors.
	''' </summary>
	Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Reset_Tickers()
        CheckEdit23.EditValue = Config.Ticker(0)
        CheckEdit24.EditValue = Config.Ticker(1)
        CheckEdit25.EditValue = Config.Ticker(2)
        CheckEdit26.EditValue = Config.Ticker(3)
        CheckEdit27.EditValue = Config.Ticker(4)
        TextEdit29.Text = Config.Ticker_url(0)
        TextEdit30.Text = Config.Ticker_url(1)
        TextEdit31.Text = Config.Ticker_url(2)
        TextEdit32.Text = Config.Ticker_url(3)
        TextEdit33.Text = Config.Ticker_url(4)
        ColorEdit6.EditValue = Config.Ticker_Color(0)
        ColorEdit7.EditValue = Config.Ticker_Color(1)
        ColorEdit8.EditValue = Config.Ticker_Color(2)
        ColorEdit9.EditValue = Config.Ticker_Color(3)
        ColorEdit10.EditValue = Config.Ticker_Color(4)
        SpinEdit11.EditValue = Config.TickerSpeed
        SpinEdit12.EditValue = Config.TickerReload
    End Sub

    ''' <summary>
    ''' Shows q(602) as the editor's error text when any of these six editors rejects its value on
    ''' validation.
    ''' </summary>
    Private Sub TextEdit36_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles TextEdit39.InvalidValue, TextEdit38.InvalidValue, TextEdit37.InvalidValue, TextEdit36.InvalidValue, TextEdit41.InvalidValue, TextEdit40.InvalidValue
        e.ExceptionMode = ExceptionMode.DisplayError
        e.ErrorText = q(602)
    End Sub

    ''' <summary>
    ''' Accepts only text that CInt can convert to a value above 2. "3" passes, while "2" and "abc"
    ''' cancel validation. CInt rounds fractions, so "2.6" becomes 3 and passes. TextEdit40 is left
    ''' out because it is checked as a Double.
    ''' </summary>
    Private Sub TextEdit36_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit39.Validating, TextEdit38.Validating, TextEdit37.Validating, TextEdit36.Validating, TextEdit41.Validating
        Dim inp As Integer

        Try
            inp = CInt(sender.text)
        Catch exc As Exception
            e.Cancel = True
            Return
        End Try
        If inp <= 2 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Only requires the text to convert to a Double. No range is enforced.
    ''' </summary>
    Private Sub TextEdit40_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit40.Validating
        Dim inp As Double

        Try
            inp = CDbl(sender.text)
        Catch exc As Exception
            e.Cancel = True
        End Try

    End Sub


    Private Sub ProxyPortTextEdit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProxyPortTextEdit.EditValueChanged

    End Sub

    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        KeyClick()
        Start.ExportQuotePortfolio()
    End Sub

    ''' <summary>
    ''' When checked, Load_Hist_Quotes works out each item's range itself, so the manual range
    ''' editors are disabled.
    ''' </summary>
    Private Sub CheckEdit32_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit32.CheckStateChanged
        If Not CheckEdit32.Checked Then
            DateEdit3.Enabled = True
            DateEdit4.Enabled = True
        Else
            DateEdit3.Enabled = False
            DateEdit4.Enabled = False
        End If
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        Load_Hist_Quotes(CheckEdit32.Checked, C_QCDataset)
    End Sub


    ''' <summary>
    ''' Loads history for every non-skipped item of the selected depot, or of all depots. With
    ''' FlexDate, each item runs from the day after its last stored quote to now. Otherwise every
    ''' item uses the DateEdit3/DateEdit4 range. Start.FillQCID then refreshes that item in Start.
    ''' </summary>
    Sub Load_Hist_Quotes(ByVal FlexDate As Boolean, ByRef QCDataset1 As QCDataSet)
        Dim dateF As DateTime
        Dim dateT As DateTime
        Dim indList As List(Of Integer)

        KeyClick()
        Cursor = Cursors.WaitCursor
        indList = getListofItems()
        For i As Integer = 0 To indList.Count - 1
            If FlexDate Then
                Try
                    dateF = getLastDate(indList(i))
                    ' getLastDate catches its own errors. An item with no quotes gets a last date
                    ' of 30 days ago, so loading starts 29 days back. Any time of day is kept.
                    dateF = DateAdd("d", 1, dateF)
                    dateT = Now
                Catch exc As Exception
                    LogExc(exc)
                End Try
            Else
                dateF = DateEdit3.EditValue
                dateT = DateEdit4.EditValue
            End If
            Item.Hist_Quotes(QCDataset1.QCview.FindById(indList(i)), False, dateF, dateT)
            Start.FillQCID(indList(i))
        Next i
        Cursor = Cursors.Default
        ResultClick()
    End Sub

    ''' <summary>
    ''' Returns the newest Hist QuoteDate for the item, or now minus 30 days when the query fails.
    ''' When there are no rows, MAX returns NULL, CDate throws, and the default stays in place.
    ''' </summary>
    Private Function getLastDate(ByVal indi As Integer) As DateTime
        Dim maxDate As DateTime
        Dim conn As New SqlConnection(connectionString)
        Dim comq As New SqlCommand("", conn)
        maxDate = DateAdd("d", -30, Now)

        Try
            conn.Open()
            comq.CommandText = "SELECT MAX(QuoteDate) From Hist WHERE  ID=@ID"
            comq.Parameters.AddWithValue("@ID", indi)
            maxDate = CDate(comq.ExecuteScalar)
        Catch exc As Exception
        Finally
            conn.Close()
        End Try
        Return maxDate

    End Function

    ''' <summary>
    ''' Lists the IDs of QCView rows with Skip=0. The list is narrowed to one depot when the
    ''' selected tab in Start carries a numeric depot ID in its tooltip.
    ''' </summary>
    Private Function getListofItems() As List(Of Integer)
        Dim DR As SqlDataReader
        Dim conn As New SqlConnection(connectionString)
        Dim comq As New SqlCommand("", conn)
        Dim DepID As Integer
        Dim lst As List(Of Integer)

        lst = New List(Of Integer)
        Try
            ' An empty or non-numeric tooltip raises an exception, and the ID falls back to 0,
            ' which means "all depots".
            DepID = CInt(CType(Start.XtraTabControl1.SelectedTabPage.Tooltip, String))
        Catch exc As Exception
            DepID = 0
        End Try 
        Try

            conn.Open()
            If DepID = 0 Then
                comq.CommandText = "SELECT ID From QCView WHERE Skip=0"
            Else
                comq.CommandText = "SELECT ID From QCView WHERE Skip=0 AND DepotID=@DepotID"
                comq.Parameters.AddWithValue("@DepotID", DepID)
            End If

            DR = comq.ExecuteReader
            While (DR.Read)
                lst.Add(DR(0))
            End While

        Catch exc As Exception
            LogExc(exc)
        Finally
            ' DR stays Nothing if opening or executing fails, so it is closed only when a reader
            ' was created.
            If DR IsNot Nothing Then DR.Close()
            conn.Close()
        End Try
        Return lst
    End Function
End Class
