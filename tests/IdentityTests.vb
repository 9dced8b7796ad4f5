''' <summary>J7, J8: writing the ECU identity from the identity box, and the first init of a blank ECU.</summary>
<TestFixture()> Public Class IdentityTests
    Inherits EcuFixture


    Private Function Stored(ByVal address As Integer, ByVal count As Integer) As String
        Return New String(Enumerable.Range(address, count).Select(Function(a) ChrW(ecu.Eeprom(a))).ToArray())
    End Function

    <Test()> Public Sub ABlankEcuGetsTheUserAsInstallerAndTodaysDate()
        utente = "Fitter Three"
        ConnectToEcu()
        Assert.IsTrue(PumpUntil(Function() Forms.M3EXP.intmon2.Text = "Init!"), "first init")
        Assert.IsFalse(Forms.M3EXP.Enabled)
        Assert.IsTrue(PumpUntil(Function() Forms.M3EXP.Enabled, 30), "init done " & Stored(224, 16) & " " & dtREP.dateupflag & dtREP.instdtupflag & dtREP.EEUPFLAG & " " & dtREP.DATOTX & " " & StringUploadString.Length)
        Assert.IsTrue(PumpUntil(Function() Forms.M3EXP.instll.Text = "Fitter Three    "), "read back")
        Assert.AreEqual("Fitter Three    ", Stored(224, 16))
        CollectionAssert.AreEqual({Now.Day, Now.Month, Now.Year - 2000}, {ecu.Eeprom(241), ecu.Eeprom(242), ecu.Eeprom(243)})
    End Sub

    <Test()> Public Sub TheIdentityBoxWritesSerialInstallerAndDate()
        Store(224, "Old Fitter      ")
        ConnectToEcu()
        Dim main = Forms.M3EXP
        Assert.IsTrue(PumpUntil(Function() Not main.Timer3.Enabled And main.HWV.Text <> "-"), "first read")
        main.Button4.PerformClick()
        Dim box = Forms.UploaderX
        Assert.IsTrue(box.Visible)
        Assert.AreEqual(main.instll.Text, dtREP.TextBox2.Text)
        dtREP.TextBox1.Text = "SN42"
        dtREP.TextBox2.Text = "Officina Uno"
        dtREP.TextBox3.Text = "010209"
        dtREP.idck.Checked = True
        dtREP.iddt.Checked = True
        dtREP.Button1.PerformClick()
        Assert.IsTrue(PumpUntil(Function() main.intmon2.Text = "DO IT!", 30), "written")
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
        dtREP.idck.Checked = False
        dtREP.iddt.Checked = False
        dtREP.Button1.PerformClick()
        Assert.IsTrue(PumpUntil(Function() main.instll.Text = "Second          ", 30), "installer only")
        Assert.AreEqual("SN42    ", Stored(248, 8))
        CollectionAssert.AreEqual({1, 2, 9}, {ecu.Eeprom(241), ecu.Eeprom(242), ecu.Eeprom(243)})
    End Sub
End Class
