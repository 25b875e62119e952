' Stands in for the web hosts the program downloads from (quote pages, servers.txt, history CSVs,
' ticker search, RSS feeds, version check): an HTTP proxy on 127.0.0.1 serving files from a folder.
' Usage: WebHost <port> <folder> [<cafolder>]   (cafolder defaults to <folder>-ca)
' A request for scheme://host[:port]/path?query is answered with the file <folder>/<host>/<path>?<query>
' if it exists, else <folder>/<host>/<path>; host in lower case, path and query percent-decoded, a
' path ending in "/" gets "index.html" appended; 404 when neither file exists. Plain http comes as
' absolute-URI proxy requests; https comes as CONNECT, answered with TLS and a certificate for the
' host signed by the CA in <cafolder> (webhost-ca.crt/.key, made at first start; trust the .crt).
' Each request is logged to stdout as "<method> <url> <status>".
Module WebHost
    Dim Root As String
    Dim CA As X509Certificate2
    Dim LeafKey As RSA = RSA.Create(2048)
    Dim Certs As New Dictionary(Of String, X509Certificate2)

    Sub Main(args As String())
        Root = Path.GetFullPath(args(1))
        Load_CA(If(args.Length > 2, args(2), Root.TrimEnd("/"c) & "-ca"))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("WebHost listening on 127.0.0.1:" & args(0) & ", serving " & Root)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Connection(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    Sub Load_CA(dir As String)
        Dim crt = Path.Combine(dir, "webhost-ca.crt"), key = Path.Combine(dir, "webhost-ca.key")
        If Not File.Exists(crt) Or Not File.Exists(key) Then
            Directory.CreateDirectory(dir)
            Using k = RSA.Create(2048)
                Dim req As New CertificateRequest("CN=WebHost Test CA " & Guid.NewGuid().ToString("N").Substring(0, 8), k, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
                req.CertificateExtensions.Add(New X509BasicConstraintsExtension(True, False, 0, True))
                req.CertificateExtensions.Add(New X509KeyUsageExtension(X509KeyUsageFlags.KeyCertSign Or X509KeyUsageFlags.CrlSign, True))
                req.CertificateExtensions.Add(New X509SubjectKeyIdentifierExtension(req.PublicKey, False))
                Using c = req.CreateSelfSigned(DateTimeOffset.Now.AddDays(-1), DateTimeOffset.Now.AddYears(20))
                    File.WriteAllText(key, k.ExportPkcs8PrivateKeyPem())
                    File.WriteAllText(crt, c.ExportCertificatePem() & vbLf)
                End Using
            End Using
        End If
        CA = X509Certificate2.CreateFromPemFile(crt, key)
        Console.WriteLine("CA certificate: " & crt)
    End Sub

    Function Host_Cert(host As String) As X509Certificate2
        SyncLock Certs
            If Not Certs.ContainsKey(host) Then
                Dim req As New CertificateRequest("CN=" & host, LeafKey, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
                Dim san As New SubjectAlternativeNameBuilder()
                Dim ip As IPAddress = Nothing
                If IPAddress.TryParse(host, ip) Then san.AddIpAddress(ip) Else san.AddDnsName(host)
                req.CertificateExtensions.Add(san.Build())
                req.CertificateExtensions.Add(New X509BasicConstraintsExtension(False, False, 0, False))
                req.CertificateExtensions.Add(New X509KeyUsageExtension(X509KeyUsageFlags.DigitalSignature Or X509KeyUsageFlags.KeyEncipherment, True))
                req.CertificateExtensions.Add(New X509EnhancedKeyUsageExtension(New OidCollection From {New Oid("1.3.6.1.5.5.7.3.1")}, False))
                req.CertificateExtensions.Add(X509AuthorityKeyIdentifierExtension.CreateFromCertificate(CA, True, False))
                Dim serial = RandomNumberGenerator.GetBytes(16)
                serial(0) = serial(0) And &H7F
                Using c = req.Create(CA, DateTimeOffset.Now.AddDays(-1), DateTimeOffset.Now.AddYears(1), serial)
                    Certs(host) = c.CopyWithPrivateKey(LeafKey)
                End Using
            End If
            Return Certs(host)
        End SyncLock
    End Function

    Sub Connection(client As TcpClient)
        Try
            Using client
                Serve(client.GetStream(), "http", "")
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ' Answers requests on one connection until the client closes it or asks to.
    Sub Serve(s As Stream, scheme As String, host As String)
        Do
            Dim line = Read_Line(s)
            If line Is Nothing OrElse line = "" Then Exit Sub
            Dim parts = line.Split(" "c)
            Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Do
                Dim h = Read_Line(s)
                If h Is Nothing OrElse h = "" Then Exit Do
                Dim i = h.IndexOf(":"c)
                If i > 0 Then headers(h.Substring(0, i).Trim()) = h.Substring(i + 1).Trim()
            Loop
            ' Only a body sized by Content-Length is read and dropped; a chunked request body is
            ' not parsed in this stub, unlike real HTTP servers, so its bytes are read as the next
            ' request line.
            If headers.ContainsKey("Content-Length") Then
                Dim rest = CLng(headers("Content-Length")), buf(4095) As Byte
                Do While rest > 0
                    Dim n = s.Read(buf, 0, CInt(Math.Min(rest, buf.Length)))
                    If n <= 0 Then Exit Sub
                    rest -= n
                Loop
            End If
            If parts(0) = "CONNECT" Then
                Console.WriteLine(line)
                Write(s, "HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf, Nothing)
                Dim ssl As New SslStream(s, False)
                Dim name = New Uri("https://" & parts(1)).Host
                ssl.AuthenticateAsServer(Host_Cert(name), False, False)
                Serve(ssl, "https", name)
                Exit Sub
            End If
            Dim target = parts(1)
            If target.StartsWith("/") Then target = scheme & "://" & If(host <> "", host, If(headers.ContainsKey("Host"), headers("Host"), "localhost")) & target
            Dim url As New Uri(target)
            Dim file = Path.Combine(Root, url.Host.ToLowerInvariant()) & Uri.UnescapeDataString(url.AbsolutePath)
            If file.EndsWith("/") Then file &= "index.html"
            If url.Query.Length > 1 AndAlso IO.File.Exists(file & Uri.UnescapeDataString(url.Query)) Then file &= Uri.UnescapeDataString(url.Query)
            Dim body As Byte() = Nothing
            If IO.File.Exists(file) Then body = IO.File.ReadAllBytes(file)
            Console.WriteLine(parts(0) & " " & url.OriginalString & If(body Is Nothing, " 404", " 200"))
            Dim close = parts.Length < 3 OrElse parts(2) = "HTTP/1.0" OrElse
                (headers.ContainsKey("Connection") AndAlso headers("Connection").ToLower() = "close") OrElse
                (headers.ContainsKey("Proxy-Connection") AndAlso headers("Proxy-Connection").ToLower() = "close")
            ' Every method, POST included, gets the same file, and replies carry no Content-Type
            ' or other headers that real hosts send.
            Write(s, If(body Is Nothing, "HTTP/1.1 404 Not Found", "HTTP/1.1 200 OK") & vbCrLf & "Content-Length: " &
                  If(body Is Nothing, 0, body.Length) & vbCrLf & If(close, "Connection: close" & vbCrLf, "") & vbCrLf,
                  If(parts(0) = "HEAD", Nothing, body))
            If close Then Exit Sub
        Loop
    End Sub

    Function Read_Line(s As Stream) As String
        Dim b As New List(Of Byte)
        Do
            Dim c = s.ReadByte()
            If c < 0 Then Return If(b.Count = 0, Nothing, Encoding.Latin1.GetString(b.ToArray()))
            If c = 10 Then Return Encoding.Latin1.GetString(b.ToArray()).TrimEnd(ChrW(13))
            b.Add(CByte(c))
        Loop
    End Function

    Sub Write(s As Stream, head As String, body As Byte())
        s.Write(Encoding.Latin1.GetBytes(head))
        If body IsNot Nothing Then s.Write(body)
        s.Flush()
    End Sub
End Module
