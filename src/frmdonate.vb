Public Class frmdonate

    Private Sub bttndonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttndonate.Click
        frmMain.DonateToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub bttnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, so the setting always takes the box's current state.
    ''' </summary>
    Private Sub frmdonate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.nnodonate = chknoshow.Checked
    End Sub

End Class
