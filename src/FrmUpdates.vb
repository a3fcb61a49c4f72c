' A wizard form that checks for a newer release of the program and then offers the download. The
' version and build of the running file are read on load. When the user moves past the start page,
' an update file is fetched and its values are compared with the running ones. Three panels act as
' pages, and one of them is shown at a time. bNext acts according to whichever panel is visible.
Option Compare Text
Option Explicit On
Imports System.Diagnostics
Imports System.Windows.Forms
Public Class FrmUpdates
    ''' <summary>
    ''' Version and build of the running executable, filled on load and compared against the
    ''' downloaded values.
    ''' </summary>
    Dim strVersion As String
    Dim strBuild As String
    Dim strDescription As String

    ''' <summary>
    ''' Values read from the downloaded update file by wndOpenUpdateFile; each is empty when its key
    ''' is absent.
    ''' </summary>
    Dim strNEW_Version As String
    Dim strNEW_Build As String
    Dim strNEW_Description As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Reads the "Value" key of three sections, each defaulting to an empty string, stores them in
    ''' the strNEW_ fields and shows them on the available page's labels.
    ''' </summary>
    Private Sub wndOpenUpdateFile(ByRef strFilename As String)
        Dim iniFile As New clsINI
        iniFile.Filename = strFilename

        strNEW_Version = iniFile.Read("Version", "Value", "")
        strNEW_Build = iniFile.Read("Build", "Value", "")
        strNEW_Description = iniFile.Read("Beta Version", "Value", "")

        lblNewVersion.Text = strNEW_Version
        lblNewBuild.Text = strNEW_Build
        lblNewDiscription.Text = strNEW_Description
    End Sub

    Private Sub FrmUpdates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mirrors the main window's always-on-top setting so this dialog is not hidden behind it.
        If wndMain.TopMost = True Then
            Me.TopMost = True
        End If

        pStart.Visible = True
        pAvailable.Visible = False
        pFinish.Visible = False

        strVersion = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart
        strBuild = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart
        strDescription = strTestInfo

        ' Enter triggers bNext and Esc triggers bClose.
        Me.AcceptButton = bNext
        Me.CancelButton = bClose
    End Sub

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub llHomepage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llHomepage.LinkClicked
        Me.Close()
        Call windows_OpenWebsite(Me, "http://www.valretia.com/", internet_LoadStyle.Maximized)
    End Sub

    ''' <summary>
    ''' Returns to the start page and restores the Next caption, so the next click reruns the whole
    ''' check.
    ''' </summary>
    Private Sub bBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBack.Click
        pStart.Visible = True
        pAvailable.Visible = False
        pFinish.Visible = False

        bBack.Enabled = False

        bNext.Text = "&Next »"
    End Sub

    Private Sub bNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNext.Click
        Try
            'Start
            If pStart.Visible = True Then
                ' All buttons stay disabled while the check runs so it cannot be started twice or
                ' interrupted.
                bNext.Enabled = False
                bClose.Enabled = False

                bBack.Enabled = False

                Call Directory_Create(My.Application.Info.DirectoryPath & "\Updates")
                ' Clears any earlier copy before downloading a fresh one.
                Call File_Delete(My.Application.Info.DirectoryPath & "\Updates\passxupdate.upd")

                ' Without a connection the wizard skips straight to the finish page.
                If windows_isNetConnected() = False Then
                    bNext.Text = "&Finish"
                    pStart.Visible = False
                    pAvailable.Visible = False
                    pFinish.Visible = True

                    bBack.Enabled = True
                    bNext.Enabled = True
                    bClose.Enabled = True

                    Exit Sub
                End If

                Call File_Download("http://www.valretia.com/updates/passxupdate.upd", My.Application.Info.DirectoryPath & "\Updates\passxupdate.upd", False)
                Call wndOpenUpdateFile(My.Application.Info.DirectoryPath & "\Updates\passxupdate.upd")

                ' Version and build compare as one version number, so running 1.2 build 40, a file
                ' with 1.2 build 41 or with 1.3 build 0 is offered. Empty or non-numeric text makes
                ' Version throw, so such a value lands in the Catch and ends on the finish page.
                If New Version(strNEW_Version & "." & strNEW_Build) > New Version(strVersion & "." & strBuild) AndAlso strNEW_Build <> "" AndAlso strBuild <> "" AndAlso strNEW_Version <> "" AndAlso strVersion <> "" Then
                    bNext.Text = "&Download »"
                    pStart.Visible = False
                    pAvailable.Visible = True
                    pFinish.Visible = False

                    bBack.Enabled = True
                    bNext.Enabled = True
                    bClose.Enabled = True
                Else
                    bNext.Text = "&Finish"
                    pStart.Visible = False
                    pAvailable.Visible = False
                    pFinish.Visible = True

                    bBack.Enabled = True
                    bNext.Enabled = True
                    bClose.Enabled = True

                End If
                ' Leaving here is required, otherwise the page checks below would see the panel
                ' just shown and immediately download or close.
                Exit Sub
            End If
            'Download
            If pAvailable.Visible = True Then
                ' Opens the archive in the browser rather than downloading it within the program,
                ' then closes the wizard.
                Call windows_OpenWebsite(Me, "http://www.valretia.com/downloads/passx.zip", internet_LoadStyle.Maximized)
                Me.Close()

                Exit Sub
            End If
            'Finish
            If pFinish.Visible = True Then
                Me.Close()

                Exit Sub
            End If
        Catch ex As Exception
            ' Any failure during the check ends on the finish page with every button re-enabled,
            ' so the dialog is never left with its buttons disabled.
            bNext.Text = "&Finish"
            pStart.Visible = False
            pAvailable.Visible = False
            pFinish.Visible = True

            bBack.Enabled = True
            bNext.Enabled = True
            bClose.Enabled = True
        End Try
    End Sub
End Class
