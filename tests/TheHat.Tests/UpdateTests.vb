Imports System.IO
Imports System.Net

''' <summary>The update check against the update server stand-in, reached as the HTTP proxy.</summary>
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' Set only when Serve is given a version; Dispose kills it.
    ''' </summary>
    Private server As Process
    ''' <summary>
    ''' The bytes the server offers, which the byte-for-byte test compares with what the program
    ''' saved.
    ''' </summary>
    Private ReadOnly download As String = Path.Combine(Ui.Work, "download.bin")

    Private Shared Function FreePort() As Integer
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        ' Assigning to the function name sets the result while still letting the listener stop,
        ' which frees the port the OS chose for the server to bind.
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>Starts the stand-in offering version; with no version, the proxy points at a closed port.</summary>
    Private Sub Serve(Optional version As String = Nothing)
        Dim port = FreePort()
        If version IsNot Nothing Then
            Directory.CreateDirectory(Ui.Work)
            ' 70000 bytes in a repeating pattern, so a shifted, truncated or padded copy compares
            ' unequal.
            File.WriteAllBytes(download, Enumerable.Range(0, 70000).Select(Function(i) CByte(i Mod 251)).ToArray())
            Dim exe = Path.Combine(Ui.Root, "stubs", "UpdateServer", "bin", "Debug", "net48", "UpdateServer.exe")
            server = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" {port} {version} ""{download}""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            ' The server writes a first line once it is listening; a null means it ended, so its
            ' error output becomes the message.
            If server.StandardOutput.ReadLine() Is Nothing Then Throw New Exception(server.StandardError.ReadToEnd())
            ' The stand-in's self-signed certificate is trusted as the user would trust it, and no other.
            Dim own = New System.Security.Cryptography.X509Certificates.X509Certificate2(server.StandardOutput.ReadLine()).GetCertHashString()
            ' The callback is process-wide, so every later HTTPS request in this run accepts
            ' either a certificate with no errors or this one.
            ServicePointManager.ServerCertificateValidationCallback = Function(s, c, chain, errors) errors = Security.SslPolicyErrors.None OrElse c.GetCertHashString() = own
        End If
        ' The proxy is set in both cases; with no version nothing listens on the port, so every
        ' request fails to connect.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls this after each test; FailedDownloadIsReportedAndNothingIsRun also calls it
        ' mid-test to make the download fail.
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
    End Sub

    Private Shared ReadOnly Installed As Version = Reflection.Assembly.GetEntryAssembly().GetName().Version

    <Fact>
    Public Sub UpToDate()
        ' Offering the installed version itself should make the check report no update.
        Serve(Installed.ToString)
        Ui.Run(Sub()
                   NewMain()
                   Ui.Answer(Press("No Available Update", "OK"))
                   Web_update.Main(False)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewerVersionIsDownloadedByteForByte()
        ' 99.0 is newer than the installed version, so the check opens the noupdate message first
        ' and the newversion dialog next.
        Serve("99.0")
        Dim target = Path.Combine(Path.GetTempPath(), "thehat.exe")
        File.Delete(target)
        Ui.Run(Sub()
                   NewMain()
                   Ui.Answer(Sub(f)
                                 Assert.False(DirectCast(f, noupdate).CheckBox1.Visible)
                                 Click(f, "OK")
                             End Sub,
                             Sub(f)
                                 Dim nv = DirectCast(f, newversion)
                                 Assert.Equal("Installed version: " & Installed.ToString, nv.lbliversion.Text)
                                 Assert.Equal("New version: 99.0", nv.lblnversion.Text)
                                 ' Queued before the click because the download finishes while
                                 ' this handler is still running, and Ui's nested timer answers
                                 ' the completion box from this queue.
                                 Ui.Answer(Sub(done)
                                               Assert.Equal("Download Complete", done.Text)
                                               Assert.Equal(100, nv.ProgressBar1.Value)
                                               Click(done, "Cancel")
                                           End Sub)
                                 nv.bttnupdate.PerformClick()
                             End Sub)
                   Web_update.Main(False)
               End Sub)
        Assert.Equal(File.ReadAllBytes(download), File.ReadAllBytes(target))
    End Sub

    <Fact>
    Public Sub FailedDownloadIsReportedAndNothingIsRun()
        Serve("99.0")
        Ui.Run(Sub()
                   NewMain()
                   Dim nv As newversion = Nothing
                   Ui.Answer(Sub(f) Click(f, "OK"),
                             Sub(f)
                                 nv = DirectCast(f, newversion)
                                 ' Ending the server after the dialog opens but before the click
                                 ' makes the download itself fail.
                                 Dispose()
                                 Ui.Answer(Sub(err)
                                               Assert.Equal("Download Error", err.Text)
                                               Click(err, "OK")
                                               ' BeginInvoke defers closing the dialog until this
                                               ' message box has closed and the dialog's own code
                                               ' has moved on.
                                               nv.BeginInvoke(New Action(Sub() If nv.Cancel_Button.Enabled Then Click(nv, "Cancel") Else nv.Close()))
                                           End Sub)
                                 nv.bttnupdate.PerformClick()
                             End Sub)
                   Web_update.Main(False)
                   ' The update button must be usable again after the failure.
                   Assert.True(nv.bttnupdate.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub NoServerIsAnErrorByHandAndSilentOnStart()
        Serve()
        Ui.Run(Sub()
                   Dim m = NewMain()
                   Dim status = m.Panel1.Text
                   Ui.Answer(Press("Update Check Error", "OK"))
                   ' By hand the failed check shows an error box; on start it must show nothing,
                   ' since Ui fails the test on any unexpected dialog, and leave Panel1 unchanged.
                   Web_update.Main(False)
                   Web_update.Main(True)
                   Assert.Equal(status, m.Panel1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportantMessageOnStartUntilTheUserOptsOut()
        Serve("99.0")
        Ui.Run(Sub()
                   NewMain()
                   Ui.Answer(Sub(f)
                                 Dim msg = DirectCast(f, noupdate)
                                 Assert.True(msg.CheckBox1.Visible)
                                 ' Ticking the box must store updatemsgnoshow, so the second start
                                 ' check skips the message and opens newversion directly.
                                 msg.CheckBox1.Checked = True
                                 Click(f, "OK")
                             End Sub,
                             Sub(f) Click(f, "Cancel"))
                   Web_update.Main(True)
                   Assert.True(My.Settings.updatemsgnoshow)
                   Ui.Answer(Sub(f)
                                 Assert.IsType(Of newversion)(f)
                                 Click(f, "Cancel")
                             End Sub)
                   Web_update.Main(True)
               End Sub)
    End Sub
End Class
