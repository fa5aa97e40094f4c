' Stand-in for SQL Server Express (instance SQLEXPRESS): the program that starts the server.
' Command line: SqlServer [--port 1433] [--data <folder>] [--socket /tmp/qcsse]

Module Program

    Sub Main(ByVal args As String())
        Dim port As Integer = 1433
        Dim dataFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "QC1x-SqlServer")
        Dim socketPath As String = "/tmp/qcsse"
        For i As Integer = 0 To args.Length - 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--data" : dataFolder = IO.Path.GetFullPath(args(i + 1))
                Case "--socket" : socketPath = IO.Path.GetFullPath(args(i + 1))
            End Select
        Next
        IO.Directory.CreateDirectory(dataFolder)
        Text.Encoding.RegisterProvider(Text.CodePagesEncodingProvider.Instance)

        Dim server As New TdsServer(New Engine(dataFolder), port, socketPath)
        server.Start()
        Console.WriteLine("SQL Server stand-in: tcp 127.0.0.1:" & port & ", browser udp 127.0.0.1:1434, socket " & socketPath & ", data " & dataFolder)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
