''' <summary>
''' Drives the diary's forms and settings through xUnit tests: the constructor resets the settings,
''' each test opens windows through the shared default form instances and clicks their buttons, then
''' checks what was shown or saved. Modal dialogs and message boxes would block a test, so Answer
''' queues replies that a timer hands to each new modal window; the timer ticks inside the message
''' loop those dialogs run. Starts runs the startup password check the same way and reports whether
''' the program would go on. Settings.Reload after an action reads back what Save wrote, not only
''' what is held in memory.
''' </summary>
Public Class DiaryTests
    Implements IDisposable

    ''' <summary>
    ''' Default instances: once a form is closed and disposed, the next read gives a new one, which
    ''' is how a test reopens the main window.
    ''' </summary>
    Private ReadOnly Forms As Global.iDiary.My.MyProject.MyForms = Global.iDiary.My.MyProject.Forms
    Private ReadOnly Settings As Global.iDiary.My.MySettings = Global.iDiary.My.Settings
    Private ReadOnly Clickers As New List(Of Timer)
    ''' <summary>
    ''' A dialog closed after ShowDialog is hidden, not disposed, and leaves OpenForms, so it is
    ''' kept here for Dispose to release.
    ''' </summary>
    Private ReadOnly Answered As New List(Of Form)

    Public Sub New()
        'Every test starts from a new diary
        Settings.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clickers.ForEach(Sub(Clicker) Clicker.Dispose())
        ' Windows still open and windows that were answered are both disposed, so no form outlives
        ' its test.
        Application.OpenForms.Cast(Of Form).Concat(Answered).ToList().ForEach(Sub(Window) Window.Dispose())
    End Sub

    ''' <summary>
    ''' Answers the modal windows that open next, a step each: types what follows "=" into the
    ''' window's box, then clicks the button named before it, or closes the window when none is.
    ''' Returns their captions.
    ''' </summary>
    Private Function Answer(ByVal ParamArray Steps() As String) As List(Of String)
        ' Steps are used in order, one for each modal window.
        Dim Left As New Queue(Of String)(Steps)
        Dim Captions As New List(Of String)
        Dim Done As New List(Of Form)
        Dim Clicker As New Timer With {.Interval = 50}
        Clickers.Add(Clicker)
        AddHandler Clicker.Tick,
            Sub()
                ' Takes the last listed modal window that this call has not answered yet.
                Dim Window As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(F) F.Modal AndAlso Not Done.Contains(F))
                ' Until a window appears each tick just waits; once every step is used this timer
                ' does nothing more.
                If Window Is Nothing OrElse Left.Count = 0 Then Return
                ' "OK=s3cret" gives "OK" and "s3cret"; "Close" gives one part, so nothing is
                ' typed. The limit of 2 keeps any later "=" in the typed text.
                Dim Parts() As String = Split(Left.Dequeue(), "=", 2)
                If Parts.Length = 2 Then Window.Controls.OfType(Of TextBox).First().Text = Parts(1)
                ' No button with that text leaves Target as Nothing, and the window is then closed
                ' instead of clicked.
                Dim Target As Button = Window.Controls.OfType(Of Button).FirstOrDefault(Function(B) B.Text = Parts(0))
                ' Marked before the click runs, so the next tick does not answer the same window
                ' while it is closing.
                Done.Add(Window)
                Answered.Add(Window)
                Captions.Add(Window.Text)
                ' Posted rather than run here, so a click that opens another modal window runs
                ' from the message loop after this tick has returned.
                Window.BeginInvoke(New MethodInvoker(Sub() If Target Is Nothing Then Window.Close() Else Target.PerformClick()))
            End Sub
        Clicker.Start()
        ' Fills as windows are answered; a test reads it after the action.
        Return Captions
    End Function

    'Runs the start's password check, answering its windows; True when the diary opens
    Private Function Starts(ByVal ParamArray Steps() As String) As Boolean
        Dim Start As New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))
        ' Replies are queued first, since the check blocks in InputBox or ShowDialog.
        Answer(Steps)
        ' The handler is called directly; it reads the same shared settings as the forms.
        Call New Global.iDiary.My.MyApplication().MyApplication_Startup(Nothing, Start)
        Return Not Start.Cancel
    End Function

    Private Function OpenOptions(ByVal Tab As String) As Options
        Forms.iDiaryMain.Show()
        Forms.iDiaryMain.OpenOptions.PerformClick()
        Forms.Options.TabControl1.SelectedTab = Forms.Options.TabControl1.TabPages(Tab)
        Return Forms.Options
    End Function

    <Fact>
    Public Sub CryptIsItsOwnInverse()
        ' Covers both ends of the printable range, "!" and "~", and spaces, which Crypt leaves as
        ' they are.
        Dim Text As String = "Ann: 0123 !""#$%&'()*+,-./<=>?@[\]^_`{|}~"
        Assert.Equal(Text, Functions.Crypt(Functions.Crypt(Text)))
        ' The stored flag must not read as the plain word.
        Assert.NotEqual("True", Functions.Crypt("True"))
        Assert.NotEqual("False", Functions.Crypt("False"))
    End Sub

    <Fact>
    Public Sub StartOpensTheMainWindowWithTheStoredAuthor()
        Settings.StoredName = Functions.Crypt("Ann")
        Assert.True(Starts())
        Forms.iDiaryMain.Show()
        Assert.Equal("Ann", Forms.iDiaryMain.Author.Text)
    End Sub

    <Fact>
    Public Sub EntriesComeBackForTheirDayAndClosingKeepsTheShownOne()
        Dim Main As iDiaryMain = Forms.iDiaryMain
        Main.Show()
        ' The line break is typed as CrLf; ShowEntry turns the stored line feeds back into CrLf.
        Main.Entry.Text = "Today" & vbCrLf & "more"
        Main.SaveEntry.PerformClick()
        ' Picking a day never saved shows an empty entry.
        Main.DateTimePicker1.Value = Date.Today.AddDays(-1)
        Assert.Equal("", Main.Entry.Text)
        Main.Author.Text = "Bob"
        Main.Entry.Text = "Yesterday"
        Main.SaveEntry.PerformClick()
        Main.Entry.Text = "Yesterday, changed"
        ' FormClosing stores the shown text, replacing the "Yesterday" saved just before.
        Main.Close()
        Settings.Reload()

        Main = Forms.iDiaryMain
        Main.Show()
        Assert.Equal("Today" & vbCrLf & "more", Main.Entry.Text)
        Main.DateTimePicker1.Value = Date.Today.AddDays(-1)
        Assert.Equal("Bob", Main.Author.Text)
        Assert.Equal("Yesterday, changed", Main.Entry.Text)
    End Sub

    <Fact>
    Public Sub OptionsDisablesTheMainWindowUntilClosedAndShowsTheStoredState()
        Dim Options As Options = OpenOptions("Password")
        Assert.False(Forms.iDiaryMain.Enabled)
        Assert.NotNull(Options.Icon)
        Assert.True(Options.Enable.Visible)
        ' Or on Booleans is False only when all three are False.
        Assert.False(Options.Disable.Visible Or Options.Change.Visible Or Options.Delete.Enabled)
        Options.Close()
        Assert.True(Forms.iDiaryMain.Enabled)

        ' Both values are set before Options opens again, so the second state is read on load.
        Settings.PasswordEnabled = Functions.Crypt("True")
        Settings.StoredName = Functions.Crypt("Ann")
        Options = OpenOptions("Password")
        Assert.False(Options.Enable.Visible)
        Assert.True(Options.Disable.Visible And Options.Change.Visible And Options.Delete.Enabled)
    End Sub

    <Fact>
    Public Sub SetAuthorIsStoredEncryptedAndTypedInAtTheNextStart()
        Dim Options As Options = OpenOptions("Features")
        Assert.False(Options.SetName.Enabled)
        Options.TextBox1.Text = "Ann"
        Assert.True(Options.SetName.Enabled)
        Assert.Same(Options.SetName, Options.AcceptButton)
        ' Queued before the click, which is expected to show a message box.
        Answer("OK")
        Options.SetName.PerformClick()
        Options.Close()
        ' Closing the main window stores its entry and saves the settings.
        Forms.iDiaryMain.Close()
        Settings.Reload()

        ' Only the encrypted name is saved.
        Assert.NotEqual("Ann", Settings.StoredName)
        Forms.iDiaryMain.Show()
        Assert.Equal("Ann", Forms.iDiaryMain.Author.Text)
    End Sub

    <Fact>
    Public Sub DisableAuthorClearsTheName()
        Settings.StoredName = Functions.Crypt("Ann")
        Dim Options As Options = OpenOptions("Features")
        Answer("OK")
        Options.Delete.PerformClick()
        Settings.Reload()

        Assert.False(Options.Delete.Enabled)
        Assert.Equal("", Settings.StoredName)
    End Sub

    <Fact>
    Public Sub AuthorHelpExplains()
        Dim Seen As List(Of String) = Answer("OK")
        OpenOptions("Features").Button2.PerformClick()
        Assert.Equal({"Automatic Author"}, Seen)
    End Sub

    <Fact>
    Public Sub EnablePasswordLeadsToTheDialogAndTheStartAsksForIt()
        Dim Main As iDiaryMain = Forms.iDiaryMain
        Dim Options As Options = OpenOptions("Password")
        Answer("OK")
        Options.Enable.PerformClick()
        Settings.Reload()

        Assert.Equal("NotChosen", Settings.PasswordEnabled)
        ' Enable is expected to close the main window and Options and to show ChangePassword.
        Assert.True(Main.IsDisposed And Options.IsDisposed And Forms.ChangePassword.Visible)
        Forms.ChangePassword.TextBox1.Text = "s3cret"
        Answer("OK")
        Forms.ChangePassword.OK.PerformClick()

        Assert.True(Forms.iDiaryMain.Visible)
        Assert.True(Starts("OK=s3cret"))
        ' "OK=wrong" answers the InputBox; "OK" answers the "Wrong password." box that follows.
        Assert.False(Starts("OK=wrong", "OK"))
    End Sub

    <Fact>
    Public Sub PasswordNotChosenIsChosenFirstAtTheStart()
        Settings.PasswordEnabled = "NotChosen"
        ' "Close" matches no button, so ChangePassword closes with no password; the flag stays
        ' "NotChosen", whose Crypt is not "True", so the start is cancelled.
        Assert.False(Starts("Close"))
        ' The second "OK" answers the success box; the encrypted "True" then lets the start go on.
        Assert.True(Starts("OK=s3cret", "OK"))
    End Sub

    <Fact>
    Public Sub EmptyPasswordIsRefused()
        Dim Seen As List(Of String) = Answer("OK")
        Forms.ChangePassword.Show()
        Forms.ChangePassword.OK.PerformClick()
        Assert.Equal({"No password"}, Seen)
        ' The reset default is expected to decrypt to "False" and to stay so after an empty
        ' password.
        Assert.Equal("False", Functions.Crypt(Settings.PasswordEnabled))
    End Sub

    <Fact>
    Public Sub ChangePasswordReplacesTheOldOne()
        Settings.PasswordEnabled = Functions.Crypt("True")
        Settings.Pass = Functions.Crypt("old")
        OpenOptions("Password").Change.PerformClick()
        Forms.ChangePassword.TextBox1.Text = "new"
        Answer("OK")
        Forms.ChangePassword.OK.PerformClick()

        Assert.False(Starts("OK=old", "OK"))
        Assert.True(Starts("OK=new"))
    End Sub

    <Fact>
    Public Sub DisablePasswordClearsItAndTheStartAsksNothing()
        Settings.PasswordEnabled = Functions.Crypt("True")
        Settings.Pass = Functions.Crypt("old")
        Dim Options As Options = OpenOptions("Password")
        Answer("OK")
        Options.Disable.PerformClick()
        Settings.Reload()

        ' The flag is saved encrypted, like the "True" one.
        Assert.Equal(Functions.Crypt("False"), Settings.PasswordEnabled)
        Assert.Equal("", Settings.Pass)
        Assert.True(Options.Enable.Visible)
        Assert.False(Options.Disable.Visible Or Options.Change.Visible)
        Assert.True(Starts())
    End Sub

    <Fact>
    Public Sub DeleteAllDataAsksAndResetsEverything()
        Settings.StoredName = Functions.Crypt("Ann")
        Settings.PasswordEnabled = Functions.Crypt("True")
        Dim Main As iDiaryMain = Forms.iDiaryMain
        Main.Show()
        Main.Entry.Text = "Dear diary"
        Main.SaveEntry.PerformClick()
        Dim Options As Options = OpenOptions("Data")
        ' Refusing the question must leave the name and the shown entry as they were.
        Answer("No")
        Options.Button1.PerformClick()
        Assert.Equal("Ann", Functions.Crypt(Settings.StoredName))
        Assert.Equal("Dear diary", Main.Entry.Text)

        ' "Yes" confirms the question; "OK" answers the box that follows.
        Answer("Yes", "OK")
        Options.Button1.PerformClick()
        Settings.Reload()
        Assert.True(Main.IsDisposed And Forms.iDiaryMain.Visible)
        ' The joined text is empty only when all three are empty.
        Assert.Equal("", Forms.iDiaryMain.Entry.Text & Forms.iDiaryMain.Author.Text & Settings.StoredName)
        Assert.Equal("False", Functions.Crypt(Settings.PasswordEnabled))
    End Sub

End Class
