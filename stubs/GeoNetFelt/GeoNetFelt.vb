' Stand-in for GeoNet's felt-report service. It listens on 127.0.0.1 only and answers a GET whose
' path ends in /NAME.geojson with the file NAME.geojson from a folder, or with 404. Requests reach
' it as an HTTP proxy (absolute-form request line), so the program keeps its GeoNet address.
' Usage: mono GeoNetFelt.exe PORT FOLDER

Module GeoNetFelt

    Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream(), args(1))
                Catch ex As IOException
                    ' The client went away; wait for the next one.
                End Try
            End Using
        Loop
    End Sub

    Private Sub Answer(ByVal stream As NetworkStream, ByVal folder As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim requestLine As String = reader.ReadLine()
        If requestLine Is Nothing Then Return
        Dim requestParts() As String = requestLine.Split(" "c)
        ' The headers are read and left unused.
        Do While reader.ReadLine() > ""
        Loop

        ' Takes both the absolute form a proxy gets and the plain path form.
        Dim path As String = New Uri(New Uri("http://localhost/"), requestParts(1)).AbsolutePath
        Dim name As String = path.Substring(path.LastIndexOf("/"c) + 1)
        Dim file As String = IO.Path.Combine(folder, name)
        Dim status As String = "404 Not Found"
        Dim body() As Byte = Encoding.ASCII.GetBytes("Not found")
        If requestParts(0) = "GET" AndAlso name.EndsWith(".geojson") AndAlso IO.File.Exists(file) Then
            status = "200 OK"
            body = IO.File.ReadAllBytes(file)
        End If

        Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: application/json" & vbCrLf &
            "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub

End Module
