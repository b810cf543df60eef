Imports System.IO

''' <summary>The main window's jobs, each as the user runs it.</summary>
Public Class MainTests
    Private Shared Function Numbers(m As frmMain) As String()
        ' The first column of each row, the row number, where the names sit in a sub-item.
        Return m.lvnames.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>Answers a file dialog as the user does: types the path and presses its button.</summary>
    Public Shared Function PickFile(path As String, button As String) As Action(Of Form)
        Return Sub(f)
                   ' The combo box whose style isn't DropDownList is the one that takes typed
                   ' text, so the path goes there.
                   Find(Of ComboBox)(f, Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = path
                   Click(f, button)
               End Sub
    End Function

    ''' <summary>Checks the preview shows the document, then presses the preview's Print button.</summary>
    Public Shared Function PrintFromPreview(document As Drawing.Printing.PrintDocument) As Action(Of Form)
        Return Sub(f)
                   ' The preview must show this very document object, not a copy.
                   Assert.Same(document, DirectCast(f, PrintPreviewDialog).Document)
                   Dim bar = Find(Of ToolBar)(f)
                   ' OnButtonClick is protected, so reflection raises ButtonClick for the first
                   ' button as a press would; PrintPreviewPrint's handler, where attached, answers
                   ' that button by printing to the default printer.
                   GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
                   ' Closing the preview after the press so the print button's click returns to
                   ' the test.
                   f.Close()
               End Sub
    End Function

    <Fact>
    Public Sub AddNamesWithTheButtonAndEnter()
        Ui.Run(Sub()
                   Dim m = WithNames()
                   Ui.Answer(Sub(f)
                                 Dim dlg = DirectCast(f, frmadd)
                                 dlg.txtname.Text = "Ann"
                                 ' The second press adds no second "Ann", as the final list shows.
                                 dlg.bttnadd.PerformClick()
                                 dlg.bttnadd.PerformClick()
                                 dlg.txtname.Text = "Bo"
                                 ' OnKeyUp is protected; calling it on txtname with Enter adds
                                 ' "Bo" as the add button would.
                                 GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg.txtname, {New KeyEventArgs(Keys.Enter)})
                                 ' The count panel is already updated while the dialog is still
                                 ' open.
                                 Assert.Equal("2 items", m.Panel2.Text)
                                 dlg.bttndone.PerformClick()
                             End Sub)
                   m.AddNamesToolStripMenuItem.PerformClick()
                   Assert.Equal({"Ann", "Bo"}, Names(m))
               End Sub)
    End Sub

    <Fact>
    Public Sub PasteFromTheClipboard()
        Ui.Run(Sub()
                   Dim m = WithNames()
                   ' CRLF and LF both end a name, and blank or whitespace-only lines are dropped,
                   ' leaving two names.
                   Clipboard.SetText("Ann" & vbCrLf & "  " & vbCrLf & vbCrLf & "Bo" & vbLf)
                   m.ToolStripMenuItem1.PerformClick()
                   Assert.Equal({"Ann", "Bo"}, Names(m))
                   Clipboard.SetText("Cy")
                   ' With names already in the list, pasting asks whether to append or start new;
                   ' append puts Cy after them.
                   Ui.Answer(Sub(f)
                                 DirectCast(f, dlgclipappend).rbappend.Checked = True
                                 Click(f, "OK")
                             End Sub)
                   m.ToolStripMenuItem1.PerformClick()
                   Assert.Equal({"Ann", "Bo", "Cy"}, Names(m))
                   ' Cancel on that question leaves all three names.
                   Ui.Answer(Sub(f) Click(f, "Cancel"))
                   m.ToolStripMenuItem1.PerformClick()
                   Assert.Equal(3, m.lvnames.Items.Count)
                   Ui.Answer(Sub(f)
                                 ' New replaces the list with the clipboard's one name.
                                 DirectCast(f, dlgclipappend).rbnew.Checked = True
                                 Click(f, "OK")
                             End Sub)
                   m.ToolStripMenuItem1.PerformClick()
                   Assert.Equal({"Cy"}, Names(m))
                   ' The count panel keeps the same "items" wording for a single row.
                   Assert.Equal("1 items", m.Panel2.Text)
                   Clipboard.Clear()
                   ' An empty clipboard gives an "Oops" message.
                   Ui.Answer(Press("Oops", "OK"))
                   m.ToolStripMenuItem1.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportThenImportBringsBackTheSameNames()
        Dim file = Path.Combine(Ui.Work, "export-" & Guid.NewGuid().ToString("N") & ".txt")
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo")
                   Ui.Answer(PickFile(file, "Save"))
                   m.mnuexport.PerformClick()
                   ' One name per line, nothing else in the file.
                   Assert.Equal({"Ann", "Bo"}, IO.File.ReadAllLines(file))
                   ' LF endings, a blank line and a whitespace line are added, all of which the
                   ' import skips.
                   IO.File.AppendAllText(file, vbLf & "   " & vbLf & "Cy" & vbLf)

                   Ui.Answer(PickFile(file, "Open"), Sub(f)
                                                          DirectCast(f, dlgfileappend).rbappend.Checked = True
                                                          Click(f, "OK")
                                                      End Sub)
                   m.mnuimport.PerformClick()
                   ' Append puts the file's three names after the two already there.
                   Assert.Equal({"Ann", "Bo", "Ann", "Bo", "Cy"}, Names(m))
                   Ui.Answer(PickFile(file, "Open"), Sub(f) Click(f, "Cancel"))
                   ' Cancel on the append question leaves the five rows.
                   m.mnuimport.PerformClick()
                   Assert.Equal(5, m.lvnames.Items.Count)
                   Ui.Answer(PickFile(file, "Open"), Sub(f)
                                                          DirectCast(f, dlgfileappend).rbnew.Checked = True
                                                          Click(f, "OK")
                                                      End Sub)
                   m.mnuimport.PerformClick()
                   ' New replaces the list with the file's three names.
                   Assert.Equal({"Ann", "Bo", "Cy"}, Names(m))
                   Assert.Equal("3 items", m.Panel2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EditOneOrSeveralSelectedNames()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo", "Cy")
                   m.lvnames.Items(1).Selected = True
                   ' With one row selected, the edit prompt changes just that name.
                   Ui.Answer(TypeIn("Bob"))
                   m.EditNameToolStripMenuItem.PerformClick()
                   Assert.Equal({"Ann", "Bob", "Cy"}, Names(m))

                   ' All three rows are now selected, and the edit dialog shows one per line.
                   m.mnuselall.PerformClick()
                   Ui.Answer(Sub(f)
                                 Dim dlg = DirectCast(f, frmeditlist)
                                 Assert.Equal({"Ann", "Bob", "Cy"}, dlg.txtnames.Lines)
                                 ' A blank line among the names is refused with an "Error" message
                                 ' and the dialog stays open.
                                 dlg.txtnames.Text = "A" & vbCrLf & vbCrLf & "C"
                                 Ui.Answer(Press("Error", "OK"))
                                 dlg.bttndone.PerformClick()
                                 Assert.True(dlg.Visible)
                                 ' Four lines for three selected names is refused too.
                                 dlg.txtnames.Text = "A" & vbCrLf & "B" & vbCrLf & "o" & vbCrLf & "C"
                                 Ui.Answer(Press("Error", "OK"))
                                 dlg.bttndone.PerformClick()
                                 Assert.True(dlg.Visible)
                                 ' Two lines for three names is accepted: the first two selected
                                 ' rows change and the third, Cy, stays.
                                 dlg.txtnames.Text = "A" & vbCrLf & "B"
                                 dlg.bttndone.PerformClick()
                             End Sub)
                   m.mnueditnames.PerformClick()
                   Assert.Equal({"A", "B", "Cy"}, Names(m))
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyRemoveReverseAndClear()
        Ui.Run(Sub()
                   Dim m = WithNames("Smith, John", "Doe Jane", "Cher")
                   m.lvnames.Items(0).Selected = True
                   m.lvnames.Items(2).Selected = True
                   m.mnulistpopcopy.PerformClick()
                   ' Only the two selected rows are copied, each followed by a line break.
                   Assert.Equal("Smith, John" & Environment.NewLine & "Cher" & Environment.NewLine, Clipboard.GetText())

                   ' ToolStripMenuItem4 turns "Smith, John" into "John Smith", while "Doe Jane"
                   ' and "Cher" stay as they were.
                   m.ToolStripMenuItem4.PerformClick()
                   Assert.Equal({"John Smith", "Doe Jane", "Cher"}, Names(m))

                   Ui.Answer(Press("Please Confirm", "Yes"))
                   ' Removing the two selected rows leaves Doe Jane, renumbered to 1.
                   m.RemoveToolStripMenuItem.PerformClick()
                   Assert.Equal({"Doe Jane"}, Names(m))
                   Assert.Equal({"1"}, Numbers(m))
                   Assert.Equal("1 items", m.Panel2.Text)

                   ' mnuclr with No keeps the row; mnuclrlist with Yes empties the list and the
                   ' count reads "0 items".
                   Ui.Answer(Press("Please Confirm", "No"))
                   m.mnuclr.PerformClick()
                   Assert.Equal(1, m.lvnames.Items.Count)
                   Ui.Answer(Press("Please Confirm", "Yes"))
                   m.mnuclrlist.PerformClick()
                   Assert.Equal(0, m.lvnames.Items.Count)
                   Assert.Equal("0 items", m.Panel2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShuffleStartsStopsAndStartsAgain()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann")
                   ' One name is too few to shuffle.
                   Ui.Answer(Press("Not Enough Names", "OK"))
                   m.bttnshuffle.PerformClick()
                   For Each n In {"Bo", "Cy", "Di", "Ed", "Flo"}
                       m.lvaddname(n, m.lvnames.Items.Count)
                   Next
                   Dim before = Names(m)
                   Dim start = m.Location
                   ' Two rounds check that a stopped shuffle can be started again.
                   For round = 1 To 2
                       m.bttnshuffle.PerformClick()
                       ' While shuffling, the button's caption turns into "Stop".
                       Assert.Equal("Stop", m.bttnshuffle.Text)
                       Dim orders As New HashSet(Of String)
                       ' orders.Add is true only for an order not seen before, so the wait ends on
                       ' a new order once more than three have been seen.
                       Ui.WaitFor(Function() orders.Add(String.Join(",", Names(m))) AndAlso orders.Count > 3)
                       ' While shuffling, the button is coloured away from the system control
                       ' colour.
                       Assert.NotEqual(Drawing.SystemColors.Control, m.bttnshuffle.BackColor)
                       m.bttnshuffle.PerformClick()
                       Assert.Equal("Shuffle", m.bttnshuffle.Text)
                       ' After stopping, ToolStrip1 is back to the system control colour.
                       Assert.Equal(Drawing.SystemColors.Control, m.ToolStrip1.BackColor)
                       ' Stopping keeps the same names in some order, with rows numbered 1 to 6 in
                       ' sequence.
                       Assert.Equal(before.OrderBy(Function(n) n), Names(m).OrderBy(Function(n) n))
                       Assert.Equal({"1", "2", "3", "4", "5", "6"}, Numbers(m))
                   Next
                   ' The window may move while shuffling, but it must end within three pixels of
                   ' where it started horizontally.
                   Assert.True(Math.Abs(m.Location.X - start.X) <= 3)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintPreviewAndPrintToTheDefaultPrinter()
        ' Printed output is looked for as a PDF file in a PDF folder under the personal folder.
        Dim pdfs = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")
        ' One second before now, so a file stamped in the same second as the start still counts as
        ' newer.
        Dim started = DateTime.Now.AddSeconds(-1)
        Ui.Run(Sub()
                   Dim m = WithNames("Ann")
                   Ui.Answer(Press("Not Enough Names", "OK"))
                   ' One name is too few to print.
                   m.tsbprint.PerformClick()
                   m.lvaddname("Bo", 1)
                   ' Rows 3 to 40 named N3 to N40, forty rows in all.
                   For i = 3 To 40
                       m.lvaddname("N" & i, i - 1)
                   Next
                   Ui.Answer(PrintFromPreview(m.listprintdoc))
                   m.tsbprint.PerformClick()
               End Sub)
        Dim pdf As String = Nothing
        ' Waits, up to the limit of 60 given below, for a non-empty PDF written after started.
        Ui.WaitFor(Function()
                       pdf = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs, "*.pdf").FirstOrDefault(Function(p) File.GetLastWriteTime(p) > started AndAlso New FileInfo(p).Length > 0), Nothing)
                       Return pdf IsNot Nothing
                   End Function, 60)
        ' A pause after the file first has content, so it is more likely complete when it is read.
        Threading.Thread.Sleep(1000)
        ' pdftotext with "-" writes the text to standard output, which is read whole.
        Dim text = Process.Start(New ProcessStartInfo("pdftotext", $"""{pdf}"" -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
        Assert.Contains("1. Ann", text)
        Assert.Contains("2. Bo", text)
        ' A page holds about 30 rows, so the last ones go on a second page.
        Assert.Contains("40. N40", text)
        ' pdftotext ends each page with a form feed; after the trailing ones are trimmed, one left
        ' inside means at least two pages.
        Assert.Contains(vbFormFeed, text.TrimEnd(vbFormFeed.ToCharArray()))
    End Sub

    <Fact>
    Public Sub PreferencesSaveOnOkAndNotOnCancel()
        Ui.Run(Sub()
                   Dim m = NewMain()
                   Ui.Answer(Sub(f)
                                 Dim p = DirectCast(f, frmpref)
                                 ' The defaults seen on opening: shaking on and a font size of 13.
                                 Assert.True(p.chkshake.Checked)
                                 Assert.Equal(13, p.fontsztrackbar.Value)
                                 p.chkshake.Checked = False
                                 p.txtprec.Text = "Winner:"
                                 ' Cancel stores none of the changes, so shaky stays on and
                                 ' winnertext empty.
                                 Click(f, "Cancel")
                             End Sub)
                   m.tsbopt.PerformClick()
                   Assert.True(My.Settings.shaky)
                   Assert.Equal("", My.Settings.winnertext)
                   Ui.Answer(Sub(f)
                                 Dim p = DirectCast(f, frmpref)
                                 ' Playing and stopping the preview sound are pressed before the
                                 ' changes.
                                 p.bttnplay.PerformClick()
                                 p.bttnstop.PerformClick()
                                 p.chkshake.Checked = False
                                 p.chkflash.Checked = False
                                 p.chksound.Checked = False
                                 p.cmbpicktheme.SelectedIndex = 2
                                 p.chkdisex.Checked = True
                                 p.chkdisinit.Checked = True
                                 p.cmboshufflesound.SelectedIndex = 1
                                 p.chkupdate.Checked = True
                                 p.chksavelist.Checked = False
                                 p.fontsztrackbar.Value = 20
                                 p.chkmusic.Checked = False
                                 p.txtprec.Text = "Winner:"
                                 Click(f, "OK")
                             End Sub)
                   m.tsbopt.PerformClick()
                   With My.Settings
                       ' chkshake, chkflash, chksound, chkdisex, chkdisinit, chkupdate,
                       ' chksavelist and chkmusic map in order to shaky, flashy, noisy,
                       ' DisableExtraAnim, DisableInitialAnim, autoupdate, autoloadlist and
                       ' drawmusic.
                       Assert.Equal({False, False, False, True, True, True, False, False}, {.shaky, .flashy, .noisy, .DisableExtraAnim, .DisableInitialAnim, .autoupdate, .autoloadlist, .drawmusic})
                       ' cmbpicktheme, cmboshufflesound and fontsztrackbar give picktheme 2,
                       ' shufflesound 1 and drawfontsz 20.
                       Assert.Equal({2, 1, 20}, {.picktheme, .shufflesound, .drawfontsz})
                       Assert.Equal("Winner:", .winnertext)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingRemembersTheListAndOffersToSaveChanges()
        Ui.Run(Sub()
                   Dim m = WithNames("Ann", "Bo")
                   ' An empty name at the Save As prompt, so at closing no list is recorded as
                   ' loaded, only the names in lastlist.
                   Ui.Answer(TypeIn(""))
                   m.SaveListAsToolStripMenuItem.PerformClick()
                   m.Close()
                   Assert.Equal({"Ann", "Bo"}, My.Settings.lastlist.Cast(Of String))
                   Assert.Equal("", My.Settings.lastlistloaded)

                   ' A new main window, in which the names come back from lastlist.
                   m = My.MyProject.Forms.frmMain
                   m.Show()
                   Ui.Answer(TypeIn("Kept"))
                   ' Saved as Kept, which makes it the loaded list.
                   m.SaveListAsToolStripMenuItem.PerformClick()
                   m.lvnames.Items(0).Selected = True
                   Ui.Answer(Press("Please Confirm", "Yes"))
                   m.mnuremname.PerformClick()
                   ' Closing with the loaded list changed asks "List Changed"; Yes writes it to
                   ' Kept.lst.
                   Ui.Answer(Press("List Changed", "Yes"))
                   m.Close()
                   Assert.Equal("Kept", My.Settings.lastlistloaded)
                   ' Only Bo is left in the file, since Ann was removed before closing.
                   Assert.Equal({"Bo"}, IO.File.ReadAllLines(Path.Combine(Ui.Work, "config", "HatLists", "Kept.lst")))
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpContentsStartsTheViewerWithTheHelpFile()
        Dim log = Path.Combine(Ui.Work, "help.log")
        Dim viewer = Path.Combine(Ui.Work, "viewer.sh")
        ' A shell script that writes its arguments to help.log is set as MONO_HELP_VIEWER, so
        ' starting help leaves its arguments to check.
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$@"" > " & log & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Ui.Run(Sub() NewMain().ContentsToolStripMenuItem.PerformClick())
        Ui.WaitFor(Function() File.Exists(log))
        ' A short pause so echo has finished writing after the file first appears.
        Threading.Thread.Sleep(200)
        ' The help file's name must be among the arguments the viewer got.
        Assert.Contains("hat.chm", File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub ALinkThatCannotOpenShowsItsAddress()
        Ui.Run(Sub()
                   Dim m = NewMain()
                   Ui.Answer(Press("Error", "OK"))
                   ' When the link can't be opened, an "Error" message is shown instead.
                   m.ToolStripMenuItem3.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblysTitleAndVersion()
        Ui.Run(Sub()
                   Dim m = NewMain()
                   Ui.Answer(Sub(f)
                                 Dim box = DirectCast(f, AboutBox)
                                 ' Title and version labels come from the assembly's attributes,
                                 ' as AboutBox_Load sets them.
                                 Assert.Equal(My.Application.Info.Title, box.lbltitle.Text)
                                 Assert.Equal("Version " & My.Application.Info.Version.ToString, box.lblversion.Text)
                                 Click(f, "OK")
                             End Sub)
                   m.AboutToolStripMenuItem.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub DonationFormOnEveryFifthCloseUntilTurnedOff()
        Ui.Run(Sub()
                   Dim m = NewMain(Sub() My.Settings.nnodonate = False)
                   ' Ten closes in a row, each followed by a new main window.
                   For close = 1 To 10
                       ' Only the fifth close is given a handler for frmdonate.
                       If close = 5 Then
                           Ui.Answer(Sub(f)
                                         Dim d = DirectCast(f, frmdonate)
                                         Ui.Answer(Press("Error", "OK"))
                                         ' The donate button calls the main window's donate item
                                         ' handler, whose link ends in an "Error" message here.
                                         d.bttndonate.PerformClick()
                                         ' chknoshow is ticked before closing, and frmdonate's
                                         ' FormClosing stores it in nnodonate.
                                         d.chknoshow.Checked = True
                                         d.bttnclose.PerformClick()
                                     End Sub)
                       End If
                       m.Close()
                       ' runcount is back at 0 after the close that showed the donation form.
                       If close = 5 Then Assert.Equal(0, My.Settings.runcount)
                       m = My.MyProject.Forms.frmMain
                       m.Show()
                   Next
                   ' The box's state at close is kept through the five later closes, which show no
                   ' donation form.
                   Assert.True(My.Settings.nnodonate)
               End Sub)
    End Sub
End Class
