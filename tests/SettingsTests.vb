''' <summary>Reading and writing the ECU's settings, the setup options and the defaults.</summary>
<TestFixture()> Public Class SettingsTests
    Inherits EcuFixture

    <SetUp()> Public Sub PrepareTheEcu()
        File.Delete(Path.Combine(ProgramDir, "defaults.def"))
        ' The base SetUp runs first, so the window shown here is new; the padded 16-character name
        ' gives a known installer.
        Store(224, "Fitter          ")
        Forms.M3EXP.Show()
    End Sub

    <TearDown()> Public Sub DropTheDefaults()
        File.Delete(Path.Combine(ProgramDir, "defaults.def"))
    End Sub

    <Test()> Public Sub AReadShowsTheEcuSettingsAndIdentityAndLogsTheConnection()
        Store(248, "AB123456")
        Store(224, "Fitter Two      ")
        ' Bytes 241 to 243 hold day, month and year.
        ecu.Eeprom(241) = 15 : ecu.Eeprom(242) = 6 : ecu.Eeprom(243) = 9
        ecu.Eeprom(1) = CByte(SetTemp(50))
        ecu.Eeprom(2) = 250
        ' In these tests, option byte 16 holds ssound as 1, presscomm as 2, LSC index 2 as 16, LSC
        ' index 1 as 32 and acommp as 128.
        ecu.Eeprom(16) = 1 + 2 + 32
        ecu.Eeprom(17) = 77
        ecu.Eeprom(18) = 0
        ' 77 counts shows as 1.0 in compresst; byte 19 shows as its excess over 1.0 bar, so 1.5
        ' appears in tacp as 0.5.
        ecu.Eeprom(19) = CByte(GetADCValFromPress(1.5))
        Dim logs As String = Path.Combine(ProgramDir, "Logs", "Connections")
        ' Clearing the folder leaves room for exactly one connection log, named after the serial.
        If Directory.Exists(logs) Then Directory.Delete(logs, True)
        ConnectAndRead()
        Dim main As M3EXP = Forms.M3EXP
        Assert.AreEqual("AB123456", main.serno.Text)
        Assert.AreEqual("Fitter Two      ", main.instll.Text)
        Assert.AreEqual("15/6/2009", main.instdt.Text)
        Assert.AreEqual(EcuStandIn.Ecu.HardwareVersion, main.HWV.Text)
        Assert.AreEqual(EcuStandIn.Ecu.FirmwareVersion, main.FWV.Text)
        Assert.AreEqual("50", main.ts.Text)
        Assert.IsTrue(main.tcomm.Checked And main.ts.Visible)
        Assert.IsFalse(main.acomm.Checked)
        Assert.IsTrue(main.ssound.Checked And main.presscomm.Checked)
        Assert.IsFalse(main.deccomm.Checked Or main.acommp.Checked)
        Assert.AreEqual(1, main.LSC.SelectedIndex)
        Assert.AreEqual("1.0", main.compresst.Text)
        Assert.AreEqual("0.5", main.tacp.Text)
        Dim logFiles As String() = Directory.GetFiles(logs)
        Assert.AreEqual(1, logFiles.Length)
        StringAssert.Contains("AB123456", Path.GetFileName(logFiles(0)))
        StringAssert.Contains("ECU : AB123456", File.ReadAllText(logFiles(0)))
        ' Disconnecting appends the closing line to the same log.
        main.connect.Checked = False
        StringAssert.Contains("Session closed", File.ReadAllText(logFiles(0)))
    End Sub

    <Test()> Public Sub AWriteStoresTheSixParametersAndReadsThemBack()
        ConnectAndRead()
        Dim main As M3EXP = Forms.M3EXP
        main.tcomm.Checked = True
        main.ts.Text = "45"
        main.acomm.Checked = False
        main.presscomm.Checked = True
        main.compresst.Text = "1.2"
        main.acommp.Checked = True
        main.tacp.Text = "0.6"
        main.ssound.Checked = False
        main.LSC.SelectedIndex = 2
        main.WriteButton.PerformClick()
        ' The write can take up to 30 seconds here; eupp stands at 100 when it ends.
        Assert.IsTrue(PumpUntil(Function() Not dtREP.UPLOADSTART.Enabled And Not dtREP.eeupframe, 30), "write")
        Assert.AreEqual(100, eupp, 0.01)
        ' The program reads back after writing, so the boxes below show what the ECU holds.
        Assert.IsTrue(PumpUntil(Function() Not main.Timer2.Enabled And Not main.Timer3.Enabled And main.HWV.Text <> "-"), "read back")
        Assert.AreEqual(SetTemp(45), ecu.Eeprom(1))
        Assert.AreEqual(250, ecu.Eeprom(2))
        ' 2 + 128 + 16 is presscomm, acommp and LSC index 2; ssound off adds nothing.
        Assert.AreEqual(2 + 128 + 16, ecu.Eeprom(16))
        Assert.AreEqual(GetADCValFromPress(1.2), ecu.Eeprom(17))
        ' Byte 19 holds 1.6, which is 1.0 plus tacp's 0.6, not compresst's 1.2 plus 0.6.
        Assert.AreEqual(GetADCValFromPress(1.6), ecu.Eeprom(19))
        Assert.AreEqual("45", main.ts.Text)
        Assert.AreEqual("1.2", main.compresst.Text)
        Assert.AreEqual("0.6", main.tacp.Text)
        Assert.IsFalse(main.acomm.Checked Or main.ssound.Checked)
        Assert.AreEqual(2, main.LSC.SelectedIndex)
    End Sub

    <Test()> Public Sub SetupBoxesShowTheirValuesAndBuildTheOptionByte()
        Dim main As M3EXP = Forms.M3EXP
        main.tcomm.Checked = True
        Assert.IsTrue(main.ts.Visible And main.ts.Enabled)
        main.tcomm.Checked = False
        ' Unchecking tcomm hides ts and sets Tswap to 250.
        Assert.IsFalse(main.ts.Visible)
        Assert.AreEqual(250, Tswap)
        main.presscomm.Checked = True
        ' presscomm and deccomm exclude each other: checking one clears the other and swaps
        ' compresst for comdepresst.
        main.deccomm.Checked = True
        Assert.IsFalse(main.presscomm.Checked)
        Assert.IsTrue(main.comdepresst.Visible And Not main.compresst.Visible)
        main.presscomm.Checked = True
        Assert.IsFalse(main.deccomm.Checked)
        main.presscomm.Checked = False
        main.ssound.Checked = True
        Assert.AreEqual(GetWord("Active"), main.ssound.Text)
        main.acommp.Checked = True
        main.LSC.SelectedIndex = 1
        ' usbyte rebuilds usst from the boxes: ssound 1, acommp 128 and LSC index 1 as 32 give
        ' 161; with no LSC selection, 129 remains.
        main.usbyte()
        Assert.AreEqual(1 + 128 + 32, usst)
        main.LSC.SelectedIndex = -1
        main.usbyte()
        Assert.AreEqual(1 + 128, usst)
    End Sub

    <Test()> Public Sub DefaultsAreSavedAndRestored()
        Dim main As M3EXP = Forms.M3EXP
        main.tcomm.Checked = True
        main.ts.Text = "35"
        main.presscomm.Checked = True
        main.compresst.Text = "0.9"
        main.tacp.Text = "0.4"
        main.Button6.PerformClick()
        Assert.IsTrue(File.Exists(Path.Combine(ProgramDir, "defaults.def")))
        main.tcomm.Checked = False
        main.presscomm.Checked = False
        main.ts.Text = "60"
        main.compresst.Text = "1.4"
        ' After the boxes are changed and DefTs zeroed, only reloading with CaricaDef and applying
        ' with Button7 can bring back 35, 0.9 and 0.4.
        DefTs = 0
        CaricaDef()
        main.Button7.PerformClick()
        Assert.IsTrue(main.tcomm.Checked And main.presscomm.Checked)
        Assert.AreEqual("35", main.ts.Text)
        Assert.AreEqual("0.9", main.compresst.Text)
        Assert.AreEqual("0.4", main.tacp.Text)
    End Sub

    <Test()> Public Sub PressureCountsClampAtZero()
        Assert.AreEqual(0, GetADCValFromPress(0))
        Assert.AreEqual(0, GetADCValFromPress(-2))
        ' Zero and negative pressures give 0 counts, and a count converted to pressure and back
        ' stays the same.
        Assert.AreEqual(GetADCValFromPress(1.5), GetADCValFromPress(GetPressFromADCVal(GetADCValFromPress(1.5))))
    End Sub

    <Test()> Public Sub AnUnacknowledgedByteRestartsTheFourByteSequence()
        UPLOADTYPEID = False
        dtREP.eeupframe = False
        eunob = 24
        dtREP.EEUPStep = 0
        ' DATOTX is set to 256 before each step that should advance.
        dtREP.DATOTX = 256
        dtREP.EADD = 17
        dtREP.EDT = 99
        dtREP.eeup_protocol()
        Assert.AreEqual(12, dtREP.DATOTX)
        ' Calling again while DATOTX still holds the sent 12 restarts: the step returns to 0 and
        ' 12 goes out again.
        dtREP.eeup_protocol()
        Assert.AreEqual(0, dtREP.EEUPStep)
        Assert.AreEqual(12, dtREP.DATOTX)
        Dim expected As Integer
        ' With 256 before each step, the four steps send 12, the address 17, 15 and the data 99,
        ' and then EEUPFLAG is cleared.
        For Each expected In {12, 17, 15, 99}
            dtREP.DATOTX = 256
            dtREP.eeup_protocol()
            Assert.AreEqual(expected, dtREP.DATOTX)
        Next
        Assert.IsFalse(dtREP.EEUPFLAG)
        Forms.PPI.Close()
    End Sub
End Class
