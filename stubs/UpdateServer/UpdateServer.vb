' Stand-in for the program's update server, which can't be had here. Usage:
'   UpdateServer PORT VERSION FILE
' It answers a GET of the version file's path (as Web_update names it) with VERSION, and a GET of
' the download's path (as newversion names it) with the bytes of FILE; anything else is 404. The
' program reaches it as its HTTP proxy (http_proxy=http://127.0.0.1:PORT), so a request carries the
' whole address and the host name is not looked at: hence the wildcard prefix.
Imports System.Net

Module UpdateServer
    Sub Main(args() As String)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Update server stand-in on port " & args(0))
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Dim body As Byte() = Nothing
            Select Case ctx.Request.Url.AbsolutePath
                Case "/versionfiles/thehat_version.html"
                    body = Text.Encoding.UTF8.GetBytes(args(1))
                Case "/download/thehat.exe"
                    body = IO.File.ReadAllBytes(args(2))
            End Select
            If body Is Nothing Then
                ctx.Response.StatusCode = 404
            Else
                ctx.Response.ContentLength64 = body.Length
                ctx.Response.OutputStream.Write(body, 0, body.Length)
            End If
            ctx.Response.Close()
        Loop
    End Sub
End Module
