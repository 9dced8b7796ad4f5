''' <summary>Connect and disconnect, the live monitor and the ECU commands, with the ECU stand-in.</summary>
<TestFixture()> Public Class LinkTests
    Inherits EcuFixture


    <Test()> Public Sub ConnectStartsTheLiveTimersAndDisconnectStopsThem()
        ConnectToEcu()
        Dim main As M3EXP = Forms.M3EXP
        ' AUTO sits first in the port list, ahead of the ports read from the registry, where
        ' StartEcu left only the ECU port.
        Assert.AreEqual("AUTO", main.PortID.Items(0))
        Assert.IsTrue(dtREP.co.PortOpen)
        Assert.AreEqual(EcuPort, dtREP.co.CommPort)
        Assert.IsTrue(main.Timer1.Enabled And main.CensVel.Enabled And main.ReadButton.Enabled)
        ' Only the start of the status line is compared with the translated word from GetWord.
        Assert.IsTrue(PumpUntil(Function() main.INTMON.Text.StartsWith(GetWord("Connected"))), "status")
        ' Unchecking the connect box is the only disconnect step; without any pumping, the port
        ' closes, both timers stop, reading is disabled and the status shows the disconnected
        ' word.
        main.connect.Checked = False
        Assert.IsFalse(dtREP.co.PortOpen)
        Assert.IsFalse(main.Timer1.Enabled Or main.CensVel.Enabled Or main.ReadButton.Enabled)
        Assert.AreEqual(GetWord("Disconnected"), main.INTMON.Text)
    End Sub

    <Test()> Public Sub AutoFindsTheEcuPort()
        Forms.M3EXP.Show()
        Forms.M3EXP.dcktimer.Enabled = True
        Assert.IsTrue(PumpUntil(Function() Forms.M3EXP.PortID.Items.Count > 1), "port list")
        ' Index 0 is AUTO; with only COM 7 in the registry, the search must settle on the ECU
        ' port.
        Forms.M3EXP.PortID.SelectedIndex = 0
        Forms.M3EXP.connect.Checked = True
        Assert.IsTrue(dtREP.co.PortOpen)
        Assert.AreEqual(EcuPort, dtREP.co.CommPort)
        Assert.IsTrue(Forms.M3EXP.Timer1.Enabled)
    End Sub

    <Test()> Public Sub AutoOnAMachineWithoutSerialPortsOpensNone()
        ' This removes the whole SERIALCOMM key; StopEcu in the teardown recreates it with
        ' CreateSubKey before putting the saved values back.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("HARDWARE\DEVICEMAP\SERIALCOMM")
        Forms.M3EXP.Show()
        Forms.M3EXP.dcktimer.Enabled = True
        ' The port timer switches itself off once the listing is done, so the test waits for that
        ' instead of for a second entry.
        Assert.IsTrue(PumpUntil(Function() Not Forms.M3EXP.dcktimer.Enabled), "port list")
        Forms.M3EXP.connect.Checked = True
        ' With no port found, the box stays on AUTO, and connecting neither opens a port nor
        ' starts Timer1.
        Assert.AreEqual("AUTO", Forms.M3EXP.PortID.Text)
        Assert.IsFalse(dtREP.co.PortOpen)
        Assert.IsFalse(Forms.M3EXP.Timer1.Enabled)
    End Sub

    <Test()> Public Sub LiveReadingsReachTheDialsAndLabels()
        ConnectToEcu()
        Dim main As M3EXP = Forms.M3EXP
        ' All four readings must be non-zero first, so the handler below compares a filled frame.
        Assert.IsTrue(PumpUntil(Function() RPM > 0 And TWat > 0 And TjPet > 0 And Mapv > 0), "readings")
        Dim seen As String = Nothing, shown As String = Nothing
        ' A tick handler added here runs right after the window's own, so both see the same readings.
        AddHandler main.Timer1.Tick, Sub()
                                         ' The expected texts come from the module values: RPM and
                                         ' RPM / 100 for the rev dial, TWat with °C, TjPet to one
                                         ' decimal, and Mapv to two decimals with " Bar" and as a
                                         ' plain number for the pressure dial.
                                         seen = String.Join("|", RPM, RPM / 100, TWat & "°C", Format(TjPet, "0.0"), Format(Mapv, "0.00") & " Bar", CDbl(Mapv))
                                         shown = String.Join("|", main.e_rpm.Text, main.contagiri.Needle.Value, main.etrid.Text, main.Labeltpet.Text, main.emap.Text, main.manometro_map.Needle.Value)
                                     End Sub
        ' seen is set only inside the handler, so this waits for the first tick after it was
        ' added.
        Assert.IsTrue(PumpUntil(Function() Not seen Is Nothing), "tick")
        Assert.AreEqual(seen, shown)
        ' Engine speed arrives in steps of 120; in ProtocolTests, a data byte of 25 gives 3000 and
        ' 20 gives 2400.
        Assert.AreEqual(0, RPM Mod 120)
        Assert.IsTrue(PumpUntil(Function() main.intmon2.Text.Contains(" fr/s")), "link speed")
        StringAssert.Contains("COM" & EcuPort, main.intmon2.Text)
    End Sub

    <Test()> Public Sub CommandsShowTheRedLedUntilTheEcuEchoesThem()
        ConnectToEcu()
        Dim main As M3EXP = Forms.M3EXP
        Assert.IsTrue(PumpUntil(Function() RPM > 0), "readings")
        main.Button1.PerformClick()
        Assert.AreEqual(45, dtREP.COMTX)
        Assert.AreEqual(Drawing.Color.Red, main.Button1.BackColor)
        Assert.IsTrue(PumpUntil(Function() dtREP.COMTX = 0), "echo")
        Assert.AreEqual(Drawing.Color.Gainsboro, main.Button1.BackColor)
        Assert.IsTrue(ecu.OnGas)
        Assert.IsTrue(PumpUntil(Function() dtREP.xgpls), "gas mode")
        main.Button5.PerformClick()
        Assert.AreEqual(16, dtREP.COMTX)
        Assert.IsTrue(PumpUntil(Function() dtREP.COMTX = 0), "echo")
        Assert.AreEqual(Drawing.Color.Gainsboro, main.Button5.BackColor)
        Assert.IsTrue(PumpUntil(Function() Not dtREP.xgpls), "petrol mode")
    End Sub
End Class

''' <summary>The rules of the protocol that the live readings rest on, fed byte by byte through the serial control.</summary>
<TestFixture(), RequiresSTA()> Public Class ProtocolTests
    <TestFixtureSetUp()> Public Sub OpenTheMainWindow()
        Forms.M3EXP.Show()
    End Sub

    <Test()> Public Sub FramesNeedTheSyncByteAndTheirMarkers()
        Using peer As New RawPeer()
            ' Frame sends the sync byte, the address, the marker 53, the data and 170; at address
            ' 157 each data count is 120 RPM.
            peer.Frame(157, 25)
            Assert.AreEqual(3000, RPM)
            Dim failed As Integer = FailedPack
            peer.Frame(157, 20)
            Assert.AreEqual(2400, RPM)
            ' The same bytes with 54 in the marker slot are refused: FailedPack rises by one and
            ' RPM stays 2400.
            peer.Send(&HA9, 157, 54, 10, 170)
            Assert.AreEqual(failed + 1, FailedPack)
            ' A lone byte that is not the sync byte also counts as a failed pack.
            peer.Send(&H11)
            Assert.AreEqual(failed + 2, FailedPack)
            Assert.AreEqual(2400, RPM)
        End Using
    End Sub

    <Test()> Public Sub ModeByteSetsPetrolOrGas()
        Using peer As New RawPeer()
            ' Address 137 carries the mode: 2 and &H35 leave gas set, &H84 gives petrol, and &HF0
            ' sets both xptgF and xPTGwF.
            peer.Frame(137, 2)
            Assert.IsTrue(dtREP.xgpls)
            Assert.IsFalse(dtREP.xpets)
            peer.Frame(137, &H35)
            Assert.IsTrue(dtREP.xgpls)
            peer.Frame(137, &H84)
            Assert.IsFalse(dtREP.xgpls)
            Assert.IsTrue(dtREP.xpets)
            peer.Frame(137, &HF0)
            Assert.IsTrue(dtREP.xptgF And dtREP.xPTGwF)
        End Using
    End Sub

    <Test()> Public Sub InstallYearMustLieBetween2003And2014()
        Using peer As New RawPeer()
            peer.Frame(117, 15)
            peer.Frame(118, 12)
            peer.Frame(119, 9)
            ' Addresses 117 to 119 give day, month and year, the year counted from 2000; 26 gives
            ' 2026, outside the range, so the date becomes "#" and "-" is shown.
            Assert.AreEqual("15/12/2009", dtREP.DATINST)
            peer.Frame(117, 15)
            peer.Frame(118, 12)
            peer.Frame(119, 26)
            Assert.AreEqual("#", dtREP.DATINST)
            Assert.AreEqual("-", Forms.M3EXP.instdt.Text)
        End Using
    End Sub

    <Test()> Public Sub BinarioSpreadsTheBitsLowestFirst()
        ' Bit 0 lands in index 0: 6 is binary 110, setting indices 1 and 2, and 129 is 128 + 1,
        ' setting indices 0 and 7.
        dtREP.Binario(6)
        CollectionAssert.AreEqual({False, True, True, False, False, False, False, False}, dtREP.Check_1)
        dtREP.Binario(129)
        CollectionAssert.AreEqual({True, False, False, False, False, False, False, True}, dtREP.Check_1)
        dtREP.Binario(0)
        CollectionAssert.AreEqual({False, False, False, False, False, False, False, False}, dtREP.Check_1)
    End Sub

    <Test()> Public Sub SetCharInStringReplacesOneCharacterOfTheCallersString()
        Dim text As String = "ABCDE"
        ' The caller's string is changed in place; position 2 counts from 1, so B becomes x.
        dtREP.SetCharInString(text, "x"c, 2, 5)
        Assert.AreEqual("AxCDE", text)
    End Sub

    <Test()> Public Sub GetVoltGivesWholeMillivolts()
        ' The scale is linear, with 255 as 5200: 5200 × 100 / 255 ≈ 2039.2 comes back as 2039.
        Assert.AreEqual(2039, GetVolt(100))
        Assert.AreEqual(5200, GetVolt(255))
    End Sub
End Class
