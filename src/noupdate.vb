''' <summary>
''' Dialog telling the user that a newer version exists, with a link to the site and, on automatic
''' checks only, a box to stop this notice. Closing the dialog saves that box to settings.
''' </summary>
Public Class noupdate
    Public startup As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Process.Start("http://www.melnorel.net/hat_deluxe.shtml")
        Catch ex As Exception
            MsgBox("Could not open your Web browser. To visit the site please go to ""http://www.melnorel.net/hatdeluxe.shtml.""", MsgBoxStyle.Exclamation, "Error")
        End Try
        Me.Close()
    End Sub

    Private Sub noupdate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close path, OK or link, so the box's state is always saved.
        My.Settings.updatemsgnoshow = Me.CheckBox1.Checked
        Me.Dispose()
    End Sub

    Private Sub noupdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The box is hidden when the dialog comes from a manual check.
        Me.CheckBox1.Visible = Me.startup
    End Sub
End Class
