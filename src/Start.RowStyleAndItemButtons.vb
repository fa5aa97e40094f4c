' Colours the grid cells of the Start form by comparing each row's quote with its other values,
' and handles the toolbar buttons for closing the form, opening the server dialog, adding an item
' and editing the focused item. The style handler runs per cell and reads only values from that
' cell's row, mostly Quote and the percent columns. Adding an item inserts a database row, reloads
' Items, finds the new ID among the visible grid rows and focuses it, so that the Item dialog
' opens on that row.
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    'GRID
    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Errors raised while reading or comparing cell values are not thrown out of the paint
        ' event, and the cell keeps whatever appearance was set before the error.
        On Error Resume Next
        ' Min and 52-week low are compared with Quote as formatted display text, so equality
        ' depends on the display formats matching. A match means the quote sits at its low.
        If e.Column Is colMin Or e.Column Is colW52Low Then
            If sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("Quote")) = sender.GetRowCellDisplayText(e.RowHandle, e.Column) Then e.Appearance.BackColor = Config.BGcolor_minuslight
        ElseIf e.Column Is colMax Or e.Column Is colW52High Then
            ' Max and 52-week high are compared with Quote as raw values, unlike the low columns.
            If sender.GetRowCellvalue(e.RowHandle, colQuote) = sender.GetRowCellvalue(e.RowHandle, e.Column) Then e.Appearance.BackColor = Config.BGcolor_pluslight

        ElseIf e.Column Is colSL Then
            ' A zero or negative SL value is treated as unset and leaves the cell unchanged. For
            ' example, with SL 95 and Quote 94 the cell gets the minus colour.
            If (Not IsDBNull(sender.GetRowCellvalue(e.RowHandle, e.Column))) And Not IsDBNull(sender.getrowcellvalue(e.RowHandle, colQuote)) Then
                If sender.GetRowCellvalue(e.RowHandle, e.Column) > 0 Then
                    If sender.GetRowCellvalue(e.RowHandle, colQuote) <= sender.GetRowCellvalue(e.RowHandle, e.Column) Then
                        e.Appearance.BackColor = Config.BGcolor_minus
                    End If
                End If
            End If
        ElseIf e.Column Is colSB Then
            ' SB mirrors SL. With SB 110 and Quote 112 the cell gets the plus colour, while a null
            ' or non-positive SB does nothing.
            If (Not IsDBNull(sender.GetRowCellvalue(e.RowHandle, e.Column))) And Not IsDBNull(sender.getrowcellvalue(e.RowHandle, colQuote)) Then
                If sender.GetRowCellvalue(e.RowHandle, e.Column) > 0 Then
                    If sender.GetRowCellvalue(e.RowHandle, colQuote) >= sender.GetRowCellvalue(e.RowHandle, e.Column) Then
                        e.Appearance.BackColor = Config.BGcolor_plus
                    End If
                End If
            End If

        ElseIf e.Column Is colQuote Then
            ' QuoteDate is read as text and converted with CDate below. If it is empty, the
            ' conversion fails and the bold step is skipped.
            Dim Quote As String = sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("QuoteDate")) 'Datum quoty
            Dim Status = sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("Status"))       'Status
            If Status <> "" Then
                ' Case order matters because the strong thresholds are tested before the sign.
                ' With X = 2, a value of 3.5 gives plus, 1.2 gives pluslight, -0.4 gives
                ' minuslight and 0 gives null.
                Select Case sender.GetRowCellValue(e.RowHandle, colIntradayPro)
                    Case Is > Config.X : e.Appearance.BackColor = Config.BGcolor_plus
                    Case Is < -Config.X : e.Appearance.BackColor = Config.BGcolor_minus
                    Case Is > 0 : e.Appearance.BackColor = Config.BGcolor_pluslight
                    Case Is < 0 : e.Appearance.BackColor = Config.BGcolor_minuslight
                    Case Else : e.Appearance.BackColor = Config.BGcolor_null
                End Select

                ' Any status other than "ok" overrides the intraday colour with the null colour.
                If sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("Status")) <> "ok" Then e.Appearance.BackColor = Config.BGcolor_null

            End If

            ' The quote is drawn bold only when its date is today.
            If (DateDiff(DateInterval.Day, CDate(Quote).Date, Now) = 0) Then
                e.Appearance.Font = New Drawing.Font("Tahoma", 7.8, FontStyle.Bold)
            Else

            End If

        ElseIf e.Column Is colIntraday Or e.Column Is colIntradayPro Then
            ' The absolute and percent intraday columns are both coloured from the percent value,
            ' so they always share a colour. A DBNull value gives a transparent background.
            Dim Intraday = sender.GetRowCellValue(e.RowHandle, colIntradayPro)
            If IsDBNull(Intraday) Then
                e.Appearance.BackColor = Color.Transparent
            Else
                Select Case Intraday
                    Case Is > Config.X : e.Appearance.BackColor = Config.BGcolor_plus
                    Case Is < -Config.X : e.Appearance.BackColor = Config.BGcolor_minus
                    Case Is > 0 : e.Appearance.BackColor = Config.BGcolor_pluslight
                    Case Is < 0 : e.Appearance.BackColor = Config.BGcolor_minuslight
                    Case Else : e.Appearance.BackColor = Config.BGcolor_null
                End Select
            End If

        ElseIf e.Column Is colPlusminus Or e.Column Is colPlusminusPro Then
            ' Like intraday, both plus-minus columns take their colour from the percent column.
            Dim Plusminus = sender.GetRowCellValue(e.RowHandle, colPlusminusPro)
            If IsDBNull(Plusminus) Then
                e.Appearance.BackColor = Color.Transparent
            Else
                Select Case Plusminus
                    Case Is > Config.X : e.Appearance.BackColor = Config.BGcolor_plus
                    Case Is < -Config.X : e.Appearance.BackColor = Config.BGcolor_minus
                    Case Is > 0 : e.Appearance.BackColor = Config.BGcolor_pluslight
                    Case Is < 0 : e.Appearance.BackColor = Config.BGcolor_minuslight
                    Case Else : e.Appearance.BackColor = Config.BGcolor_null
                End Select
            End If

            'ELSE
        Else
        End If
    End Sub

    'BUTTONY
    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        KeyClick()
        Bar1.Reset()
        Application.DoEvents()
        Me.Close()

    End Sub

    Private Sub BarButtonItem13_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem13.ItemClick
        KeyClick()
        Bar1.Reset()
        Application.DoEvents()
        ' SetData is called before ShowDialog, so the modal dialog is bound to this form's
        ' BindingContext and QCDataSet.
        ServerId = 1
        Server.SetData(BindingContext, QCDataSet)
        Server.ShowDialog()
    End Sub

    Private Sub BarButtonItem12_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        KeyClick()
        Bar1.Reset()
        Application.DoEvents()
        Dim SqlConnection As New SqlConnection(connectionString)
        Dim SqlCommand As New SqlCommand("", SqlConnection)
        Dim v As Integer
        Dim ID As Long
        Try
            SqlConnection.Open()
            ' The new row gets the placeholder name 'QCnew' until its ID is known; the depot ID
            ' is read from the selected tab's Tooltip, and non-numeric text throws into the Catch.
            SqlCommand.CommandText = "Insert Items (DepotID,Item,CurID,Hide,Skip,ExcludeFromExport) Values (" & CInt(XtraTabControl1.SelectedTabPage.Tooltip) & ",'QCnew',0,0,0,0)"
            v = SqlCommand.ExecuteNonQuery
            LogSQL(v, SqlCommand.CommandText)
            ' SCOPE_IDENTITY is the ID of this connection's insert, whatever other rows carry
            ' 'QCnew'.
            SqlCommand.CommandText = "SELECT SCOPE_IDENTITY()"
            ' If any step throws, ID keeps its default of 0 and the search below finds no matching
            ' row.
            ID = SqlCommand.ExecuteScalar
            ' The placeholder name is cleared.
            SqlCommand.CommandText = "Update Items SET Item='' WHERE ID=" & ID
            SqlCommand.ExecuteNonQuery()
            SqlConnection.Close()
            ' Items and the grid are reloaded so that the new row exists before it is searched for
            ' by ID.
            Me.ItemsTableAdapter.Fill(Me.QCDataSet.Items)
            Fill_QC()

            ' Logs the affected-row count of the insert with the q(231) text.
            Log(v.ToString + " " + q(231))
        Catch ex As Exception
            LogExc(ex)
        End Try

        ' ZR stays -1 when no visible row carries the new ID, for example when a filter hides it,
        ' and then no dialog opens.
        Dim ZR As Long = -1
        ' Visible indexes are turned into row handles and group rows are skipped. If several rows
        ' matched, the last one would win.
        For r As Long = 0 To (GridView1.RowCount - 1)
            If GridView1.IsGroupRow(GridView1.GetVisibleRowHandle(r)) = False Then
                If GridView1.GetRowCellValue(GridView1.GetVisibleRowHandle(r), colID) = ID Then
                    ZR = GridView1.GetVisibleRowHandle(r)
                End If
            End If
        Next

        GridView1.FocusedRowHandle = ZR
        If GridView1.FocusedRowHandle >= 0 Then
            Dim a As New Item
            ' The dialog shares this form's BindingContext, so it edits the row just focused.
            a.SetData(BindingContext, QCDataSet, 0)
            a.ShowDialog()
        End If

    End Sub

    Private Sub BarButtonItem14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        ' Editing is ignored while DownLoading is set. Without a focused data row, the q(442)
        ' error is logged instead.
        If Not DownLoading Then
            KeyClick()
            If GridView1.FocusedRowHandle >= 0 Then
                Dim a As New Item
                a.SetData(BindingContext, QCDataSet, 0)
                a.ShowDialog()
            Else
                LogErr(q(442))
            End If
        End If


    End Sub


End Class
