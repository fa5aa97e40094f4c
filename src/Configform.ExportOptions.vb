' Lets the user pick external executables for export and passes option clicks on to shared
' routines. Each of the four ButtonEdit handlers seeds OpenFileDialog1 with the editor's current
' text, shows the dialog, and stores the trimmed result in a Config field before echoing it back
' to the editor. The radio group and tab control forward their clicks to KeyClick, and the tab
' control then also runs Check_Export.
Imports System.Security.Cryptography
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The dialog's result is not checked, so Cancel keeps the seeded FileName and stores that. For
    ''' example, text " C:\q.exe " is saved to exportexe_quicken as "C:\q.exe".
    ''' </summary>
    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        OpenFileDialog1.FileName = ButtonEdit2.Text
        Try
            OpenFileDialog1.ShowDialog()
            Config.exportexe_quicken = Trim(OpenFileDialog1.FileName)
            ButtonEdit2.Text = Config.exportexe_quicken
        Catch ex As Exception
            ' If the dialog or the assignment throws, the error is only logged, and Config and the
            ' editor keep whatever values they already had.
            LogExc(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as ButtonEdit2, storing the path in exportexe_custom1.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        OpenFileDialog1.FileName = ButtonEdit3.Text
        Try
            OpenFileDialog1.ShowDialog()
            Config.exportexe_custom1 = Trim(OpenFileDialog1.FileName)
            ButtonEdit3.Text = Config.exportexe_custom1
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
    Private Sub ButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick
        OpenFileDialog1.FileName = ButtonEdit5.Text
        Try
            OpenFileDialog1.ShowDialog()
            Config.exportexe_custom2 = Trim(OpenFileDialog1.FileName)
            ButtonEdit5.Text = Config.exportexe_custom2
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub ButtonEdit6_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        OpenFileDialog1.FileName = ButtonEdit6.Text
        Try
            OpenFileDialog1.ShowDialog()
            Config.exportexe_custom3 = Trim(OpenFileDialog1.FileName)
            ButtonEdit6.Text = Config.exportexe_custom3
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub


    Private Sub XtraTabPage7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XtraTabPage7.Paint

    End Sub

    Private Sub RadioGroup1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup1.Click
        KeyClick()
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Unlike RadioGroup1_Click, this has no Handles clause, so it runs only if it is attached at
    ''' run time.
    ''' </summary>
    Private Sub CheckEdit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KeyClick()
    End Sub


    Private Sub CheckEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KeyClick()
    End Sub

    Private Sub CheckEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KeyClick()
    End Sub

    Private Sub CheckEdit4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KeyClick()
    End Sub

    ''' <summary>
    ''' KeyClick runs before Check_Export, so the export check sees state after KeyClick has run.
    ''' </summary>
    Private Sub XtraTabControl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XtraTabControl2.Click
        KeyClick()
        Check_Export()
    End Sub

End Class
