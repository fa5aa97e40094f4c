' Stand-in for DataEngine of dotnetCHARTING.WinForms: runs SqlStatement on the database of
' ConnectionString through System.Data.SqlClient and builds a series from the columns returned.
' Without DataFields the first column is the date and the second the value; DataFields
' ("xAxis=QuoteDate,High=High,Low=Low,Close=Quote,Open=Open1,Volume=Volume") names the columns.
' Rows outside StartDate..EndDate (where set) are left out.

Namespace dotnetCHARTING.WinForms

    Public Class DataEngine
        Public Property ConnectionString As String = ""
        ''' <summary>Kept as set; the statement always runs through SqlClient, the only provider the
        ''' program's SQL Server connection string fits.</summary>
        Public Property DataProviderType As DataProviderType
        Public Property StartDate As Date
        Public Property EndDate As Date
        Public Property SqlStatement As String = ""
        Public Property DataFields As String = ""

        ''' <summary>One series: date and value (the yAxis field, else the second column).</summary>
        Public Function GetSeries() As SeriesCollection
            Return Build(False)
        End Function

        ''' <summary>One series: date, close (the Close field, else the second column) and, where
        ''' DataFields names them, open, high, low and volume.</summary>
        Public Function GetFinancialSeries() As SeriesCollection
            Return Build(True)
        End Function

        Private Function Build(ByVal financial As Boolean) As SeriesCollection
            Dim result As New SeriesCollection
            Dim fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each part As String In If(DataFields, "").Split(","c)
                Dim kv() As String = part.Split("="c)
                If kv.Length = 2 Then fields(kv(0).Trim()) = kv(1).Trim()
            Next
            Using cn As New SqlClient.SqlConnection(ConnectionString)
                Using cmd As New SqlClient.SqlCommand(SqlStatement, cn)
                    cn.Open()
                    Using rd As SqlClient.SqlDataReader = cmd.ExecuteReader()
                        Dim xCol As Integer = Column(rd, fields, "xAxis", 0)
                        Dim yCol As Integer = Column(rd, fields, If(financial, "Close", "yAxis"), 1)
                        Dim openCol As Integer = Column(rd, fields, "Open", -1)
                        Dim highCol As Integer = Column(rd, fields, "High", -1)
                        Dim lowCol As Integer = Column(rd, fields, "Low", -1)
                        Dim volCol As Integer = Column(rd, fields, "Volume", -1)
                        Dim s As New Series With {.Name = rd.GetName(yCol)}
                        Do While rd.Read()
                            If rd.IsDBNull(xCol) OrElse rd.IsDBNull(yCol) Then Continue Do
                            Dim x As Date = Convert.ToDateTime(rd.GetValue(xCol))
                            If StartDate <> Date.MinValue AndAlso x < StartDate Then Continue Do
                            If EndDate <> Date.MinValue AndAlso x > EndDate Then Continue Do
                            Dim e As New Element With {.XDateTime = x, .YValue = Convert.ToDouble(rd.GetValue(yCol))}
                            If financial Then e.Close = e.YValue
                            If openCol >= 0 AndAlso Not rd.IsDBNull(openCol) Then e.Open = Convert.ToDouble(rd.GetValue(openCol))
                            If highCol >= 0 AndAlso Not rd.IsDBNull(highCol) Then e.High = Convert.ToDouble(rd.GetValue(highCol))
                            If lowCol >= 0 AndAlso Not rd.IsDBNull(lowCol) Then e.Low = Convert.ToDouble(rd.GetValue(lowCol))
                            If volCol >= 0 AndAlso Not rd.IsDBNull(volCol) Then e.Volume = Convert.ToDouble(rd.GetValue(volCol))
                            s.Elements.Add(e)
                        Loop
                        If s.Elements.Count > 0 Then result.Add(s)
                    End Using
                End Using
            End Using
            Return result
        End Function

        Private Shared Function Column(ByVal rd As IDataRecord, ByVal fields As Dictionary(Of String, String), ByVal key As String, ByVal fallback As Integer) As Integer
            If fields.ContainsKey(key) Then Return rd.GetOrdinal(fields(key))
            If fallback < rd.FieldCount Then Return fallback
            Return -1
        End Function
    End Class

End Namespace
