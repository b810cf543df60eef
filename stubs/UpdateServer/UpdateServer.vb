' Stand-in for the program's update server, which can't be had here. Usage:
'   UpdateServer PORT VERSION FILE
' It answers a GET of the version file's path (as Web_update names it) with VERSION, and a GET of
' the download's path (as newversion names it) with the bytes of FILE, the download over HTTPS
' only, as newversion asks for it; anything else is 404. The program reaches it as its HTTP proxy
' (http_proxy=http://127.0.0.1:PORT): a plain request carries the whole address, and an HTTPS one
' opens with CONNECT, after which the stand-in speaks TLS with a self-signed certificate that
' openssl makes at start. The host name is not looked at. It prints a line once it listens, then
' the certificate's file, which a client is to trust for this host and no other.
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates

Module UpdateServer
    Sub Main(args() As String)
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "updateserver-" & Process.GetCurrentProcess().Id)
        Dim cert = MakeCertificate(dir)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("Update server stand-in on port " & args(0))
        Console.WriteLine(IO.Path.Combine(dir, "cert.pem"))
        Do
            Dim client = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Answer(client, cert, args))
        Loop
    End Sub

    ''' <summary>A key and self-signed certificate for the update host, made by openssl in a folder of its own.</summary>
    Private Function MakeCertificate(dir As String) As X509Certificate2
        IO.Directory.CreateDirectory(dir)
        Dim pem = IO.Path.Combine(dir, "cert.pem"), key = IO.Path.Combine(dir, "key.pem"), pfx = IO.Path.Combine(dir, "cert.pfx")
        Run("req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "2", "-subj", "/CN=www.updates.example", "-addext", "subjectAltName=DNS:www.updates.example", "-keyout", key, "-out", pem)
        Run("pkcs12", "-export", "-keypbe", "PBE-SHA1-3DES", "-certpbe", "PBE-SHA1-3DES", "-macalg", "sha1", "-in", pem, "-inkey", key, "-out", pfx, "-passout", "pass:")
        Return New X509Certificate2(pfx, "")
    End Function

    Private Sub Run(ParamArray args() As String)
        Dim info As New ProcessStartInfo("openssl", String.Join(" ", args.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False, .RedirectStandardError = True}
        Using p = Process.Start(info)
            Dim err = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception("openssl: " & err)
        End Using
    End Sub

    Private Sub Answer(client As TcpClient, cert As X509Certificate2, args() As String)
        Try
            Using client
                Dim stream As IO.Stream = client.GetStream()
                Dim request = ReadLine(stream).Split(" "c)
                Dim secure = request(0) = "CONNECT"
                If secure Then
                    SkipHeaders(stream)
                    Send(stream, "HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                    Dim tls As New SslStream(stream)
                    tls.AuthenticateAsServer(cert)
                    stream = tls
                    request = ReadLine(stream).Split(" "c)
                End If
                SkipHeaders(stream)
                Dim body As Byte() = Nothing
                Select Case New Uri(New Uri("http://host/"), request(1)).AbsolutePath
                    Case "/versionfiles/thehat_version.html"
                        body = Text.Encoding.UTF8.GetBytes(args(1))
                    Case "/download/thehat.exe"
                        If secure Then body = IO.File.ReadAllBytes(args(2))
                End Select
                If body Is Nothing Then
                    Send(stream, "HTTP/1.1 404 Not Found" & vbCrLf & "Content-Length: 0" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                Else
                    Send(stream, "HTTP/1.1 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                    stream.Write(body, 0, body.Length)
                End If
                stream.Flush()
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

    Private Function ReadLine(stream As IO.Stream) As String
        Dim line As New Text.StringBuilder
        Do
            Dim b = stream.ReadByte()
            If b < 0 OrElse b = 10 Then Return line.ToString().TrimEnd(ChrW(13))
            line.Append(ChrW(b))
        Loop
    End Function

    Private Sub SkipHeaders(stream As IO.Stream)
        Do Until ReadLine(stream) = ""
        Loop
    End Sub

    Private Sub Send(stream As IO.Stream, head As String)
        Dim bytes = Text.Encoding.ASCII.GetBytes(head)
        stream.Write(bytes, 0, bytes.Length)
    End Sub
End Module
