' Handles the item form's buttons for importing historical quotes, deleting intraday data, opening
' the chart and server dialogs, and adding and opening attached documents. After each data change
' the handlers follow one sequence: refill the Hist table for the current Index, scroll the grid
' to its end, then call setHistDates and ResultClick. Rendite1 computes an annualized return from
' the Trans rows and writes its working figures to a label on Start. The document type chosen in
' ImageComboBoxEdit1 decides which input control is shown, which file filter ButtonEdit1 offers,
' and whether GET_Document opens a stored blob or a plain path.
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton14.Click
        Dim Start As Date = DateEdit1.EditValue
        Dim Ende As Date = DateEdit2.EditValue

        ' The flag True and the two picked dates bound the quote download for the currently shown
        ' item.
        Hist_Quotes(I_QCDataset.QCview.FindByID(Index), True, Start, Ende)

        HistTableAdapter.FillBy(Me.I_QCDataset.Hist, Index)
        ' The grid is scrolled so the newest rows are in view; with 25 rows the top row becomes
        ' 15, and with fewer than 10 rows it stays at 0.
        GridView1.TopRowIndex = Math.Max((GridView1.RowCount - 10), 0)
        GridView1.MoveLast()
        setHistDates()
        ResultClick()
    End Sub

    Private Sub LookUpEdit1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookUpEdit1.Validated
        UpdateItems()
    End Sub

    Private Sub LookUpEdit2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookUpEdit2.Validated
        UpdateItems()
    End Sub

    Private Sub SimpleButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton15.Click
        If Index >= 0 Then
            KeyClick()
            Dim chart1 As QC1x.Chart = New QC1x.Chart
            chart1.SetData1(Me.BindingContext, Start.QCDataSet)
            chart1.ShowDialog()
        End If
    End Sub

    Private Sub SimpleButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton16.Click
        Start.Delete_Intraday(Index, Me.Text)
        HistTableAdapter.FillBy(Me.I_QCDataset.Hist, Index)
        GridView1.TopRowIndex = Math.Max((GridView1.RowCount - 10), 0)
        GridView1.MoveLast()
        setHistDates()
        ResultClick()
    End Sub

    Private Sub SimpleButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton17.Click
        On Error Resume Next
        KeyClick()
        ServerId = 1
        ' If converting the lookup's value raises an error, On Error Resume Next skips it and the
        ' default of 1 set just above remains.
        ServerId = ServerIDLookUpEdit.EditValue

        KeyClick()
        Dim Server As QC1x.Server = New QC1x.Server
        Server.SetData(BindingContext, I_QCDataset)
        Server.ShowDialog()
    End Sub

    ''' <summary>
    ''' Follows the Modified Dietz form: each cash flow after the first is weighted by the share of
    ''' the period still left after it, and R is then annualized over n years.
    ''' </summary>
    Public Sub Rendite1()
        Dim i As Long
        Dim BMV As Double
        Dim EMV As Double
        Dim CF As Double
        Dim n As Double
        Dim R As Double
        Dim Rendite As Double
        Dim Summe As Double
        If I_QCDataset.Trans.Rows.Count = 0 Then
            Rendite = 0
        Else
            ' The first Trans row supplies both the start value and the start date, so Trans is
            ' assumed to be ordered by date.
            BMV = I_QCDataset.Trans.Item(0).Total
            Dim d0 As Date = I_QCDataset.Trans.Item(0).TransDate
            Dim d1 As Date = Now
            Dim diff As Long = DateDiff(DateInterval.Day, d0, d1)
            n = diff / 365.0
            CF = 0.0
            Summe = 0.0
            For i = 1 To I_QCDataset.Trans.Rows.Count - 1
                CF = CF + I_QCDataset.Trans.Item(i).Total
                ' Example: diff 365 and a flow of 200 dated 73 days after d0 give a weight of
                ' 292/365 = 0.8, which adds 160 to Summe.
                Dim d As Double = (diff - DateDiff(DateInterval.Day, d0, I_QCDataset.Trans.Item(i).TransDate)) / diff
                Summe = Summe + I_QCDataset.Trans.Item(i).Total * d
            Next

            ' The end value comes from the item's current value, not from any Trans row.
            EMV = Start.QCDataSet.QCview.FindByID(Index).ValueX

            ' Example: BMV 1000, CF 200, Summe 160 and EMV 1300 give R = 100/1160, about 0.0862;
            ' with n = 1, Rendite is about 8.62.
            R = (EMV - BMV - CF) / (BMV + Summe)
            ' If the first transaction is dated today, diff and n are zero, and the Double
            ' divisions give non-finite values rather than an exception.
            Rendite = ((R + 1) ^ (1.0 / n) - 1) * 100.0
        End If

        Start.LabelControl1.Text = "BMV = " & BMV & vbNewLine
        Start.LabelControl1.Text = Start.LabelControl1.Text & "EMV = " & EMV & vbNewLine
        Start.LabelControl1.Text = Start.LabelControl1.Text & "CF = " & CF & vbNewLine
        Start.LabelControl1.Text = Start.LabelControl1.Text & "EMV-BMV-CF = " & EMV - BMV - CF & vbNewLine
        Start.LabelControl1.Text = Start.LabelControl1.Text & "n = " & n & vbNewLine
        Start.LabelControl1.Text = Start.LabelControl1.Text & "Summe = " & Summe & vbNewLine
        Start.LabelControl1.Text = Start.LabelControl1.Text & "R = " & R & vbNewLine
        Start.LabelControl1.Text = Start.LabelControl1.Text & "Rendite = " & Rendite & vbNewLine

        Dim SqlConnection As New SqlConnection(connectionString)
        Dim Sqlcommand As SqlCommand = New SqlCommand("", SqlConnection)
        Try
            SqlConnection.Open()
            Sqlcommand.Parameters.AddWithValue("@ID", Index)
            Sqlcommand.CommandText = "Select count(TransID) from Trans WHERE ID=@ID"
            Dim anz As Integer = Sqlcommand.ExecuteScalar
            If anz = 0 Then
            Else
                ' ExecuteScalar returns only the first row, so BMV becomes the value of the
                ' earliest transaction as priced from its stored Shares, Price and Fee.
                Sqlcommand.CommandText = "Select Shares*Price+Fee from Trans WHERE ID=@ID ORDER BY TransDate"
                BMV = CDbl(Sqlcommand.ExecuteScalar)
            End If

            ' The label is rebuilt from a blank line with the new BMV; R and Rendite are not
            ' recomputed and still come from the table-based figures above.
            Start.LabelControl1.Text = vbNewLine
            Start.LabelControl1.Text = Start.LabelControl1.Text & "BMV = " & BMV & vbNewLine
            Start.LabelControl1.Text = Start.LabelControl1.Text & "EMV = " & EMV & vbNewLine
            Start.LabelControl1.Text = Start.LabelControl1.Text & "CF = " & CF & vbNewLine
            Start.LabelControl1.Text = Start.LabelControl1.Text & "EMV-BMV-CF = " & EMV - BMV - CF & vbNewLine
            Start.LabelControl1.Text = Start.LabelControl1.Text & "n = " & n & vbNewLine
            Start.LabelControl1.Text = Start.LabelControl1.Text & "Summe = " & Summe & vbNewLine
            Start.LabelControl1.Text = Start.LabelControl1.Text & "R = " & R & vbNewLine
            Start.LabelControl1.Text = Start.LabelControl1.Text & "Rendite = " & Rendite & vbNewLine

        Catch ex As Exception
            LogExc(ex)
        Finally
            ' The Finally block closes the connection even when Open or a query fails and the
            ' exception has been logged.
            SqlConnection.Close()
        End Try
    End Sub

    Private Sub GridView1_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView1.ValidateRow
        ' Rows whose fourth field is empty, zero or negative are rejected.
        If IsDBNull(e.Row.row.itemarray(3)) OrElse e.Row.row.itemarray(3) <= 0 Then
            e.Valid = False
        End If
        ' ErrorText is assigned on every validation, but the grid shows it only when Valid has
        ' been set to False.
        e.ErrorText = q(603) & " " & q(604)
    End Sub

    Private Sub GridView4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView4.DoubleClick
        ' The grid view that raised the event is passed on, so GET_Document works for any grid
        ' with the same columns.
        GET_Document(sender)
    End Sub

    Public Sub GET_Document(sender As DevExpress.XtraGrid.Views.Grid.GridView)
        ' A negative handle means no data row is focused, for example a group row or an empty
        ' grid, and then nothing is opened.
        If sender.FocusedRowHandle >= 0 Then
            KeyClick()
            Dim SqlConnection As New SqlConnection(connectionString)
            Dim Sqlcommand As SqlCommand = New SqlCommand("", SqlConnection)
            Dim id As Integer = sender.GetRowCellValue(sender.FocusedRowHandle, colDocID)
            Try
                Dim name$
                ' Type 8 entries store a path in the file name column and are opened directly,
                ' without a database read.
                If sender.GetRowCellValue(sender.FocusedRowHandle, colFileType) = 8 Then
                    name = sender.GetRowCellValue(sender.FocusedRowHandle, colFileName)
                Else
                    SqlConnection.Open()
                    ' Other types are written under the file name into the Internet cache folder
                    ' and then opened from there.
                    name = System.Environment.GetFolderPath(System.Environment.SpecialFolder.InternetCache) _
                        & "\" & sender.GetRowCellValue(sender.FocusedRowHandle, colFileName)
                    Sqlcommand.CommandText = "Select Doc FROM Docs WHERE DocID=@DocID"
                    Sqlcommand.Parameters.AddWithValue("@DocID", id)
                    Dim obj As Object = Sqlcommand.ExecuteScalar
                    ' Passing False overwrites any earlier copy with the same name rather than
                    ' appending to it.
                    My.Computer.FileSystem.WriteAllBytes(name, obj, False)
                End If
                ' Process.Start opens the file or path with the program associated with it in the
                ' shell.
                System.Diagnostics.Process.Start(name)
                Log(q(619) & " " & sender.GetRowCellValue(sender.FocusedRowHandle, colName) & " " &
                      q(620) & " " & name)
            Catch ex As Exception
                LogExc(ex)
            End Try
            ' This Close also runs when the connection was never opened, as in the type 8 branch.
            SqlConnection.Close()
        End If
    End Sub

    Private Sub ImageComboBoxEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ImageComboBoxEdit1.EditValueChanged
        PictureBox1.Image = Nothing
        PictureBox1.Visible = False
        ' The chosen value sets up the input for a new document: 1 to 5 pick a file by browsing, 6
        ' takes an image from the clipboard, 7 takes typed text, and 8 takes a path typed by hand.
        Select Case sender.editvalue
            Case 1, 2, 3, 4, 5
                ButtonEdit1.Visible = True
                ButtonEdit1.Properties.Buttons(0).Visible = True
                ' The file path is read-only, so for these types it can only be set through the
                ' browse button handled in ButtonEdit1_ButtonClick.
                ButtonEdit1.Properties.ReadOnly = True
                MemoExEdit1.Visible = False
                ButtonEdit1.EditValue = ""
                LabelControl5.Text = q(314)
            Case 6
                ButtonEdit1.Visible = False
                MemoExEdit1.Visible = False
                ButtonEdit1.EditValue = ""
                LabelControl5.Text = ""
                If System.Windows.Forms.Clipboard.ContainsImage Then
                    LabelControl5.Text = ""
                    PictureBox1.Image = System.Windows.Forms.Clipboard.GetImage
                    PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                    PictureBox1.Visible = True
                    ' The button is enabled only when the clipboard actually holds an image.
                    SimpleButton18.Enabled = True
                Else
                    LabelControl5.Text = "No Image"
                End If
            Case 7
                ButtonEdit1.Visible = False
                MemoExEdit1.Visible = True
                ButtonEdit1.EditValue = ""
                MemoExEdit1.EditValue = ""
                LabelControl5.Text = q(630)
            Case 8
                ButtonEdit1.Visible = True
                ' Hiding the browse button and allowing edits lets the user type a path, which
                ' GET_Document later opens as it is.
                ButtonEdit1.Properties.Buttons(0).Visible = False
                ButtonEdit1.Properties.ReadOnly = False
                MemoExEdit1.Visible = False
                ButtonEdit1.EditValue = ""
                MemoExEdit1.EditValue = ""
                LabelControl5.Text = q(191)
                SimpleButton18.Enabled = True
            Case Else
                ButtonEdit1.Visible = False
                MemoExEdit1.Visible = False
                ButtonEdit1.EditValue = ""
        End Select
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ValidateNames = True
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.Multiselect = False
        ' The filter follows the document type; for other values the filter set earlier stays as
        ' it was.
        Select Case ImageComboBoxEdit1.EditValue
            Case 1
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.txt)|*.txt"
            Case 2
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.pdf)|*.pdf"
            Case 3
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.doc)|*.doc"
            Case 4
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.xls)|*.xls"
            Case 5
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.jpg;*.gif;*.bmp;*.png;*.tif)|*.jpg;*.gif;*.bmp;*.png;*.tif"
            Case Else
        End Select
        OpenFileDialog1.ShowDialog()
        ' Cancelling the dialog leaves FileName empty, so this check also ends the handler on
        ' cancel.
        If Not System.IO.File.Exists(OpenFileDialog1.FileName) Then
            Exit Sub
        End If
        Dim fileInfo As System.IO.FileInfo
        fileInfo = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName)
        ' Files above 1 MiB (1,048,576 bytes) are rejected, and SimpleButton18 stays disabled
        ' until a valid file is chosen.
        If fileInfo.Length > 1024 * 1024 Then
            LogErr(q(625))
            ButtonEdit1.EditValue = ""
            SimpleButton18.Enabled = False
        Else
            ButtonEdit1.EditValue = OpenFileDialog1.FileName
            SimpleButton18.Enabled = True
        End If
    End Sub

End Class
