' Runs an animated random name draw. Names from the main form's list are copied into a pool, and
' each press of the pick button draws the requested number of distinct names on a background
' thread, removing them from the pool. A chain of timers plays the theme's image frames and
' sounds, reveals the result, and adds it as a numbered row to lvselnames; the pick button stays
' disabled until the last timer in that chain re-enables it. The theme number (0, 1 or 2) selects
' the image resource prefix, the sounds, the font and which panel holds the result label, and it
' is saved to settings when the form closes. The recorded results can be printed, saved to a text
' file or copied to the clipboard, and a reset refills the pool and replays the intro animation.
Option Explicit On
Option Infer Off

Imports System.IO

Public Class frmHat
    ''' <summary>
    ''' Runs rngname; tmrtype waits for this thread to leave the Running state before it reads nms.
    ''' </summary>
    Private WithEvents thrd As Threading.Thread
    ''' <summary>
    ''' Pool of names not yet drawn. It is filled from column 1 of frmMain.lvnames on load and on
    ''' reset, and rngname removes each name it picks, so no name is drawn twice between resets.
    ''' </summary>
    Private names As New System.Collections.Specialized.StringCollection
    Private player As New System.Media.SoundPlayer
    ''' <summary>
    ''' Text of the current draw, built by rngname and read by the reveal timers. It is set to
    ''' Nothing once the result is recorded, and bttnpick_Click creates a new one before the next
    ''' draw.
    ''' </summary>
    Private nms As New System.Text.StringBuilder
    ''' <summary>
    ''' Count of recorded results. It is used as the row number in lvselnames, and the winner text
    ''' is shown only while it is 0.
    ''' </summary>
    Private namecount As Integer
    ''' <summary>
    ''' The tick count is reduced below Integer.MaxValue so that it fits the Integer seed parameter.
    ''' </summary>
    Private objRandom As New Random(DateTime.Now.Ticks Mod Integer.MaxValue)
    Private rand As New TrueRandom
    ''' <summary>
    ''' Number of names the current draw takes, copied from nud and capped at the pool size.
    ''' </summary>
    Private numnames As Decimal
    ''' <summary>
    ''' 0 is the hat, 1 the bucket and 2 the chest, as set by the three theme menu handlers. It
    ''' picks the image prefix ("h", "b" or "c"), the sounds, the font and the result panel.
    ''' </summary>
    Private theme As Integer
    ''' <summary>
    ''' Random.Next excludes its upper bound, so adding 1 makes High itself possible: getname(0, 4)
    ''' returns a value from 0 to 4 inclusive.
    ''' </summary>
    Public Function getname(ByVal Low As Integer, ByVal High As Integer) As Integer
        Return objRandom.Next(Low, High + 1)
    End Function

    ''' <summary>
    ''' Steps the draw animation one frame per tick through frames 1 to 8 of the theme. After frame
    ''' 8 it either hands off to the theme's reveal timer or, when extra animation is disabled,
    ''' shows and records the result at once.
    ''' </summary>
    Private Sub tmrout_Tick(sender As Object, e As EventArgs) Handles tmrout.Tick
        ' Static, so the frame number survives between ticks. It is reset to 0 at frame 8 so that
        ' the next draw starts again at frame 1.
        Static counter As Integer

        counter += 1
        Select Case theme
            Case 0
                ' For example, counter 3 in the hat theme loads resource "h3".
                fixratio("h" & counter)
            Case 1
                fixratio("b" & counter)
            Case 2
                fixratio("c" & counter)
        End Select

        If counter = 8 Then
            counter = 0
            tmrout.Stop()
            ' With extra animation on, themes 0 and 2 type the text out through tmrtype and then
            ' tmrtwinkle, and theme 1 plays the splash frames through tmrtsplash. Those timers
            ' re-enable the pick button, not this one.
            If My.Settings.DisableExtraAnim = False Then
                Select Case theme
                    Case 0
                        pnlname2.Visible = True
                        tmrtype.Start()
                    Case 1
                        ' The splatter sound plays as the bucket's splash frames begin.
                        tmrsplash.Start()
                        If My.Settings.pickmute = False Then
                            Try
                                ' If a sound file is missing or cannot be played, an error box is
                                ' shown and the tick carries on with the draw.
                                player.SoundLocation = Application.StartupPath & "\sounds\splatter.wav"
                                player.Play()
                            Catch ex As Exception
                                MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    Case 2
                        pnlname.Visible = True
                        tmrtype.Start()
                End Select

            Else
                counter = 0
                ' Shows the whole result at once instead of typing it out.
                lblname.Text = nms.ToString()
                namecount += 1
                ' Column 0 holds the row number and sub-item 1 holds the drawn text. Printing,
                ' saving and copying all read these two columns.
                Dim li As ListViewItem = lvselnames.Items.Add("")
                li.Text = namecount.ToString()
                li.SubItems.Add(nms.ToString())
                ' Dropped once recorded; bttnpick_Click builds a fresh builder before the next
                ' draw.
                nms = Nothing

                Select Case theme
                    Case 0
                        fixratio("h8")
                        If My.Settings.pickmute = False Then
                            Try
                                player.SoundLocation = Application.StartupPath & "\sounds\cymbal.wav"
                                player.Play()
                            Catch ex As Exception
                                MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    Case 1
                        fixratio("b8")
                        If My.Settings.pickmute = False Then
                            Try
                                player.SoundLocation = Application.StartupPath & "\sounds\splatter.wav"
                                player.Play()
                            Catch ex As Exception
                                MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    Case 2
                        fixratio("c8")
                        If My.Settings.pickmute = False Then
                            Try
                                player.SoundLocation = Application.StartupPath & "\sounds\pirate.wav"
                                player.Play()
                            Catch ex As Exception
                                MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                End Select

                ' The chest theme shows the label in pnlname and the other themes use pnlname2,
                ' matching the parent that the theme handlers give lblname.
                Dim p2 As Panel
                If theme = 2 Then
                    p2 = pnlname
                Else
                    p2 = pnlname2
                End If
                ' Centers the label in the panel: with a 300-wide panel and a 120-wide label, X =
                ' 150 - 60 = 90.
                Dim ptl As New Point With {.X = p2.Width / 2 - lblname.Width / 2, _
                            .Y = (p2.Height / 2 - lblname.Height / 2)}

                lblname.Location = ptl
                bttnpick.Enabled = True

                p2.Visible = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a draw. It caps the count at the pool size, shows frame 1 with the theme's start
    ''' sound, and then starts rngname on a new thread while tmrout animates in parallel. With an
    ''' empty pool it only reports that every name has been drawn.
    ''' </summary>
    Private Sub bttnpick_Click(sender As Object, e As EventArgs) Handles bttnpick.Click
        ' Clears any scroll extent left over from a long previous result, in either panel.
        pnlname.AutoScrollMinSize = pnlname.Size
        pnlname2.AutoScrollMinSize = pnlname2.Size

        If names.Count <> 0 Then
            numnames = nud.Value
            ' If nud asks for 5 but only 3 names are left, 3 are drawn. This cap keeps rngname
            ' from indexing past the end of the pool.
            If names.Count < numnames Then
                MessageBox.Show("There are only " & names.Count.ToString & " names left in the list. Only those names will be drawn.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Information)
                numnames = names.Count
            End If
            ' New builder for this draw; the thread appends to it.
            nms = Nothing
            nms = New System.Text.StringBuilder
            ' Stays disabled until the reveal path ends, so that the button cannot start a second
            ' draw while the thread and timers are still using nms.
            bttnpick.Enabled = False


            pnlname.Visible = False
            lblname.Text = ""

            Select Case theme
                Case 0
                    fixratio("h1")
                    If My.Settings.pickmute = False Then
                        Try
                            player.SoundLocation = Application.StartupPath & "\sounds\drumroll.wav"
                            player.PlayLooping()
                        Catch ex As Exception
                            MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                Case 1
                    fixratio("b1")
                    If My.Settings.pickmute = False Then
                        Try
                            player.SoundLocation = Application.StartupPath & "\sounds\whistle.wav"
                            player.Play()
                        Catch ex As Exception
                            MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                Case 2
                    fixratio("c1")
                    If My.Settings.pickmute = False Then
                        Try
                            player.SoundLocation = Application.StartupPath & "\sounds\coindraw.wav"
                            player.Play()
                        Catch ex As Exception
                            MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If

            End Select

            Dim l As Label = lblpreptxt
            ' The winner text appears only before the first recorded result. It uses the result
            ' label's color and a font 2 points smaller; a 24-point label gives 22 points.
            If Not String.IsNullOrEmpty(My.Settings.winnertext) And namecount = 0 Then
                l.Text = My.Settings.winnertext
                l.ForeColor = lblname.ForeColor
                Dim lblfont As New Font(lblname.Font.FontFamily, lblname.Font.Size - 2)
                l.Font = lblfont
                l.Visible = True
            Else
                l.Visible = False
            End If

            l = Nothing

            ' The draw runs off the UI thread, so the animation keeps ticking while names are
            ' picked.
            thrd = New Threading.Thread(AddressOf rngname)
            thrd.Start()
            tmrout.Start()
        ElseIf names.Count = 0 Then
            MessageBox.Show("All names have been drawn.", "That's It!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        pnlname.AutoScroll = True
    End Sub
    ''' <summary>
    ''' Picks numnames distinct names and joins them as a phrase: one name gives "A", two give "A
    ''' and B", and three give "A, B, and C". Each pass draws an index over the current pool and
    ''' then removes that name, so the range shrinks by one per pass. The caller must keep numnames
    ''' at or below names.Count, which bttnpick_Click does.
    ''' </summary>
    Private Sub rngname()
        Dim num As Integer

        If Not IsNothing(nms) Then
            nms.Clear()
        End If

        For I As Integer = 1 To System.Convert.ToInt32(numnames)
            ' With 4 names left, this returns an index from 0 to 3.
            num = getname(0, names.Count - 1)
            If I = System.Convert.ToInt32(numnames) And numnames = 1 Then
                nms.Append(names(num))
            ElseIf I = System.Convert.ToInt32(numnames) Then
                nms.Append("and " & names(num))
            Else
                ' Two names are joined by a space before "and", with no comma. Longer lists put ",
                ' " after every name except the last.
                If numnames = 2 Then
                    nms.Append(names(num) & " ")
                Else
                    nms.Append(names(num) & ", ")
                End If
            End If

            ' Removing the picked name keeps it out of the rest of this draw and out of later
            ' draws.
            names.RemoveAt(num)
        Next


    End Sub

    ''' <summary>
    ''' Saves the current theme so that the next load reopens with it, then clears the pool and the
    ''' results.
    ''' </summary>
    Private Sub frmHat_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        names.Clear()
        My.Settings.picktheme = theme
        My.Settings.Save()
        lvselnames.Items.Clear()
        namecount = 0
    End Sub

    ''' <summary>
    ''' Prepares the form. It restores the theme and mute state from settings, fills the pool,
    ''' applies the theme's colors, font, first frame and music, and starts the intro animation
    ''' unless that is disabled.
    ''' </summary>
    Private Sub frmHat_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = frmMain.Icon
        ' The saved theme number is used directly as the index into mnutheme's items.
        CType(mnutheme.Items.Item(My.Settings.picktheme), ToolStripMenuItem).Checked = True
        theme = My.Settings.picktheme

        tslist.Renderer = New CustomRenderer
        With tsbmute
            .Checked = My.Settings.pickmute

            Select Case .Checked
                Case False
                    .Image = My.Resources.soundon
                Case True
                    .Image = My.Resources.soundoff
            End Select
        End With




        pnlname.Visible = False
        pnlname2.Visible = False

        For Each name As ListViewItem In frmMain.lvnames.Items
            names.Add(name.SubItems.Item(1).Text)
        Next

        ' The spinner cannot ask for more names than were loaded. Once the pool shrinks, later
        ' draws rely on the cap in bttnpick_Click.
        nud.Maximum = names.Count


        ' The label's default parent is pnlname2; only the chest theme moves it to pnlname.
        lblname.Parent = pnlname2

        Select Case theme
            Case 0
                lblname.ForeColor = Color.DarkGoldenrod

                lblname.Font = New Font("ChocolateBox", My.Settings.drawfontsz, FontStyle.Bold)
                Console.WriteLine(lblname.Font.Name)
                fixratio("h1")
                ' Music loops through wmp, kept apart from the one-shot effects played on player.
                If My.Settings.pickmute = False And My.Settings.drawmusic Then
                    Try
                        wmp.URL = Application.StartupPath & "\sounds\ritz.wav"
                        wmp.settings.setMode("loop", True)
                        wmp.Ctlcontrols.play()
                    Catch ex As Exception
                        MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            Case 1
                lblname.ForeColor = ColorTranslator.FromHtml("#8ab4e5")
                lblname.Font = New Font("Honeydripper", My.Settings.drawfontsz + 3, FontStyle.Bold)

                fixratio("b1")
                If My.Settings.pickmute = False And My.Settings.drawmusic Then
                    Try
                        wmp.URL = (Application.StartupPath & "\sounds\wipeout.wav")
                        wmp.settings.setMode("loop", True)
                        wmp.Ctlcontrols.play()
                    Catch ex As Exception
                        MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            Case 2
                lblname.ForeColor = ColorTranslator.FromHtml("#a28e1b")
                lblname.Font = New Font("Monument", My.Settings.drawfontsz, FontStyle.Regular)
                lblname.Parent = pnlname
                Console.WriteLine(lblname.Font.Name)
                fixratio("c1")
                If My.Settings.pickmute = False And My.Settings.drawmusic Then
                    Try
                        wmp.URL = (Application.StartupPath & "\sounds\blowmdown.wav")
                        wmp.settings.setMode("loop", True)
                        wmp.Ctlcontrols.play()
                    Catch ex As Exception
                        MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
        End Select
        ' Each tick of the intro animation disables the pick button until the animation ends.
        If My.Settings.DisableInitialAnim = False Then
            tmrin.Start()
        End If
        tsbmusic.Checked = My.Settings.drawmusic
        ' The result panels are parented to the picture box so that they sit over its image.
        pnlname.Parent = pichat
        pnlname2.Parent = pichat
        ' A height of 0 leaves the height unlimited, so the label is held to the panel's width and
        ' only its height can grow.
        Dim maxlbl As Size
        maxlbl.Width = pnlname.Width : maxlbl.Height = 0
        lblname.MaximumSize = maxlbl

    End Sub

    ''' <summary>
    ''' Reveals the result one character per tick in themes 0 and 2. When the last character is
    ''' shown, it plays the closing sound, records the result and starts tmrtwinkle.
    ''' </summary>
    Private Sub tmrtype_Tick(sender As Object, e As EventArgs) Handles tmrtype.Tick
        ' 1-based position of the next character for Mid, reset to 0 once the whole text is shown.
        Static num As Integer

        ' Until rngname has finished, nms may still be incomplete, so no characters are typed yet.
        If thrd.ThreadState = Threading.ThreadState.Running Then
            'Do nothing while the thread is running.
            Return
        End If

        num += 1

        ' Mid counts from 1: for "Ann and Bo", num 5 returns "a".
        Dim newchar As String = Mid(nms.ToString, num, 1)

        lblname.Text = lblname.Text & newchar
        ' Once the text is taller than the panel, the label is narrowed by the scroll bar width
        ' and the panel is scrolled to the bottom, so the newest characters stay visible. The
        ' panel is the one the label is in: pnlname for the chest, pnlname2 for the hat.
        Dim pnl As Panel = lblname.Parent
        ' With a 200-high panel and a 500-high label, the label is placed at Y = -300 and the
        ' scroll value is set to 300.
        If lblname.Height > pnl.Height Then
            lblname.MaximumSize = New Size(pnl.Width - SystemInformation.VerticalScrollBarWidth, 0)
            lblname.Location = New Point(0, pnl.Height - lblname.Height)
            pnl.AutoScrollMinSize = lblname.Size
            pnl.VerticalScroll.Value = lblname.Height - pnl.Height
        Else

            Dim ptl As New Point With {.X = pnl.Width / 2 - lblname.Width / 2, _
            .Y = (pnl.Height / 2 - lblname.Height / 2)}

            lblname.Location = ptl
        End If

        ' Ends once every character of nms has been shown.
        If num = nms.ToString.Length Then
            If My.Settings.pickmute = False Then
                Select Case theme
                    Case 0
                        Try
                            player.Stop()
                            player.SoundLocation = Application.StartupPath & "\sounds\cymbal.wav"
                            player.Play()
                        Catch ex As Exception
                            MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Case 2
                        Try
                            player.Stop()
                            player.SoundLocation = Application.StartupPath & "\sounds\pirate.wav"
                            player.Play()
                        Catch ex As Exception
                            MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                End Select
            End If

            ' Widens column 1 to fit the new result text, but never narrows it.
            Using g As Graphics = lvselnames.CreateGraphics()
                Dim newsize As SizeF
                newsize = g.MeasureString(nms.ToString, lvselnames.Font)
                Dim newwidth As Single = newsize.Width
                If CInt(newwidth) > lvselnames.Columns(1).Width Then
                    lvselnames.Columns(1).Width = newwidth
                End If
            End Using

            num = 0
            namecount += 1
            Dim li As ListViewItem = lvselnames.Items.Add("")
            li.Text = namecount.ToString
            li.SubItems.Add(nms.ToString)
            nms = Nothing
            tmrtype.Stop()

            ' tmrtwinkle re-enables the pick button after its frames.
            tmrtwinkle.Start()
        End If
    End Sub
    ''' <summary>
    ''' Shows resource image pic in pichat, scaled to the box's width with its aspect ratio kept,
    ''' and shrunk further if that is too tall. For example, a 400x300 image in a 200x100 box first
    ''' becomes 200x150, then the ratio 100/150 shrinks it to 133x100.
    ''' </summary>
    Public Sub fixratio(ByVal pic As String)
        Dim img As Image = CType(My.Resources.ResourceManager.GetObject(pic), Image)
        Dim ratio As Double = (CDbl(img.Height) / CDbl(img.Width))
        Dim new_size As Size
        new_size.Width = pichat.Width : new_size.Height = new_size.Width * ratio
        If new_size.Height > pichat.Height Then
            'The image's height is bigger than the picturebox's, 
            'so adjust it so it fits.
            ratio = CDbl(pichat.Height) / CDbl(new_size.Height)
            new_size.Width = new_size.Width * ratio
            new_size.Height = new_size.Height * ratio
        End If

        ' A zero-sized box gives a zero size, which Bitmap rejects, so in that case the current
        ' image is left in place.
        If new_size.Width > 0 And new_size.Height > 0 Then
            ' Each call creates a new scaled bitmap, so the one it replaces is disposed.
            Dim old As Image = pichat.Image
            pichat.Image = New Bitmap(img, new_size)
            If old IsNot Nothing Then old.Dispose()
        End If


        ' The image loaded from resources is disposed once the scaled copy has been made.
        img.Dispose()
    End Sub

    ''' <summary>
    ''' Intro animation, one step per tick. Frames 1 to 5 show the "in" images with a sound on the
    ''' first, frame 6 shows the theme's frame 1, frames 7 to 14 shake pnlhat sideways, and frame 15
    ''' ends the animation and enables the pick button.
    ''' </summary>
    Private Sub tmrin_Tick(sender As Object, e As EventArgs) Handles tmrin.Tick
        ' Static and starting at 1. It is set back to 1 at the end so that a later start replays
        ' from the beginning.
        Static frm As Integer = 1
        ' 0 means the next shake step moves right and 1 means it moves left, so the steps
        ' alternate.
        Static travel As Integer
        Dim ptl As Point
        Dim img As String = ""

        bttnpick.Enabled = False
        Select Case theme
            Case 0
                img = "h"
                If My.Settings.pickmute = False And frm = 1 Then
                    Try
                        player.SoundLocation = Application.StartupPath & "\sounds\ticketsin.wav"
                        player.Play()
                    Catch ex As Exception
                        MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Case 1
                img = "b"
                If My.Settings.pickmute = False And frm = 1 Then
                    Try
                        player.SoundLocation = Application.StartupPath & "\sounds\shellsin.wav"
                        player.Play()
                    Catch ex As Exception
                        MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Case 2
                img = "c"
                If My.Settings.pickmute = False And frm = 1 Then
                    Try
                        player.SoundLocation = Application.StartupPath & "\sounds\coinsin.wav"
                        player.Play()
                    Catch ex As Exception
                        MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
        End Select


        If frm > 5 Then
            If frm = 6 Then
                fixratio(img & "1")
                frm += 1
            ElseIf frm = 15 Then
                frm = 1
                bttnpick.Enabled = True
                tmrin.Stop()
                tmrin.Dispose()
                fixratio(img & "1")
            Else
                ' The offsets by frame are +5, -10, +10, -10, +10, -10, +10 and -5. They sum to 0,
                ' so pnlhat ends where it started and travel ends at 0.
                ptl = pnlhat.Location
                If travel = 0 Then
                    If frm = 7 Then
                        If My.Settings.pickmute = False Then
                            Select Case theme
                                Case 0
                                    Try
                                        player.SoundLocation = Application.StartupPath & "\sounds\hatshake.wav"
                                        player.Play()
                                    Catch ex As Exception
                                        MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 1
                                    Try
                                        player.SoundLocation = Application.StartupPath & "\sounds\bucketshake.wav"
                                        player.Play()
                                    Catch ex As Exception
                                        MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 2
                                    Try
                                        player.SoundLocation = Application.StartupPath & "\sounds\chestshake.wav"
                                        player.Play()
                                    Catch ex As Exception
                                        MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                            End Select
                        End If
                        ptl.X += 5
                    Else
                        ptl.X += 10
                    End If
                    travel += 1

                    pnlhat.Location = ptl

                Else
                    travel = 0
                    If frm = 14 Then
                        ptl.X -= 5
                    Else
                        ptl.X -= 10
                    End If
                    pnlhat.Location = ptl
                End If
                frm += 1
            End If
        Else
            ' For example, theme 1 with frm 3 loads "bin3".
            fixratio(img & "in" & frm)
            frm += 1
        End If
    End Sub

    ''' <summary>
    ''' Stores the mute setting. Unmuting restarts the theme's music only when music is enabled;
    ''' muting stops both the effects player and the music.
    ''' </summary>
    Private Sub tsbmute_CheckedChanged(sender As Object, e As EventArgs) Handles tsbmute.CheckedChanged
        With tsbmute
            My.Settings.pickmute = .Checked
            Select Case .Checked
                Case False
                    .Image = My.Resources.soundon
                    If My.Settings.drawmusic = False Then
                        Exit Sub
                    End If
                    Select Case theme
                        Case 0
                            wmp.URL = (Application.StartupPath & "\sounds\ritz.wav")
                        Case 1
                            wmp.URL = (Application.StartupPath & "\sounds\wipeout.wav")
                        Case 2
                            wmp.URL = (Application.StartupPath & "\sounds\blowmdown.wav")
                    End Select

                    wmp.settings.setMode("loop", True)
                    wmp.Ctlcontrols.play()
                Case True
                    .Image = My.Resources.soundoff
                    If Not IsNothing(player) Then player.Stop()
                    wmp.Ctlcontrols.stop()
            End Select
        End With
    End Sub

    Private Sub listprintdlg_Load(sender As Object, e As EventArgs) Handles listprintdlg.Load
        HandOnPrintButton(listprintdlg)
    End Sub
    ' The first row of the next page; 0 again once the last row is printed.
    Private printnext As Integer
    ''' <summary>
    ''' Rows are drawn 30 units apart from the top margin, in hundredths of an inch. Row 3 is drawn
    ''' at MarginBounds.Top + 60. Rows below the bottom margin go on the next page.
    ''' </summary>
    Private Sub listprintdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles listprintdoc.PrintPage

        Dim printFont As New Font("Arial", 16, FontStyle.Regular)
        Const lineheight As Single = 30
        Dim leftpx As Single = e.MarginBounds.Left
        Dim toppx As Single = e.MarginBounds.Top


        ' Starts from the row where the previous page stopped. With margins at 100 and 1000, rows
        ' are drawn at 100, 130, ... 970, which is 30 rows to a page, and the 31st row becomes
        ' printnext.
        For i As Integer = printnext To lvselnames.Items.Count - 1
            If toppx + lineheight > e.MarginBounds.Bottom Then
                printnext = i
                e.HasMorePages = True
                Exit For
            End If
            Dim li As ListViewItem = lvselnames.Items(i)
            e.Graphics.DrawString(li.Text & ". " & li.SubItems(1).Text, printFont, Brushes.Black, leftpx, toppx)
            toppx += lineheight
        Next
        If Not e.HasMorePages Then printnext = 0
        printFont.Dispose()
    End Sub

    Private Sub tsbprint_Click(sender As Object, e As EventArgs) Handles tsbprint.Click
        If lvselnames.Items.Count = 0 Then
            MessageBox.Show("You haven't picked any names.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            listprintdlg.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Writes one line per result in the form "1. Ann and Bo". Cancelling the dialog writes
    ''' nothing, and an existing file is overwritten.
    ''' </summary>
    Private Sub tsbsave_Click(sender As Object, e As EventArgs) Handles tsbsave.Click
        If lvselnames.Items.Count = 0 Then
            MessageBox.Show("You haven't picked any names.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim savedlgreply As DialogResult = savedialog.ShowDialog()
            If savedlgreply = DialogResult.Cancel Then
                Exit Sub
            End If

            Dim lstbldr As New System.Text.StringBuilder
            With lstbldr
                For Each li As ListViewItem In lvselnames.Items
                    .AppendLine(li.Text & ". " & li.SubItems(1).Text)
                Next
            End With
            Try
                Using writer As StreamWriter = New StreamWriter(savedialog.FileName)
                    writer.Write(lstbldr.ToString)
                End Using
            Catch ex As Exception
                MessageBox.Show("Error writing file to disk. The error returned was: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the same numbered lines that the save command writes.
    ''' </summary>
    Private Sub tsbclip_Click(sender As Object, e As EventArgs) Handles tsbclip.Click
        If lvselnames.Items.Count = 0 Then
            MessageBox.Show("You haven't picked any names.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim lstbldr As New System.Text.StringBuilder
            With lstbldr
                For Each li As ListViewItem In lvselnames.Items
                    .AppendLine(li.Text & ". " & li.SubItems(1).Text)
                Next

            End With
            Clipboard.SetText(lstbldr.ToString)
        End If

    End Sub

    ''' <summary>
    ''' After confirmation, refills the pool from the main form's full list, clears all results and
    ''' replays the intro animation, so every name can be drawn again.
    ''' </summary>
    Private Sub tsbreset_Click(sender As Object, e As EventArgs) Handles tsbreset.Click
        If lvselnames.Items.Count = 0 Then
            Exit Sub
        End If

        Dim ans As Integer
        ans = MessageBox.Show("Are you sure you want to clear the results and start over?", "Confirm...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ans = DialogResult.No Then
            Exit Sub
        End If

        pnlname.Visible = False
        pnlname2.Visible = False
        lblpreptxt.Visible = False
        names.Clear()
        lvselnames.Items.Clear()
        namecount = 0
        For Each title As ListViewItem In frmMain.lvnames.Items
            names.Add(title.SubItems.Item(1).Text)
        Next

        Select Case theme
            Case 0
                fixratio("h1")
            Case 1
                fixratio("b1")
            Case 2
                fixratio("c1")
        End Select
        tmrin.Start()
        pnlnum.Enabled = True

    End Sub

    ''' <summary>
    ''' Bucket theme reveal. The first tick sets the full text and shows "spl1", the next three
    ''' ticks show "spl2" to "spl4", and the fifth tick shows "b8", records the result and
    ''' re-enables the pick button.
    ''' </summary>
    Private Sub tmrsplash_Tick(sender As Object, e As EventArgs) Handles tmrsplash.Tick
        Static frm As Integer
        Dim ptl As Point
        Dim lblloc As Point

        If frm = 0 Then
            lblname.Text = nms.ToString()
        End If

        ' The same bottom-aligned scrolling as in tmrtype, applied to pnlname2, which holds the
        ' label in this theme.
        If lblname.Height > pnlname2.Height Then
            lblname.MaximumSize = New Size(pnlname2.Width - SystemInformation.VerticalScrollBarWidth, 0)
            lblloc.X = 0 : lblloc.Y = pnlname2.Height - lblname.Height
            lblname.Location = lblloc
            pnlname2.AutoScrollMinSize = lblname.Size
            pnlname2.VerticalScroll.Value = lblname.Height - pnlname2.Height
        Else
            ptl = New Point With {.X = pnlname2.Width / 2 - lblname.Width / 2, _
                        .Y = (pnlname2.Height / 2 - lblname.Height / 2)}

            lblname.Location = ptl
        End If
        pnlname2.Visible = True

        If frm = 4 Then
            fixratio("b8")
            frm = 0
            namecount += 1
            Dim li As ListViewItem = lvselnames.Items.Add("")
            li.Text = namecount.ToString
            Using g As Graphics = lvselnames.CreateGraphics()
                Dim newwidth As Single
                Dim newsize As SizeF
                newsize = g.MeasureString(nms.ToString, lvselnames.Font)
                newwidth = newsize.Width
                If CInt(newwidth) > lvselnames.Columns(1).Width Then
                    lvselnames.Columns(1).Width = newwidth
                End If
            End Using
            ' The row gets the label's text, which was set from nms on the first tick.
            li.SubItems.Add(lblname.Text)
            tmrsplash.Stop()
            bttnpick.Enabled = True
            nms = Nothing
        Else
            frm += 1
            fixratio("spl" & frm)
        End If


    End Sub


    ''' <summary>
    ''' Shows two sparkle frames ("tw1" and "tw2" for the hat, "ctw1" and "ctw2" for the chest),
    ''' then the theme's frame 8, and re-enables the pick button. Only tmrtype starts it, so it runs
    ''' only for themes 0 and 2.
    ''' </summary>
    Private Sub tmrtwinkle_Tick(sender As Object, e As EventArgs) Handles tmrtwinkle.Tick
        Static frm As Integer

        If frm = 2 Then
            frm = 0
            Select Case theme
                Case 0
                    fixratio("h8")
                Case 2
                    fixratio("c8")
            End Select

            tmrtwinkle.Stop()
            bttnpick.Enabled = True
        Else
            frm += 1
            Select Case theme
                Case 0
                    fixratio("tw" & frm.ToString)
                Case 2
                    fixratio("ctw" & frm.ToString)
            End Select
        End If
    End Sub

    Private Sub lblname_Click(sender As Object, e As EventArgs) Handles lblname.Click
        pnlname.Select()
    End Sub


    Private Sub pnlname_Scroll(sender As Object, e As ScrollEventArgs) Handles pnlname.Scroll
        lblname.Refresh()
    End Sub

    Private Sub tsbmute_Click(sender As Object, e As EventArgs) Handles tsbmute.Click
    End Sub


    ''' <summary>
    ''' Switches to the hat theme (0). The label moves to pnlname2 with the hat font and color,
    ''' frame "h1" is shown, the hat music plays if sound and music are on, and the result panels
    ''' are hidden with the label emptied.
    ''' </summary>
    Private Sub mnuthemehat_CheckedChanged(sender As Object, e As EventArgs) Handles mnuthemehat.CheckedChanged
        Dim mnu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnu.Checked Then
            ' Unchecking the other items raises their CheckedChanged events too, but those
            ' handlers act only when their own item becomes checked.
            CheckMenuItem(mnutheme, mnu)
            theme = 0
            lblname.Parent = pnlname2
            lblname.ForeColor = Color.DarkGoldenrod
            lblname.Font = New Font("ChocolateBox", My.Settings.drawfontsz, FontStyle.Bold)
            Console.WriteLine(lblname.Font.Name)
            fixratio("h1")
            If My.Settings.pickmute = False And My.Settings.drawmusic Then
                Try
                    wmp.URL = Application.StartupPath & "\sounds\ritz.wav"
                    wmp.settings.setMode("loop", True)
                    wmp.Ctlcontrols.play()
                Catch ex As Exception
                    MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            pnlname.Visible = False
            pnlname2.Visible = False
            lblname.Text = ""

        End If
    End Sub
    ''' <summary>
    ''' Leaves only checked_item checked among the menu's ToolStripMenuItem entries; other item
    ''' types are skipped.
    ''' </summary>
    Private Sub CheckMenuItem(mnu As ContextMenuStrip, checked_item As ToolStripMenuItem)
        For Each obj As ToolStripItem In mnu.Items
            If TypeOf obj Is ToolStripMenuItem Then
                Dim itm As ToolStripMenuItem = DirectCast(obj, ToolStripMenuItem)
                itm.Checked = (itm Is checked_item)
            End If
        Next obj
    End Sub

    ''' <summary>
    ''' Switches to the chest theme (2). Unlike the other two themes, it moves the label into
    ''' pnlname.
    ''' </summary>
    Private Sub mnuthemechest_CheckedChanged(sender As Object, e As EventArgs) Handles mnuthemechest.CheckedChanged
        Dim mnu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnu.Checked Then
            CheckMenuItem(mnutheme, mnu)
            theme = 2
            lblname.ForeColor = ColorTranslator.FromHtml("#a28e1b")
            lblname.Font = New Font("Monument", My.Settings.drawfontsz, FontStyle.Regular)
            lblname.Parent = pnlname
            Console.WriteLine(lblname.Font.Name)
            fixratio("c1")
            If My.Settings.pickmute = False And My.Settings.drawmusic Then
                Try
                    wmp.URL = (Application.StartupPath & "\sounds\blowmdown.wav")
                    wmp.settings.setMode("loop", True)
                    wmp.Ctlcontrols.play()
                Catch ex As Exception
                    MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            pnlname.Visible = False
            pnlname2.Visible = False
            lblname.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Switches to the bucket theme (1), with the label in pnlname2 and a font 3 points larger than
    ''' the saved size.
    ''' </summary>
    Private Sub mnuthemebucket_CheckedChanged(sender As Object, e As EventArgs) Handles mnuthemebucket.CheckedChanged
        Dim mnu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mnu.Checked Then
            CheckMenuItem(mnutheme, mnu)
            theme = 1
            lblname.Parent = pnlname2
            lblname.ForeColor = ColorTranslator.FromHtml("#8ab4e5")
            lblname.Font = New Font("Honeydripper", My.Settings.drawfontsz + 3, FontStyle.Bold)
            fixratio("b1")
            If My.Settings.pickmute = False And My.Settings.drawmusic Then
                Try
                    wmp.URL = (Application.StartupPath & "\sounds\wipeout.wav")
                    wmp.settings.setMode("loop", True)
                    wmp.Ctlcontrols.play()
                Catch ex As Exception
                    MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            pnlname.Visible = False
            pnlname2.Visible = False
            lblname.Text = ""
        End If


    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the theme menu just under the link, 5 pixels below its bottom edge.
        mnutheme.Show(LinkLabel1, New Point(0, LinkLabel1.Height + 5))
        lblpreptxt.Visible = False

    End Sub

    ''' <summary>
    ''' Saves the music setting at once. Turning music on starts the theme's track and also unmutes,
    ''' which updates both tsbmute and the mute setting.
    ''' </summary>
    Private Sub tsbmusic_Click(sender As Object, e As EventArgs) Handles tsbmusic.Click
        My.Settings.drawmusic = tsbmusic.Checked
        My.Settings.Save()

        Select Case tsbmusic.Checked
            Case False

                wmp.Ctlcontrols.stop()

            Case True
                Dim song As String = ""
                Select Case theme
                    Case 0
                        song = "\sounds\ritz.wav"
                    Case 1
                        song = "\sounds\wipeout.wav"
                    Case 2
                        song = "\sounds\blowmdown.wav"
                End Select
                Try
                    wmp.URL = (Application.StartupPath & song)
                    wmp.settings.setMode("loop", True)
                    wmp.Ctlcontrols.play()
                    ' If tsbmute was checked, unchecking it raises tsbmute_CheckedChanged, which
                    ' sets the track again and plays it.
                    My.Settings.pickmute = False : tsbmute.Checked = False
                Catch ex As Exception
                    MessageBox.Show("There was an error playing the sound. The error returned was: " & ex.Message & Environment.NewLine & Environment.NewLine & "You should re-install the program or disable sounds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub


    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        dlgdx.ShowDialog()
    End Sub
End Class
