' Stand-in for SQL Server Express: one client connection (TDS packets, PRELOGIN, LOGIN7, SQL_BATCH,
' RPC sp_executesql, ATTENTION, transaction manager requests) handed to the T-SQL engine.

Public Class TdsConnection

    Private ReadOnly server As TdsServer
    Private ReadOnly stream As IO.Stream
    Private ReadOnly spid As Integer
    Private packetSize As Integer = 4096
    Private ReadOnly session As New Session
    Private loginDatabase As String = "master"
    Private transactionId As Long

    Sub New(ByVal server As TdsServer, ByVal stream As IO.Stream, ByVal spid As Integer)
        Me.server = server
        Me.stream = stream
        Me.spid = spid
    End Sub

    Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim msg As Byte() = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                If (status And &H18) <> 0 Then   ' RESETCONNECTION / RESETCONNECTIONSKIPTRAN of a pooled connection
                    server.Engine.Transaction(session, "ROLLBACK")
                    session.Database = loginDatabase
                    session.LastIdentity = DBNull.Value
                End If
                Select Case type
                    Case 18 : Send(PreLogin())
                    Case 16 : Send(Login(msg))
                    Case 1 : Send(Batch(msg))
                    Case 3 : Send(Rpc(msg))
                    Case 14 : Send(TransactionRequest(msg))
                    Case 6
                        Dim w As New TdsWriter
                        w.Done(&HFD, &H20, 0, 0)   ' DONE_ATTN: the attention is acknowledged
                        Send(w)
                    Case Else : Exit Do
                End Select
            Loop
        Catch ex As IO.IOException
        Catch ex As Net.Sockets.SocketException
        Catch ex As Exception
            Console.Error.WriteLine("connection " & spid & ": " & ex.ToString())
        Finally
            server.Engine.Transaction(session, "ROLLBACK")
            stream.Dispose()
        End Try
    End Sub

    ''' <summary>Reads the packets of one message; Nothing when the client has closed the connection.</summary>
    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New IO.MemoryStream
        Dim first As Boolean = True
        Do
            Dim header(7) As Byte
            If Not ReadFull(header, 8) Then Return Nothing
            If first Then type = header(0) : status = header(1) : first = False
            Dim length As Integer = (CInt(header(2)) << 8) Or header(3)
            Dim body(length - 9) As Byte
            If Not ReadFull(body, length - 8) Then Return Nothing
            ms.Write(body, 0, length - 8)
            If (header(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadFull(ByVal buf As Byte(), ByVal count As Integer) As Boolean
        Dim got As Integer = 0
        Do While got < count
            Dim n As Integer = stream.Read(buf, got, count - got)
            If n <= 0 Then Return False
            got += n
        Loop
        Return True
    End Function

    ''' <summary>Sends a response message (type 4, tabular result) in packets of the negotiated size.</summary>
    Private Sub Send(ByVal w As TdsWriter)
        Dim data As Byte() = w.Buf.ToArray()
        Dim pos As Integer = 0
        Dim id As Integer = 1
        Do
            Dim n As Integer = Math.Min(packetSize - 8, data.Length - pos)
            Dim packet(n + 7) As Byte
            packet(0) = 4
            packet(1) = If(pos + n >= data.Length, CByte(1), CByte(0))
            packet(2) = CByte((n + 8) >> 8) : packet(3) = CByte((n + 8) And &HFF)
            packet(4) = CByte(spid >> 8) : packet(5) = CByte(spid And &HFF)
            packet(6) = CByte(id And &HFF)
            Array.Copy(data, pos, packet, 8, n)
            stream.Write(packet, 0, packet.Length)
            pos += n
            id += 1
        Loop While pos < data.Length
        stream.Flush()
    End Sub

    ''' <summary>PRELOGIN answer: version 10.50.1600, encryption not supported, instance OK, no MARS.</summary>
    Private Function PreLogin() As TdsWriter
        Dim w As New TdsWriter
        Dim options As Byte()() = {New Byte() {10, 50, 6, &H40, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim offset As Integer = options.Length * 5 + 1
        For i As Integer = 0 To options.Length - 1
            w.B(i) : w.B(offset >> 8) : w.B(offset) : w.B(0) : w.B(options(i).Length)
            offset += options(i).Length
        Next
        w.B(&HFF)
        For Each o As Byte() In options
            w.Bytes(o)
        Next
        Return w
    End Function

    ''' <summary>LOGIN7: any credentials or integrated-security token are accepted; the engine opens the
    ''' database of Initial Catalog / AttachDBFilename. A user-instance login gets ENVCHANGE 19 first.</summary>
    Private Function Login(ByVal msg As Byte()) As TdsWriter
        Dim r As New TdsReader(msg)
        r.Pos = 8
        Dim requested As Integer = r.I32()
        Dim userInstance As Boolean = (msg(27) And &H4) <> 0
        Dim w As New TdsWriter
        Dim db As String
        Try
            db = server.Engine.Login(session, LoginString(r, 68), LoginString(r, 82))
        Catch ex As SqlServerException
            w.Message(&HAA, ex.Number, ex.State, ex.Severity, ex.Message)
            w.Done(&HFD, 2, 0, 0)
            Return w
        End Try
        session.Database = db
        loginDatabase = db
        w.EnvChange(1, db, "master")
        w.EnvChangeBinary(7, TdsWriter.Collation, New Byte() {})
        w.EnvChange(2, "us_english", "")
        If userInstance Then w.EnvChange(19, server.UserInstanceName, "")
        w.LoginAck()
        If requested >= 512 AndAlso requested <= 32767 Then
            w.EnvChange(4, requested.ToString(), packetSize.ToString())
        End If
        w.Done(&HFD, 0, 0, 0)
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        Return w
    End Function

    Private Shared Function LoginString(ByVal r As TdsReader, ByVal at As Integer) As String
        r.Pos = at
        Dim offset As Integer = r.U16()
        Dim chars As Integer = r.U16()
        r.Pos = offset
        Return r.Unicode(chars)
    End Function

    ''' <summary>Skips ALL_HEADERS (transaction descriptor) at the start of a batch or RPC.</summary>
    Private Shared Function SkipHeaders(ByVal msg As Byte()) As TdsReader
        Dim r As New TdsReader(msg)
        If msg.Length >= 4 Then
            Dim total As Integer = BitConverter.ToInt32(msg, 0)
            If total >= 4 AndAlso total <= msg.Length Then r.Pos = total
        End If
        Return r
    End Function

    Private Function Batch(ByVal msg As Byte()) As TdsWriter
        Dim r As TdsReader = SkipHeaders(msg)
        Dim w As New TdsWriter
        Dim failed As Boolean
        Results(w, r.Unicode((msg.Length - r.Pos) \ 2), New List(Of SqlParam), &HFD, failed)
        Return w
    End Function

    ''' <summary>Transaction manager request: 5 begins a local transaction (ENVCHANGE 8 gives its
    ''' descriptor), 7 commits it (ENVCHANGE 9), 8 rolls it back (ENVCHANGE 10).</summary>
    Private Function TransactionRequest(ByVal msg As Byte()) As TdsWriter
        Dim request As Integer = SkipHeaders(msg).U16()
        Dim w As New TdsWriter
        Dim kinds As New Dictionary(Of Integer, String) From {{5, "BEGIN"}, {7, "COMMIT"}, {8, "ROLLBACK"}}
        Try
            If Not kinds.ContainsKey(request) Then Throw New SqlServerException(50000, "Transaction request " & request & " is not supported.")
            server.Engine.Transaction(session, kinds(request))
        Catch ex As Exception
            w.Message(&HAA, 50000, 1, 16, ex.Message)
            w.Done(&HFD, 2, 0, 0)
            Return w
        End Try
        If request = 5 Then
            transactionId += 1
            w.EnvChangeBinary(8, BitConverter.GetBytes(transactionId), New Byte() {})
        Else
            w.EnvChangeBinary(If(request = 7, 9, 10), New Byte() {}, BitConverter.GetBytes(transactionId))
        End If
        w.Done(&HFD, 0, 0, 0)
        Return w
    End Function

    ''' <summary>RPC requests: sp_executesql (statement, parameter declarations, parameters) runs the
    ''' statement with its typed parameters; DONEINPROC per statement, RETURNSTATUS, DONEPROC.</summary>
    Private Function Rpc(ByVal msg As Byte()) As TdsWriter
        Dim r As TdsReader = SkipHeaders(msg)
        Dim w As New TdsWriter
        Do
            Dim nameLength As Integer = r.U16()
            Dim proc As String = If(nameLength = &HFFFF, If(r.U16() = 10, "sp_executesql", "?"), r.Unicode(nameLength))
            r.U16()   ' option flags
            Dim params As New List(Of SqlParam)
            Dim failed As Boolean = False
            Try
                Do While Not r.AtEnd
                    Dim flag As Byte = r.Data(r.Pos)
                    If flag = &H80 OrElse flag = &HFE OrElse flag = &HFF Then Exit Do
                    params.Add(r.Param())
                Loop
            Catch ex As SqlServerException
                w.Message(&HAA, ex.Number, ex.State, ex.Severity, ex.Message)
                w.Done(&HFD, 2, 0, 0)
                Return w
            End Try
            If LCase(proc) = "sp_executesql" AndAlso params.Count > 0 Then
                Results(w, CStr(params(0).Value), params.Skip(2).ToList(), &HFF, failed)
            Else
                w.Message(&HAA, 2812, 62, 16, "Could not find stored procedure '" & proc & "'.")
                failed = True
            End If
            w.ReturnStatus(If(failed, -6, 0))
            Dim more As Boolean = Not r.AtEnd
            If more Then r.Pos += 1
            w.Done(&HFE, If(more, 1, 0) Or If(failed, 2, 0), &HE0, 0)
            If Not more Then Return w
        Loop
    End Function

    ''' <summary>Runs a batch in the engine and writes one DONE (or DONEINPROC) per statement, with the
    ''' result set, row count or error of that statement.</summary>
    Private Sub Results(ByVal w As TdsWriter, ByVal sql As String, ByVal params As List(Of SqlParam), ByVal doneToken As Integer, ByRef failed As Boolean)
        Dim before As String = session.Database
        Dim results As List(Of StatementResult)
        Try
            results = server.Engine.Execute(session, sql, params)
        Catch ex As SqlServerException
            results = New List(Of StatementResult) From {New StatementResult With {.[Error] = ex}}
        Catch ex As Exception
            results = New List(Of StatementResult) From {New StatementResult With {.[Error] = New SqlServerException(50000, ex.Message)}}
        End Try
        If session.Database <> before Then
            w.EnvChange(1, session.Database, before)
            w.Message(&HAB, 5701, 1, 0, "Changed database context to '" & session.Database & "'.")
        End If
        If results.Count = 0 Then results.Add(New StatementResult)
        For i As Integer = 0 To results.Count - 1
            Dim res As StatementResult = results(i)
            Dim status As Integer = If(i < results.Count - 1 OrElse doneToken = &HFF, 1, 0)
            Dim count As Long = 0
            Dim curCmd As Integer = 0
            If res.Error IsNot Nothing Then
                w.Message(&HAA, res.Error.Number, res.Error.State, res.Error.Severity, res.Error.Message)
                status = status Or 2
                failed = True
            ElseIf res.Columns IsNot Nothing Then
                w.ResultSet(res.Columns, res.Rows)
                status = status Or &H10
                count = res.Rows.Count
                curCmd = &HC1   ' SELECT: the client does not add this count to RecordsAffected
            ElseIf res.RowCount >= 0 Then
                status = status Or &H10
                count = res.RowCount
                curCmd = &HC3
            End If
            w.Done(doneToken, status, curCmd, count)
        Next
    End Sub

End Class
