' Stand-in for the vendor's update server, which can't be had here. It serves the files of one
' folder over HTTP: a request for /currentversion.php or /test.msi gets the file of that name and
' path below the folder, or 404. It also answers requests that name a whole URL, as a client sends
' them to a proxy, so a program pointed at it with http_proxy keeps its URLs.
' Start: mono UpdateServer.exe FOLDER PORT
Public Module Program

    Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(1)))
        listener.Start()
        Console.WriteLine("Update server: " & args(0) & " on 127.0.0.1:" & args(1))
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Serve(client.GetStream(), args(0))
                Catch ex As IOException
                    ' The client went away before the answer was sent; serve the next one.
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    ''' <summary>
    ''' Answers one request on stream with the file below folder that its path names.
    ''' </summary>
    Public Sub Serve(ByVal stream As Stream, ByVal folder As String)
        Dim reader As New StreamReader(stream)
        Dim requestLine As String = reader.ReadLine()
        Do While reader.ReadLine() <> ""
        Loop

        ' "GET /test.msi HTTP/1.1" or "GET http://host/test.msi HTTP/1.1"
        Dim target As String = requestLine.Split(" "c)(1)
        Dim path As String = Uri.UnescapeDataString(New Uri(New Uri("http://localhost/"), target).AbsolutePath)
        Dim file As String = IO.Path.Combine(IO.Path.GetFullPath(folder), path.TrimStart("/"c))

        Dim body() As Byte, status As String = "200 OK"
        If Not IO.File.Exists(file) Then
            status = "404 Not Found"
            body = Text.Encoding.ASCII.GetBytes("not found")
        Else
            body = IO.File.ReadAllBytes(file)
        End If

        Dim head() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & _
            "Content-Type: application/octet-stream" & vbCrLf & _
            "Content-Length: " & body.Length & vbCrLf & _
            "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
        stream.Flush()
        Console.WriteLine(requestLine & " -> " & status)
    End Sub

End Module
