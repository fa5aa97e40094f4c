''' <summary>
''' Offers a language list read from the first line of file_Lng, where entries are separated by '#'
''' and then trimmed. The chosen index is written to askforLanguage when the form closes.
''' </summary>
Public Class Language

    Private Sub Language_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        askforLanguage = ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub Language_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim fileNumber As String = FreeFile()
        FileOpen(fileNumber, file_Lng, OpenMode.Input)
        Dim e1() As String = Split(LineInput(fileNumber), "#")
        For i = 0 To UBound(e1)
            ComboBoxEdit1.Properties.Items.Add(Trim(e1(i)))
        Next
        ' Index 1 preselects the second entry. If the file has fewer entries, On Error Resume Next
        ' skips this line.
        ComboBoxEdit1.SelectedIndex = 1
        ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        FileClose(fileNumber)
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

    End Sub
End Class
