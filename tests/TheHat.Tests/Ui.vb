Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper. The program's default form instances belong to the thread that makes them, so
''' every test body runs on one UI thread. Modal dialogs that a body opens are answered, in order,
''' by the handlers queued with Answer; a dialog that no handler expects is cancelled and fails the
''' test, so nothing hangs.
''' </summary>
Public Module Ui
    Public ReadOnly Root As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Ui).Assembly.Location), "..", "..", "..", "..", ".."))
    Public ReadOnly Work As String = IO.Path.Combine(IO.Path.GetTempPath(), "thehat-tests-" & Process.GetCurrentProcess().Id)
    Private uithread As Thread
    Private host As Form
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private failure As Exception
    Private stuck As Boolean

    Private Sub Start()
        ' Saved lists and settings go to a folder of this run's own.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", IO.Path.Combine(Work, "config"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", IO.Path.Combine(Work, "data"))
        Dim ready As New ManualResetEventSlim
        uithread = New Thread(
            Sub()
                host = New Form
                host.CreateControl()
                Dim h = host.Handle
                Dim tmr As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler tmr.Tick, AddressOf AnswerOpenDialog
                tmr.Start()
                ready.Set()
                Application.Run()
            End Sub)
        uithread.SetApartmentState(ApartmentState.STA)
        uithread.IsBackground = True
        uithread.Start()
        ready.Wait()
    End Sub

    ''' <summary>Runs body on the UI thread and fails on its error or on a dialog left unanswered.</summary>
    Public Sub Run(body As Action)
        If uithread Is Nothing Then Start()
        failure = Nothing
        answers.Clear()
        Dim result = host.BeginInvoke(New Action(
            Sub()
                Try
                    body()
                Catch ex As Exception
                    If failure Is Nothing Then failure = ex
                End Try
            End Sub))
        If stuck OrElse Not result.AsyncWaitHandle.WaitOne(60000) Then
            stuck = True
            Throw New TimeoutException("The UI thread is still busy with this or an earlier test.")
        End If
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.True(answers.Count = 0, answers.Count & " expected dialog(s) never opened.")
    End Sub

    ''' <summary>Queues the handlers for the next modal dialogs, one each, in the order they open.</summary>
    Public Sub Answer(ParamArray handlers() As Action(Of Form))
        For Each h In handlers
            answers.Enqueue(h)
        Next
    End Sub

    Private Sub AnswerOpenDialog(sender As Object, e As EventArgs)
        Dim dlg As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f) Then dlg = f
        Next
        If dlg Is Nothing Then Return
        handled.Add(dlg)
        AddHandler dlg.VisibleChanged, Sub(s, a) If Not dlg.Visible Then handled.Remove(dlg)
        If answers.Count = 0 Then
            If failure Is Nothing Then failure = New Exception("Unexpected dialog """ & dlg.Text & """.")
            dlg.DialogResult = DialogResult.Cancel
            Return
        End If
        ' A timer does not tick while its own handler runs, so a handler that opens dialogs of its
        ' own gets a timer of its own to answer them.
        Dim nested As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler nested.Tick, AddressOf AnswerOpenDialog
        nested.Start()
        Try
            answers.Dequeue()(dlg)
        Catch ex As Exception
            If failure Is Nothing Then failure = ex
            If dlg.Visible Then dlg.DialogResult = DialogResult.Cancel
        Finally
            nested.Dispose()
        End Try
    End Sub

    ''' <summary>Lets the program's timers run until done is true.</summary>
    Public Sub WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do Until done()
            If DateTime.Now > limit Then Throw New TimeoutException("Waited too long.")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Answers a message box: checks its caption and presses the named button.</summary>
    Public Function Press(caption As String, button As String) As Action(Of Form)
        Return Sub(f)
                   Assert.Equal(caption, f.Text)
                   Click(f, button)
               End Sub
    End Function

    ''' <summary>Answers an input box with the given text (an empty text cancels, as the user would).</summary>
    Public Function TypeIn(text As String) As Action(Of Form)
        Return Sub(f)
                   If text = "" Then
                       Click(f, "Cancel")
                   Else
                       Find(Of TextBox)(f).Text = text
                       Click(f, "OK")
                   End If
               End Sub
    End Function

    Public Sub Click(f As Control, text As String)
        Dim b = Find(Of Button)(f, Function(x) x.Text.Replace("&", "") = text)
        b.PerformClick()
    End Sub

    Public Function Find(Of T As Control)(parent As Control, Optional match As Func(Of T, Boolean) = Nothing) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso (match Is Nothing OrElse match(DirectCast(c, T))) Then Return DirectCast(c, T)
            Dim inner = Find(Of T)(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>A fresh main window, shown, with the settings at their defaults and no saved lists.</summary>
    Public Function NewMain(Optional setup As Action = Nothing) As frmMain
        My.MyProject.Forms.frmMain = Nothing
        For Each d In {"config", "data"}
            If IO.Directory.Exists(IO.Path.Combine(Work, d)) Then IO.Directory.Delete(IO.Path.Combine(Work, d), True)
        Next
        My.Settings.Reload()
        My.Settings.autoupdate = False
        My.Settings.nnodonate = True
        My.Settings.firstrun = False
        If setup IsNot Nothing Then setup()
        My.Settings.Save()
        Dim m = My.MyProject.Forms.frmMain
        m.Show()
        Return m
    End Function
    ''' <summary>Runs action as if Shift were held: Mono's X11 driver keeps the key states in a table.</summary>
    Public Sub HoldShift(action As Action)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
        Dim x11 = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Dim keyboard = x11.GetField("Keyboard", flags).GetValue(Nothing)
        Dim keys = DirectCast(keyboard.GetType().GetField("key_state_table", flags).GetValue(keyboard), Byte())
        keys(&H10) = &H80
        Try
            action()
        Finally
            keys(&H10) = 0
        End Try
    End Sub

    ''' <summary>A fresh main window holding names.</summary>
    Public Function WithNames(ParamArray names() As String) As frmMain
        Dim m = NewMain()
        For Each n In names
            m.lvaddname(n, m.lvnames.Items.Count)
        Next
        Return m
    End Function

    Public Function Names(m As frmMain) As String()
        Return m.lvnames.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function
End Module
