' An about dialog that fills its labels from the running assembly's file version and mirrors the
' main window's always-on-top setting. Each link closes the dialog and then hands the address to
' the shell helpers in modWindows.
Option Compare Text
Public Class FrmAbout
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub FrmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This keeps the dialog from sitting behind a main window that is set to stay on top.
        If wndMain.TopMost Then Me.TopMost = True
        lblVersion.Text = "Version " & _
          FileVersionInfo.GetVersionInfo( _
          System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & _
          "." & _
          FileVersionInfo.GetVersionInfo( _
          System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart
        lblBuild.Text = "Build #" & _
          FileVersionInfo.GetVersionInfo( _
          System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart

        ' A non-empty test note is appended to the version label after " - ".
        If Not strTestInfo = "" Then
            lblVersion.Text = lblVersion.Text & " - " & strTestInfo
        End If
    End Sub

    Private Sub llWebsite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llWebsite.LinkClicked
        MyBase.Close()
        Call windows_OpenWebsite(Me, "http://www.valretia.com/", internet_LoadStyle.Maximized)
    End Sub

    Private Sub llEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEmail.LinkClicked
        MyBase.Close()
        ' The mail address comes from the link label's own text, and the subject is fixed.
        Call windows_OpenEmail(Me, llEmail.Text, "PassX", internet_LoadStyle.Normal)
    End Sub
End Class
