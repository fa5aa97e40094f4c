Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Export
Imports DevExpress.XtraExport

Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Update"
    ''' <summary>
    ''' Writes the transaction rows of this item back. New rows get the item's ID first.
    ''' </summary>
    Public Sub UpdateTrans()
        Dim i As Int32
        Try
            For Each r As QCDataSet.TransRow In I_QCDataset.Trans
                If r.RowState = DataRowState.Added Then r.ID = Index
            Next
            i = TransTableAdapter.Update(I_QCDataset.Trans)
            LogSQL(i, "UpdateTrans")
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the historical quotes of this item back. New rows get the item's ID first.
    ''' </summary>
    Public Sub UpdateHist()
        Dim i As Int32
        Try
            For Each r As QCDataSet.HistRow In I_QCDataset.Hist
                If r.RowState = DataRowState.Added Then r.ID = Index
            Next
            i = HistTableAdapter.Update(I_QCDataset.Hist)
            LogSQL(i, "UpdateHist")
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ends the edit of the item row the editors are bound to and writes the Items table back
    ''' through the main window's adapter.
    ''' </summary>
    Public Sub UpdateItems()
        Dim i As Int32
        Try
            Me.BindingContext(I_QCDataset.Items).EndCurrentEdit()
            i = Start.ItemsTableAdapter.Update(I_QCDataset.Items)
            LogSQL(i, "UpdateItems")
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Import range: from the day after the last stored quote (30 days back without quotes) to now.
    ''' </summary>
    Private Sub setHistDates()
        Dim last As Object = I_QCDataset.Hist.Compute("MAX(QuoteDate)", "")
        If IsDBNull(last) Then
            DateEdit1.EditValue = DateAdd("d", -30, Now).Date
        Else
            DateEdit1.EditValue = DateAdd("d", 1, CDate(last)).Date
        End If
        DateEdit2.EditValue = Now
    End Sub

    ''' <summary>
    ''' Document types as SimpleButton18 and ButtonEdit1 handle them: 1-5 files, 6 screenshot,
    ''' 7 note, 8 path or link. Values are the FileType stored in Docs.
    ''' </summary>
    Private Function DocTypes() As DevExpress.XtraEditors.Controls.ImageComboBoxItem()
        Return New DevExpress.XtraEditors.Controls.ImageComboBoxItem() { _
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Text", 1, 0), _
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("PDF", 2, 1), _
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Word", 3, 2), _
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Excel", 4, 3), _
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Image", 5, 4), _
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Screenshot", 6, 5), _
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem(q(630), 7, 6), _
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem(q(122), 8, 7)}
    End Function

    Private Sub Build_Imagecombobox(ByVal cb As DevExpress.XtraEditors.ImageComboBoxEdit)
        cb.Properties.SmallImages = ImageCollection1
        cb.Properties.Items.Clear()
        cb.Properties.Items.AddRange(DocTypes())
    End Sub

    Private Sub Build_RepositoryImagecombobox(ByVal cb As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox)
        cb.SmallImages = ImageCollection1
        cb.Items.Clear()
        cb.Items.AddRange(DocTypes())
    End Sub

    ''' <summary>
    ''' True for an absolute address with a scheme (http://…, file://…) or a full path.
    ''' </summary>
    Public Function UrlIsValid(ByVal url As String) As Boolean
        Dim u As Uri = Nothing
        Return Uri.TryCreate(url, UriKind.Absolute, u)
    End Function

#Region "Item fields"
    Private Sub ItemTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemTextBox.Validated, WKNTextBox.Validated, ISINTextBox.Validated, TICKERTextBox.Validated, _
            DepotIDLookUpEdit.Validated, CurIDLookUpEdit.Validated, ServerIDLookUpEdit.Validated, HideCheckEdit.Validated, SkipCheckEdit.Validated, ExcludeFromExportCheckEdit.Validated, _
            CategoryTypeIDLookUpEdit.Validated, CategoryRegionIDLookUpEdit.Validated, CategorySectorIDLookUpEdit.Validated, CategoryCustomIDLookUpEdit.Validated, _
            SLTextEdit.Validated, SBTextEdit.Validated, CommentsMemoEdit.Validated
        UpdateItems()
    End Sub

    Private Sub HideCheckEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HideCheckEdit.Click, SkipCheckEdit.Click, ExcludeFromExportCheckEdit.Click
        KeyClick()
    End Sub

    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        ' Item fields edited on the page left are written before the next page shows.
        UpdateItems()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        KeyClick()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The quote page of the item's server, with the item's WKN, ISIN and ticker put in.
    ''' </summary>
    Private Function ServerUrl() As String
        Dim strURL As String = Trim(I_QCDataset.Servers.FindByServerID(ServerIDLookUpEdit.EditValue).URL)
        strURL = Replace(strURL, "[&wkn]", Trim(WKNTextBox.Text))
        strURL = Replace(strURL, "[&isin]", Trim(ISINTextBox.Text))
        strURL = Replace(strURL, "[&ticker]", Trim(TICKERTextBox.Text))
        Return strURL
    End Function

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        KeyClick()
        Try
            Process.Start(ServerUrl())
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Source Text shows the downloaded page as it came; Source Text &lt;&gt; shows it after
    ''' HtmlConvert, as the parser sees it for servers with conv set.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click, SimpleButton4.Click
        KeyClick()
        Try
            Dim strHTML As String = ""
            Dim strResult As String = DL2(ServerUrl(), strHTML)
            If strResult <> "" Then
                LogErr(q(219) & ": " & strResult)
                Exit Sub
            End If
            If sender Is SimpleButton4 Then HtmlConvert(strHTML)
            Dim name As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.InternetCache) _
                & "\" & CType(sender, Control).Name & ".txt"
            My.Computer.FileSystem.WriteAllText(name, strHTML, False)
            Log(CType(sender, Control).Text & " " & q(620) & " " & name)
            Process.Start(name)
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
#End Region

