Option Compare Text
Imports System.Net
Friend Class Web_update
    Private Shared nwversion As String
    Public Shared Sub Main(Optional auto As Boolean = False)
        nwversion = Nothing
        Dim iversion As Version
        Dim TPText As String = frmMain.Panel1.Text
        Dim updatebgw As New System.ComponentModel.BackgroundWorker
        updatebgw.WorkerReportsProgress = True
        AddHandler updatebgw.DoWork, AddressOf doit
        AddHandler updatebgw.RunWorkerCompleted, AddressOf bgwdone
        Try
            frmMain.Panel1.Text = "Checking for updates..."
            updatebgw.RunWorkerAsync()
            ' DoEvents also lets RunWorkerCompleted run on this thread, so bgwdone can end the
            ' loop even when doit assigned nothing.
            Do While (nwversion Is Nothing)
                System.Windows.Forms.Application.DoEvents()
            Loop
            If (nwversion = "0.0.0.0") Then
                Throw New Exception("Unable to retrieve update availability information from the server.")
            End If
            frmMain.Cursor = Cursors.Default
            iversion = Reflection.Assembly.GetEntryAssembly.GetName.Version
            Dim nversion As New System.Version
            System.Version.TryParse(nwversion, nversion)
            If iversion.CompareTo(nversion) < 0 Then
                ' The opt-out box shows only on the automatic check, and once ticked it silences that check.
                If Not (auto And My.Settings.updatemsgnoshow) Then
                    noupdate.startup = auto
                    noupdate.ShowDialog()
                End If
                newversion.lbliversion.Text = "Installed version: " & iversion.ToString
                newversion.lblnversion.Text = "New version: " & nwversion
                newversion.ShowDialog()
            Else
                If auto = False Then
                    MsgBox("You have the latest version of the program.", MsgBoxStyle.Information, "No Available Update")
                End If
            End If
        Catch ex As Exception
            If auto = False Then
                MsgBox("The program encountered a problem while checking for updates. The error returned was: """ & ex.Message & """", MsgBoxStyle.Exclamation, "Update Check Error")
            End If
            frmMain.Cursor = Cursors.Default
            frmMain.Panel1.Text = TPText
        End Try
        frmMain.Panel1.Text = TPText
    End Sub
    Private Shared Sub doit(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            Dim u As String = "http://www.melnorel.net/versionfiles/thehat_version.html"
            Dim w As WebRequest = WebRequest.Create(u) 'send web request
            w.Timeout = 15000
            ' Using closes the response stream, and with it the response, also when reading fails.
            Using r As IO.Stream = w.GetResponse.GetResponseStream() 'get response
                Dim s As New IO.StreamReader(r)

                nwversion = s.ReadToEnd
                s.Close()
            End Using
        Catch

        End Try
    End Sub
    Private Shared Sub bgwdone(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' In VB a Nothing string equals "", so this also covers the case where doit threw before
        ' assigning.
        If nwversion = "" Then nwversion = "0.0.0.0"
    End Sub
End Class
