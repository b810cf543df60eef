Imports System.IO

Public Class StartTests

    ''' <summary>Starts the program as the README does, with its own settings folder.</summary>
    Private Shared Function StartProgram(home As String, args As String) As Process
        ' setsid starts run.sh as the leader of a new session, so the kill in MainWindowShown can
        ' signal the program and all of its children by this process's Id; an empty args still
        ' leaves a trailing space after run.sh.
        Dim psi As New ProcessStartInfo("setsid", "bash " & Path.Combine(Root, "run.sh") & " " & args) With {.UseShellExecute = False}
        ' Pointing both folders under home keeps each test's saved lists and user.config apart,
        ' which is why ResetArgumentPutsTheSettingsBack can search home for exactly one
        ' user.config.
        psi.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(home, "data")
        psi.EnvironmentVariables("XDG_CONFIG_HOME") = Path.Combine(home, "config")
        Return Process.Start(psi)
    End Function

    ''' <summary>Waits for the main window, then ends the program and its update server stand-in.</summary>
    Private Shared Function MainWindowShown(p As Process) As Boolean
        Dim shown = False
        ' Polls up to 30 times at 500 ms, about 15 seconds, looking for a window whose name
        ' xwininfo prints in quotes as "The Hat".
        For i = 1 To 30
            Threading.Thread.Sleep(500)
            Dim x = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            shown = x.StandardOutput.ReadToEnd().Contains("""The Hat""")
            If shown Then Exit For
        Next
        ' The extra two seconds make a program that shows its window and then exits count as a
        ' failure.
        Threading.Thread.Sleep(2000)
        shown = shown And Not p.HasExited
        ' The leading minus on the id sends SIGTERM to the whole process group, and the double
        ' dash stops kill reading that id as an option.
        Process.Start("kill", "-TERM -- -" & p.Id).WaitForExit()
        p.WaitForExit(10000)
        Return shown
    End Function

    <Fact>
    Public Sub ProgramStartsAndKeepsItsMainWindow()
        Assert.True(MainWindowShown(StartProgram(Path.Combine(Ui.Work, "start"), "")))
    End Sub

    <Fact>
    Public Sub ResetArgumentPutsTheSettingsBack()
        Dim home = Path.Combine(Ui.Work, "reset")
        Assert.True(MainWindowShown(StartProgram(home, "/reset")))
        ' Single fails the test if the first run wrote no user.config or more than one.
        Dim config = Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Single()
        ' Group 1 runs from the shaky setting's name up to its opening value tag, group 2 is its
        ' stored word, so the replacement rewrites only that value to False.
        Dim shaky As New Text.RegularExpressions.Regex("(name=""shaky""[^<]*<value>)(\w*)")
        File.WriteAllText(config, shaky.Replace(File.ReadAllText(config), "${1}False"))
        Assert.True(MainWindowShown(StartProgram(home, "/reset")))
        ' Only the second /reset run can have put True back.
        Assert.Equal("True", shaky.Match(File.ReadAllText(config)).Groups(2).Value)
    End Sub

    <Fact>
    Public Sub LoadBringsBackTheLastUnsavedList()
        Ui.Run(Sub()
                   ' The settings are saved inside NewMain before the form is created, so the form
                   ' sees autoload on and the list in this order.
                   Dim m = NewMain(Sub()
                                       My.Settings.autoloadlist = True
                                       My.Settings.lastlist = New Specialized.StringCollection From {"Cy", "Ann", "Bo"}
                                   End Sub)
                   Assert.Equal({"Cy", "Ann", "Bo"}, Names(m))
                   Assert.Equal("3 items", m.Panel2.Text)
               End Sub)
    End Sub
End Class
