''' <summary>J15: the report form after a read, its saved file and its printed page.</summary>
<TestFixture()> Public Class ReportTests
    Inherits EcuFixture

    <Test()> Public Sub TheReportShowsTheEcuAndIsSavedAndPrinted()
        Store(248, "RP000777")
        Store(224, "Reporter")
        ConnectToEcu()
        Dim main = Forms.M3EXP
        Assert.IsTrue(PumpUntil(Function() Not main.Timer3.Enabled And main.serno.Text = "RP000777"), "read")
        main.Button2.PerformClick()
        Dim report = Forms.rapp
        Assert.IsTrue(report.Visible)
        Assert.AreEqual(main.Label15.Text & " : RP000777", report.Label1.Text)
        StringAssert.Contains(main.HWV.Text, report.Label4.Text)
        report.TextBox1.Text = "Checked after install"
        report.TextBox2.Text = "Small van"
        report.TextBox3.Text = "AB 123 CD"
        Dim folder As String = Path.Combine(ProgramDir, "Logs", "Reports")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        report.SaveButton.PerformClick()
        Dim files = Directory.GetFiles(folder)
        Assert.AreEqual(1, files.Length)
        StringAssert.Contains("RP000777", files(0))
        Dim lines = File.ReadAllLines(files(0))
        CollectionAssert.Contains(lines, report.Label1.Text)
        CollectionAssert.Contains(lines, report.Label10.Text)
        CollectionAssert.Contains(lines, report.Label12.Text & " : Small van")
        CollectionAssert.Contains(lines, report.Label14.Text & " : Checked after install")

        Using page As New Drawing.Bitmap(850, 1100)
            Using g = Drawing.Graphics.FromImage(page)
                g.Clear(Drawing.Color.White)
                PrintReport(main.PrintDocument1, New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(50, 50, 750, 1000), New Drawing.Rectangle(0, 0, 850, 1100), main.PrintDocument1.DefaultPageSettings))
            End Using
            Dim inked As Integer = 0
            For y = 0 To page.Height - 1 Step 4
                For x = 0 To page.Width - 1 Step 4
                    If page.GetPixel(x, y).R < 128 Then inked += 1
                Next
            Next
            Assert.Greater(inked, 50, "text drawn")
        End Using
        report.Close()
    End Sub
End Class
