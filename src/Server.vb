Public Class Server

    Private S_QCDataset As QCDataSet
    Private QCDataset_BindingContext As BindingContext

    ''' <summary>
    ''' Must be called before the form loads: the grid shows data.Servers and saves it on close.
    ''' </summary>
    Public Sub SetData(ByVal bmb As BindingContext, ByVal data As DataSet)
        QCDataset_BindingContext = bmb
        S_QCDataset = data
    End Sub

    Private Sub Server_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BindingContext = QCDataset_BindingContext
        Me.Text = q(333)
        SimpleButton1.Text = q(12)
        ServersTableAdapter.Connection.ConnectionString = connectionString
        ServersBindingSource.DataSource = S_QCDataset
        ServersBindingSource.DataMember = "Servers"
        GridControl1.DataSource = ServersBindingSource
        AddHandler S_QCDataset.Servers.TableNewRow, AddressOf Servers_TableNewRow
        ' The server of the calling item (ServerId) is the focused row.
        If ServersBindingSource.Find("ServerID", ServerId) >= 0 Then ServersBindingSource.Position = ServersBindingSource.Find("ServerID", ServerId)
    End Sub

    Private Sub Servers_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs)
        ' A new server starts with the defaults of the Servers table: empty texts, 0, "." and ",".
        For Each c As DataColumn In e.Row.Table.Columns
            If Not c.AutoIncrement Then
                If c.DataType Is GetType(String) Then e.Row(c) = "" Else e.Row(c) = 0
            End If
        Next
        e.Row("Thousand") = "."
        e.Row("Decimal") = ","
    End Sub

    Private Sub Server_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler S_QCDataset.Servers.TableNewRow, AddressOf Servers_TableNewRow
        Dim i As Integer
        Try
            Me.Validate()
            ServersBindingSource.EndEdit()
            i = ServersTableAdapter.Update(S_QCDataset.Servers)
            LogSQL(i, q(333))
        Catch ex As Exception
            LogExc(ex)
            ServersTableAdapter.Fill(S_QCDataset.Servers)
        End Try
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub
End Class
