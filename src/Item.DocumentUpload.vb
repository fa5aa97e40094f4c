' Stores documents for the current item in the Docs table and deletes them, refilling the
' documents grid from Docs by Index after every upload or delete. The upload handler branches on
' the value of ImageComboBoxEdit1. Values 1 to 5 let the database server read a file path, 6 sends
' a clipboard bitmap, 7 stores memo text and 8 stores a URL. Each handler opens its own
' connection, logs either success or the exception, and then clears the inputs it used. The rest
' of the file blanks five grid columns on empty input and calls UpdateItems after text validation.
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Every branch keys the row by Index and sends DocDate from DateEdit3 as a text literal in
    ''' yyyyMMdd HH:mm:ss form. A value outside 1 to 8 inserts nothing, but the grid is still
    ''' refilled.
    ''' </summary>
    Private Sub SimpleButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton18.Click
        Dim command As SqlClient.SqlCommand
        Dim connection As New SqlClient.SqlConnection(connectionString)
        command = New SqlClient.SqlCommand("", connection)
        Select Case ImageComboBoxEdit1.EditValue
            Case 1, 2, 3, 4, 5
                Try
                    connection.Open()
                    ' For types 1 to 5, SQL Server reads the file itself through OPENROWSET BULK,
                    ' so the path must be reachable from the server. Doubled apostrophes keep a
                    ' path such as C:\O'Brien\a.pdf inside the N'...' literal, and SELECT * yields
                    ' the single blob column that fills Doc.
                    command.CommandText = "INSERT INTO Docs (ID, Name, FileName, FileType, DocDate, Doc) " & _
                        " SELECT " & Index & ", @name, @filename AS FileName, " & ImageComboBoxEdit1.EditValue & " AS FileType, " & " '" & Format(DateEdit3.DateTime, "yyyyMMdd HH:mm:ss") & "'," & " * FROM " & " OPENROWSET(BULK N'" & Replace(ButtonEdit1.EditValue, "'", "''") & "', SINGLE_BLOB) AS Doc"
                    command.Parameters.AddWithValue("@name", TextEdit2.Text)
                    ' Only the last path segment is kept, so C:\docs\spec.pdf becomes spec.pdf.
                    command.Parameters.AddWithValue("@filename", System.IO.Path.GetFileName(ButtonEdit1.EditValue))
                    command.ExecuteNonQuery()
                    Log(q(619) & " " & ButtonEdit1.EditValue & " " & q(624))
                    ButtonEdit1.EditValue = ""
                    SimpleButton18.Enabled = False
                    TextEdit2.Text = ""
                Catch ex As Exception
                    LogExc(ex)
                End Try
                ' Close sits after the Try block, so it runs whether the insert succeeded or
                ' threw.
                connection.Close()

            Case 6
                ' When the clipboard holds no image, nothing is inserted or logged.
                If Clipboard.ContainsImage() Then
                    Dim data = Clipboard.GetImage()
                    Try
                        connection.Open()
                        command.CommandText = "INSERT INTO Docs (ID, Name, FileName, FileType, DocDate, Doc) VALUES (" & Index & ", @name, 'Screenshot.bmp', " & ImageComboBoxEdit1.EditValue & ", " & " '" & Format(DateEdit3.DateTime, "yyyyMMdd HH:mm:ss") & "',@blob)"
                        command.Parameters.AddWithValue("@name", TextEdit2.Text)
                        command.Parameters.Add("@blob", SqlDbType.Image)
                        command.Parameters("@blob").Direction = ParameterDirection.Input
                        ' ConvertToByteArray returns Nothing if saving the bitmap fails.
                        command.Parameters("@blob").Value = ConvertToByteArray(data)
                        command.ExecuteNonQuery()
                        Log(q(619) & " " & ButtonEdit1.EditValue & " " & q(624))
                        ButtonEdit1.EditValue = ""
                        SimpleButton18.Enabled = False
                        PictureBox1.Visible = False
                        TextEdit2.Text = ""
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    connection.Close()
                End If
            Case 7
                ' Empty memo text skips the insert entirely.
                If MemoExEdit1.EditValue <> "" Then
                    Try
                        connection.Open()
                        ' The text is cast to VARBINARY(max) on the server, so it lands in the
                        ' same binary Doc column as uploaded files.
                        command.CommandText = "INSERT INTO Docs (ID, Name, FileName, FileType, DocDate, Doc) VALUES (" & Index & ", @name, @filename, " & ImageComboBoxEdit1.EditValue & ", " & " '" & Format(DateEdit3.DateTime, "yyyyMMdd HH:mm:ss") & "',cast(@text AS VARBINARY(max)) )"
                        command.Parameters.AddWithValue("@name", TextEdit2.Text)
                        ' The name is the first 12 characters with CR LF pairs removed. For
                        ' example, "Hello" & vbCrLf & "World!" takes "Hello", CRLF and "World"
                        ' (5+2+5), giving HelloWorld.txt.
                        command.Parameters.AddWithValue("@filename", Replace(Mid(MemoExEdit1.EditValue, 1, 12), vbCrLf, "") & ".txt")
                        ' A size of -1 maps to varchar(max), and appending "" turns a Nothing
                        ' value into an empty string.
                        command.Parameters.Add("@text", SqlDbType.VarChar, -1).Value = MemoExEdit1.EditValue & ""
                        command.ExecuteNonQuery()
                        Log(q(619) & " " & ButtonEdit1.EditValue & " " & q(624))
                        ButtonEdit1.EditValue = ""
                        SimpleButton18.Enabled = False
                        TextEdit2.Text = ""
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    connection.Close()
                End If
            Case 8
                ' A URL rejected by UrlIsValid is logged as an error and nothing is stored.
                If UrlIsValid(ButtonEdit1.EditValue) Then
                    Try
                        connection.Open()
                        command.CommandText = "INSERT INTO Docs (ID, Name, FileName, FileType, DocDate, Doc) VALUES (" & Index & ", @name, @filename, " & ImageComboBoxEdit1.EditValue & ", " & " '" & Format(DateEdit3.DateTime, "yyyyMMdd HH:mm:ss") & "',cast(@text AS VARBINARY(max)) )"
                        command.Parameters.AddWithValue("@name", TextEdit2.Text)
                        ' For links, FileName and Doc both hold the URL.
                        command.Parameters.AddWithValue("@filename", ButtonEdit1.EditValue)
                        command.Parameters.Add("@text", SqlDbType.VarChar, -1).Value = ButtonEdit1.EditValue & ""
                        command.ExecuteNonQuery()
                        Log(q(619) & " " & ButtonEdit1.EditValue & " " & q(624))
                        ButtonEdit1.EditValue = ""
                        SimpleButton18.Enabled = False
                        TextEdit2.Text = ""
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    connection.Close()
                Else
                    LogErr(q(631) & ": " & ButtonEdit1.EditValue)
                End If

        End Select
        ' This refill runs after every branch, so the grid reflects Docs even when an insert
        ' failed.
        Me.DocsTableAdapter.FillBy(Me.I_QCDataset.Docs, Index)

    End Sub

    ''' <summary>
    ''' Saves the bitmap in BMP format into a memory stream and returns its bytes. On failure it
    ''' logs the exception and returns Nothing.
    ''' </summary>
    Public Shared Function ConvertToByteArray(ByVal value As Bitmap) As Byte()
        Dim ImageAsBytes As Byte() = Nothing
        Dim ms As New System.IO.MemoryStream()
        Try
            value.Save(ms, Imaging.ImageFormat.Bmp)
            ImageAsBytes = ms.ToArray
        Catch ex As Exception
            LogExc(ex)
        End Try
        Return ImageAsBytes
    End Function

    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Dim command As SqlClient.SqlCommand
        Dim connection As New SqlClient.SqlConnection(connectionString)
        command = New SqlClient.SqlCommand("", connection)
        ' The delete runs only when the user confirms with OK. The DocID comes from the focused
        ' row of GridView4.
        If DevExpress.XtraEditors.XtraMessageBox.Show(q(623), "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            Try
                connection.Open()
                command.CommandText = "DELETE FROM Docs WHERE DOCID=@docid"
                command.Parameters.AddWithValue("@docid", GridView4.GetRowCellValue(GridView4.FocusedRowHandle, colDocID))
                command.ExecuteNonQuery()
                ' The focused row still holds the deleted document here, because the grid is not
                ' refilled until after Close.
                Log(q(619) & " " & GridView4.GetRowCellValue(GridView4.FocusedRowHandle, colName) & " " & q(622))
            Catch ex As Exception
                LogExc(ex)
            End Try
            connection.Close()
            Me.DocsTableAdapter.FillBy(Me.I_QCDataset.Docs, Index)
        End If
    End Sub

    ''' <summary>
    ''' Any edit to the memo re-enables the upload button, which each successful upload disables
    ''' again.
    ''' </summary>
    Private Sub MemoExEdit1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoExEdit1.TextChanged
        SimpleButton18.Enabled = True
    End Sub

    Private Sub ImageComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageComboBoxEdit1.SelectedIndexChanged

    End Sub

    Private Sub GridView1_InvalidValueException(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles GridView1.InvalidValueException

    End Sub

    ''' <summary>
    ''' For the five listed columns, an empty string is replaced by Nothing so the cell is cleared,
    ''' while DBNull passes unchanged. On Error Resume Next lets any error in these checks pass
    ''' without ending validation.
    ''' </summary>
    Private Sub GridView1_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView1.ValidatingEditor
        On Error Resume Next
        If sender.FocusedColumn Is colHigh Or sender.FocusedColumn Is colLow Or sender.FocusedColumn Is colOpen1 Or sender.FocusedColumn Is colClose1 Or sender.FocusedColumn Is colVolume Then
            If IsDBNull(e.Value) Then Exit Sub
            If e.Value = "" Then e.Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Validating either TextEdit1 or TextEdit3 triggers UpdateItems.
    ''' </summary>
    Private Sub TextEdit1_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.Validated, TextEdit3.Validated
        UpdateItems()
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub
End Class
