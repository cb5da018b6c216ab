' Stand-in for the program's web server: www.updates.example (version.html, news.html read by
' clsCheckForUpdate and clsCheckForSpecialNews). It answers as an HTTP proxy on localhost, so the program reaches it unchanged when
' it runs with http_proxy=http://localhost:8080. A request "GET http://host/path HTTP/1.1" gets the
' file <root>/host/path, or 404.
'
'   dotnet UpdateServer.dll [--port N] [--root DIR]     (port 8080, root: the www folder beside it)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Program

    Sub Main(args As String())
        Dim port As Integer = 8080
        Dim root As String = Path.Combine(AppContext.BaseDirectory, "www")
        For i As Integer = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
            If args(i) = "--root" Then root = Path.GetFullPath(args(i + 1))
        Next

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("UpdateServer: proxy on http://localhost:" & port & "/, files from " & root)
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream(), root)
                Catch ex As Exception
                    Console.WriteLine("UpdateServer: " & ex.Message)
                End Try
            End Using
        Loop
    End Sub

    ' Reads the request line and headers, then writes the file (200) or 404 and closes.
    Private Sub Answer(stream As NetworkStream, root As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim requestLine As String = reader.ReadLine()
        Dim line As String = reader.ReadLine()
        While line IsNot Nothing AndAlso line <> ""
            line = reader.ReadLine()
        End While
        If requestLine Is Nothing Then Return

        Dim target As String = requestLine.Split(" "c)(1)
        Dim filePath As String = Nothing
        Dim uri As Uri = Nothing
        If Uri.TryCreate(target, UriKind.Absolute, uri) Then
            filePath = Path.Combine(root, uri.Host, Uri.UnescapeDataString(uri.AbsolutePath).TrimStart("/"c))
        End If

        Dim body As Byte()
        Dim status As String
        If filePath IsNot Nothing AndAlso File.Exists(filePath) Then
            body = File.ReadAllBytes(filePath)
            status = "200 OK"
        Else
            body = Encoding.ASCII.GetBytes("Not found")
            status = "404 Not Found"
        End If
        Console.WriteLine("UpdateServer: " & requestLine & " -> " & status)

        Dim head As String = "HTTP/1.1 " & status & vbCrLf &
            "Content-Type: text/html" & vbCrLf &
            "Content-Length: " & body.Length & vbCrLf &
            "Connection: close" & vbCrLf & vbCrLf
        Dim headBytes As Byte() = Encoding.ASCII.GetBytes(head)
        stream.Write(headBytes, 0, headBytes.Length)
        stream.Write(body, 0, body.Length)
    End Sub

End Module
