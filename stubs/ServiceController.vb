' Stand-in for System.ServiceProcess.ServiceController (the Windows service MSSQL$SQLEXPRESS), with the
' members SQLservice uses: the service is the SQL Server stand-in (stubs/SqlServer), Running when it
' answers on its TCP port (QC1X_SQLPORT, default 1433). Start runs it with dotnet: the server is the file
' QC1X_SQLSERVER, else stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll of the tree the program was
' built in; its data folder is QC1X_SQLDATA when set.

Public Class ServiceController

    Private ReadOnly name As String

    Sub New(ByVal name As String)
        Me.name = name
    End Sub

    Private Shared ReadOnly Property Port As Integer
        Get
            Dim p As String = Environment.GetEnvironmentVariable("QC1X_SQLPORT")
            Return If(String.IsNullOrEmpty(p), 1433, CInt(p))
        End Get
    End Property

    ReadOnly Property Status As System.ServiceProcess.ServiceControllerStatus
        Get
            Try
                Using client As New System.Net.Sockets.TcpClient
                    If client.ConnectAsync("127.0.0.1", Port).Wait(2000) Then Return System.ServiceProcess.ServiceControllerStatus.Running
                End Using
            Catch ex As Exception
            End Try
            Return System.ServiceProcess.ServiceControllerStatus.Stopped
        End Get
    End Property

    Sub Start()
        Dim server As String = Environment.GetEnvironmentVariable("QC1X_SQLSERVER")
        If String.IsNullOrEmpty(server) Then
            server = System.IO.Path.GetFullPath(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll"))
        End If
        If Not System.IO.File.Exists(server) Then Throw New InvalidOperationException("Cannot start service " & name & ": " & server & " not found.")
        Dim args As String = """" & server & """ --port " & Port
        Dim data As String = Environment.GetEnvironmentVariable("QC1X_SQLDATA")
        If Not String.IsNullOrEmpty(data) Then args &= " --data """ & data & """"
        Dim info As New ProcessStartInfo("dotnet", args)
        info.UseShellExecute = False
        ' Like a service, the server does not keep this program's console: its messages go to this
        ' program's stderr while the program runs.
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        Dim p As Process = Process.Start(info)
        AddHandler p.OutputDataReceived, Sub(sender As Object, e As DataReceivedEventArgs) If e.Data IsNot Nothing Then Console.Error.WriteLine(e.Data)
        AddHandler p.ErrorDataReceived, Sub(sender As Object, e As DataReceivedEventArgs) If e.Data IsNot Nothing Then Console.Error.WriteLine(e.Data)
        p.BeginOutputReadLine()
        p.BeginErrorReadLine()
    End Sub

    Sub WaitForStatus(ByVal desiredStatus As System.ServiceProcess.ServiceControllerStatus)
        Do While Status <> desiredStatus
            System.Threading.Thread.Sleep(250)
        Loop
    End Sub

End Class
