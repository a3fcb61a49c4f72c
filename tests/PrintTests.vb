''' <summary>
''' Tests printing from the Passwords window to the system's default printer, which writes each job
''' as a PDF. Printed begins the Print click, accepts the print dialog through AcceptPrint, and
''' finds the new PDF by its write time. It then extracts the PDF's text with pdftotext and deletes
''' the file. The test creates two batches of passwords, checks all but the first, and prints twice,
''' checking both outputs for the header lines, more than one page and each password's numbered
''' line.
''' </summary>
<Collection("PassX")>
Public Class PrintTests

    ' The printer is CUPS' default queue, cups-pdf, which writes each job as a PDF into ~/PDF.
    Private ReadOnly strPdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Public Sub New()
        Start()
        ' Creating the folder means GetFiles cannot throw before the printer has written its first
        ' PDF.
        Directory.CreateDirectory(strPdfFolder)
    End Sub

    ''' <summary>
    ''' Prints from the Passwords window, accepting the print dialog, and gives the text of the PDF
    ''' that the printer writes.
    ''' </summary>
    Private Function Printed() As String
        ' The start time is set one second back, so a PDF whose write time falls in the same
        ' second as the click still counts.
        Dim datStart As Date = Now.AddSeconds(-1)
        Dim datEnd As Date = Now.AddSeconds(60)
        Dim strNew As String = Nothing

        Begin(Sub() wndPasswords.bPrint.PerformClick())
        AcceptPrint(wndPasswords.pDialog)
        Finish()
        ' Polls every 250 ms for up to a minute for a PDF written since datStart; older PDFs in
        ' the folder are ignored.
        Do While strNew Is Nothing AndAlso Now < datEnd
            Thread.Sleep(250)
            strNew = Directory.GetFiles(strPdfFolder, "*.pdf").FirstOrDefault(Function(f) File.GetLastWriteTime(f) >= datStart)
        Loop
        Assert.NotNull(strNew)
        ' The file is found as soon as it appears, so this gives the printer time to finish
        ' writing it.
        Thread.Sleep(1000)
        Dim prcText As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & strNew & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Collapsing runs of spaces and tabs lets the assertions match lines such as "Password
        ' 001: " whatever spacing the layout produced.
        Printed = Text.RegularExpressions.Regex.Replace(prcText.StandardOutput.ReadToEnd(), "[ \t]+", " ")
        prcText.WaitForExit()
        File.Delete(strNew)
    End Function

    <Fact>
    Public Sub PrintWritesEveryCheckedPasswordOverPagesEachTime()
        ' Each run creates 60 uppercase passwords of length 10, so the list holds 60 and then 120,
        ' which shows that Create adds to the list.
        For intRun As Integer = 1 To 2
            Ui(Sub()
                   wndMain.tcOptions.SelectedIndex = 1
                   ' Uppercase only: the PDF's text gives lowercase ligatures such as fl as other characters.
                   wndMain.txtLength.Text = "10" : wndMain.txtNumber4.Text = "60" : wndMain.rbChrsUppercase.Checked = True
                   wndMain.bCreate.PerformClick()
               End Sub)
            Dim intCount As Integer = 60 * intRun
            WaitFor(Function() wndMain.bPasswords.Enabled AndAlso wndPasswords.clstPasswords.Items.Count = intCount)
        Next
        Dim iarShow As IAsyncResult = Begin(Sub() wndMain.bPasswords.PerformClick())
        Opened(Of FrmPasswords)()
        WaitFor(Function() wndPasswords.bPrint.Enabled)
        Dim strPasswords As String() = Ui(Function() wndPasswords.clstPasswords.Items.Cast(Of String)().ToArray())

        ' With nothing checked, Print shows a message box instead of the print dialog.
        Dim strNothing As String = Message(Sub() wndPasswords.bPrint.PerformClick())
        Ui(Sub()
               ' Item 0 stays unchecked, leaving 119 checked items, so its password must not
               ' appear in the printout.
               For intIndex As Integer = 1 To 119
                   wndPasswords.clstPasswords.SetItemChecked(intIndex, True)
               Next
           End Sub)
        Dim strFirst As String = Printed()
        Dim strSecond As String = Printed()
        Ui(Sub() wndPasswords.bClose.PerformClick())
        Finish(iarShow)

        Assert.StartsWith("You have not checked any passwords in the list.", strNothing)
        For Each strText As String In {strFirst, strSecond}
            Assert.Contains("Passwords saved: 119", strText)
            Assert.Contains("Passwords created by: " & Environment.UserName & vbLf, strText)
            Assert.Contains("Passwords created with: PassX", strText)
            ' pdftotext ends each page with a form feed, so one page splits into 2 pieces; more
            ' than 2 means at least two pages.
            Assert.True(strText.Split(ControlChars.FormFeed).Length > 2, "The list fits on one page.")
            Assert.DoesNotContain(strPasswords(0), strText)
            For intIndex As Integer = 1 To 119
                ' Each checked item at index n must appear exactly once as "Password " and n in
                ' three digits, for example "Password 001: " followed by the item at index 1.
                Assert.Single(Text.RegularExpressions.Regex.Matches(strText, Text.RegularExpressions.Regex.Escape("Password " & intIndex.ToString("000") & ": " & strPasswords(intIndex))))
            Next
        Next
    End Sub

End Class
