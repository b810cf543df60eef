Option Compare Text
Public Class frmeditlist
    Private maxlines As Integer
    Private Sub txtnames_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtnames.KeyDown
        If txtnames.Lines.Count > maxlines Then
            ' Dropping trailing line breaks removes the empty line that Enter just added.
            txtnames.Text = txtnames.Text.TrimEnd(ControlChars.Cr, ControlChars.Lf)
            txtnames.SelectionStart = 0
            e.Handled = True
        End If
    End Sub

    Private Sub txtnames_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtnames.KeyPress
        If txtnames.Lines.Count > maxlines Then
            txtnames.Text = txtnames.Text.TrimEnd(ControlChars.Cr, ControlChars.Lf)
            txtnames.SelectionStart = 0
            e.Handled = True
        End If
    End Sub

    Private Sub txtnames_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtnames.KeyUp
        If txtnames.Lines.Count > maxlines Then
            txtnames.Text = txtnames.Text.TrimEnd(ControlChars.Cr, ControlChars.Lf)
            txtnames.SelectionStart = 0
            e.Handled = True
        End If
    End Sub


    Private Sub bttndone_Click(sender As System.Object, e As System.EventArgs) Handles bttndone.Click
        For Each name As String In txtnames.Lines
            If String.IsNullOrEmpty(name.Trim) Then
                MessageBox.Show("No blank lines allowed.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next
        ' Enter inside a line, or a paste, can leave more lines than the key handlers trim.
        If txtnames.Lines.Count > frmMain.lvnames.SelectedItems.Count Then
            MessageBox.Show("There are more lines than selected names.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim i As Integer
        For Each item In txtnames.Lines
            ' Line i goes to the second column of the i-th selected item; the check above keeps the
            ' lines within the selected items. With fewer lines the remaining items keep their names.
            frmMain.lvnames.SelectedItems(i).SubItems(1).Text = item
            i += 1
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub frmeditlist_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Read once on load, so the limit follows the selection as it was when the dialog opened.
        maxlines = frmMain.lvnames.SelectedItems.Count
    End Sub

End Class
