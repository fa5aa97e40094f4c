Public Class Depotname

    Private Sub Depotname_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Action comes in as "New" or "Change" and goes out as the name; every close other than
        ' OK leaves it blank, which the caller takes as cancelled.
        If Action = "Change" Then
            Me.Text = q(7)
            TextEdit1.Text = Start.XtraTabControl1.SelectedTabPage.Text
        Else
            Me.Text = q(6)
            TextEdit1.Text = ""
        End If
        Label1.Text = q(5)
        SimpleButton1.Text = q(12)
        SimpleButton2.Text = q(45)
        Action = ""
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Action = Trim(TextEdit1.Text)
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
End Class
