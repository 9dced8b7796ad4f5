''' <summary>Writing the ECU identity from the identity box, and the first init of a blank ECU.</summary>
<TestFixture()> Public Class IdentityTests
    Inherits EcuFixture


    ''' <summary>
    ''' Reads count EEPROM bytes starting at address, one character per byte, so a space-padded name
    ''' area can be compared directly with a string.
    ''' </summary>
    Private Function Stored(ByVal address As Integer, ByVal count As Integer) As String
        Return New String(Enumerable.Range(address, count).Select(Function(a) ChrW(ecu.Eeprom(a))).ToArray())
    End Function

    ''' <summary>
    ''' Clearing the registered user makes the splash screen ask for one. The name typed there must
    ''' reach the blank ECU as installer in bytes 224-239, padded to 16 with spaces, along with
    ''' today's day, month and two-digit year in bytes 241-243.
    ''' </summary>
    <Test()> Public Sub ABlankEcuGetsTheNewlyRegisteredUserAsInstallerAndTodaysDate()
        Dim savedUser As String = RegisteredUser()
        SetRegisteredUser(Nothing)
        Dim splash As New SplashScreen()
        Try
            splash.Show()
            Assert.IsTrue(PumpUntil(Function() splash.GroupBox1.Visible), "registration box")
            splash.TextBox1.Text = "Nuovo Utente"
            splash.Button1.PerformClick()
            ConnectToEcu()
            ' "Init!" in intmon2 marks the start of the first init. The main form stays disabled
            ' until the init ends, and the wait for that gets a limit of 30.
            Assert.IsTrue(PumpUntil(Function() Forms.M3EXP.intmon2.Text = "Init!"), "first init")
            Assert.IsFalse(Forms.M3EXP.Enabled)
            Assert.IsTrue(PumpUntil(Function() Forms.M3EXP.Enabled, 30), "init done")
            ' instll shows the installer as read back from the ECU, so this waits for the new name
            ' to make the round trip, not merely to be sent.
            Assert.IsTrue(PumpUntil(Function() Forms.M3EXP.instll.Text = "Nuovo Utente    "), "read back")
            Assert.AreEqual("Nuovo Utente    ", Stored(224, 16))
            CollectionAssert.AreEqual({Now.Day, Now.Month, Now.Year - 2000}, {ecu.Eeprom(241), ecu.Eeprom(242), ecu.Eeprom(243)})
        Finally
            ' The user is restored in Finally so that a failed assertion does not leave later
            ' tests without the registered user.
            SetRegisteredUser(savedUser)
            splash.Dispose()
        End Try
    End Sub

    <Test()> Public Sub AnInstallerOfSpacesGetsNoFirstInit()
        ' Sixteen spaces count as an installer that is already set, so connecting must not start a
        ' first init.
        Store(224, Space(16))
        ' The copy is taken before connecting, so any write made while reading would show up in
        ' the byte-for-byte comparison at the end.
        Dim before As Byte() = CType(ecu.Eeprom.Clone(), Byte())
        ConnectAndRead()
        ' Pumping gives a first init time to begin, so the checks below mean something when none
        ' appears.
        Pump(1)
        Assert.AreNotEqual("Init!", Forms.M3EXP.intmon2.Text)
        Assert.IsTrue(Forms.M3EXP.Enabled)
        CollectionAssert.AreEqual(before, ecu.Eeprom)
    End Sub

    <Test()> Public Sub TheIdentityBoxWritesSerialInstallerAndDate()
        Store(224, "Old Fitter      ")
        ConnectAndRead()
        Dim main As M3EXP = Forms.M3EXP
        main.Button4.PerformClick()
        Dim box As UploaderX = Forms.UploaderX
        Assert.IsTrue(box.Visible)
        ' The box opens with the installer that the main form read from the ECU.
        Assert.AreEqual(main.instll.Text, dtREP.TextBox2.Text)
        dtREP.TextBox1.Text = "SN42"
        dtREP.TextBox2.Text = "Officina Uno"
        ' TextBox3 takes the date as DDMMYY: "010209" is stored as bytes 1, 2, 9 and reads back as
        ' "1/2/2009".
        dtREP.TextBox3.Text = "010209"
        ' idck and iddt choose whether the serial and the date are written. Both are on here and
        ' both are off in the second pass.
        dtREP.idck.Checked = True
        dtREP.iddt.Checked = True
        dtREP.Button1.PerformClick()
        Assert.IsTrue(PumpUntil(Function() main.intmon2.Text = "DO IT!", 30), "written")
        ' The serial is padded with spaces to fill its 8 bytes at 248-255.
        Assert.IsTrue(PumpUntil(Function() main.serno.Text = "SN42    "), "read back")
        Assert.AreEqual("SN42    ", Stored(248, 8))
        Assert.AreEqual("Officina Uno    ", Stored(224, 16))
        CollectionAssert.AreEqual({1, 2, 9}, {ecu.Eeprom(241), ecu.Eeprom(242), ecu.Eeprom(243)})
        Assert.AreEqual("1/2/2009", main.instdt.Text)

        box.Close()
        Assert.IsFalse(box.Visible)
        main.Button4.PerformClick()
        dtREP.TextBox1.Text = "ZZ99"
        dtREP.TextBox2.Text = "Second"
        dtREP.TextBox3.Text = "311210"
        ' With both boxes off, only the installer is written. The serial and date keep the first
        ' pass's values, and "ZZ99" and "311210" are ignored.
        dtREP.idck.Checked = False
        dtREP.iddt.Checked = False
        dtREP.Button1.PerformClick()
        Assert.IsTrue(PumpUntil(Function() main.instll.Text = "Second          ", 30), "installer only")
        Assert.AreEqual("SN42    ", Stored(248, 8))
        CollectionAssert.AreEqual({1, 2, 9}, {ecu.Eeprom(241), ecu.Eeprom(242), ecu.Eeprom(243)})
    End Sub
End Class
