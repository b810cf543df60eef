' Shows the saved list names and lets the user delete or rename one, keeping the main window's
' saved-list menu, the saved settings and the list files in step. With Option Compare Text, the
' name check against the main window's last loaded list ignores case.
Option Compare Text
Imports System.IO
Imports System.Collections.Specialized
Public Class frmmanagelists

    Private Sub frmmanagelists_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        'Get all saved lists and put into the listbox
        Dim savedlist As String
        For Each savedlist In My.Settings.savedlists
            lblist.Items.Add(savedlist)
        Next
    End Sub
    'Removes the selected list
    Private Sub tsbdel_Click(sender As System.Object, e As System.EventArgs) Handles tsbdel.Click
        If lblist.SelectedItems.Count = 0 Then Exit Sub
        Dim selectedlist As String
        selectedlist = lblist.SelectedItem.ToString
        With frmMain
            If MsgBox("Delete the selected list?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm Delete") = MsgBoxResult.Yes Then
                ' Menu entries are keyed by list name, so the entry is removed by that name.
                .LoadSavedListToolStripMenuItem.DropDownItems.RemoveByKey(selectedlist)
                lblist.Items.RemoveAt(lblist.SelectedIndex)
                If My.Settings.savedlists Is Nothing Then My.Settings.savedlists = New StringCollection()
                With My.Settings.savedlists
                    .Remove(selectedlist)
                End With
                Try
                    ' Any error while deleting the file is ignored, so the entry is still removed
                    ' from the menu, the list box and settings.
                    File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\HatLists\" & .CleanInput(selectedlist) & ".lst")
                Catch ex As Exception

                End Try

                ' If the deleted list was the loaded one, the main window's list label and
                ' loaded-list state are reset.
                If selectedlist = .lastloadedlist Then
                    .Panel1.Text = "List:"
                    .lastloadedlist = ""
                    .listloaded = False
                End If
            End If
        End With
    End Sub

    'Renames the selected list through the main window, then shows the name it ended up with.
    Private Sub tsbedit_Click(sender As System.Object, e As System.EventArgs) Handles tsbedit.Click
        If lblist.SelectedItems.Count = 0 Then Exit Sub
        With frmMain.LoadSavedListToolStripMenuItem.DropDownItems
            Dim i As Integer = .IndexOfKey(lblist.SelectedItem.ToString)
            frmMain.renamelist(CType(.Item(i), ToolStripMenuItem))
            ' The text is read back after renaming, so the list box shows the name the menu entry
            ' ended up with.
            lblist.Items(lblist.SelectedIndex) = .Item(i).Text
        End With
    End Sub
End Class
