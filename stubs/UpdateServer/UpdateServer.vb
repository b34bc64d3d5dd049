' Stand-in for the two web servers the program calls, which can't be had: the update site
' (http://updates.example/AkWarm/update/ with Version_Info.txt, Library_Info.txt and the library
' files that MDImain.CheckForAkWarmUpdates and LibraryUtil.CheckForUpdates/DownloadLibraryFile
' read) and the error-report upload address that ErrorReportingForm's WebClient.UploadFile posts to
' (.../AkWarm/log/savefile.cgi). It listens on 127.0.0.1 only and is reached as the HTTP proxy:
' start the program with http_proxy=http://127.0.0.1:<port>, which Mono's WebClient honours, so the
' program's fixed addresses stay as they are.
' A GET of any address answers with the file named like the last part of its path from the folder;
' a POST stores the uploaded file (or the whole body when it isn't multipart/form-data) in the
' folder's uploads subfolder.
' Usage: mono UpdateServer.exe [port] [folder]; the port defaults to UPDATESERVER_PORT or 8642,
' the folder to www beside the exe.
Public Module UpdateServer

    Sub Main(ByVal args As String())
        Dim port As Integer = 8642
        If args.Length > 0 Then
            port = CInt(args(0))
        ElseIf Environment.GetEnvironmentVariable("UPDATESERVER_PORT") <> "" Then
            port = CInt(Environment.GetEnvironmentVariable("UPDATESERVER_PORT"))
        End If
        Dim folder As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www"))
        Start(port, folder)
        Console.WriteLine("UpdateServer: serving {0} on 127.0.0.1:{1}", Path.GetFullPath(folder), port)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Listens on 127.0.0.1:port (0 takes a free port; read it from LocalEndpoint) and answers
    ''' each connection on the thread pool until the returned listener is stopped.
    ''' </summary>
    Public Function Start(ByVal port As Integer, ByVal folder As String) As TcpListener
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim acceptLoop As New Threading.Thread(
            Sub()
                Try
                    Do
                        Dim client As TcpClient = listener.AcceptTcpClient()
                        Threading.ThreadPool.QueueUserWorkItem(Sub() Answer(client, folder))
                    Loop
                Catch ex As Exception
                    ' listener.Stop ends the loop.
                End Try
            End Sub)
        acceptLoop.IsBackground = True
        acceptLoop.Start()
        Return listener
    End Function

    Private Sub Answer(ByVal client As TcpClient, ByVal folder As String)
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                ' Request line and headers, up to the blank line.
                Dim head As New StringBuilder
                Do Until head.ToString.EndsWith(vbCrLf & vbCrLf)
                    Dim b As Integer = stream.ReadByte()
                    If b < 0 Then Return
                    head.Append(ChrW(b))
                Loop
                Dim lines() As String = head.ToString.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim request() As String = lines(0).Split(" "c)
                Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each line As String In lines.Skip(1)
                    Dim colon As Integer = line.IndexOf(":"c)
                    If colon > 0 Then headers(line.Substring(0, colon).Trim) = line.Substring(colon + 1).Trim
                Next

                ' As a proxy it gets the absolute address (http://host/path), as a server the path.
                Dim target As String = request(1)
                Dim urlPath As String = If(target.StartsWith("http://", StringComparison.OrdinalIgnoreCase),
                                           New Uri(target).AbsolutePath, target.Split("?"c)(0))
                Dim name As String = urlPath.Substring(urlPath.LastIndexOf("/"c) + 1)
                Dim status As String
                If request(0) = "POST" Then
                    If headers.ContainsKey("Expect") Then Send(stream, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                    Dim body(CInt(headers("Content-Length")) - 1) As Byte
                    Dim count As Integer = 0
                    Do While count < body.Length
                        Dim n As Integer = stream.Read(body, count, body.Length - count)
                        If n = 0 Then Exit Do
                        count += n
                    Loop
                    status = "200 OK"
                    Reply(stream, status, Encoding.ASCII.GetBytes("Stored as " & Store(body, headers("Content-Type"), folder)))
                ElseIf name <> "" AndAlso File.Exists(Path.Combine(folder, name)) Then
                    status = "200 OK"
                    Reply(stream, status, File.ReadAllBytes(Path.Combine(folder, name)))
                Else
                    status = "404 Not Found"
                    Reply(stream, status, Encoding.ASCII.GetBytes("Not found: " & target))
                End If
                Console.WriteLine("{0} {1} -> {2}", request(0), target, status)
            End Using
        Catch ex As Exception
            Console.WriteLine("UpdateServer: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the uploaded file of a multipart/form-data body (as WebClient.UploadFile sends it),
    ''' or else the whole body, to uploads\&lt;time&gt;_&lt;file name&gt; and returns that name.
    ''' </summary>
    Private Function Store(ByVal body As Byte(), ByVal contentType As String, ByVal folder As String) As String
        Dim fileName As String = "post.bin"
        Dim start As Integer = 0
        Dim length As Integer = body.Length
        Dim boundaryAt As Integer = If(contentType, "").IndexOf("boundary=")
        If boundaryAt >= 0 Then
            ' Latin-1 maps each byte to one character, so string positions are byte positions.
            Dim text As String = Encoding.GetEncoding("iso-8859-1").GetString(body)
            Dim headEnd As Integer = text.IndexOf(vbCrLf & vbCrLf, StringComparison.Ordinal)
            Dim partEnd As Integer = text.IndexOf(vbCrLf & "--" & contentType.Substring(boundaryAt + 9).Trim(""""c), headEnd, StringComparison.Ordinal)
            Dim nameAt As Integer = text.IndexOf("filename=""", StringComparison.Ordinal)
            If headEnd > 0 AndAlso partEnd > headEnd Then
                start = headEnd + 4
                length = partEnd - start
                If nameAt > 0 AndAlso nameAt < headEnd Then
                    fileName = Path.GetFileName(text.Substring(nameAt + 10, text.IndexOf(""""c, nameAt + 10) - nameAt - 10))
                End If
            End If
        End If
        Dim uploads As String = Path.Combine(folder, "uploads")
        Directory.CreateDirectory(uploads)
        Dim stored As String = Path.Combine(uploads, Now.ToString("yyyyMMdd-HHmmss") & "_" & fileName)
        Using output As New FileStream(stored, FileMode.Create)
            output.Write(body, start, length)
        End Using
        Return stored
    End Function

    Private Sub Reply(ByVal stream As Stream, ByVal status As String, ByVal content As Byte())
        Send(stream, "HTTP/1.1 " & status & vbCrLf & "Content-Length: " & content.Length & vbCrLf &
             "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(content, 0, content.Length)
    End Sub

    Private Sub Send(ByVal stream As Stream, ByVal text As String)
        stream.Write(Encoding.ASCII.GetBytes(text), 0, text.Length)
    End Sub

End Module
