''' <summary>What the main window loads when it opens.</summary>
<TestFixture(), RequiresSTA()> Public Class MainWindowStartTests
    <SetUp()> Public Sub FreshStart()
        ' Without init.ini and with Italiano set, each test starts from the built-in preferences;
        ' setting the default form to Nothing makes the next access build a new window.
        File.Delete(Path.Combine(ProgramDir, "init.ini"))
        LangFile = "Italiano"
        Forms.M3EXP = Nothing
        Forms.M3EXP.Show()
    End Sub

    <TearDown()> Public Sub CloseWindow()
        Forms.M3EXP.Dispose()
        ' Closing the window in a test writes init.ini, so it is removed again.
        File.Delete(Path.Combine(ProgramDir, "init.ini"))
    End Sub

    <Test()> Public Sub ChoosingALanguageRecaptionsTheWindow()
        Dim main As M3EXP = Forms.M3EXP
        CollectionAssert.AreEquivalent(New String() {"English", "Italiano"}, main.ComboBox2.Items)
        Assert.AreEqual("Connetti", main.connect.Text)
        ' Selecting a language recaptions the window at once, and the status strip and LangFile
        ' follow.
        main.ComboBox2.SelectedItem = "English"
        Assert.AreEqual("Connect", main.connect.Text)
        Assert.AreEqual("Serial number", main.Label15.Text)
        Assert.AreEqual("English", main.ToolStripStatusLabel3.Text)
        Assert.AreEqual("English", LangFile)
    End Sub

    <Test()> Public Sub PreferencesComeBackOnTheNextStart()
        Forms.M3EXP.ComboBox2.SelectedItem = "English"
        Forms.M3EXP.CheckBox3.Checked = False
        Forms.M3EXP.RadioButton1.Checked = True
        ' Closing writes the preferences; LangFile is then reset, so the English seen below can
        ' only come from init.ini.
        Forms.M3EXP.Close()
        LangFile = "Italiano"
        Forms.M3EXP = Nothing
        Forms.M3EXP.Show()
        Assert.AreEqual("English", Forms.M3EXP.ComboBox2.SelectedItem)
        Assert.AreEqual("Connect", Forms.M3EXP.connect.Text)
        Assert.IsFalse(Forms.M3EXP.CheckBox3.Checked)
        Assert.IsTrue(Forms.M3EXP.CheckBox4.Checked)
        Assert.IsTrue(Forms.M3EXP.RadioButton1.Checked)
    End Sub

    <Test()> Public Sub ChosenCalibrationFilesFeedTheConversions()
        Dim wide As String = Path.Combine(ProgramDir, "Pressure Sensors", "Wide.dec_ps")
        ' The file goes into the Pressure Sensors folder before the window is rebuilt, so Wide
        ' appears in the list.
        File.WriteAllLines(wide, {"#DEC2001 Pressure Sensor Module", "5.0", "0.00159", "0"})
        Try
            Forms.M3EXP.Dispose()
            Forms.M3EXP = Nothing
            Forms.M3EXP.Show()
            Dim main As M3EXP = Forms.M3EXP
            ' Picking Standard first makes Wide a real change of selection, so its handler loads
            ' the file.
            main.ComboBox4.SelectedItem = "Standard"
            main.ComboBox4.SelectedItem = "Wide"
            Assert.AreEqual("Wide", SPFile)
            ' With Wide, 1.0 bar maps to 39 counts and back; Standard maps it to 77.
            Assert.AreEqual(39, GetADCValFromPress(1.0))
            Assert.AreEqual(1.0, GetPressFromADCVal(39), 0.001)
            main.ComboBox4.SelectedItem = "Standard"
            Assert.AreEqual(77, GetADCValFromPress(1.0))
        Finally
            File.Delete(wide)
        End Try
        ' Temperature converts both ways, with 50 °C as 104, and a count of 250 reads as 0.
        Assert.AreEqual(104, SetTemp(50))
        Assert.AreEqual(50, GetTemp(104))
        Assert.AreEqual(0, GetTemp(250))
        Assert.AreEqual(120, TempMax)
        Assert.AreEqual(8000, RPMmax)
    End Sub

    <Test()> Public Sub DiagramLabelsNameTheFolderFiles()
        Assert.AreEqual("Wiring diagram.png", Forms.M3EXP.scl1.Text)
        Assert.AreEqual("", Forms.M3EXP.scl2.Text)
    End Sub

    <Test()> Public Sub GetWordSplitsOnTheLastHashAndMatchesTheWholeKey()
        LangFile = "English"
        ' Keys match whole: "Ga" finds nothing though "Gas" exists, and an unknown key also gives
        ' an empty string.
        Assert.AreEqual("Gas", GetWord("Gas"))
        Assert.AreEqual("Gas ms", GetWord("GasTime"))
        Assert.AreEqual("", GetWord("Ga"))
        Assert.AreEqual("", GetWord("NoSuchKey"))
    End Sub

    <Test()> Public Sub AFileWithAWrongHeaderIsRejected()
        Dim wrong As String = Path.Combine(ProgramDir, "Pressure Sensors", "Wrong.dec_ps")
        File.WriteAllLines(wrong, {"#Some other module", "1", "1", "1"})
        Try
            Using answer As New DialogAnswerer()
                ImpostaParametriSensorePressione("Wrong")
                ' A wrong header raises one message box and leaves the current calibration, so 1.0
                ' bar still gives 77.
                Assert.AreEqual(1, answer.Answered, "message box")
            End Using
            Assert.AreEqual(77, GetADCValFromPress(1.0))
        Finally
            File.Delete(wrong)
        End Try
    End Sub
End Class
