''' <summary>The report form after a read, its saved file and its printed page.</summary>
<TestFixture()> Public Class ReportTests
    Inherits EcuFixture

    <Test()> Public Sub TheReportShowsTheEcuAndIsSavedAndPrinted()
        ' The serial at 248 and the installer name at 224 are stored before connecting, so the
        ' first read shows them.
        Store(248, "RP000777")
        Store(224, "Reporter")
        ConnectToEcu()
        Dim main As M3EXP = Forms.M3EXP
        Assert.IsTrue(PumpUntil(Function() Not main.Timer3.Enabled And main.serno.Text = "RP000777"), "read")
        main.Button2.PerformClick()
        Dim report As rapp = Forms.rapp
        Assert.IsTrue(report.Visible)
        Assert.AreEqual(main.Label15.Text & " : RP000777", report.Label1.Text)
        StringAssert.Contains(main.HWV.Text, report.Label4.Text)
        report.TextBox1.Text = "Checked after install"
        report.TextBox2.Text = "Small van"
        report.TextBox3.Text = "AB 123 CD"
        Dim folder As String = Path.Combine(ProgramDir, "Logs", "Reports")
        ' Clearing the folder leaves exactly one saved file, named after the serial, to inspect.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        report.SaveButton.PerformClick()
        Dim files As String() = Directory.GetFiles(folder)
        Assert.AreEqual(1, files.Length)
        StringAssert.Contains("RP000777", files(0))
        Dim lines As String() = File.ReadAllLines(files(0))
        CollectionAssert.Contains(lines, report.Label1.Text)
        CollectionAssert.Contains(lines, report.Label10.Text)
        CollectionAssert.Contains(lines, report.Label12.Text & " : Small van")
        CollectionAssert.Contains(lines, report.Label14.Text & " : Checked after install")

        ' The preview controller renders pages to images instead of a printer, while
        ' DialogAnswerer accepts the print dialog.
        Dim preview As New Drawing.Printing.PreviewPrintController()
        main.PrintDocument1.PrintController = preview
        Using answer As New DialogAnswerer()
            report.PrintButton.PerformClick()
            Assert.AreEqual(1, answer.Answered, "print dialog")
        End Using
        Dim pages As Drawing.Printing.PreviewPageInfo() = preview.GetPreviewPageInfo()
        Assert.AreEqual(1, pages.Length)
        Dim page As Drawing.Bitmap = New Drawing.Bitmap(pages(0).Image)
        Dim inked As Integer = 0
        ' Every fourth pixel in both directions is sampled; a sample counts as ink when it is not
        ' transparent and its red is below 128.
        For y As Integer = 0 To page.Height - 1 Step 4
            For x As Integer = 0 To page.Width - 1 Step 4
                If page.GetPixel(x, y).A > 0 And page.GetPixel(x, y).R < 128 Then inked += 1
            Next
        Next
        Assert.Greater(inked, 50, "text drawn")
        report.Close()
    End Sub
End Class
