' Stand-in for SQL Server Express: the listeners of the instance SQLEXPRESS (TCP, the Unix socket of the
' user instance, and the SQL Browser's instance lookup on UDP 1434).

Public Class TdsServer

    Public ReadOnly Engine As Engine
    Public ReadOnly Port As Integer
    Public ReadOnly SocketPath As String
    ''' <summary>The user instance name sent in ENVCHANGE 19: the client reconnects to it as a named pipe,
    ''' which Mono opens as the Unix socket SocketPath.</summary>
    Public ReadOnly UserInstanceName As String
    Private nextSpid As Integer = 51

    Sub New(ByVal engine As Engine, ByVal port As Integer, ByVal socketPath As String)
        Me.Engine = engine
        Me.Port = port
        Me.SocketPath = socketPath
        UserInstanceName = "\\.\pipe\" & socketPath.Replace("/"c, "\"c)
    End Sub

    Sub Start()
        Dim tcp As New Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)
        tcp.SetSocketOption(Net.Sockets.SocketOptionLevel.Socket, Net.Sockets.SocketOptionName.ReuseAddress, True)
        tcp.Bind(New Net.IPEndPoint(Net.IPAddress.Loopback, Port))
        tcp.Listen(100)
        StartThread(Sub() AcceptLoop(tcp))

        If IO.File.Exists(SocketPath) Then IO.File.Delete(SocketPath)
        Dim unix As New Net.Sockets.Socket(Net.Sockets.AddressFamily.Unix, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Unspecified)
        unix.Bind(New Net.Sockets.UnixDomainSocketEndPoint(SocketPath))
        unix.Listen(100)
        StartThread(Sub() AcceptLoop(unix))

        Dim udp As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, 1434))
        StartThread(Sub() BrowserLoop(udp))
    End Sub

    Private Shared Sub StartThread(ByVal work As Threading.ThreadStart)
        Dim t As New Threading.Thread(work)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub AcceptLoop(ByVal listener As Net.Sockets.Socket)
        Do
            Dim client As Net.Sockets.Socket = listener.Accept()
            If client.AddressFamily <> Net.Sockets.AddressFamily.Unix Then client.NoDelay = True
            Dim conn As New TdsConnection(Me, New Net.Sockets.NetworkStream(client, True), Threading.Interlocked.Increment(nextSpid))
            StartThread(AddressOf conn.Run)
        Loop
    End Sub

    ''' <summary>SQL Browser (SSRP): answers an instance lookup (CLNT_UCAST_INST, 4) or an enumeration
    ''' (2, 3) with the instance SQLEXPRESS and its TCP port.</summary>
    Private Sub BrowserLoop(ByVal udp As Net.Sockets.UdpClient)
        Do
            Dim from As New Net.IPEndPoint(Net.IPAddress.Any, 0)
            Dim request As Byte() = udp.Receive(from)
            If request.Length = 0 OrElse request(0) < 2 OrElse request(0) > 4 Then Continue Do
            Dim info As String = "ServerName;" & Environment.MachineName & ";InstanceName;SQLEXPRESS;IsClustered;No;Version;10.50.1600.1;tcp;" & Port & ";;"
            Dim body As Byte() = Text.Encoding.ASCII.GetBytes(info)
            Dim answer(body.Length + 2) As Byte
            answer(0) = 5
            answer(1) = CByte(body.Length And &HFF)
            answer(2) = CByte(body.Length >> 8)
            Array.Copy(body, 0, answer, 3, body.Length)
            udp.Send(answer, answer.Length, from)
        Loop
    End Sub

End Class
