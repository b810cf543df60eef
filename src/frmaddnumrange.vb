''' <summary>
''' Replaces the main window's list with every value from nudfrom up to nudto in steps of one, both
''' ends included, and marks it as not loaded from a saved list. A reversed range only warns,
''' leaving list and dialog as they were.
''' </summary>
Public Class frmaddnumrange

    ''' <summary>
    ''' Starts a new, unsaved list holding every whole number from nudfrom to nudto in order.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If nudfrom.Value > nudto.Value Then
            MessageBox.Show("The first number must not be greater than the last number.", "Invalid Range", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        frmMain.lvnames.Items.Clear()
        frmMain.listloaded = False
        ' From 3 to 6 this adds 3, 4, 5 and 6, each placed at the current count, so at the end.
        For num As Decimal = nudfrom.Value To nudto.Value
            frmMain.lvaddname(num.ToString, frmMain.lvnames.Items.Count)
        Next

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
