' Lets the user edit three limits for letter combinations, number combinations and passwords to
' create, and clear the recent-file list. The limits are stored in the INI section "Settings". The
' boxes are filled from the INI when the form loads and again when it is first shown; the MAX
' constants are the defaults. Save checks the input in three passes and stops at the first
' failure. It then writes the INI and copies the values into wndMain's fields. Close discards any
' edits.
Option Compare Text
Option Explicit On

Public Class FrmPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The MAX constants are the fallbacks for missing keys. Clear is enabled only while the
    ''' recent-file list has entries, so it cannot be pressed on an empty list.
    ''' </summary>
    Private Sub wndOpenSettings()
        txtLetters.Text = INI.Read("Settings", "MaximumLetterCombinations", MAXLETTERS)
        txtNumbers.Text = INI.Read("Settings", "MaximumNumberCombinations", MAXNUMBERS)
        txtPasswords.Text = INI.Read("Settings", "MaximumPasswordsToCreate", MAXPASSWORDS)

        If RecentFilenames_isClear() = True Then
            bClear.Enabled = False
        Else
            bClear.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Nothing is written here, so edits that were never saved are lost.
    ''' </summary>
    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selecting the whole text means typing replaces the old value instead of appending to it. The
    ''' same pattern repeats for the other two boxes.
    ''' </summary>
    Private Sub txtLetters_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLetters.GotFocus
        txtLetters.SelectionStart = 0
        txtLetters.SelectionLength = Len(txtLetters.Text)
        txtLetters.BackColor = oColor
    End Sub

    ''' <summary>
    ''' Restores one fixed back color whatever oColor set on focus.
    ''' </summary>
    Private Sub txtLetters_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLetters.LostFocus
        txtLetters.BackColor = System.Drawing.ColorTranslator.FromOle(16777215)
    End Sub

    Private Sub txtNumbers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumbers.GotFocus
        txtNumbers.SelectionStart = 0
        txtNumbers.SelectionLength = Len(txtNumbers.Text)
        txtNumbers.BackColor = oColor
    End Sub

    Private Sub txtNumbers_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumbers.LostFocus
        txtNumbers.BackColor = System.Drawing.ColorTranslator.FromOle(16777215)
    End Sub

    Private Sub txtPasswords_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPasswords.GotFocus
        txtPasswords.SelectionStart = 0
        txtPasswords.SelectionLength = Len(txtPasswords.Text)
        txtPasswords.BackColor = oColor
    End Sub

    Private Sub txtPasswords_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPasswords.LostFocus
        txtPasswords.BackColor = System.Drawing.ColorTranslator.FromOle(16777215)
    End Sub

    ''' <summary>
    ''' The list is reopened after clearing so the in-memory list matches the cleared store. The
    ''' button is then disabled, matching the rule in wndOpenSettings.
    ''' </summary>
    Private Sub bClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClear.Click
        RecentFilenames_Clear()
        RecentFilenames_Open()
        bClear.Enabled = False
    End Sub

    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        Dim sMsg As String

        ' Boxes are checked in screen order, so if several are empty only the first is reported
        ' and focused.
        If txtLetters.Text = "" Then
            sMsg = "You have not entered anything into:  Maximum Letter Combinations." & vbNewLine & vbNewLine
            sMsg = sMsg & "This function will not continue." & vbNewLine
            MsgBox(sMsg, MsgBoxStyle.Exclamation, "Error Saving Preferences")
            txtLetters.Focus()
            Exit Sub
        ElseIf txtNumbers.Text = "" Then
            sMsg = "You have not entered anything into:  Maximum Number Combinations." & vbNewLine & vbNewLine
            sMsg = sMsg & "This function will not continue." & vbNewLine
            MsgBox(sMsg, MsgBoxStyle.Exclamation, "Error Saving Preferences")
            txtNumbers.Focus()
            Exit Sub
        ElseIf txtPasswords.Text = "" Then
            sMsg = "You have not entered anything into:  Maximum Passwords Created." & vbNewLine & vbNewLine
            sMsg = sMsg & "This function will not continue." & vbNewLine
            MsgBox(sMsg, MsgBoxStyle.Exclamation, "Error Saving Preferences")
            txtPasswords.Focus()
            Exit Sub
        End If

        ' Or evaluates all three calls, but one failure is enough. Focus always goes back to the
        ' letters box, whichever value failed.
        If math_isInteger(txtLetters.Text) = False Or math_isInteger(txtNumbers.Text) = False Or math_isInteger(txtPasswords.Text) = False Then
            sMsg = "Please check the values you have specified as one of them is not numeric." & vbNewLine & vbNewLine
            sMsg = sMsg & "This function will not continue." & vbNewLine
            MsgBox(sMsg, MsgBoxStyle.Exclamation, "Error Saving Preferences")
            txtLetters.Focus()
            Exit Sub
        Else
            ' CInt rounds, so 0.6 becomes 1 and passes while 0.5 becomes 0 and is rejected. A
            ' value above 2147483647 was refused above as not numeric.
            If CInt(txtLetters.Text) < 1 Or CInt(txtNumbers.Text) < 1 Or CInt(txtPasswords.Text) < 1 Then
                sMsg = "One of the values you have entered is smaller than 1, which is not allowed." & vbNewLine & vbNewLine
                sMsg = sMsg & "This function will not continue." & vbNewLine
                MsgBox(sMsg, MsgBoxStyle.Exclamation, "Error Saving Preferences")
                txtLetters.Focus()
                Exit Sub
            End If
        End If

        ' Nothing is written unless all three checks pass, so the INI never holds a partial
        ' update. The raw text is stored, while wndMain below gets the CInt result of the same
        ' text.
        INI.Write("Settings", "MaximumLetterCombinations", txtLetters.Text)
        INI.Write("Settings", "MaximumNumberCombinations", txtNumbers.Text)
        INI.Write("Settings", "MaximumPasswordsToCreate", txtPasswords.Text)

        wndMain.intMaxLetters = CInt(txtLetters.Text)
        wndMain.intMaxNumbers = CInt(txtNumbers.Text)
        wndMain.intMaxPasswords = CInt(txtPasswords.Text)

        Me.Close()
    End Sub

    Private Sub FrmPreferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A topmost main window would otherwise cover this dialog.
        If wndMain.TopMost = True Then
            Me.TopMost = True
        End If

        wndOpenSettings()
    End Sub

    ''' <summary>
    ''' Shown fires once, when the dialog first appears, so edits survive a message box or a switch
    ''' to another window.
    ''' </summary>
    Private Sub FrmPreferences_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Focus is set here rather than in Load because a control cannot take focus before the
        ' form is visible.
        wndOpenSettings()
        txtLetters.Focus()
    End Sub

End Class
