' A preferences dialog that copies My.Settings values into its controls on load and writes them
' back only when OK is clicked, so Cancel or closing the window discards any edits. One
' SoundPlayer field is shared by the play, stop and closing handlers, and a preview started by
' play keeps looping until stop is clicked or the form closes. The font-size trackbar drives a
' bold sample label on load and on every scroll.
Imports System.Windows.Forms
Imports System.Media


Public Class frmpref
    ''' <summary>
    ''' Created with the form and reused for every preview, so starting a new sound replaces the one
    ''' already playing.
    ''' </summary>
    Dim player As New SoundPlayer


    Private Sub frmpref_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops any looping preview so it does not keep playing after the dialog is gone.
        If Not IsNothing(player) Then
            player.Stop()
        End If

    End Sub

    Private Sub frmpref_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Load prefs for all options
        With My.Settings
            chkshake.Checked = .shaky
            chkflash.Checked = .flashy
            chksound.Checked = .noisy
            ' Settings hold plain indexes, so the stored value must fall inside the combo's item
            ' range.
            cmbpicktheme.SelectedIndex = .picktheme
            chkdisex.Checked = .DisableExtraAnim
            chkdisinit.Checked = .DisableInitialAnim
            cmboshufflesound.SelectedIndex = .shufflesound
            chkupdate.Checked = .autoupdate
            chksavelist.Checked = My.Settings.autoloadlist


            'Drawing font size
            fontsztrackbar.Value = .drawfontsz
            ' Label size follows the trackbar value; for example, a value of 20 gives 20-point
            ' bold text.
            lblsample.Font = New Font("ChocolateBox", CSng(fontsztrackbar.Value), FontStyle.Bold)

            'music check
            chkmusic.Checked = .drawmusic

            'text to show as winner when only one name is left
            txtprec.Text = .winnertext

        End With
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'save prefs
        With My.Settings
            .shaky = chkshake.Checked
            .flashy = chkflash.Checked
            .noisy = chksound.Checked
            ' Saved as an index, so loading depends on the combo items keeping the same order.
            .picktheme = cmbpicktheme.SelectedIndex
            .DisableInitialAnim = chkdisinit.Checked
            .DisableExtraAnim = chkdisex.Checked
            .shufflesound = cmboshufflesound.SelectedIndex
            .autoupdate = chkupdate.Checked
            .autoloadlist = chksavelist.Checked

            'Drawing font size
            .drawfontsz = fontsztrackbar.Value
            'music check
            .drawmusic = chkmusic.Checked

            'text to show as winner when only one name is left
            .winnertext = txtprec.Text

        End With

        ' Lets the caller of ShowDialog see OK before the form closes.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub bttnplay_Click(sender As System.Object, e As System.EventArgs) Handles bttnplay.Click
        'Plays the selected shuffling sound
        Select Case cmboshufflesound.SelectedIndex
            Case 0
                player.SoundLocation = Application.StartupPath & "\sounds\shuffle2.wav"
                ' Repeats until Stop is called from the stop button or FormClosing.
                player.PlayLooping()
            Case 1
                player.SoundLocation = Application.StartupPath & "\sounds\shuffle.wav"
                player.PlayLooping()
        End Select
    End Sub

    Private Sub bttnstop_Click(sender As System.Object, e As System.EventArgs) Handles bttnstop.Click
        'Stops a selected shuffling sound
        If Not IsNothing(player) Then
            player.Stop()
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Web_update.Main(False)
    End Sub

    Private Sub GroupBox3_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub fontsztrackbar_Scroll(sender As System.Object, e As System.EventArgs) Handles fontsztrackbar.Scroll
        ' Builds a new font at each scroll step, matching the one set in Load.
        lblsample.Font = New Font("ChocolateBox", CSng(fontsztrackbar.Value), FontStyle.Bold)
    End Sub

    Private Sub lblsample_Click(sender As System.Object, e As System.EventArgs) Handles lblsample.Click

    End Sub
End Class
