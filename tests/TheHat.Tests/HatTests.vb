Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>The drawing window, opened from the main window's hat button.</summary>
Public Class HatTests
    ''' <summary>
    ''' Six one-word names, none of them "and", so the word-splitting check in the join test can
    ''' match each drawn word to exactly one name.
    ''' </summary>
    Private Shared ReadOnly Six As String() = {"Ann", "Bo", "Cy", "Di", "Ed", "Flo"}

    ''' <summary>Opens the drawing window over names, waits out its intro and runs body in it.</summary>
    Private Shared Sub InHat(names As String(), body As Action(Of frmHat), Optional setup As Action = Nothing)
        Ui.Run(Sub()
                   ' The names are added only after setup has run, so settings such as theme or
                   ' animation are in place before the hat window reads them.
                   Dim m = NewMain(setup)
                   For Each n In names
                       m.lvaddname(n, m.lvnames.Items.Count)
                   Next
                   ' The handler for the hat window is given before the tsbhat click below,
                   ' because the window it handles opens during that click.
                   Ui.Answer(Sub(f)
                                 Dim h = DirectCast(f, frmHat)
                                 ' Waiting for tmrin to stop as well as for bttnpick keeps every
                                 ' body from drawing while the intro still runs; the opening test
                                 ' shows tmrin is on when the window first appears.
                                 Ui.WaitFor(Function() h.bttnpick.Enabled AndAlso Not h.tmrin.Enabled)
                                 body(h)
                                 h.Close()
                             End Sub)
                   ' Opens the drawing window; body and the Close after it run inside the handler
                   ' above.
                   m.tsbhat.PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' Sets how many to draw, presses pick, waits, then returns the last row's text after its first
    ''' '.' or space, trimmed: "2. Ann and Bo" splits into "2" and " Ann and Bo", giving "Ann and
    ''' Bo".
    ''' </summary>
    Private Shared Function Draw(h As frmHat, count As Integer) As String
        h.nud.Value = count
        h.bttnpick.PerformClick()
        ' bttnpick is off while a draw is under way, so its coming back on is what lets the last
        ' row be read after the draw has written it.
        Ui.WaitFor(Function() h.bttnpick.Enabled)
        Return Results(h).Last().Split(". ".ToCharArray(), 2)(1).TrimStart()
    End Function

    Private Shared Function Results(h As frmHat) As String()
        ' Each row as its number, ". ", then the name column, the same shape the saved file and
        ' clipboard text are compared with below.
        Return h.lvselnames.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & ". " & i.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub HatNeedsTwoNames()
        Ui.Run(Sub()
                   Dim m = NewMain()
                   m.lvaddname("Ann", 0)
                   ' With a single name the hat button gives a "Not Enough Names" message instead
                   ' of a drawing window.
                   Ui.Answer(Press("Not Enough Names", "OK"))
                   m.tsbhat.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub OpeningPlaysTheIntroAndAppliesTheSavedTheme()
        Dim introRan = False
        Ui.Run(Sub()
                   ' Theme 1 is expected to check the bucket item and load wipeout.wav as its
                   ' sound.
                   Dim m = NewMain(Sub() My.Settings.picktheme = 1)
                   m.lvaddname("Ann", 0)
                   m.lvaddname("Bo", 1)
                   Ui.Answer(Sub(f)
                                 Dim h = DirectCast(f, frmHat)
                                 ' Read inside the handler, at the moment the window is handed
                                 ' over, because the body then waits until the intro timer is off.
                                 introRan = h.tmrin.Enabled
                                 Ui.WaitFor(Function() Not h.tmrin.Enabled)
                                 Assert.True(h.bttnpick.Enabled)
                                 ' The three items are in theme order hat, bucket, chest, matching
                                 ' picktheme 0, 1 and 2; the menu test shows chest is 2.
                                 Assert.Equal({False, True, False}, {h.mnuthemehat.Checked, h.mnuthemebucket.Checked, h.mnuthemechest.Checked})
                                 Assert.EndsWith("wipeout.wav", h.wmp.URL)
                                 h.Close()
                             End Sub)
                   m.tsbhat.PerformClick()
               End Sub)
        Assert.True(introRan)
        ' The second opening runs with DisableInitialAnim set.
        InHat(Six, Sub(h) Assert.False(h.tmrin.Enabled), Sub() My.Settings.DisableInitialAnim = True)
    End Sub

    <Fact>
    Public Sub DrawsJoinNamesAndNeverRepeatUntilThePoolIsEmpty()
        InHat(Six, Sub(h)
                       ' The join grows with the count: one name alone, two with "and", three with
                       ' commas and a final ", and".
                       Assert.Matches("^\w+$", Draw(h, 1))
                       Assert.Matches("^\w+ and \w+$", Draw(h, 2))
                       Assert.Matches("^\w+, \w+, and \w+$", Draw(h, 3))
                       ' Substring(3) drops the "N. " prefix of each row, which holds while row
                       ' numbers have one digit; the remaining words, less "and", are the drawn
                       ' names.
                       Dim drawn = Results(h).SelectMany(Function(r) Regex.Matches(r.Substring(3), "\w+").Cast(Of Match).Select(Function(x) x.Value).Where(Function(w) w <> "and"))
                       ' Draws of 1, 2 and 3 make six names, which must be the six in the pool
                       ' with none drawn twice.
                       Assert.Equal(Six.OrderBy(Function(n) n), drawn.OrderBy(Function(n) n))
                       ' One row per draw, numbered 1 to 3 in order.
                       Assert.Equal({"1", "2", "3"}, Results(h).Select(Function(r) r.Substring(0, 1)))
                       ' The pool is empty now, so a further pick shows "That's It!" and adds no
                       ' row.
                       Ui.Answer(Press("That's It!", "OK"))
                       h.bttnpick.PerformClick()
                       Assert.Equal(3, Results(h).Length)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AskingForMoreThanAreLeftDrawsThoseLeft()
        InHat({"Ann", "Bo", "Cy"}, Sub(h)
                                       ' After one draw two names remain in the hat.
                                       Draw(h, 1)
                                       Ui.Answer(Press("Attention", "OK"))
                                       ' Asking for three with only two left warns under
                                       ' "Attention", then draws the two that remain, joined with
                                       ' "and".
                                       Assert.Matches("^\w+ and \w+$", Draw(h, 3))
                                   End Sub)
    End Sub

    <Fact>
    Public Sub WinnerTextShowsBeforeTheFirstDrawOnly()
        InHat(Six, Sub(h)
                       ' Pressed directly rather than through Draw, so lblpreptxt can be read
                       ' while the first draw is still under way.
                       h.nud.Value = 1
                       h.bttnpick.PerformClick()
                       Assert.True(h.lblpreptxt.Visible)
                       Assert.Equal("The winner is", h.lblpreptxt.Text)
                       Ui.WaitFor(Function() h.bttnpick.Enabled)
                       Draw(h, 1)
                       ' On a later draw the winner text is no longer shown.
                       Assert.False(h.lblpreptxt.Visible)
                   End Sub, Sub() My.Settings.winnertext = "The winner is")
    End Sub

    <Fact>
    Public Sub EachThemeDrawsWithAndWithoutExtraAnimation()
        ' Six openings in all: each of the three themes with extra animation on and with it off.
        For Each plain In {False, True}
            For theme = 0 To 2
                ' Each setup lambda gets its own copy of the theme instead of closing over the
                ' loop variable.
                Dim t = theme
                InHat(Six, Sub(h)
                               Dim name = Draw(h, 1)
                               Assert.Contains(name, Six)
                               ' The drawn name is the one shown in lblname and the only result
                               ' row.
                               Assert.Equal(name, h.lblname.Text)
                               Assert.Equal({"1. " & name}, Results(h))
                           End Sub, Sub()
                                        My.Settings.picktheme = t
                                        My.Settings.DisableExtraAnim = plain
                                    End Sub)
            Next
        Next
    End Sub

    <Fact>
    Public Sub ThemeMenuSwitchesAndTheChoiceIsSaved()
        InHat(Six, Sub(h)
                       ' OnLinkClicked is protected, so it is called by reflection to raise
                       ' LinkClicked for the link's first link as a user click would; the theme
                       ' menu is then used and closed.
                       h.LinkLabel1.GetType().GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(h.LinkLabel1, {New LinkLabelLinkClickedEventArgs(h.LinkLabel1.Links(0))})
                       h.mnuthemechest.PerformClick()
                       h.mnutheme.Close()
                       Assert.Equal({False, False, True}, {h.mnuthemehat.Checked, h.mnuthemebucket.Checked, h.mnuthemechest.Checked})
                       ' Theme 2, the chest, goes with blowmdown.wav.
                       Assert.EndsWith("blowmdown.wav", h.wmp.URL)
                   End Sub)
        ' Checked after the window has closed: the chest choice, number 2, has been kept in the
        ' settings.
        Assert.Equal(2, My.Settings.picktheme)
    End Sub

    <Fact>
    Public Sub MusicAndMuteFollowTheirButtonsAndLast()
        InHat(Six, Sub(h)
                       ' With drawmusic on at setup, ritz.wav plays on a loop from the start.
                       Assert.True(h.wmp.Ctlcontrols.Playing)
                       Assert.EndsWith("ritz.wav", h.wmp.URL)
                       Assert.True(h.wmp.settings.Looping)
                       ' The music button both stops playback and turns drawmusic off.
                       h.tsbmusic.PerformClick()
                       Assert.False(h.wmp.Ctlcontrols.Playing)
                       Assert.False(My.Settings.drawmusic)
                       h.tsbmute.PerformClick()
                       Assert.True(My.Settings.pickmute)
                       ' Unmuting while music is off leaves it silent.
                       h.tsbmute.PerformClick()
                       Assert.False(h.wmp.Ctlcontrols.Playing)
                       h.tsbmusic.PerformClick()
                       Assert.True(h.wmp.Ctlcontrols.Playing)
                       ' With music on again, mute stops it and unmute plays it once more.
                       h.tsbmute.PerformClick()
                       Assert.False(h.wmp.Ctlcontrols.Playing)
                       h.tsbmute.PerformClick()
                       Assert.True(h.wmp.Ctlcontrols.Playing)
                       ' Left muted at the end; after closing, drawmusic is back on from the
                       ' tsbmusic press and pickmute is on from this last press.
                       h.tsbmute.PerformClick()
                   End Sub, Sub() My.Settings.drawmusic = True)
        Assert.True(My.Settings.drawmusic)
        Assert.True(My.Settings.pickmute)
    End Sub

    <Fact>
    Public Sub ResultsPrintSaveCopyAndReset()
        Dim file = Path.Combine(Ui.Work, "results-" & Guid.NewGuid().ToString("N") & ".txt")
        InHat(Six, Sub(h)
                       ' With no results yet, each of print, save and copy shows an "Error"
                       ' message.
                       For Each button In {h.tsbprint, h.tsbsave, h.tsbclip}
                           Ui.Answer(Press("Error", "OK"))
                           button.PerformClick()
                       Next
                       Draw(h, 1)
                       ' Two draws give two rows, "1. X" and "2. Y and Z".
                       Draw(h, 2)
                       Dim lines = Results(h)
                       ' Checks the preview holds listprintdoc and presses the preview's Print
                       ' button.
                       Ui.Answer(MainTests.PrintFromPreview(h.listprintdoc))
                       h.tsbprint.PerformClick()
                       Ui.Answer(MainTests.PickFile(file, "Save"))
                       h.tsbsave.PerformClick()
                       Assert.Equal(lines, IO.File.ReadAllLines(file))
                       h.tsbclip.PerformClick()
                       ' The clipboard holds each row followed by a line break, the last one
                       ' included.
                       Assert.Equal(String.Join(Environment.NewLine, lines) & Environment.NewLine, Clipboard.GetText())

                       ' Reset, once confirmed, empties the results and starts the intro timer
                       ' again.
                       Ui.Answer(Press("Confirm...", "Yes"))
                       h.tsbreset.PerformClick()
                       Assert.Empty(Results(h))
                       Assert.True(h.tmrin.Enabled)
                       Ui.WaitFor(Function() h.bttnpick.Enabled AndAlso Not h.tmrin.Enabled)
                       ' Asking for all six after the reset gives a single row with no "Attention"
                       ' warning, so every name went back into the pool.
                       Draw(h, 6)
                       Assert.Single(Results(h))
                   End Sub)
    End Sub

    <Fact>
    Public Sub DeluxeLinkOpensItsDialogAndShowsTheAddress()
        InHat(Six, Sub(h)
                       ' The Buy Now press in the dialog is expected to end in an "Error" message
                       ' that carries the address.
                       Ui.Answer(Sub(f)
                                     Ui.Answer(Press("Error", "OK"))
                                     Click(f, "Buy Now")
                                 End Sub)
                       ' OnLinkClicked is protected, so it is invoked by reflection to act as a
                       ' click on the deluxe link.
                       h.LinkLabel2.GetType().GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(h.LinkLabel2, {New LinkLabelLinkClickedEventArgs(h.LinkLabel2.Links(0))})
                   End Sub)
    End Sub
End Class