#Region "Historical quotes and transactions grids"
    Private Sub GridView1_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridView1.InitNewRow
        GridView1.SetRowCellValue(e.RowHandle, colID1, Index)
        GridView1.SetRowCellValue(e.RowHandle, colQuoteDate, Now)
    End Sub

    Private Sub GridView3_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridView3.InitNewRow
        GridView3.SetRowCellValue(e.RowHandle, colID, Index)
        GridView3.SetRowCellValue(e.RowHandle, colTransDate, Now)
        GridView3.SetRowCellValue(e.RowHandle, colType, 1)
    End Sub

    Private Sub GridView1_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView1.RowUpdated
        ' Each finished row edit is written straight to the database.
        UpdateHist()
    End Sub

    Private Sub GridView3_RowUpdated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView3.RowUpdated
        UpdateTrans()
    End Sub

    Private Sub GridView3_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView3.ValidateRow
        ' Date and type are required by the Trans table.
        If IsDBNull(e.Row.row("TransDate")) Or IsDBNull(e.Row.row("Type")) Then
            e.Valid = False
        End If
        e.ErrorText = q(602)
    End Sub

    Private Sub GridView3_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView3.ValidatingEditor
        On Error Resume Next
        If IsDBNull(e.Value) Then Exit Sub
        ' Empty text takes the column's default: nothing for Shares and Price, 0 for the fee,
        ' 1 for the currency rate.
        If e.Value = "" Then e.Value = I_QCDataset.Trans.Columns(sender.FocusedColumn.FieldName).DefaultValue
    End Sub

    Private Sub RepositoryItemLookUpEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RepositoryItemLookUpEdit1.Validating
        ' A transaction keeps a type: an empty choice is refused.
        If IsDBNull(sender.EditValue) OrElse sender.EditValue Is Nothing Then e.Cancel = True
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        KeyClick()
        If GridView1.FocusedRowHandle >= 0 Then GridView1.DeleteRow(GridView1.FocusedRowHandle)
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        KeyClick()
        If GridView3.FocusedRowHandle >= 0 Then GridView3.DeleteRow(GridView3.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Split 1:n at the focused quote: the quotes before its date are divided by n and their
    ''' volumes multiplied by n, so the history runs on without the jump. Saved on close.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        KeyClick()
        If GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim ratio As Double = Val(InputBox(q(392) & " 1 :", q(392), "2"))
        If ratio <= 0 Then Exit Sub
        Dim splitDate As Date = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colQuoteDate)
        For Each r As QCDataSet.HistRow In I_QCDataset.Hist
            If r.RowState <> DataRowState.Deleted AndAlso Not r.IsQuoteDateNull AndAlso r.QuoteDate < splitDate Then
                For Each c As String In New String() {"Quote", "Open1", "Close1", "Low", "High"}
                    If Not IsDBNull(r(c)) Then r(c) = r(c) / ratio
                Next
                If Not r.IsVolumeNull Then r.Volume = r.Volume * ratio
            End If
        Next
        ResultClick()
    End Sub

    Private Function ExportView(ByVal sender As Object) As DevExpress.XtraGrid.Views.Grid.GridView
        If sender Is SimpleButton8 Or sender Is SimpleButton9 Or sender Is SimpleButton10 Then Return GridView1
        Return GridView3
    End Function

    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click, SimpleButton13.Click
        KeyClick()
        Try
            Dim exportfile As String = Mid(Config.exportfile, 1, Len(Config.exportfile) - 3) & "xls"
            Dim link As GridViewExportLink = ExportView(sender).CreateExportLink(New ExportXlsProvider(exportfile))
            link.ExportCellsAsDisplayText = False
            link.ExportTo(True)
            Log(q(438) & " " & q(402) & " " & exportfile)
            Process.Start(exportfile)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click, SimpleButton12.Click
        KeyClick()
        Try
            Dim exportfile As String = Mid(Config.exportfile, 1, Len(Config.exportfile) - 3) & "txt"
            ExportView(sender).ExportToText(exportfile)
            Log(q(438) & " " & q(402) & " " & exportfile)
            Process.Start(exportfile)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click, SimpleButton11.Click
        KeyClick()
        Try
            Dim exportfile As String = Mid(Config.exportfile, 1, Len(Config.exportfile) - 3) & "htm"
            ExportView(sender).OptionsPrint.AutoWidth = False
            ExportView(sender).ExportToHtml(exportfile)
            Log(q(438) & " " & q(402) & " " & exportfile)
            Process.Start(exportfile)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
#End Region

End Class
