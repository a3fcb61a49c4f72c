''' <summary>
''' Tests the Help menu against the shared program, which each test's constructor restarts with
''' fresh settings. The shared constructor runs an HTTP server thread on a free loopback port,
''' serving a temporary folder. It sets http_proxy to that port, so update checks are answered from
''' that folder. It also points BROWSER at a script that appends every address handed to it to a
''' file, which AddressOpened waits for and reads back.
''' </summary>
<Collection("PassX")>
Public Class HelpTests

    ' The update server is the stand-in, serving a folder of the test's own, reached as the proxy.
    Private Shared ReadOnly strServed As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private Shared ReadOnly strOpened As String = Path.Combine(strServed, "opened.txt")

    Shared Sub New()
        ' Binding to port 0 lets the system choose a free port; the listener is stopped at once so
        ' that Serve can bind the same port.
        Dim tcpFree As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        tcpFree.Start()
        Dim intPort As Integer = CType(tcpFree.LocalEndpoint, Net.IPEndPoint).Port
        tcpFree.Stop()

        Directory.CreateDirectory(Path.Combine(strServed, "updates"))
        ' As a background thread, the server never keeps the test process alive after the tests
        ' end.
        Dim thrServer As New Thread(Sub() PassX.UpdateServer.modUpdateServer.Serve(strServed, intPort)) With {.IsBackground = True}
        thrServer.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & intPort & "/")
        ' Where no desktop runs, xdg-open hands an address to $BROWSER, here one that notes it down.
        File.WriteAllText(Path.Combine(strServed, "browser.sh"), "echo ""$1"" >> """ & strOpened & """" & vbLf)
        Environment.SetEnvironmentVariable("BROWSER", "sh " & Path.Combine(strServed, "browser.sh"))
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test gets a newly started program and no
    ''' address recorded by an earlier test.
    ''' </summary>
    Public Sub New()
        Start()
        File.Delete(strOpened)
    End Sub

    ''' <summary>
    ''' Polls every 100 ms for up to 10 seconds, then waits 200 ms more so the script's write is
    ''' complete. If no address was opened, ReadAllText throws and fails the test; Trim drops the
    ''' script's trailing newline.
    ''' </summary>
    Private Function AddressOpened() As String
        Dim datEnd As Date = Now.AddSeconds(10)

        Do Until File.Exists(strOpened) OrElse Now > datEnd
            Thread.Sleep(100)
        Loop
        Thread.Sleep(200)
        Return File.ReadAllText(strOpened).Trim()
    End Function

    <Theory>
    <InlineData("1.0", "1", 0, True)>
    <InlineData("1.1", "0", 0, True)>
    <InlineData("1.0", "1", 200000, True)>
    <InlineData("1.0", "0", 0, False)>
    <InlineData("1.0", Nothing, 0, False)>
    Public Sub CheckForUpdatesOffersOnlyANewerVersionOrBuild(ByVal strVersion As String, ByVal strBuild As String, ByVal intNotes As Integer, ByVal bOffered As Boolean)
        ' The program reports version 1.0 build 0, so build 1 or version 1.1 counts as newer,
        ' 1.0/0 does not, and a missing file offers nothing.
        Dim strUpdate As String = Path.Combine(strServed, "updates", "passxupdate.upd")
        File.Delete(strUpdate)
        ' The file starts with a comment line of intNotes dashes, followed by the Version, Build
        ' and Beta Version sections.
        If strBuild IsNot Nothing Then
            File.WriteAllText(strUpdate, "; " & New String("-"c, intNotes) & vbCrLf & "[Version]" & vbCrLf & "Value=" & strVersion & vbCrLf & "[Build]" & vbCrLf & "Value=" & strBuild & vbCrLf & "[Beta Version]" & vbCrLf & "Value=Beta 2" & vbCrLf)
        End If

        ' The menu item opens the updates window modally, so the click is begun rather than
        ' awaited, and Opened polls until the window shows.
        Dim iarShow As IAsyncResult = Begin(Sub() wndMain.mnuCheckForUpdates.PerformClick())
        Dim wndUpdates As FrmUpdates = Opened(Of FrmUpdates)()
        Ui(Sub() wndUpdates.bNext.PerformClick())

        Assert.Equal(bOffered, Ui(Function() wndUpdates.pAvailable.Visible))
        Assert.Equal(Not bOffered, Ui(Function() wndUpdates.pFinish.Visible))
        ' For "1.0", "1" the three labels join to "1.0 1 Beta 2"; with no file, all three are
        ' empty and the trimmed join is "".
        Assert.Equal(If(strBuild Is Nothing, "", strVersion & " " & strBuild & " Beta 2"), Ui(Function() wndUpdates.lblNewVersion.Text & " " & wndUpdates.lblNewBuild.Text & " " & wndUpdates.lblNewDiscription.Text).Trim())
        Ui(Sub() wndUpdates.bNext.PerformClick())
        Finish(iarShow)
        ' Only an offered update opens an address; otherwise AddressOpened would time out and
        ' throw.
        If bOffered Then Assert.Equal("http://www.valretia.com/downloads/passx.zip", AddressOpened())
    End Sub

    <Fact>
    Public Sub ReportBugHandsItsAddressOn()
        Ui(Sub() wndMain.mnuReportBug.PerformClick())

        Assert.Equal("mailto:bugs@vendor.example?SUBJECT=PassX Bug Report", AddressOpened())
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndBuild()
        Dim iarShow As IAsyncResult = Begin(Sub() wndMain.mnuAboutApp.PerformClick())
        Dim wndAbout As FrmAbout = Opened(Of FrmAbout)()

        Assert.Equal("Version 1.0 - Beta 1", Ui(Function() wndAbout.lblVersion.Text))
        Assert.Equal("Build #0", Ui(Function() wndAbout.lblBuild.Text))
        Ui(Sub() wndAbout.bClose.PerformClick())
        Finish(iarShow)
    End Sub

    <Fact>
    Public Sub DisclaimerAndAboutWindowsShowTheirMessages()
        ' Message begins the click, answers the box with OK, and returns the box's text.
        Assert.StartsWith("Passwords that are generated using this software are not the responsbility of Valretia.", Message(Sub() wndMain.mnuSoftwareDisclaimer.PerformClick()))
        Assert.StartsWith("Windows", Message(Sub() wndMain.mnuAboutWindows.PerformClick()))
    End Sub

End Class
