' Event handlers for a configuration form. The main handler deletes quote history rows in a chosen
' date range, either for every depot or only for the depot of the tab selected on Start, and then
' refreshes Start through Fill_QC. The other handlers switch date-range controls on and off with a
' check box and apply the chosen skin.
Imports System.Data.SqlClient
Imports System.Random
Imports System.Net.Mail
Imports DevExpress
Imports System.ServiceProcess
Imports System.Security
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils

Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

#End Region

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        Subs.KeyClick()
        ' Nothing is deleted unless the user answers OK in the confirmation box.
        If XtraMessageBox.Show(q(652) + ". " + q(548), q(548), MessageBoxButtons.OKCancel) = DialogResult.OK Then
            Dim k As Integer
            Dim com0 As SqlCommand
            Dim connection As SqlConnection
            connection = New SqlConnection(connectionString)
            com0 = New SqlCommand("", connection)
            Subs.KeyClick()

            Try
                ' The form stays disabled while the delete runs, and the Finally block turns it
                ' back on even if the delete throws.
                Enabled = False
                Subs.Log(q(652))
                Dim depotcs As Integer = 0
                ' The depot number is read from the selected tab's Tooltip text, and 0 means every
                ' depot. If the text is not numeric, CInt throws, and the exception is only
                ' logged.
                depotcs = CInt(Start.XtraTabControl1.SelectedTabPage.Tooltip)
                connection.Open()

                If depotcs = 0 Then
                    ' The range covers the whole start day through the whole end day, up to
                    ' midnight of the following day.
                    com0.CommandText = "DELETE FROM " + "Hist" + " WHERE QuoteDate >='" + Format(DateEdit5.DateTime, "yyyyMMdd 00:00:00") + "' AND QuoteDate <'" + Format(DateEdit6.DateTime.AddDays(1), "yyyyMMdd 00:00:00") + "'"
                Else
                    ' Rows are limited to items whose DepotID matches the selected depot.
                    com0.CommandText = "DELETE FROM " + "Hist" + " WHERE QuoteDate >='" + Format(DateEdit5.DateTime, "yyyyMMdd 00:00:00") + "' AND QuoteDate <'" + Format(DateEdit6.DateTime.AddDays(1), "yyyyMMdd 00:00:00") + "'" + " AND (ID IN (SELECT ID FROM Items WHERE DepotID = " + CStr(depotcs) + "))"
                End If

                ' The number of deleted rows is logged before Start reloads its data.
                k = com0.ExecuteNonQuery
                Subs.Log(k.ToString + " " + q(187))
                Subs.ResultClick()
                Start.Fill_QC()
            Catch ex As Exception
                Subs.LogExc(ex)
            Finally
                connection.Close()
                Enabled = True
            End Try
        Else
        End If
    End Sub


    Private Sub CheckEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit2.EditValueChanged

        ' The two date pickers and their labels can only be used while the box is checked.
        If CheckEdit2.EditValue = True Then
            Label67.Enabled = True
            Label89.Enabled = True
            DateEdit1.Enabled = True
            DateEdit7.Enabled = True
        Else
            Label67.Enabled = False
            Label89.Enabled = False
            DateEdit1.Enabled = False
            DateEdit7.Enabled = False
        End If
    End Sub

    Private Sub CheckEdit2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
    End Sub

    Private Sub CheckedComboBoxEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBoxEdit21_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.EditValueChanged
        ' The skin name is the combo box's edit value, which is read through late binding on
        ' sender.
        Start.DefaultLookAndFeel1.LookAndFeel.SkinName = sender.editvalue
    End Sub

End Class
