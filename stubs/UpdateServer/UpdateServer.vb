' Stand-in for the update and licence web servers, written for this project (stubs/).
' Listens on 127.0.0.1 only and serves files from a folder by host and path:
' http://<host>/<path> -> <folder>/<host>/<path>. The programs reach it through the setting
' http_proxy=http://127.0.0.1:<port>, so the fixed URLs in their code stay as they are.
' The licence hosts always refuse: can_update.php and 30day.php answer "false", exp_date.php a
' date in the past.
' Usage: mono UpdateServer.exe <port, 0 = any free one> <folder>; prints "listening on <port>".
Module UpdateServer

    Private root As String

    Sub Main(ByVal args() As String)
        root = Path.GetFullPath(If(args.Length > 1, args(1), "www"))
        Dim listener As New TcpListener(IPAddress.Loopback, If(args.Length > 0, CInt(args(0)), 8080))
        listener.Start()
        Console.WriteLine("listening on " & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Console.Out.Flush()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Thread(Sub() Serve(client))
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim target As String = reader.ReadLine().Split(" "c)(1)
                Dim host As String = ""
                Dim line As String = reader.ReadLine()
                Do While Not String.IsNullOrEmpty(line)
                    If line.ToLower.StartsWith("host:") Then host = line.Substring(5).Trim
                    line = reader.ReadLine()
                Loop
                If target.StartsWith("http://") Then
                    Dim uri As New Uri(target)
                    host = uri.Host
                    target = uri.AbsolutePath
                Else
                    host = host.Split(":"c)(0)
                    target = target.Split("?"c)(0)
                End If
                Dim body() As Byte = Answer(host.ToLower, Uri.UnescapeDataString(target))
                Dim head As String = If(body Is Nothing, "HTTP/1.0 404 Not Found", "HTTP/1.0 200 OK")
                If body Is Nothing Then body = Encoding.ASCII.GetBytes("not found")
                head &= vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
                stream.Write(Encoding.ASCII.GetBytes(head), 0, head.Length)
                stream.Write(body, 0, body.Length)
                Console.WriteLine(head.Split(ChrW(13))(0) & " " & host & target)
            End Using
        Catch ex As Exception
            Console.WriteLine("error: " & ex.Message)
        End Try
    End Sub

    Private Function Answer(ByVal host As String, ByVal target As String) As Byte()
        If host = "licensing.example" Or host = "forums.licensing.example" Then
            Select Case Path.GetFileName(target)
                Case "can_update.php", "30day.php"
                    Return Encoding.ASCII.GetBytes("false")
                Case "exp_date.php"
                    Return Encoding.ASCII.GetBytes(Date.Today.AddYears(-1).ToString("yyyy-MM-dd"))
            End Select
            Return Nothing
        End If
        Dim file As String = Path.GetFullPath(Path.Combine(root, host & target))
        If Not file.StartsWith(root & Path.DirectorySeparatorChar) OrElse Not IO.File.Exists(file) Then
            Return Nothing
        End If
        Return IO.File.ReadAllBytes(file)
    End Function

End Module
