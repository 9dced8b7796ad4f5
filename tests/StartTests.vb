''' <summary>The splash, the registration and the main window's close.</summary>
<TestFixture(), RequiresSTA()> Public Class StartTests
    Private savedUser As String

    <SetUp()> Public Sub SaveUser()
        ' The registered user lives in the registry, so it is saved and put back around each test;
        ' putting back Nothing deletes the key.
        savedUser = RegisteredUser()
    End Sub

    <TearDown()> Public Sub RestoreUser()
        SetRegisteredUser(savedUser)
    End Sub

    <Test()> Public Sub RegisteredUserGetsTheMainWindowAndClosingSavesThePreferences()
        SetRegisteredUser("Fitter One")
        Dim ini As String = Path.Combine(ProgramDir, "init.ini")
        File.Delete(ini)
        Dim splash As New SplashScreen()
        splash.Show()
        ' For a known user, the splash runs its bar to 100, hides itself, sets utente from the
        ' registry and opens the main window.
        Assert.IsTrue(PumpUntil(Function() Forms.M3EXP.Visible), "main window")
        Assert.AreEqual(100, splash.pbspla.Value)
        Assert.IsFalse(splash.Visible)
        Assert.AreEqual("Fitter One", utente)
        Forms.M3EXP.Close()
        ' Closing the main window writes init.ini with its header line first.
        Assert.IsTrue(File.Exists(ini))
        Assert.AreEqual("#Init File", File.ReadAllLines(ini)(0))
        splash.Dispose()
    End Sub

    <Test()> Public Sub NewUserRegistersThenGetsTheMainWindow()
        SetRegisteredUser(Nothing)
        Dim splash As New SplashScreen()
        splash.Show()
        ' With no user, the splash shows the registration box and keeps the main window hidden
        ' until Button1 stores the typed name.
        Assert.IsTrue(PumpUntil(Function() splash.GroupBox1.Visible), "registration box")
        Assert.IsFalse(Forms.M3EXP.Visible)
        splash.TextBox1.Text = "New Fitter"
        splash.Button1.PerformClick()
        Assert.AreEqual("New Fitter", RegisteredUser())
        Assert.IsTrue(Forms.M3EXP.Visible)
        Forms.M3EXP.Close()
        splash.Dispose()
    End Sub

    <Test()> Public Sub CancelOnTheRegistrationBoxEnds()
        SetRegisteredUser(Nothing)
        Dim splash As New SplashScreen()
        splash.Show()
        Assert.IsTrue(PumpUntil(Function() splash.GroupBox1.Visible), "registration box")
        ' Button2 disposes the splash at once and leaves no user in the registry.
        splash.Button2.PerformClick()
        Assert.IsTrue(splash.IsDisposed)
        Assert.IsNull(RegisteredUser())
    End Sub
End Class
