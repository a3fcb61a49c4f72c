' Holds main-form handlers for menu commands and menu hints: one centres the form on the primary
' screen's working area, one undoes the last edit in the focused text box, and one sends a bug
' report through a helper from the imported modWindows module. A timer polls which menu entry is
' highlighted, shows a one-line description in the status label and records in bMenuMessageShown
' whether such a hint is current.
Imports PassX.modWindows


Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form



#Region "Menu Text..."


    ''' <summary>
    ''' Subtracts half the form's size from half the working area, which excludes the taskbar. "/"
    ''' gives a Double that is rounded when stored, e.g. width 1920 and form 801 give 960 - 400.5 =
    ''' 559.5, stored as 560.
    ''' </summary>
    Private Sub mnuCentreWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCentreWindow.Click
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
    End Sub

    ''' <summary>
    ''' Both copies of the Undo command share this handler, so the two menus behave alike.
    ''' </summary>
    Private Sub mnuUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUndo.Click, mnuUndo2.Click
        ' Undo acts only when the focused control is a TextBox; with any other control focused,
        ' the click does nothing.
        If TypeOf Me.ActiveControl Is TextBox Then
            Dim TextBoxActive As TextBox = Me.ActiveControl

            TextBoxActive.Undo()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every timer tick rather than on hover events, so the hint follows the highlight for
    ''' as long as the timer runs.
    ''' </summary>
    Private Sub tmrMenuText_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrMenuText.Tick
        ' The first Selected item in this chain wins. Commands are tested before the top-level
        ' File, Edit, Window and Help entries, so an item highlighted inside an open menu takes
        ' precedence over its parent heading.
        If mnuNew.Selected Then
            slblMenuText.Text = "Create a new password document."
            bMenuMessageShown = True
        ElseIf mnuOpen.Selected Then
            slblMenuText.Text = "Open an existing document."
            bMenuMessageShown = True
        ElseIf mnuSave.Selected Then
            slblMenuText.Text = "Save the current document."
            bMenuMessageShown = True
        ElseIf mnuSaveAs.Selected Then
            slblMenuText.Text = "Save all of the settings used to a new document."
            bMenuMessageShown = True
        ElseIf mnuRecentFilenames.Selected Then
            slblMenuText.Text = "Open a recent file."
            bMenuMessageShown = True
        ElseIf mnuPreferences.Selected Then
            slblMenuText.Text = "Show the options available in PassX.."
            bMenuMessageShown = True
        ElseIf mnuExit.Selected Then
            slblMenuText.Text = "Exit PassX."
            bMenuMessageShown = True
        ElseIf mnuUndo.Selected Or mnuUndo2.Selected Then
            slblMenuText.Text = "Un-does any changes made in the current field."
            bMenuMessageShown = True
        ElseIf mnuCut.Selected Or mnuCut2.Selected Then
            slblMenuText.Text = "Copies and removes the selected data from the current field."
            bMenuMessageShown = True
        ElseIf mnuCopy.Selected Or mnuCopy2.Selected Then
            slblMenuText.Text = "Copies the selected data from the current field."
            bMenuMessageShown = True
        ElseIf mnuPaste.Selected Or mnuPaste2.Selected Then
            slblMenuText.Text = "Pastes the data in the clipboard into the current field"
            bMenuMessageShown = True
        ElseIf mnuInsert.Selected Or mnuInsert2.Selected Then
            slblMenuText.Text = "Inserts a special character into the current field."
            bMenuMessageShown = True
        ElseIf mnuSelectAll.Selected Or mnuSelectAll2.Selected Then
            slblMenuText.Text = "Selects all of the data in the current field."
            bMenuMessageShown = True
        ElseIf mnuAlwaysOnTop.Selected Then
            slblMenuText.Text = "Make this window stay on top of all other open windows/programs."
            bMenuMessageShown = True
        ElseIf mnuBuildFromRandom.Selected Then
            slblMenuText.Text = "Open the section:  Build From Random."
            bMenuMessageShown = True
        ElseIf mnuBuildFromSettings.Selected Then
            slblMenuText.Text = "Open the section:  Build From Settings."
            bMenuMessageShown = True
        ElseIf mnuBuildFromString.Selected Then
            slblMenuText.Text = "Open the section:  Build From String."
            bMenuMessageShown = True
        ElseIf mnuBuildFromWords.Selected Then
            slblMenuText.Text = "Open the section:  Build From Words."
            bMenuMessageShown = True
        ElseIf mnuCentreWindow.Selected Then
            slblMenuText.Text = "Centres this window on the screen."
            bMenuMessageShown = True
        ElseIf mnuReportBug.Selected Then
            slblMenuText.Text = "Allows you to report any bugs you find in PassX."
            bMenuMessageShown = True
        ElseIf mnuForums.Selected Then
            slblMenuText.Text = "Go to the main Valretia Forum page, where you can post comments, read news, etc."
            bMenuMessageShown = True
        ElseIf mnuHomepage.Selected Then
            slblMenuText.Text = "Go to the main Valretia website, where you can check for updates, etc."
            bMenuMessageShown = True
        ElseIf mnuCheckForUpdates.Selected Then
            slblMenuText.Text = "Check for the lastest updates available online."
            bMenuMessageShown = True
        ElseIf mnuSoftwareDisclaimer.Selected Then
            slblMenuText.Text = "Shows a disclaimer about this software."
            bMenuMessageShown = True
        ElseIf mnuAboutWindows.Selected Then
            slblMenuText.Text = "Show information about this version of Microsoft Windows."
            bMenuMessageShown = True
        ElseIf mnuAboutApp.Selected Then
            slblMenuText.Text = "Show information about this version of PassX."
            bMenuMessageShown = True
        ElseIf mnuFile.Selected Then
            slblMenuText.Text = "Contains all of the file commands."
            bMenuMessageShown = True
        ElseIf mnuEdit.Selected Then
            slblMenuText.Text = "Contains edit commands for dealing with the selected field."
            bMenuMessageShown = True
        ElseIf mnuWindow.Selected Then
            slblMenuText.Text = "Contains all of the window options."
            bMenuMessageShown = True
        ElseIf mnuHelp.Selected Then
            slblMenuText.Text = "Contains the commands for displaying help."
            bMenuMessageShown = True
        Else
            bMenuMessageShown = False
        End If
    End Sub

#End Region

    Private Sub mnuReportBug_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReportBug.Click
        ' Passes the form, the bug-report recipient, a fixed subject line and the Normal load
        ' style to windows_OpenEmail from the imported module.
        windows_OpenEmail(Me, "bugs@vendor.example", "PassX Bug Report", internet_LoadStyle.Normal)
    End Sub
End Class
