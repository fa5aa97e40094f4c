Public Class Text1

    Private Sub Text1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The text typed here labels the point just clicked on the chart (Chart1_MouseClick).
        SimpleButton1.Text = q(12)
    End Sub

End Class
