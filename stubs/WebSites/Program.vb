' Stand-in for the web sites the program downloads from (quote and currency pages, the server
' list, the three historic-quote sites, the news feeds and the version check). The program reaches
' them through its proxy setting: this is that proxy, a plain TCP listener on 127.0.0.1 that reads
' "GET http://host/path?query HTTP/1.x" and answers from the data files beside it (data/).
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks

Module Program

    ''' <summary>Usage: WebSites [--port N] (default 8118).</summary>
    Function Main(args As String()) As Integer
        Dim port As Integer = 8118
        For i As Integer = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
        Next
        Dim dataDir As String = Path.Combine(AppContext.BaseDirectory, "data")
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("WebSites: HTTP proxy on 127.0.0.1:" & port & ", data in " & dataDir)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Task.Run(Sub() Serve(client, dataDir))
        Loop
    End Function

    ''' <summary>Answers one request and closes the connection.</summary>
    Private Sub Serve(client As TcpClient, dataDir As String)
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII, False, 4096, True)
                Dim requestLine As String = reader.ReadLine()
                If requestLine Is Nothing Then Return
                Dim host As String = ""
                Do
                    Dim header As String = reader.ReadLine()
                    If String.IsNullOrEmpty(header) Then Exit Do
                    If header.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = header.Substring(5).Trim()
                Loop

                Dim answer As Answer = Nothing
                Dim parts() As String = requestLine.Split(" "c)
                If parts.Length = 3 AndAlso parts(0) = "GET" Then
                    Dim target As String = parts(1)
                    ' A request sent to the proxy names the absolute URL; a direct one only the path.
                    If target.StartsWith("/") Then target = "http://" & host & target
                    Dim url As Uri = Nothing
                    If Uri.TryCreate(target, UriKind.Absolute, url) AndAlso url.Scheme = "http" Then
                        answer = Sites.Page(url, New SiteData(dataDir))
                    End If
                End If
                If answer Is Nothing Then answer = Answer.NotFound()

                Dim body() As Byte = Encoding.UTF8.GetBytes(answer.Body)
                Dim head As String = "HTTP/1.1 " & answer.Status & If(answer.Status = 200, " OK", " Not Found") & vbCrLf &
                                     "Content-Type: " & answer.ContentType & vbCrLf &
                                     "Content-Length: " & body.Length & vbCrLf &
                                     "Connection: close" & vbCrLf & vbCrLf
                Dim headBytes() As Byte = Encoding.ASCII.GetBytes(head)
                stream.Write(headBytes, 0, headBytes.Length)
                stream.Write(body, 0, body.Length)
                stream.Flush()
                Console.WriteLine(answer.Status & " " & requestLine)
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("WebSites: " & ex.Message)
        End Try
    End Sub

End Module

''' <summary>One HTTP answer: status, content type and text.</summary>
Public Class Answer
    Public Status As Integer = 200
    Public ContentType As String
    Public Body As String

    Public Sub New(contentType As String, body As String)
        Me.ContentType = contentType
        Me.Body = body
    End Sub

    Public Shared Function NotFound() As Answer
        Return New Answer("text/plain; charset=utf-8", "404 Not Found" & vbLf) With {.Status = 404}
    End Function
End Class
