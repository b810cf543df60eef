' Entry form that adds typed names to frmMain's list view, one per click or Enter press, then
' refreshes frmMain's item count.
Option Compare Text

Public Class frmadd

    Private Sub bttnadd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnadd.Click
        ' Empty input is ignored, so pressing Enter on a blank box adds nothing.
        If txtname.Text <> "" Then
            frmMain.lvaddname(txtname.Text, frmMain.lvnames.Items.Count)
            txtname.Clear()
            txtname.Focus()
            ' Update item count
            frmMain.Panel2.Text = frmMain.lvnames.Items.Count.ToString & " items"
        End If
    End Sub

    Private Sub txtname_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtname.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter goes through the add button's click handler, so both keyboard and mouse share
            ' the same checks.
            Me.bttnadd.PerformClick()
        End If
    End Sub

    Private Sub frmadd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtname.Focus()
    End Sub

End Class
