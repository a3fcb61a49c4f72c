''' <summary>
''' Tests how the program starts and exits. A fresh start writes default settings and folders, and a
''' document path given as an argument is opened. Exit asks about an unsaved document and writes
''' settings that the next start reads back. Opening from the recent-files menu is tested too. Each
''' test instance uses its own temporary .pxf path. The final test runs two copies of the program as
''' separate processes and uses xdotool to find their windows by title and answer the second copy's
''' box.
''' </summary>
<Collection("PassX")>
Public Class StartTests

    ''' <summary>
    ''' A new GUID per test instance keeps the tests from sharing a document file.
    ''' </summary>
    Private ReadOnly strDocument As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".pxf")

    <Fact>
    Public Sub StartCreatesSettingsAndANewDocument()
        ' Start() deletes settings.ini first, so what follows checks the defaults that the program
        ' writes.
        Start()

        Assert.StartsWith("; PassX Settings:", File.ReadAllText(strSettings))
        Assert.True(Directory.Exists(strFolder & "Updates") AndAlso Directory.Exists(strFolder & "Documents"))
        Assert.Equal("PassX - [Untiled]", Ui(Function() wndMain.Text))
        Assert.True(Ui(Function() wndMain.rbMixture.Checked AndAlso wndMain.chkCIncludeLetters.Checked AndAlso wndMain.rbStringLeave.Checked AndAlso wndMain.rbWordFirst.Checked))
        Assert.Equal(60, wndMain.intMaxPasswords)
    End Sub

    <Fact>
    Public Sub StartOpensTheDocumentGivenAsArgument()
        ' A document holding only a BuildFromString section; its String value should appear in
        ' txtString.
        File.WriteAllText(strDocument, "[BuildFromString]" & vbCrLf & "String=hello world" & vbCrLf)

        ' False starts from new settings; the path is passed after "PassX.exe" as the program's
        ' argument.
        Start(False, strDocument)

        Assert.Equal("PassX - [" & Path.GetFileName(strDocument) & "]", Ui(Function() wndMain.Text))
        Assert.Equal("hello world", Ui(Function() wndMain.txtString.Text))
    End Sub

    <Fact>
    Public Sub ExitAsksThenSavesSettingsThatTheNextStartReadsBack()
        Start()
        Ui(Sub()
               wndMain.wndSaveDocument(strDocument)
               wndMain.Left = 123 : wndMain.Top = 45
               wndMain.rbUppercase.Checked = True : wndMain.chkCIncludeNumbers.Checked = True : wndMain.rbStringOpposite.Checked = True
               wndMain.rbWordEnd.Checked = True : wndMain.chkShowPasswords.Checked = True : wndMain.tcOptions.SelectedIndex = 2
           End Sub)

        ' Answering No keeps the program running: Stopped waits its full 10 seconds and must
        ' return False.
        Assert.StartsWith("You have not saved the open document.", Message(Sub() wndMain.bExit.PerformClick(), "No"))
        Assert.False(Stopped())
        ' Answering Yes lets the program close, and it then writes its settings, including the
        ' window position.
        Message(Sub() wndMain.bExit.PerformClick(), "Yes")
        Assert.True(Stopped())

        Dim strSaved As String = File.ReadAllText(strSettings)
        Assert.Contains("Left=123", strSaved)
        Assert.Contains("Top=45", strSaved)
        ' True keeps the settings.ini just written, so the new run restores the position and
        ' options.
        Start(True)
        Assert.Equal(New Point(123, 45), Ui(Function() wndMain.Location))
        Assert.True(Ui(Function() wndMain.rbUppercase.Checked AndAlso wndMain.chkCIncludeNumbers.Checked AndAlso wndMain.rbStringOpposite.Checked AndAlso wndMain.rbWordEnd.Checked AndAlso wndMain.chkShowPasswords.Checked))
    End Sub

    <Fact>
    Public Sub RecentFilesMenuOpensItsDocumentsAndDropsAMissingOne()
        Dim strMissing As String = strDocument & ".gone"
        File.WriteAllText(strDocument, "[BuildFromSettings]" & vbCrLf & "Length=12" & vbCrLf)
        File.Delete(strSettings)
        ' Entry 1 names a file that does not exist. Entry 2 ends in a null character that the
        ' assertions below expect to be gone from the menu text.
        File.WriteAllText(strSettings, "; PassX Settings:" & vbCrLf & vbCrLf & "[RecentFilenames]" & vbCrLf & "Filename1=" & strMissing & vbCrLf & "Filename2=" & strDocument & vbNullChar & vbCrLf)
        ' True keeps the hand-written settings instead of deleting them.
        Start(True)

        Dim mnuEntries As ToolStripItem() = Ui(Function() wndMain.mnuRecentFilenames.DropDownItems.Cast(Of ToolStripItem)().ToArray())
        Assert.Equal({strMissing, strDocument}, mnuEntries.Select(Function(m) m.Text))
        Assert.Equal({"RecentFilename1", "RecentFilename2"}, mnuEntries.Select(Function(m) m.Name))

        ' Opening an existing document shows no box, so Message sees the call end without one and
        ' returns Nothing.
        Assert.Null(Message(Sub() mnuEntries(1).PerformClick()))
        Assert.Equal("PassX - [" & Path.GetFileName(strDocument) & "]", Ui(Function() wndMain.Text))
        Assert.Equal("12", Ui(Function() wndMain.txtLength.Text))

        ' A missing document brings up a message and is dropped from the menu, leaving only the
        ' real document.
        Assert.StartsWith("It has been detected the recent filename you are trying to open does not exist.", Message(Sub() mnuEntries(0).PerformClick()))
        Assert.Equal({strDocument}, Ui(Function() wndMain.mnuRecentFilenames.DropDownItems.Cast(Of ToolStripItem)().Select(Function(m) m.Text).ToArray()))
    End Sub

    <Fact>
    Public Sub ASecondCopyIsRefused()
        ' The in-process window has the same "PassX - [Untiled]" title, and xdotool would find it
        ' instead of the copy's window.
        Quit()
        Dim strCopy As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(strCopy)
        ' The copy gets the program and its files named PassX.exe*, plus the System.*.dll
        ' libraries beside it.
        For Each strFile As String In Directory.GetFiles(strFolder, "PassX.exe*").Concat(Directory.GetFiles(strFolder, "System.*.dll"))
            File.Copy(strFile, Path.Combine(strCopy, Path.GetFileName(strFile)))
        Next
        ' Mono names other Mono processes "mono-sgen"; through a copy of its binary named PassX
        ' the copies find each other, as the start command runs them.
        File.Copy(Run("readlink", "-f /usr/bin/mono"), Path.Combine(strCopy, "PassX"))
        Run("chmod", "+x " & Path.Combine(strCopy, "PassX"))

        Dim prcFirst As Process = Process.Start(Path.Combine(strCopy, "PassX"), Path.Combine(strCopy, "PassX.exe"))
        Try
            ' xdotool --sync waits until a window with the title exists; timeout stops it after 20
            ' seconds. The second copy starts only once the first shows its window.
            Run("timeout", "20 xdotool search --sync --name ""^PassX - \[Untiled\]$""")
            Dim prcSecond As Process = Process.Start(Path.Combine(strCopy, "PassX"), Path.Combine(strCopy, "PassX.exe"))
            ' The first output line is the box's window id, which the next command focuses before
            ' pressing Return.
            Dim strBox As String = Run("timeout", "20 xdotool search --sync --name ""^PassX Already Running$""")
            Run("xdotool", "windowfocus --sync " & strBox & " key Return")

            ' The second copy must end within 10 seconds of the box being answered, while the
            ' first keeps running.
            Assert.True(prcSecond.WaitForExit(10000))
            Assert.False(prcFirst.HasExited)
        Finally
            ' The first copy is killed in every case and awaited, so its files are released before
            ' the folder is deleted.
            prcFirst.Kill()
            prcFirst.WaitForExit()
            Directory.Delete(strCopy, True)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the program to completion and returns the first non-empty line it writes, or Nothing if
    ''' it writes none. Output is read in full before WaitForExit, so a full pipe cannot stall the
    ''' child process.
    ''' </summary>
    Private Function Run(ByVal strProgram As String, ByVal strArguments As String) As String
        Dim psiRun As New ProcessStartInfo(strProgram, strArguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim prcRun As Process = Process.Start(psiRun)
        Dim strOutput As String = prcRun.StandardOutput.ReadToEnd()

        prcRun.WaitForExit()
        Return strOutput.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()
    End Function

End Class
