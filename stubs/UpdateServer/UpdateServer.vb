' Stand-in for Income Tracker's update server, an outside server that can't be had here.
' A small HTTP server on 127.0.0.1 that answers GET with the file under its folder named by the
' path of the URL asked for (also when asked as a proxy, with a whole URL), else 404.
' Usage: UpdateServer.exe [port] [folder]   (defaults: 8765 and the folder of this program)
Module UpdateServer
    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, Integer.Parse(args(0)), 8765)
        Dim root As String = If(args.Length > 1, args(1), Path.GetDirectoryName(GetType(UpdateServer).Assembly.Location))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Update server stand-in serving " & root & " on 127.0.0.1:" & port)
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream(), root)
                Catch ex As IOException
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Sub Answer(ByVal stream As NetworkStream, ByVal root As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim line As String = reader.ReadLine()
        If line Is Nothing Then Return ' connected and left without asking
        Dim request As String() = line.Split(" "c)
        Do While reader.ReadLine() <> ""
        Loop
        Dim target As New Uri(New Uri("http://localhost/"), request(1))
        Dim file As String = Path.Combine(root, Uri.UnescapeDataString(target.AbsolutePath).TrimStart("/"c))
        Dim body As Byte()
        Dim status As String
        If IO.File.Exists(file) Then
            body = IO.File.ReadAllBytes(file)
            status = "200 OK"
        Else
            body = Encoding.ASCII.GetBytes("Not found")
            status = "404 Not Found"
        End If
        Console.WriteLine(request(0) & " " & request(1) & " " & status)
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf &
            "Content-Type: application/octet-stream" & vbCrLf &
            "Content-Length: " & body.Length & vbCrLf &
            "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub
End Module
