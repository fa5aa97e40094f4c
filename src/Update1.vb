Public Class Update1

    Private Sub Update1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = q(583)
        SimpleButton1.Text = q(8)
        SimpleButton2.Text = q(12)
        List_Files()
    End Sub

    ''' <summary>
    ''' Lists the debug files: the log and its dated copies (name_yyMMdd.log) that OpenLog leaves.
    ''' </summary>
    Private Sub List_Files()
        ListBox1.Items.Clear()
        Dim folder As String = System.IO.Path.GetDirectoryName(file_Log)
        Dim pattern As String = System.IO.Path.GetFileNameWithoutExtension(file_Log) & "*.log"
        If System.IO.Directory.Exists(folder) Then
            For Each f As String In System.IO.Directory.GetFiles(folder, pattern)
                ListBox1.Items.Add(f)
            Next
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Delete debug files
        KeyClick()
        For Each f As String In ListBox1.Items
            Try
                System.IO.File.Delete(f)
            Catch ex As Exception
                LogExc(ex)
            End Try
        Next
        List_Files()
        ResultClick()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
End Class
