Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Splits into plain-text pieces and "[&amp;...]" tokens from index 1; import_counter ends as
    ''' the number of filled slots, e.g. "ab[&amp;x]cd" gives "ab", "[&amp;x]", "cd" and 3. Blank
    ''' input gives 0.
    ''' </summary>
    Private Sub format_Split(ByVal import_string As String, ByRef import_array() As String, ByRef import_counter As Byte)
        Dim remaining As String
        Dim current As String
        ' import_array must allow index 99; index 0 is never used.
        For index As Integer = 1 To 99
            import_array(index) = ""
        Next
        import_counter = 0
        If import_string = "" Then
        Else
            remaining = Trim(import_string)
            Do
                import_counter += 1
                current = ""
                While remaining <> ""
                    If Mid(remaining, 1, 2) = "[&" Then
                        If current <> "" Then
                            import_array(import_counter) = current
                            import_counter += 1
                            current = ""
                        End If
                        ' A token without "]" takes the rest of the text, so it ends the loop
                        ' and is rejected as an unknown placeholder.
                        Dim token_end As Integer = InStr(1, remaining, "]")
                        If token_end = 0 Then token_end = Len(remaining)
                        import_array(import_counter) = Mid(remaining, 1, token_end)
                        remaining = Mid(remaining, token_end + 1)
                        ' Restarting the outer loop moves import_counter past the token's slot.
                        Continue Do
                    End If
                    current &= Mid(remaining, 1, 1)
                    remaining = Mid(remaining, 2)
                End While
                Exit Do
            Loop
            If current <> "" Then
                import_array(import_counter) = current
                import_counter += 1
                current = ""
            End If
            ' The loop always leaves import_counter one past the last filled slot.
            import_counter -= 1
        End If
    End Sub

    ''' <summary>
    ''' vbCrLf is tested before vbLf and vbCr so CRLF text is not reported as a lone LF or CR. The
    ''' first listed sequence found anywhere wins; def is returned when none occurs.
    ''' </summary>
    Public Function NewlineString(ByRef Text As String, Optional ByRef def As String = vbCrLf) As Object
        Dim separators As New Collection
        separators.Add(vbCrLf)
        separators.Add(vbLf & vbCr)
        separators.Add(vbCr & vbCr)
        separators.Add(vbLf)
        separators.Add(vbCr)
        Dim separator As Object
        For Each separator In separators
            If InStr(Text, CStr(separator)) <> 0 Then Return separator
        Next
        Return def
    End Function

    Private Sub ButtonEdit7_ClientSizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEdit7.ClientSizeChanged

    End Sub

    Private Sub ButtonEdit7_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEdit7.EditValueChanged
        Check_Import()
    End Sub

    Private Sub TextEdit25_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit25.EditValueChanged, TextEdit26.EditValueChanged, TextEdit27.EditValueChanged, TextEdit28.EditValueChanged
        Check_Import()
    End Sub

    Private Sub XtraTabControl4_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl4.SelectedPageChanged
        ' The radio items must follow the tab page order.
        RadioGroup3.SelectedIndex = XtraTabControl4.SelectedTabPageIndex
        Check_Import()
    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SpinEdit1.EditValueChanged, SpinEdit2.EditValueChanged, SpinEdit3.EditValueChanged, SpinEdit4.EditValueChanged, SpinEdit5.EditValueChanged, SpinEdit6.EditValueChanged, SpinEdit7.EditValueChanged, SpinEdit8.EditValueChanged
        Check_Import()
    End Sub

End Class
