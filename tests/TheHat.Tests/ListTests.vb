Imports System.IO

''' <summary>Saved lists (save, load, rename, delete) and the range-of-numbers dialog.</summary>
Public Class ListTests
    ''' <summary>
    ''' Where a saved list is expected on disk, under config/HatLists in the work folder with a .lst
    ''' extension; name is the on-disk form, such as Class_3B.
    ''' </summary>
    Private Shared Function ListFile(name As String) As String
        Return Path.Combine(Ui.Work, "config", "HatLists", name & ".lst")
    End Function

    ''' <summary>
    ''' Save As, with name typed into its prompt.
    ''' </summary>
    Private Shared Sub Save(m As frmMain, name As String)
        Ui.Answer(TypeIn(name))
        m.SaveListAsToolStripMenuItem.PerformClick()
    End Sub

    Private Shared Function Menu(m As frmMain) As String()
        ' The captions of the Load Saved List submenu, in order.
        Return m.LoadSavedListToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub SaveThenLoadAListOfThree()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo", "Cy")
                   Save(m, "Class 3/B")
                   ' On disk the space becomes an underscore and the slash is dropped, so "Class
                   ' 3/B" is stored as Class_3B.lst; menu and savedlists keep the name as typed.
                   Assert.Equal({"Ann", "Bo", "Cy"}, File.ReadAllLines(ListFile("Class_3B")))
                   Assert.Equal({"Class 3/B"}, Menu(m))
                   Assert.Equal({"Class 3/B"}, My.Settings.savedlists.Cast(Of String))

                   ' The list is emptied first so the load alone brings the names back; the status
                   ' panels then show the list's name and its count.
                   m.lvnames.Items.Clear()
                   m.LoadSavedListToolStripMenuItem.DropDownItems(0).PerformClick()
                   Assert.Equal({"Ann", "Bo", "Cy"}, Names(m))
                   Assert.Equal("List: Class 3/B", m.Panel1.Text)
                   Assert.Equal("3 items", m.Panel2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SavingUnderATakenNameAsksBeforeOverwriting()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo")
                   Save(m, "L")
                   m.lvaddname("Cy", 2)
                   ' The name is taken, so an "Overwrite list..." question follows; No keeps the
                   ' file as it was, with two names.
                   Ui.Answer(TypeIn("L"), Press("Overwrite list...", "No"))
                   m.SaveListAsToolStripMenuItem.PerformClick()
                   Assert.Equal({"Ann", "Bo"}, File.ReadAllLines(ListFile("L")))
                   Ui.Answer(TypeIn("L"), Press("Overwrite list...", "Yes"))
                   m.SaveListAsToolStripMenuItem.PerformClick()
                   ' Yes writes all three names over the old file.
                   Assert.Equal({"Ann", "Bo", "Cy"}, File.ReadAllLines(ListFile("L")))
                   ' Overwriting adds no second menu entry.
                   Assert.Equal({"L"}, Menu(m))
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameByShiftClickMovesMenuSettingFileAndStatus()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo")
                   Save(m, "Old")
                   Ui.Answer(TypeIn("New one"))
                   ' Holding Shift while clicking the saved list's item renames it instead of
                   ' loading it.
                   HoldShift(Sub() m.LoadSavedListToolStripMenuItem.DropDownItems(0).PerformClick())
                   Assert.Equal({"New one"}, Menu(m))
                   Assert.Equal({"New one"}, My.Settings.savedlists.Cast(Of String))
                   ' The old file is moved, not copied: it is gone and the new file holds the same
                   ' names.
                   Assert.False(File.Exists(ListFile("Old")))
                   Assert.Equal({"Ann", "Bo"}, File.ReadAllLines(ListFile("New_one")))
                   Assert.Equal("List: New one", m.Panel1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameThroughManageLists()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo")
                   Save(m, "Old")
                   Ui.Answer(Sub(f)
                                 Dim dlg = DirectCast(f, frmmanagelists)
                                 dlg.lblist.SelectedIndex = 0
                                 ' The new name is typed into the prompt tsbedit opens for the
                                 ' selected list.
                                 Ui.Answer(TypeIn("New"))
                                 dlg.tsbedit.PerformClick()
                                 Assert.Equal("New", dlg.lblist.Items(0))
                                 dlg.Close()
                             End Sub)
                   m.mnumanagelists.PerformClick()
                   Assert.Equal({"New"}, Menu(m))
                   Assert.Equal({"New"}, My.Settings.savedlists.Cast(Of String))
                   ' "New" has nothing to change for its file name.
                   Assert.True(File.Exists(ListFile("New")))
                   ' The status panel follows the rename, since the renamed list is the loaded
                   ' one.
                   Assert.Equal("List: New", m.Panel1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteByRightClickAndThroughManageLists()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo")
                   Save(m, "One")
                   Save(m, "Two")
                   Ui.Answer(Press("Confirm Delete", "Yes"))
                   ' The item is found by its Name, which is the list's name.
                   Dim item = m.LoadSavedListToolStripMenuItem.DropDownItems("Two")
                   ' savedlist_mouseup is called directly with a right-button event, which asks
                   ' "Confirm Delete" and removes list and file.
                   m.savedlist_mouseup(item, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                   Assert.Equal({"One"}, Menu(m))
                   Assert.False(File.Exists(ListFile("Two")))

                   Ui.Answer(Sub(f)
                                 Dim dlg = DirectCast(f, frmmanagelists)
                                 dlg.lblist.SelectedIndex = 0
                                 Ui.Answer(Press("Confirm Delete", "Yes"))
                                 dlg.tsbdel.PerformClick()
                                 Assert.Empty(dlg.lblist.Items)
                                 dlg.Close()
                             End Sub)
                   m.mnumanagelists.PerformClick()
                   Assert.Empty(Menu(m))
                   Assert.Empty(My.Settings.savedlists.Cast(Of String))
                   Assert.False(File.Exists(ListFile("One")))
                   ' With no saved lists left the Load Saved List menu is disabled.
                   Assert.False(m.LoadSavedListToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub AListWhoseFileIsGoneOffersItsRemoval()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo")
                   Save(m, "Gone")
                   ' With the file deleted by hand, loading the entry meets a missing file.
                   File.Delete(ListFile("Gone"))
                   ' Three questions are answered Yes in this order: "Please Confirm", "Error",
                   ' then "Confirm Delete"; together they remove the entry from menu and setting.
                   Ui.Answer(Press("Please Confirm", "Yes"), Press("Error", "Yes"), Press("Confirm Delete", "Yes"))
                   m.LoadSavedListToolStripMenuItem.DropDownItems(0).PerformClick()
                   Assert.Empty(Menu(m))
                   Assert.Empty(My.Settings.savedlists.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub AChangedLoadedListOffersSavingBeforeAnotherLoads()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo")
                   Save(m, "A")
                   ' Saved as B with three names, so B is the loaded list.
                   m.lvaddname("Cy", 2)
                   Save(m, "B")
                   m.lvnames.Items(0).Selected = True
                   Ui.Answer(Press("Please Confirm", "Yes"))
                   ' Removing Ann changes the loaded list B.
                   m.mnuremname.PerformClick()
                   Ui.Answer(Press("List Changed", "Yes"))
                   ' Loading A while B has unsaved changes asks "List Changed"; Yes writes B
                   ' before A loads.
                   m.LoadSavedListToolStripMenuItem.DropDownItems("A").PerformClick()
                   Assert.Equal({"Bo", "Cy"}, File.ReadAllLines(ListFile("B")))
                   Assert.Equal({"Ann", "Bo"}, Names(m))
                   Assert.Equal("List: A", m.Panel1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedListsComeBackOnTheNextStart()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo")
                   Save(m, "Kept")
                   ' After closing, My.MyProject.Forms.frmMain gives a new main window, so what
                   ' shows next comes only from what was stored.
                   m.Close()
                   m = My.MyProject.Forms.frmMain
                   m.Show()
                   Assert.Equal({"Kept"}, Menu(m))
                   ' The last loaded list is back in the window as well as in the menu.
                   Assert.Equal({"Ann", "Bo"}, Names(m))
                   Assert.Equal("List: Kept", m.Panel1.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Opens the range dialog with from and to set and presses OK; more answers whatever OK brings
    ''' up.
    ''' </summary>
    Private Shared Sub Range(m As frmMain, from As Integer, [to] As Integer, ParamArray more() As Action(Of Form))
        Ui.Answer(Sub(f)
                      Dim dlg = DirectCast(f, frmaddnumrange)
                      dlg.nudfrom.Value = from
                      dlg.nudto.Value = [to]
                      Ui.Answer(more)
                      dlg.OK_Button.PerformClick()
                      ' A reversed range is refused and the dialog stays open, so Cancel closes
                      ' it; after a valid range OK has already closed it.
                      If dlg.Visible Then dlg.Cancel_Button.PerformClick()
                  End Sub)
        m.AddRangeOfNumbersToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub RangeOfNumbersStartsANewList()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann")
                   Range(m, 3, 6)
                   ' 3 to 6 replaces Ann with four rows.
                   Assert.Equal({"3", "4", "5", "6"}, Names(m))
                   ' The first column numbers the rows 1 to 4, apart from the names, which sit in
                   ' the name column.
                   Assert.Equal({"1", "2", "3", "4"}, m.lvnames.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   Assert.Equal("4 items", m.Panel2.Text)
                   ' The range is a new, unsaved list, so it doesn't count as loaded.
                   Assert.False(m.listloaded)
               End Sub)
    End Sub

    <Fact>
    Public Sub RangeBackwardsOrCancelledChangesNothing()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann")
                   ' 6 to 3 is refused with "Invalid Range", and the list keeps Ann.
                   Range(m, 6, 3, Press("Invalid Range", "OK"))
                   Assert.Equal({"Ann"}, Names(m))
                   ' Cancel straight away also leaves Ann alone.
                   Ui.Answer(Sub(f) DirectCast(f, frmaddnumrange).Cancel_Button.PerformClick())
                   m.AddRangeOfNumbersToolStripMenuItem.PerformClick()
                   Assert.Equal({"Ann"}, Names(m))
               End Sub)
    End Sub
End Class
