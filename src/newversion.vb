Imports System.Net
Public Class newversion
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive this client's progress and
    ''' completion events; the same client is shared by the start, progress and completion handlers.
    ''' </summary>
    Private WithEvents Client As New WebClient()
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Client.Dispose()
        Me.Close()
    End Sub

    Private Sub bttnupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnupdate.Click
        ' The download runs in the background and returns at once; the file is saved in the user's
        ' temp folder under the same name the completion handler later starts, so both paths must
        ' stay in step.
        Client.DownloadFileAsync(New Uri("https://www.updates.example/download/thehat.exe"), My.Computer.FileSystem.SpecialDirectories.Temp.ToString & "\thehat.exe")
        ' Both buttons stay locked while downloading; only the error branch of the completion
        ' handler turns them back on.
        Cancel_Button.Enabled = False
        bttnupdate.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        pnlprogress.Visible = True
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Any failure to open the page falls to the message below, which shows the address
            ' instead.
            System.Diagnostics.Process.Start("http://www.updates.example/hat.shtml")
        Catch ex As Exception
            MsgBox("Could not open your Web browser. To visit the site please go to ""http://www.updates.example/hat.shtml.""", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub newversion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub Client_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles Client.DownloadFileCompleted
        If e.Error IsNot Nothing Then
            ' A failed or cancelled download leaves nothing to install: the user may try again or close.
            Me.Cursor = Cursors.Default
            Cancel_Button.Enabled = True
            bttnupdate.Enabled = True
            MessageBox.Show("The download failed. The error returned was: """ & e.Error.Message & """", "Download Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The bar is set full here so it ends at 100 whatever the last progress event reported.
        ProgressBar1.Value = 100
        Me.Cursor = Cursors.Default
        Dim result As DialogResult = MessageBox.Show("Click OK to close the program and install the new version.", "Download Complete", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)

        If result = DialogResult.Cancel Then
            Me.Close()
            Me.Dispose()
        Else
            ' Starts the installer from the temp path written in bttnupdate_Click, then exits this
            ' program.
            System.Diagnostics.Process.Start(My.Computer.FileSystem.SpecialDirectories.Temp.ToString() & "\thehat.exe")
            Application.Exit()
        End If


    End Sub

    Private Sub Client_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles Client.DownloadProgressChanged
        ' Each progress event sets the bar straight to the reported percentage, for example 40
        ' when 40 percent is received.
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

End Class
