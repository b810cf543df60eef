' Main window for building a numbered list of names, shuffling it on a timer, printing, importing
' and exporting it, and keeping named lists as ".lst" files in a HatLists folder under the user's
' application data. Each saved list is tracked in three places that the code keeps in step: a
' drop-down item under LoadSavedListToolStripMenuItem whose Name and Text both equal the list
' name, an entry in the savedlists setting, and a file named by CleanInput of that name. The
' fields listloaded, listchanged and lastloadedlist record whether the current names came from a
' saved list and whether they were edited since. Edit handlers set listchanged only while
' listloaded is True, and loading, clearing, importing, pasting a new list and closing offer to
' save first when both flags are True. Option Compare Text makes every "=" and "<>" string test
' here case-insensitive, including list-name matches.
Option Compare Text
Imports System.Media
Public Class frmMain

    ''' <summary>
    ''' True only after an edit made while a saved list is loaded; loading or saving a list sets it
    ''' back to False.
    ''' </summary>
    Dim listchanged As Boolean
    ''' <summary>
    ''' True while the names shown correspond to the saved list named in lastloadedlist; clearing
    ''' the list, deleting that saved list or starting a new list from a paste or import sets it to
    ''' False.
    ''' </summary>
    Public listloaded As Boolean
    ''' <summary>
    ''' One player is shared by the start and stop branches of the shuffle button, so Stop halts the
    ''' looping sound that the start branch began.
    ''' </summary>
    Dim player As New System.Media.SoundPlayer
    Dim rand As New TrueRandom
    ''' <summary>
    ''' Menu text of the loaded list, used to find its menu item, settings entry and file; set to
    ''' empty when the list is cleared or its saved copy is deleted.
    ''' </summary>
    Public lastloadedlist As String
    ''' <summary>
    ''' Ticks are reduced modulo Int32.MaxValue so that CInt cannot overflow; the seed lies between
    ''' 0 and Int32.MaxValue - 1. This generator drives shuffle.
    ''' </summary>
    Dim objRandom As New Random(CInt(DateTime.Now.Ticks Mod Int32.MaxValue))

    ''' <summary>
    ''' Hides the main window while the hat dialog is modal, then shows it again. Disposing the
    ''' default frmHat instance makes the next reference to frmHat create a fresh form.
    ''' </summary>
    Private Sub tsbhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbhat.Click
        'Open hat window.
        If lvnames.Items.Count <= 1 Then
            MessageBox.Show("Please add at least 2 names to the list before doing this.", "Not Enough Names", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Me.Hide()
            frmHat.ShowDialog(Me)

            Me.Show()

            Me.Refresh()
            frmHat.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' A loaded list is remembered by name only. Otherwise the names themselves go into lastlist
    ''' and lastlistloaded is blanked, because frmMain_Load checks lastlistloaded first and falls back
    ''' to lastlist only when it is empty.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If listloaded = True Then
            ' Closing with unsaved edits to a loaded list offers one chance to write them back to
            ' that list's file.
            If listchanged = True Then 'List has been changed. Need to warn before closing.
                Dim result As Integer

                result = MessageBox.Show("You've made changes to the list """ & lastloadedlist & """. Would you like to save the changes?", "List Changed", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' auto = True skips the overwrite prompt, because the name is already in the menu.
                If result = DialogResult.Yes Then savelist(lastloadedlist, True, False)

            End If
            ' The name is remembered even when the user declines to save, so the next start
            ' reloads the file as it was last saved.
            My.Settings.lastlistloaded = lastloadedlist
        Else 'If no list was loaded, then try to remember the current list.
            ' The setting is Nothing until something has been stored in it, so the collection is
            ' created on first use.
            If My.Settings.lastlist Is Nothing Then
                My.Settings.lastlist = New System.Collections.Specialized.StringCollection()

            Else
                My.Settings.lastlist.Clear() 'Clean the settings
            End If

            For Each itm As ListViewItem In lvnames.Items
                ' Column 0 holds the position number; the name itself is in SubItems(1).
                My.Settings.lastlist.Add(itm.SubItems(1).Text)
            Next
            My.Settings.lastlistloaded = ""

        End If

        'Check donation count.
        If My.Settings.nnodonate = False Then
            ' runcount counts closings. Starting from 0, the first four closings raise it to 4,
            ' and the fifth shows the donation form and sets it back to 0, so the form appears on
            ' every fifth closing.
            Select Case My.Settings.runcount

                Case 4 'Ad for donation form
                    TopMost = False 'Keeps donation form from getting hidden.
                    frmdonate.ShowDialog(Me)
                    My.Settings.runcount = 0
                Case Else 'Do nothing
                    My.Settings.runcount += 1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Order matters: settings are upgraded and possibly reset before anything reads them, then the
    ''' saved-list menu is rebuilt, and the autoload step relies on that menu to find the last list.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '' Upgrade settings on new versions.

        If My.Settings.versionnew = True Then
            ' Upgrade copies setting values from the previous installed version; clearing
            ' versionnew afterwards keeps it from copying again on later starts.
            My.Settings.Upgrade()
            My.Settings.versionnew = False 'Make sure updated program only upgrades once.
        End If

        ' Reset runs after Upgrade, so /reset wins. Option Compare Text makes the match
        ' case-insensitive, but any extra argument text prevents a match. Each setting is set back
        ' to its default and saved, since Mono's Settings.Reset reloads the saved values.
        If Command() = LCase("/reset") Then
            For Each p As System.Configuration.SettingsProperty In My.Settings.Properties
                ' A new SettingsPropertyValue built from the property yields that property's
                ' default value.
                My.Settings(p.Name) = New System.Configuration.SettingsPropertyValue(p).PropertyValue
            Next
            My.Settings.Save()
        End If

        ' Preview key presses so we can hilight the buttons on mouseenter event.
        Me.KeyPreview = True

        Dim tbttn As ToolStripItem

        ' Only buttons and drop-down buttons get the hover handlers, which copy their tooltip into
        ' the status panel; separators and other items are skipped.
        For Each tbttn In Me.ToolStrip1.Items
            If TypeOf tbttn Is ToolStripButton Or TypeOf tbttn Is ToolStripDropDownButton Then
                AddHandler tbttn.MouseEnter, AddressOf tbttn_mouseenter
                AddHandler tbttn.MouseLeave, AddressOf tbttn_mouseleave
            End If
        Next


        'Load saved lists
        If My.Settings.savedlists IsNot Nothing Then

            Dim dditms = LoadSavedListToolStripMenuItem.DropDownItems 'Reference for conciseness

            ' Each name is inserted at index 0, so the menu shows the collection in reverse order.
            ' For example, savedlists A, B, C gives the menu C, B, A.
            For Each listname As String In My.Settings.savedlists
                ' loadlist is used as the click handler; its Integer result is discarded when it
                ' runs as an event handler.
                Dim m As New ToolStripMenuItem(listname, Nothing, AddressOf loadlist)
                dditms.Insert(0, m)
                AddHandler dditms(0).MouseUp, AddressOf savedlist_mouseup
                ' Setting Name to the list name lets savelist find the item with ContainsKey,
                ' IndexOfKey and RemoveByKey.
                dditms(0).Name = listname
                dditms(0).ToolTipText = "Left-click to load. Right-click to delete. Shift-click to rename."

            Next
        End If

        ' Disables the Load menu when there are no saved lists yet.
        If LoadSavedListToolStripMenuItem.DropDownItems.Count = 0 Then
            LoadSavedListToolStripMenuItem.Enabled = False ' Disable this menu if none saved yet.

        Else
            LoadSavedListToolStripMenuItem.Enabled = True
        End If

        'Load previous list
        If My.Settings.autoloadlist = True Then
            ' A non-empty lastlistloaded means a saved list was loaded when the program last
            ' closed; otherwise the raw names saved in lastlist are restored.
            If Not String.IsNullOrEmpty(My.Settings.lastlistloaded) Then
                Dim relist As New ToolStripMenuItem
                ' Iterating DropDownItems as ToolStripMenuItem casts each item. Exit For leaves
                ' relist on the item whose text matches, compared case-insensitively.
                For Each relist In LoadSavedListToolStripMenuItem.DropDownItems

                    If relist.Text = My.Settings.lastlistloaded Then Exit For

                Next

                ' loadlist returns 0 on success. At startup the list is empty and listloaded is
                ' False, so it reads the file without asking any confirmation.
                If loadlist(relist, New System.EventArgs) = 0 Then
                    Panel1.Text = "List: " + My.Settings.lastlistloaded
                    listloaded = True
                    listchanged = False
                    lastloadedlist = My.Settings.lastlistloaded
                End If


            Else
                If My.Settings.lastlist IsNot Nothing Then
                    For Each itm As String In My.Settings.lastlist
                        ' Passing the current count as the index numbers the rows 1, 2, 3 and so
                        ' on as they are added.
                        lvaddname(itm, lvnames.Items.Count)
                    Next

                End If
            End If
        End If

        ToolStrip1.Renderer = New CustomRenderer

        ' Status panel 2 shows the row count, for example "12 items".
        Panel2.Text = lvnames.Items.Count.ToString + " items"

    End Sub

    ''' <summary>
    ''' The input box offers the loaded list's name as the default, so accepting it re-saves under
    ''' that name and savelist then asks before overwriting. Cancel returns an empty string, which
    ''' savelist ignores.
    ''' </summary>
    Private Sub SaveListAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveListAsToolStripMenuItem.Click

        If lvnames.Items.Count <= 1 Then
            MessageBox.Show("Please add at least 2 names to the list before doing this.", "Not Enough Names", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim listnm As String = InputBox("Type a descriptive name for the list below. You can then reload it any time by clicking that name in the ""Saved lists"" menu.", "Save list as...", lastloadedlist)
            savelist(listnm)
        End If

    End Sub

    ''' <summary>
    ''' Builds the file name for a list. Spaces become underscores, then every character other than
    ''' a word character, dot, "@" or hyphen is removed. For example, "Period 3 / Math" becomes
    ''' "Period_3_/_Math" and then "Period_3__Math". Names that differ only in those characters,
    ''' such as "a b" and "a_b", map to the same file.
    ''' </summary>
    Public Function CleanInput(ByVal strIn As String) As String
        ' Replace invalid characters with empty strings.
        Try
            ' Replace spaces with underscores, then delete anything that isn't alphanumeric.
            Return System.Text.RegularExpressions.Regex.Replace(Replace(strIn, " ", "_"), "[^\w\.@-]", "")
        Catch ex As TimeoutException
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' A right-click deletes the list after confirmation. Other buttons fall through to the item's
    ''' Click handler, loadlist. The enabled state is refreshed in both cases.
    ''' </summary>
    Public Sub savedlist_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then removelist(CType(sender, ToolStripMenuItem))
        If LoadSavedListToolStripMenuItem.DropDownItems.Count = 0 Then
            LoadSavedListToolStripMenuItem.Enabled = False
        Else
            LoadSavedListToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the saved list named by the sender's Text into the ListView. Returns 0 on success or
    ''' after a Shift-click rename, and 1 when the user declines or the file cannot be read. The
    ''' sender must be a ToolStripMenuItem.
    ''' </summary>
    Public Function loadlist(ByVal sender As Object, ByVal e As System.EventArgs) As Integer
        loadlist = 1 ' Return unsuccessful unless we get further.

        ' Holding Shift while clicking renames the list instead of loading it.
        If Control.ModifierKeys = Keys.Shift Then
            renamelist(CType(sender, ToolStripMenuItem))
            loadlist = 0

            Exit Function
        End If

        ' When there are unsaved edits, the user is asked whether to save them, and the load then
        ' goes ahead without a separate confirmation.
        If listloaded = True And listchanged = True Then 'List has been changed. Need to warn before loading another list.

            If MessageBox.Show("You've made changes to the list """ & lastloadedlist & """. Would you like to save the changes?", "List Changed", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then savelist(lastloadedlist, True, False)

        Else 'List has not been changed. Just makin sure we don't nuke it last minute.
            ' A non-empty list that has no unsaved edits still needs a confirmation before it is
            ' replaced; an empty list is replaced silently.
            If lvnames.Items.Count <> 0 Then
                If MessageBox.Show("Are you sure you want to load the list named """ & CType(sender, ToolStripMenuItem).Text & """?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

                    Exit Function
                End If
            End If
        End If

        ' The path is rebuilt from the menu text through CleanInput, which matches the file name
        ' savelist wrote.
        Dim listfile As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\HatLists\" & CleanInput(CType(sender, ToolStripMenuItem).Text) & ".lst"

        ' The current names are removed before the file is opened, so if reading fails the
        ' ListView is left empty or partly filled.
        lvnames.Items.Clear()
        Try
            ' FileMode.Open throws if the file does not exist; the Catch below handles that.
            Dim Myfilereader As New IO.StreamReader(New IO.FileStream(listfile, IO.FileMode.Open))
            Dim Liner As String
            Do While Not (Myfilereader.EndOfStream)
                Liner = Myfilereader.ReadLine
                ' One row per line. Files written by savelist end each name with a newline, so no
                ' trailing empty row appears.
                lvaddname(Liner, lvnames.Items.Count)
            Loop
            Myfilereader.Close()

            ' State is updated only after the whole file has been read.
            listloaded = True
            lastloadedlist = (CType(sender, ToolStripMenuItem).Text)
            Panel2.Text = lvnames.Items.Count.ToString + " items"
            Panel1.Text = "List: " & CType(sender, ToolStripMenuItem).Text
            listchanged = False
            loadlist = 0 ' All good! Return successful.
        Catch ex As Exception
            ' Offers to drop the menu entry whose file cannot be read; removelist then asks its
            ' own confirmation before deleting.
            If MessageBox.Show("There was an error loading the selected list. The error returned was """ & ex.Message & """." & vbNewLine & _
                               vbNewLine & "Would you like to remove this saved list?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                removelist(CType(sender, ToolStripMenuItem))
            End If
            loadlist = 1
        End Try
    End Function

    ''' <summary>
    ''' auto = True skips the overwrite prompt; callers use it when re-saving the loaded list under
    ''' its own name. An empty savename (what Cancel returns) saves nothing and leaves the list's state
    ''' as it was.
    ''' </summary>
    Private Sub savelist(ByVal savename As String, Optional ByVal auto As Boolean = False, Optional ByVal renaming As Boolean = False)

        ' An empty name skips everything except the enabled-state refresh at the end.
        If savename <> "" Then
            'Add a new menu item if it's not already saved.
            Dim dditms = LoadSavedListToolStripMenuItem.DropDownItems
            ' Because each item's Name is its list name, a key lookup is enough to detect that the
            ' list is already saved.
            If dditms.ContainsKey(savename) = False Then
                'We can use a simple check like this becuase we use the name of the list as the Name of the item.

                Dim m As New ToolStripMenuItem(savename, Nothing, AddressOf loadlist)

                ' New lists go to the top of the menu.
                dditms.Insert(0, m)
                AddHandler dditms(0).MouseUp, AddressOf savedlist_mouseup

                dditms(0).Name = savename
                dditms(0).ToolTipText = "Left-click to load. Right-click to delete. Shift-click to rename."
            Else
                If auto = False Then

                    If MessageBox.Show("You already have a saved list with that name. Would you like to overwrite it?", "Overwrite list...", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

                End If
                'Replace the existing item
                Dim m As New ToolStripMenuItem(savename, Nothing, AddressOf loadlist)
                ' The old item is replaced at the same index, so an overwritten list keeps its
                ' place. For example, a list at position 2 is removed, and its replacement is
                ' inserted at position 2.
                Dim index As Integer = dditms.IndexOfKey(savename)
                dditms.RemoveByKey(savename)
                dditms.Insert(index, m)
                AddHandler dditms(index).MouseUp, AddressOf savedlist_mouseup
                dditms(index).Name = savename
                dditms(index).ToolTipText = "Left-click to load. Right-click to delete. Shift-click to rename."
            End If

            ' File names go through CleanInput, the same way loadlist, renamelist and removelist
            ' build them.
            Dim cleanname As String = CleanInput(savename) 'Clean name to use as file name

            Dim sb As New System.Text.StringBuilder()
            With sb
                ' Writes one name per line, each ending in a newline; loadlist reads this back one
                ' line per row.
                For Each itm As ListViewItem In lvnames.Items
                    .AppendLine(itm.SubItems(1).Text)
                Next
            End With

            Try

                ' The HatLists folder is created on the first save.
                If IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\HatLists\") = False Then
                    IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\HatLists\")
                End If

                ' StreamWriter replaces any existing file of that name.
                Using sw As New IO.StreamWriter(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\HatLists\" & cleanname & ".lst")
                    sw.Write(sb.ToString)
                End Using

            Catch ex As Exception
                ' Execution continues after this message, so the menu, the setting and the list
                ' state below are updated whether or not the file was written.
                MessageBox.Show("Error writing file to disk. The error returned was: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            'Update saved setting.
            If My.Settings.savedlists Is Nothing Then
                My.Settings.savedlists = New System.Collections.Specialized.StringCollection()
            End If
            ' The setting is rebuilt from the menu each time, so its order follows the menu's
            ' order.
            With My.Settings.savedlists
                .Clear()
                For Each itm As ToolStripMenuItem In LoadSavedListToolStripMenuItem.DropDownItems
                    .Add(itm.Text)
                Next
            End With

            ' After saving, the current names count as the loaded, unchanged list under savename.
            lastloadedlist = savename
            listloaded = True
            Panel2.Text = lvnames.Items.Count.ToString + " items"
            Panel1.Text = "List: " & savename
            listchanged = False
        End If

        ' Keeps the Load menu enabled only while it has entries.
        If LoadSavedListToolStripMenuItem.DropDownItems.Count = 0 Then
            LoadSavedListToolStripMenuItem.Enabled = False ' Disable this menu if none saved yet.
        Else
            LoadSavedListToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Produces a random order by picking without replacement. Each pass draws one of the names
    ''' still left and removes it. With 3 names the draws come from 3, then 2, then 1 remaining, so
    ''' all 6 orders are equally likely. The rows are then rebuilt and renumbered from 1.
    ''' </summary>
    Public Sub shuffle()

        ' Improved shuffle algorithm
        ' FIRST, load current items into a generic list
        Dim lst As New List(Of String)(lvnames.Items.Count)

        For Each li As ListViewItem In lvnames.Items
            lst.Add(li.SubItems(1).Text)
        Next

        ' Second, pick out names from the new list one at a time
        Dim newlist As New List(Of String)
        For i As Integer = 1 To lvnames.Items.Count
            Dim picker As Integer
            Dim pickname As String
            ' The upper bound of Next is exclusive, so picker always falls between 0 and lst.Count
            ' - 1.
            picker = objRandom.Next(0, lst.Count)

            pickname = lst.Item(picker)

            newlist.Add(pickname)
            lst.RemoveAt(picker)
        Next

        'shuffled array is ready.
        ' Load it into lvnames
        lvnames.Items.Clear()

        For Each nameStr As String In newlist
            ' Re-adding in the new order renumbers the position column from 1.
            lvaddname(nameStr, lvnames.Items.Count)
        Next
    End Sub

    ''' <summary>
    ''' The button's caption serves as the toggle state: "Shuffle" starts the timers and sound, and
    ''' any other caption stops them. At least 2 names are needed.
    ''' </summary>
    Private Sub bttnshuffle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnshuffle.Click

        If lvnames.Items.Count <= 1 Then
            MessageBox.Show("Please add at least 2 names to the list before doing this.", "Not Enough Names", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim clkbttn As Button
            clkbttn = sender

            If clkbttn.Text = "Shuffle" Then
                clkbttn.Text = "Stop"
                ' GetObject looks up an image resource by name and returns Object, which is
                ' converted implicitly to Image.
                clkbttn.Image = My.Resources.ResourceManager.GetObject("stopshuffle") 'This lets us retrieve an image with a variable.

                tmrshuffle.Start()

                ' Colour flashing runs only while the flashy setting is on; the stop branch checks
                ' the same setting.
                If My.Settings.flashy = True Then tmrflash.Start()

                If My.Settings.noisy = True Then
                    ' shufflesound 0 and 1 select one of two wave files in the sounds folder
                    ' beside the program; any other value plays nothing.
                    Select Case My.Settings.shufflesound
                        Case 0
                            Try
                                player.SoundLocation = Application.StartupPath + "\sounds\shuffle2.wav"
                                ' PlayLooping repeats the sound in the background until
                                ' player.Stop is called in the stop branch.
                                player.PlayLooping()
                            Catch ex As Exception
                                MessageBox.Show("There was an error playing the sound. The error returned was: " + ex.Message + Environment.NewLine + Environment.NewLine + _
                                                                       "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        Case 1
                            Try
                                player.SoundLocation = Application.StartupPath + "\sounds\shuffle.wav"
                                player.PlayLooping()
                            Catch ex As Exception
                                MessageBox.Show("There was an error playing the sound. The error returned was: " + ex.Message + Environment.NewLine + Environment.NewLine + _
                                                                       "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                    End Select
                End If

            Else
                clkbttn.Text = "Shuffle"
                clkbttn.Image = My.Resources.ResourceManager.GetObject("cards") 'This lets us retrieve an image with a variable.
                tmrshuffle.Stop()
                If My.Settings.flashy = True Then
                    tmrflash.Stop()
                    tmrflash.Dispose()
                    ' Puts back the standard colours, because the flash timer leaves the button
                    ' and toolbar in whichever colour it set last.
                    bttnshuffle.BackColor = SystemColors.Control
                    bttnshuffle.UseVisualStyleBackColor = True
                    ToolStrip1.BackColor = SystemColors.Control
                End If

                If My.Settings.noisy = True Then player.Stop()
                tmrshuffle.Dispose()
            End If
            clkbttn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Each tick reorders the whole list once, so the names keep changing until the button is
    ''' pressed again.
    ''' </summary>
    Private Sub tmrshuffle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrshuffle.Tick

        shuffle()
        If My.Settings.shaky = True Then
            Dim frmloc As Point = Me.Location

            ' x keeps its value between ticks and alternates between 0 and 1, so the form moves 3
            ' pixels right and then 3 back. For example, a form at X = 100 goes 103, 100, 103, 100
            ' and so on.
            Static x As Integer

            If x = 0 Then
                frmloc.X = frmloc.X + 3
                x = x + 1
                Me.Location = frmloc
            Else
                x = 0
                frmloc.X = frmloc.X - 3
                Me.Location = frmloc
            End If

        End If
    End Sub

    ''' <summary>
    ''' Printing needs at least 2 names; the print dialog drives listprintdoc.
    ''' </summary>
    Private Sub tsbprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbprint.Click

        If lvnames.Items.Count <= 1 Then
            MessageBox.Show("Please add at least 2 names to the list before doing this.", "Not Enough Names", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            listprintdlg.ShowDialog()
        End If
    End Sub

    Private Sub listprintdlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles listprintdlg.Load
        HandOnPrintButton(listprintdlg)
    End Sub

    ' The first row of the next page; 0 again once the last row is printed.
    Private printnext As Integer
    ''' <summary>
    ''' Draws "position. name" at 30 units (hundredths of an inch) per line. A 9-inch-tall margin
    ''' area fits 30 lines; the rows after those go on the next page.
    ''' </summary>
    Private Sub listprintdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles listprintdoc.PrintPage
        Dim pf As New Font("Arial", 16, FontStyle.Regular)
        Const iLineHeight = 30

        Dim iLeft As Single
        Dim iTop As Single
        iLeft = e.MarginBounds.Left
        iTop = e.MarginBounds.Top

        ' Starts from printnext, so each page continues where the previous page stopped.
        For i As Integer = printnext To lvnames.Items.Count - 1
            ' The test runs before drawing, so a row is printed only if its whole line height fits
            ' above the bottom margin.
            If iTop + iLineHeight > e.MarginBounds.Bottom Then
                printnext = i
                e.HasMorePages = True
                Exit For
            End If
            Dim itm As ListViewItem = lvnames.Items(i)
            ' itm.Text is the position number, so each line reads like "3. Name".
            e.Graphics.DrawString(itm.Text & ". " & itm.SubItems(1).Text, pf, Brushes.Black, iLeft, iTop)
            iTop += iLineHeight
        Next
        ' Resetting at the end lets the next print job start from the first row.
        If Not e.HasMorePages Then printnext = 0
        pf.Dispose()
    End Sub

    Private Sub AddNamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNamesToolStripMenuItem.Click

        ' Counting rows before and after the dialog is how additions are detected; a loaded list
        ' is then marked changed.
        Dim namecount As Integer
        namecount = lvnames.Items.Count
        frmadd.ShowDialog()
        If lvnames.Items.Count > namecount Then 'If names added to list
            If listloaded = True Then listchanged = True
        End If

    End Sub

    ''' <summary>
    ''' Offers to save edits to a loaded list, then opens the number-range dialog. Any result other
    ''' than Cancel clears the list-name label and refreshes the count.
    ''' </summary>
    Private Sub AddRangeOfNumbersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddRangeOfNumbersToolStripMenuItem.Click
        Dim result As Integer

        If listloaded = True And listchanged = True Then 'List has been changed. Need to warn before closing.

            result = MessageBox.Show("You've made changes to the list """ & lastloadedlist & """. Would you like to save the changes?", "List Changed", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then savelist(lastloadedlist, True, False)

        End If

        Dim dr As DialogResult = frmaddnumrange.ShowDialog()

        If dr <> DialogResult.Cancel Then 'True if names were added, not if canceled
            Panel1.Text = "List:"
            Panel2.Text = lvnames.Items.Count.ToString + " items"
        End If

    End Sub

    ''' <summary>
    ''' Asks for a new name until it is unused or the user cancels. The current name is accepted, so
    ''' a change that only alters letter case passes the duplicate test. Then it updates the menu
    ''' item, the setting, the file and, if needed, the label.
    ''' </summary>
    Friend Sub renamelist(ByVal list As ToolStripMenuItem)

        Dim newname As String
        Do

            newname = InputBox("Type a new name for the list below.", "Rename list...", list.Text)

            ' Cancel returns an empty string, which leaves everything unchanged.
            If newname = "" Then Exit Sub ' No blank list names, thanks.

            If LoadSavedListToolStripMenuItem.DropDownItems.ContainsKey(newname) = True And newname <> list.Text Then
                MessageBox.Show("You already have a saved list with that name. Please type a different name.", "Duplicate Name", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Continue Do
            End If

            Exit Do 'withh all safety checks completed - we can rename and exit.

        Loop While True

        ' A new item is built with the loadlist handler attached; MouseUp and the key are added
        ' below.
        Dim m As New ToolStripMenuItem(newname, Nothing, AddressOf loadlist)

        ' Add new item then remove the old one once replacement is added (insert is on all our menu items).
        Dim i As Integer = LoadSavedListToolStripMenuItem.DropDownItems.IndexOf(list)

        With LoadSavedListToolStripMenuItem

            ' Removing the old item and inserting the new one at the same index keeps the list's
            ' place in the menu.
            LoadSavedListToolStripMenuItem.DropDownItems.RemoveAt(i)
            LoadSavedListToolStripMenuItem.DropDownItems.Insert(i, m)
            AddHandler .DropDownItems(i).MouseUp, AddressOf savedlist_mouseup

            .DropDownItems(i).Name = newname
            .DropDownItems(i).ToolTipText = "Left-click to load. Right-click to delete. Shift-click to rename."
        End With

        ' Update a stringcollection we use to save menu items.
        If My.Settings.savedlists Is Nothing Then My.Settings.savedlists = New System.Collections.Specialized.StringCollection()

        With My.Settings.savedlists

            ' list.Text still holds the old name, because the old item was only taken out of the
            ' menu, not changed.
            i = .IndexOf(list.Text)

            .RemoveAt(i)
            .Insert(i, newname)

        End With

        'Rename list file.

        Try
            ' RenameFile takes a bare file name as its second argument, so the file stays in
            ' HatLists. If the rename fails, the menu and setting already carry the new name.
            My.Computer.FileSystem.RenameFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\HatLists\" & CleanInput(list.Text) & ".lst", CleanInput(newname) & ".lst")
        Catch ex As Exception
            MessageBox.Show("Error renaming file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        ' Update labels, etc...
        If list.Text = lastloadedlist Then
            lastloadedlist = newname
            Panel1.Text = "List: " & newname
        End If


    End Sub


    ''' <summary>
    ''' Pastes clipboard text, one name per line. An empty list takes the names directly. Otherwise
    ''' a dialog chooses between appending and starting a new list, and cancelling it pastes
    ''' nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        If Clipboard.ContainsText = False Then
            MessageBox.Show("The Clipboard does not appear to contain a list of names.", "Oops", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim latest As String
            Dim lines() As String
            If lvnames.Items.Count = 0 Then 'If no items, then paste
                'Paste names
                lines = Clipboard.GetText.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)

                For Each latest In lines
                    ' Splitting on both CR and LF, with empty entries removed, keeps CRLF pairs
                    ' from producing blank rows. Lines made only of whitespace are skipped here.
                    If String.IsNullOrEmpty(latest.Trim) = False AndAlso String.IsNullOrWhiteSpace(latest) = False Then lvaddname(latest, lvnames.Items.Count)
                Next
            Else 'If list has items, ask if we should append to existing list or open a new one.

                ' Uses the dialog's default instance; its SpecialDialogResult tells append from
                ' new list after OK.
                Dim dlg As dlgclipappend = dlgclipappend

                If dlg.ShowDialog = DialogResult.OK Then
                    'Save existing list?
                    If dlg.SpecialDialogResult = dlgclipappend.CustomDialogResult.newlist Then
                        If listloaded = True And listchanged = True Then 'List has been changed. Need to warn before closing.
                            If MessageBox.Show("You've made changes to the list """ & lastloadedlist & """. Would you like to save the changes?", _
                                               "List Changed", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then savelist(lastloadedlist, True, False)
                        End If
                        ' Starting a new list clears the rows and the label and marks no list as
                        ' loaded, so the pasted names count as unsaved.
                        lvnames.Items.Clear()
                        Panel1.Text = "List:"
                        listloaded = False
                    End If

                    'Paste names
                    lines = Clipboard.GetText.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                    For Each latest In lines
                        If String.IsNullOrEmpty(latest.Trim) = False AndAlso String.IsNullOrWhiteSpace(latest) = False Then lvaddname(latest, lvnames.Items.Count)
                    Next
                    ' Only the path for a non-empty list marks changes, and only when the paste was
                    ' not cancelled; pasting into an empty list does not set listchanged.
                    If listloaded = True Then listchanged = True
                End If
                dlg = Nothing
            End If
            ' The count is refreshed on every path, including a cancelled dialog.
            Panel2.Text = lvnames.Items.Count.ToString + " items"
        End If

    End Sub
    ''' <summary>
    ''' num is the zero-based position; the visible number is num + 1. Callers pass
    ''' lvnames.Items.Count, so rows are numbered 1 to n in order.
    ''' </summary>
    Sub lvaddname(ByVal nm As String, ByVal num As Integer)
        Dim lv As ListViewItem
        lv = lvnames.Items.Add("")
        lv.Text = CStr(num + 1)
        lv.SubItems.Add(nm)
    End Sub

    ''' <summary>
    ''' Stretches column 1 (the names) to fill the width left over by the other columns. For
    ''' example, with a client width of 400 and column 0 at 50 wide, column 1 becomes 400 - 50 - 1 =
    ''' 349. A result of 0 or less leaves the width alone.
    ''' </summary>
    Private Sub lvnames_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvnames.Resize
        Dim lastvisible As Integer = 1
        Dim x As Integer = 0
        For i As Integer = 0 To lvnames.Columns.Count - 1
            If Not (i = lastvisible) Then
                x += lvnames.Columns.Item(i).Width
            End If
        Next
        Dim newx As Integer
        newx = lvnames.ClientSize.Width - x - 1
        If newx > 0 Then
            lvnames.Columns(lastvisible).Width = newx
        End If
    End Sub

    Private Sub mnulistpop_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnulistpop.Opening
        ' The context menu opens only when at least one row is selected.
        e.Cancel = lvnames.SelectedItems.Count = 0
    End Sub

    Private Sub RemoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem.Click
        ' Context-menu entries click the matching main-menu item, so the work is done in one
        ' handler.
        mnuremname.PerformClick()
    End Sub

    Private Sub EditNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditNameToolStripMenuItem.Click
        mnueditnames.PerformClick()

    End Sub

    Private Sub mnuclr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuclr.Click
        mnuclrlist.PerformClick()
    End Sub

    ''' <summary>
    ''' After confirmation, removes the list from the menu, the savedlists setting and the disk. If
    ''' it was the loaded list, the current names stay but no longer count as loaded.
    ''' </summary>
    Private Sub removelist(ByVal list As ToolStripMenuItem)
        Dim result As MsgBoxResult = MsgBox("Delete the selected list?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm Delete")

        If result = MsgBoxResult.Yes Then
            LoadSavedListToolStripMenuItem.DropDownItems.Remove(list)

            If My.Settings.savedlists Is Nothing Then My.Settings.savedlists = New System.Collections.Specialized.StringCollection()

            With My.Settings.savedlists
                ' StringCollection.Remove removes the first matching entry.
                .Remove(list.Text)
            End With

            'Delete list file.
            Try
                ' File.Delete does not throw when the file is missing; other failures are ignored.
                IO.File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\HatLists\" & CleanInput(list.Text) & ".lst")
            Catch ex As Exception
                ' Ignore errors deleting the file.
            End Try

            If list.Text = lastloadedlist Then
                Panel1.Text = "List:"
                lastloadedlist = ""
                listloaded = False
            End If
        End If

        ' Both the Load menu and the Manage Lists item depend on there being saved lists.
        If LoadSavedListToolStripMenuItem.DropDownItems.Count = 0 Then
            LoadSavedListToolStripMenuItem.Enabled = False 'Disable this menu item since list is empty.
            mnumanagelists.Enabled = False
        Else
            LoadSavedListToolStripMenuItem.Enabled = True
            mnumanagelists.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Cycles the button and toolbar through four colours, one per tick. i wraps from 3 back to 0,
    ''' so the ticks show Yellow, Pink, LightBlue, LightGreen, then Yellow again.
    ''' </summary>
    Private Sub tmrflash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrflash.Tick
        Static flash As List(Of Color) = New List(Of Color)
        Static i As Integer

        flash.Add(Color.Yellow)
        flash.Add(Color.Pink)
        flash.Add(Color.LightBlue)
        flash.Add(Color.LightGreen)

        bttnshuffle.BackColor = flash(i)
        ToolStrip1.BackColor = flash(i)
        i += 1
        If i = 4 Then i = 0


    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        ' A manual check passes False; the automatic check at startup in frmMain_Shown passes
        ' True.
        Web_update.Main(False)

    End Sub

    ''' <summary>
    ''' Opens the share address with the shell's default handler; if no browser starts, the address
    ''' is shown in a message instead. The three handlers below follow the same pattern.
    ''' </summary>
    Private Sub mnuhelpsharefb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuhelpsharefb.Click
        Try
            Process.Start("http://links.example/hatfbshare")
        Catch ex As Exception
            MsgBox("Could not open your Web browser. To visit the site please go " & _
                   "to ""http://links.example/hatfbshare.""", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub PinterestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PinterestToolStripMenuItem.Click
        Try
            Process.Start("http://links.example/hatpinshare")
        Catch ex As Exception
            MsgBox("Could not open your Web browser. To visit the site please go " & _
                   "to ""http://links.example/hatpinshare.""", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub TwitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwitterToolStripMenuItem.Click
        Try
            Process.Start("http://links.example/hattwittershare")
        Catch ex As Exception
            MsgBox("Could not open your Web browser. To visit the site please go " & _
                   "to ""http://links.example/hattwittershare.""", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub gplusmnuitm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gplusmnuitm.Click
        Try
            Process.Start("http://links.example/hatgplusshare")
        Catch ex As Exception
            MsgBox("Could not open your Web browser. To visit the site please go " & _
                   "to ""http://links.example/hatgplusshare.""", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub EmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailToolStripMenuItem.Click
        ' Try to send email via mailto
        Try
            ' The subject and body are percent-encoded because they are part of a mailto URI.
            Process.Start("mailto:?subject=Check%20out%20%22The%20Hat%22&body=I%20found%20this%20awesome%20" & _
            "free%20list%20randomizer%20and%20random%20name%20selector%20for%20Windows.%20Just%20like%20picking%20names" & _
            "%20from%20a%20hat%20but%20much%20easier%20and%20more%20fun.%20Complete%20with%20cool%20animation%20and%20" & _
            "sound%20effects.%20Great%20for%20teachers%20or%20parents.%20You%20should%20try%20it.%20It's%20free!" & _
            "%20Get%20more%20info%20here%3A%20http%3A%2F%2Fwww.vendor.example%2Fhat.shtml")

        Catch ex As Exception
            MsgBox("Could not open your email program. To send feedback, please send an email to " & _
            "technicalsupport@vendor.example.", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub tsbopt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbopt.Click
        frmpref.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.ShowDialog()
    End Sub

    Private Sub mnuimport_Click(sender As System.Object, e As System.EventArgs) Handles mnuimport.Click

        ' Cancelling the file dialog ends the import. With a non-empty list, the append dialog
        ' must return OK; its newlist choice clears the current list first, and any other result
        ' ends the import.
        If ofd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim importfile As String = ofd.FileName

        If lvnames.Items.Count <> 0 Then
            Dim dlg As dlgfileappend = dlgfileappend
            If dlg.ShowDialog = DialogResult.OK Then
                'Save existing list?
                If dlg.SpecialDialogResult = dlgfileappend.CustomDialogResult.newlist Then
                    If listloaded = True And listchanged = True Then 'List has been changed. Need to warn before closing.
                        If MessageBox.Show("You've made changes to the list """ & lastloadedlist & """. Would you like to save the changes?", _
                                           "List Changed", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then savelist(lastloadedlist, True, False)
                    End If
                    lvnames.Items.Clear() 'Start a new list
                    Panel1.Text = "List:"
                    Me.listloaded = False
                End If

            Else
                Exit Sub
            End If
            dlg = Nothing

        End If

        Try

            Dim fi As New System.IO.FileInfo(importfile)

            ' The file is read line by line; rows are added at the end of the current list with
            ' numbering that continues from it.
            Dim fs As System.IO.FileStream = fi.OpenRead
            Dim sr As New IO.StreamReader(fs)

            Do While sr.EndOfStream = False
                Dim str As String = sr.ReadLine()
                ' Blank and whitespace-only lines are skipped.
                If String.IsNullOrEmpty(str.Trim) = False Then lvaddname(str, lvnames.Items.Count)
            Loop
            sr.Close()
            ' Imported names count as an edit only when they were added to a loaded list.
            If listloaded = True Then listchanged = True

        Catch ex As Exception
            MessageBox.Show("There was an error importing from the file. The error returned was """ & ex.Message & """.")
        End Try
        ' The count is refreshed even when the import failed part-way.
        Panel2.Text = lvnames.Items.Count.ToString + " items"

    End Sub

    Private Sub FeedbackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeedbackToolStripMenuItem.Click
        Try
            Process.Start("mailto:feedback@vendor.example?subject=The Hat Feedback")
        Catch ex As Exception
            MsgBox("Could not open your email program. To send feedback, please send an email to " & _
            "technicalsupport@vendor.example.", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached with AddHandler or called
    ''' directly.
    ''' </summary>
    Friend Sub DonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start("http://www.vendor.example/thanks.php?name=The Hat")
        Catch ex As Exception
            MsgBox("Could not open your Web browser. To visit the site please go " & _
                   "to ""http://www.vendor.example/thanks.php?name=The Hat.""", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        Try
            Process.Start("http://www.vendor.example/forum.php")
        Catch ex As Exception
            MsgBox("Could not open your Web browser. To visit the site please go " & _
                   "to ""http://www.vendor.example/forum.php.""", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' On the first run, shows a tip pointing at the add button and clears firstrun so it appears
    ''' once. After that the tooltip is disabled. The auto-update check also starts here.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Display tooltip if program is being run for the first time.
        If My.Settings.firstrun = True Then

            Dim tp As Point = New Point
            Dim tsLoc As Point

            With ToolStrip1

                ' X is the centre of the add button: Right minus half the Width. The division
                ' gives a Double, and assigning it rounds to even. For example, Right 80 and Width
                ' 25 gives 80 - 12.5 = 67.5, which becomes 68.
                tp.X = tsbadd.Bounds.Right - tsbadd.Bounds.Width / 2 'bounds.x is relative to toolstrip, must add this to our X

                Dim op As Point = Me.PointToScreen(Me.ClientRectangle.Location) 'get coordidinates of client rect in relation to screen
                ' The client area's top on screen minus the form's Top gives the height of the
                ' title bar and top border.
                tsLoc.Y = (op.Y) - Me.Top 'correct for form title bar. Assumse no menubar.

                ' Adds half the toolbar height so the tip points at the middle of the toolbar.
                tp.Y = tsLoc.Y + .Height / 2

            End With

            ' We can't set up the tooltip in the Properties window
            Dim t As String = "Click here to add some names and get started."
            ' SetToolTip registers the text on the form; Show below places it at the computed
            ' client point.
            tthelp.SetToolTip(Me, t)

            ' Must explicitly show the tooltop at point (x, y) on the form's client coordinates.
            tthelp.Show(t, Me, tp.X, tp.Y)
            My.Settings.firstrun = False
        Else
            ' Disabling the tooltip keeps the first-run tip from appearing on later runs.
            tthelp.Active = False
        End If

        If My.Settings.autoupdate = True Then
            Web_update.Main(True) 'Run web updater if we're in auto-mode.

        End If

    End Sub

    Private Sub tsblistop_Click(sender As System.Object, e As System.EventArgs) Handles tsblistop.Click
        ' Refreshes the list menus each time the drop-down button is clicked, so they match the
        ' current set of saved lists.
        If LoadSavedListToolStripMenuItem.DropDownItems.Count = 0 Then
            LoadSavedListToolStripMenuItem.Enabled = False 'Disable this menu item since list is empty.
            mnumanagelists.Enabled = False
        Else
            LoadSavedListToolStripMenuItem.Enabled = True
            mnumanagelists.Enabled = True
        End If
    End Sub

    Private Sub mnumanagelists_Click(sender As System.Object, e As System.EventArgs) Handles mnumanagelists.Click

        ' The manage dialog can change the saved lists, so the menu states are checked again after
        ' it closes, and its default instance is disposed so the next open is fresh.
        frmManageLists.ShowDialog()
        frmManageLists.Dispose()
        If LoadSavedListToolStripMenuItem.DropDownItems.Count = 0 Then
            LoadSavedListToolStripMenuItem.Enabled = False 'Disable this menu item since list is empty.
            mnumanagelists.Enabled = False
        Else
            LoadSavedListToolStripMenuItem.Enabled = True
            mnumanagelists.Enabled = True
        End If


    End Sub

    Private Sub tsbadd_Click(sender As System.Object, e As System.EventArgs) Handles tsbadd.Click
        ' Clicking the add button dismisses the first-run tip and turns the tooltip off for the
        ' rest of the session.
        tthelp.Hide(Me)
        tthelp.Active = False
    End Sub

    ' OwnerDraw is set, so where the tip is not drawn as a balloon (Mono) only this paints it.
    Private Sub tthelp_Draw(sender As System.Object, e As System.Windows.Forms.DrawToolTipEventArgs) Handles tthelp.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

    ''' <summary>
    ''' Splits on runs of non-word characters and swaps the first two pieces; any further pieces and
    ''' the punctuation are dropped. "Smith, John" becomes "John Smith", and "Mary Ann Lee" becomes
    ''' "Ann Mary". A single piece comes back unchanged.
    ''' </summary>
    Private Function flipname(ByVal strname As String) As String

        Dim strarray As String() = System.Text.RegularExpressions.Regex.Split(strname, "\W+")
        If UBound(strarray) < 1 Then
            Return strname ' Return unchanged name if no space to use as delimiter.
        Else
            Dim x As String = Trim(strarray(1))
            Dim y As String = Trim(strarray(0))

            Return (x & " " & y)
        End If
    End Function

    Private Sub tbttn_mouseenter(sender As System.Object, e As System.EventArgs)
        ' Shows the hovered button's tooltip in status panel 1; tbttn_mouseleave puts the list
        ' name back.
        If TypeOf sender Is ToolStripButton Then Panel1.Text = CType(sender, ToolStripButton).ToolTipText
        If TypeOf sender Is ToolStripDropDownButton Then Panel1.Text = CType(sender, ToolStripDropDownButton).ToolTipText
    End Sub

    Private Sub tbttn_mouseleave(sender As System.Object, e As System.EventArgs)
        Panel1.Text = "List: " + lastloadedlist
    End Sub

    Private Sub mnueditnames_Click(sender As System.Object, e As System.EventArgs) Handles mnueditnames.Click
        ' One selected row is edited in an input box, where an empty result (including Cancel)
        ' keeps the name. Several rows are passed to frmEditList, one name per line.
        If lvnames.SelectedItems.Count = 1 Then
            Dim newname As String
            newname = InputBox("Make any changes to the name then click OK", "Edit name...", lvnames.SelectedItems(0).SubItems(1).Text)
            If newname <> "" Then
                lvnames.SelectedItems(0).SubItems(1).Text = newname

                If listloaded = True Then listchanged = True
            End If
        ElseIf lvnames.SelectedItems.Count > 1 Then
            Dim nms As New System.Text.StringBuilder

            For Each itm As ListViewItem In lvnames.SelectedItems
                nms.AppendLine(itm.SubItems(1).Text)
            Next

            'Trim trailing CrLf
            Dim s As String = nms.ToString
            ' This leaves no empty last line in the editor.
            s = s.TrimEnd(ControlChars.Cr, ControlChars.Lf)

            frmEditList.txtnames.Text = s
            frmEditList.txtnames.SelectionStart = 0
            ' Any result other than Cancel counts as an edit to a loaded list; frmEditList's
            ' default instance is disposed afterwards so the next use starts fresh.
            If Not frmEditList.ShowDialog = DialogResult.Cancel Then
                If listloaded = True Then listchanged = True
                Console.WriteLine("ok")
            End If
            frmEditList.Dispose()
        End If
    End Sub

    Private Sub ReverseLastnamesFirstnamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReverseLastnamesFirstnamesToolStripMenuItem.Click
        ' Applies flipname to each selected row's name.
        For Each itm As ListViewItem In lvnames.SelectedItems

            itm.SubItems(1).Text = flipname(itm.SubItems(1).Text)
        Next
    End Sub

    Private Sub mnulistpopcopy_Click(sender As System.Object, e As System.EventArgs) Handles mnulistpopcopy.Click
        mnunamecopy.PerformClick()
    End Sub

    Private Sub mnuremname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuremname.Click
        ' After confirmation, removes the selected rows, then renumbers the rest. For example,
        ' removing row 2 of 1 to 4 leaves the old rows 1, 3 and 4, which become 1, 2 and 3.
        If lvnames.SelectedItems.Count <> 0 Then
            If MessageBox.Show("Are you sure you want to remove the selected name(s) from the list?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                With lvnames
                    ' Remove selected items from control.
                    For Each itm As ListViewItem In .SelectedItems
                        .Items.Remove(itm)
                    Next
                End With

                ' Rebuild pulling names from listview
                Dim newlist As New List(Of ListViewItem)
                ' The remaining items are copied out before the ListView is cleared, so their name
                ' subitems are still available for the rebuild.
                For Each itm As ListViewItem In lvnames.Items
                    newlist.Add(itm)
                Next

                lvnames.Items.Clear()

                Dim lvi As ListViewItem
                For li As Integer = 1 To newlist.Count
                    lvi = lvnames.Items.Add(li.ToString)
                    ' The existing name subitem is attached to the new row, so the name text
                    ' carries over unchanged.
                    lvi.SubItems.Add(newlist(li - 1).SubItems(1))
                Next

                Panel2.Text = lvnames.Items.Count.ToString + " items"
                If listloaded = True Then listchanged = True
            End If
        End If
    End Sub

    Private Sub mnuclrlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuclrlist.Click

        ' Unsaved edits are offered for saving first; answering No to the clear confirmation
        ' afterwards still keeps the list as it is.
        If listloaded = True And listchanged = True Then 'List has been changed. Need to warn before closing.

            If MessageBox.Show("You've made changes to the list """ & lastloadedlist & """. Would you like to save the changes?", "List Changed", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then savelist(lastloadedlist, True, False)

        End If
        If lvnames.Items.Count <> 0 Then
            If MessageBox.Show("Clear all names from the list?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

                Exit Sub
            End If
        End If


        ' Clearing also ends the loaded state, so later additions are not tied to the previous
        ' saved list.
        lvnames.Items.Clear()
        listloaded = False
        lastloadedlist = ""
        Panel2.Text = lvnames.Items.Count.ToString + " items"
        Panel1.Text = "List: "

    End Sub

    Private Sub mnuselall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuselall.Click
        For Each itm As ListViewItem In lvnames.Items
            itm.Selected = True
        Next
    End Sub

    Private Sub mnulistpopselall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnulistpopselall.Click
        mnuselall.PerformClick()
    End Sub

    ''' <summary>
    ''' Copies the selected names one per line, each with a trailing newline, in the format the
    ''' paste handler splits back into rows.
    ''' </summary>
    Private Sub mnunamecopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnunamecopy.Click
        If lvnames.SelectedItems.Count <> 0 Then
            ' FIRST, load selected items into a StringBuilder
            Dim sbslvnames As New System.Text.StringBuilder

            For Each itm As ListViewItem In lvnames.SelectedItems
                sbslvnames.AppendLine(itm.SubItems(1).Text)
            Next

            Clipboard.SetText(sbslvnames.ToString)
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ReverseLastnamesFirstnamesToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ' The help file is looked up in the folder that holds the executable.
        Help.ShowHelp(Me, IO.Path.GetDirectoryName(Application.ExecutablePath) & "\hat.chm")
    End Sub

    ''' <summary>
    ''' Writes the names one per line to a file the user chooses, in the same format as saved lists,
    ''' so import can read the file back. At least 2 names are needed.
    ''' </summary>
    Private Sub mnuexport_Click(sender As System.Object, e As System.EventArgs) Handles mnuexport.Click

        If lvnames.Items.Count <= 1 Then
            MessageBox.Show("Please add at least 2 names to the list before doing this.", "Not Enough Names", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            extdlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            Dim result As DialogResult = extdlg.ShowDialog
            If result <> DialogResult.OK Then Exit Sub

            Dim path As String = extdlg.FileName()

            Dim sb As New System.Text.StringBuilder()
            With sb
                For Each itm As ListViewItem In lvnames.Items
                    .AppendLine(itm.SubItems(1).Text)
                Next
            End With

            Try

                Using sw As New IO.StreamWriter(path)
                    sw.Write(sb.ToString)
                End Using


            Catch ex As Exception
                MessageBox.Show("Error writing file to disk. The error returned was: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub CheckOutTheHatDeluxeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckOutTheHatDeluxeToolStripMenuItem.Click
        dlgdx.ShowDialog()
    End Sub

End Class
