Imports DevExpress.XtraEditors

Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Placeholder tokens (column Command) and their descriptions (column Text) offered by the tag
    ''' combos: DT1 beside the export formats, DT2 beside the export headers and footers, DT3
    ''' beside the import formats. Load fills them.
    ''' </summary>
    Dim DT1 As New DataTable
    Dim DT2 As New DataTable
    Dim DT3 As New DataTable

    Private Sub CheckEdit2_EditValueChangedExtracted()
        CheckEdit2_EditValueChanged(CheckEdit2, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Shows the export format of the selected tab in RichTextBox1: header, data line and footer
    ''' (blank ones left out), placeholders in blue and text in red, and last the program started
    ''' after the export with its parameter.
    ''' </summary>
    Private Sub Check_Export()
        Dim Lines() As String
        Dim Format_Parts(99) As String
        Dim Format_Fields As Byte
        Dim Launch, Param As Boolean
        Dim Exe As String
        Dim Start_Pos As Integer

        Select Case XtraTabControl2.SelectedTabPageIndex
            Case 0
                Lines = New String() {TextEdit2.Text, TextEdit1.Text, TextEdit3.Text}
                Launch = CheckEdit5.Checked : Param = CheckEdit11.Checked : Exe = ButtonEdit2.Text
            Case 1
                Lines = New String() {TextEdit5.Text, TextEdit6.Text, TextEdit4.Text}
                Launch = CheckEdit6.Checked : Param = CheckEdit12.Checked : Exe = ButtonEdit3.Text
            Case 2
                Lines = New String() {TextEdit8.Text, TextEdit9.Text, TextEdit7.Text}
                Launch = CheckEdit8.Checked : Param = CheckEdit13.Checked : Exe = ButtonEdit5.Text
            Case Else
                Lines = New String() {TextEdit11.Text, TextEdit12.Text, TextEdit10.Text}
                Launch = CheckEdit9.Checked : Param = CheckEdit10.Checked : Exe = ButtonEdit6.Text
        End Select

        RichTextBox1.Text = ""
        For Each Line As String In Lines
            If Trim(Line) = "" Then Continue For
            If RichTextBox1.TextLength > 0 Then RichTextBox1.AppendText(vbLf)
            format_Split(Line, Format_Parts, Format_Fields)
            For i As Integer = 1 To Format_Fields
                Start_Pos = RichTextBox1.TextLength
                RichTextBox1.AppendText(Format_Parts(i))
                RichTextBox1.SelectionStart = Start_Pos
                RichTextBox1.SelectionLength = Len(Format_Parts(i))
                If Mid(Format_Parts(i), 1, 2) = "[&" Then
                    RichTextBox1.SelectionColor = System.Drawing.Color.Blue
                Else
                    RichTextBox1.SelectionColor = System.Drawing.Color.Red
                End If
            Next
        Next
        If Launch Then
            If RichTextBox1.TextLength > 0 Then RichTextBox1.AppendText(vbLf)
            RichTextBox1.AppendText(Trim(Exe))
            If Param Then RichTextBox1.AppendText(" " & Trim(ButtonEdit1.Text))
        End If
    End Sub

    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit1.TextChanged, TextEdit6.TextChanged, TextEdit9.TextChanged, TextEdit12.TextChanged, CheckEdit5.CheckedChanged, CheckEdit11.CheckedChanged
        Check_Export()
    End Sub

    ''' <summary>
    ''' A chosen tag is appended to the field it stands beside: the DT1 tags to the export format,
    ''' the DT2 tags to the export header, the DT3 tags to the import format. The combo is then
    ''' cleared, so the same tag can be chosen again.
    ''' </summary>
    Private Sub Insert_Tag(ByVal Combo As ComboBoxEdit, ByVal DT As DataTable, ByVal Field As TextEdit)
        If Combo.SelectedIndex < 0 Then Return
        Field.Text = Field.Text & DT.Rows(Combo.SelectedIndex).Item(0)
        Combo.EditValue = Nothing
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit1, DT1, TextEdit1)
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit4, DT1, TextEdit6)
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit6, DT1, TextEdit9)
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit8, DT1, TextEdit12)
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit2, DT2, TextEdit2)
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit3, DT2, TextEdit5)
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit5, DT2, TextEdit8)
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit7, DT2, TextEdit11)
    End Sub

    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit17, DT3, TextEdit25)
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit18, DT3, TextEdit26)
    End Sub

    Private Sub ComboBoxEdit19_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit19.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit19, DT3, TextEdit27)
    End Sub

    Private Sub ComboBoxEdit20_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit20.SelectedIndexChanged
        Insert_Tag(ComboBoxEdit20, DT3, TextEdit28)
    End Sub

    ''' <summary>
    ''' Picks the sample file of the import test; OK saves it as the import file. Cancel keeps the
    ''' current one.
    ''' </summary>
    Private Sub ButtonEdit7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEdit7.Click, ButtonEdit7.ButtonClick
        OpenFileDialog1.FileName = ButtonEdit7.Text
        Try
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then ButtonEdit7.Text = Trim(OpenFileDialog1.FileName)
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

End Class
