''' <summary>
''' Stand-in for the vendor's food-database server (www.apps-vendor.example, www.vendor.example),
''' which cannot be had here. An HTTPS server on 127.0.0.1 that serves the files of one folder at
''' /apps/gkj/licence/&lt;file&gt;, and answers 401 to a request without the basic credentials
''' that Fooddb_Download sends (HtId, HtPass).
''' Arguments: folder, certificate (.pfx, no password), port, user, password.
''' </summary>
Module Server
    Private Folder As String
    Private Certificate As X509Certificate2
    Private Expected As String

    Sub Main(args As String())
        Folder = args(0)
        Certificate = New X509Certificate2(args(1), "")
        Expected = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(args(3) & ":" & args(4)))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(2)))
        listener.Start()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Try
            Using ssl As New SslStream(client.GetStream())
                ssl.AuthenticateAsServer(Certificate, False, SslProtocols.Tls12, False)
                Dim reader As New StreamReader(ssl, Encoding.ASCII)
                Dim target As String = reader.ReadLine().Split(" "c)(1)
                Dim auth As String = ""
                Dim line As String = reader.ReadLine()
                Do While Not String.IsNullOrEmpty(line)
                    If line.StartsWith("Authorization:", StringComparison.OrdinalIgnoreCase) Then
                        auth = line.Substring(14).Trim()
                    End If
                    line = reader.ReadLine()
                Loop

                Dim status As String = "200 OK"
                Dim extra As String = ""
                Dim body As Byte() = {}
                Dim name As String = If(target.StartsWith("/apps/gkj/licence/"), target.Substring(18), "")
                If auth <> Expected Then
                    status = "401 Unauthorized"
                    extra = "WWW-Authenticate: Basic realm=""fooddb""" & vbCrLf
                ElseIf name = "" OrElse name.Contains("/") OrElse name.Contains("..") OrElse Not File.Exists(Path.Combine(Folder, name)) Then
                    status = "404 Not Found"
                Else
                    body = File.ReadAllBytes(Path.Combine(Folder, name))
                    extra = "Content-Type: " & If(name.EndsWith(".xml"), "text/xml; charset=shift_jis", "text/plain; charset=utf-8") & vbCrLf
                End If
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & extra & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                ssl.Write(head, 0, head.Length)
                ssl.Write(body, 0, body.Length)
            End Using
            client.Close()
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub
End Module
