' Lets the user type a word, optionally convert it to upper or lower case, and add it to the main
' window's word list, marking it checked or unchecked. Each successful add notifies the main
' window that its document changed, then either closes the form or clears the box for the next
' word. The six case and behaviour options are read from the INI file's AddWords section on load
' and written back on closing.
Option Compare Text

Imports System.Windows.Forms

Public Class FrmAdd

    Private Sub txtWord_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWord.GotFocus
        txtWord.SelectionStart = 0
        ' Selecting all the text on focus means the next keystroke replaces the previous entry,
        ' for example after an error message returns focus here.
        txtWord.SelectionLength = Len(txtWord.Text)
        txtWord.BackColor = oColor
    End Sub

    Private Sub txtWord_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWord.LostFocus
        txtWord.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        Dim strMessage As String

        If txtWord.Text = "" Then
            strMessage = "You have not entered a word to be added to the list." + vbCrLf + vbCrLf
            strMessage = strMessage + "This function will not continue." + vbCrLf
            MsgBox(strMessage, MsgBoxStyle.Exclamation, "Error Adding Word")
            txtWord.Focus()
            Exit Sub
        Else
            Dim strWord As String = txtWord.Text

            ' If neither case option is checked, the word keeps the case it was typed in.
            If rbUppercase.Checked = True Then
                strWord = UCase(strWord)
            ElseIf rbLowercase.Checked = True Then
                strWord = LCase(strWord)
            End If

            If chkUseDuplicates.Checked = True Then
                '   Do Nothing
            ElseIf wndMain.clstWords.Items.Contains(strWord) = True Then
                strMessage = "The word you have entered is already in the list." + vbCrLf + vbCrLf
                strMessage = strMessage + "This function will not continue." + vbCrLf
                MsgBox(strMessage, MsgBoxStyle.Exclamation, "Error Adding Word")
                txtWord.Focus()
                Exit Sub
            End If

            If chkCheckWord.Checked = True Then
                wndMain.clstWords.Items.Add(strWord, True)
            Else
                wndMain.clstWords.Items.Add(strWord, False)
            End If

            ' This runs only once the word has actually been added, after both early exits have
            ' been passed.
            wndMain.wndDocumentChanged()

            If chkCloseWindow.Checked = True Then
                Me.Close()
            Else
                txtWord.Text = ""
                txtWord.Focus()
            End If
        End If

    End Sub

    Private Sub FrmAdd_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtWord.Text = ""
        txtWord.Focus()
    End Sub

    Private Sub FrmAdd_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CInt of a Boolean gives -1 for True and 0 for False, so a checked box is stored as "-1".
        INI.Write("AddWords", "UppercaseWords", CInt(rbUppercase.Checked))
        INI.Write("AddWords", "LowercaseWords", CInt(rbLowercase.Checked))
        INI.Write("AddWords", "LeaveWordsCase", CInt(rbLeave.Checked))
        INI.Write("AddWords", "CloseWindowAfterAdding", CInt(chkCloseWindow.Checked))
        INI.Write("AddWords", "CheckWordOnceAdded", CInt(chkCheckWord.Checked))
        INI.Write("AddWords", "AllowDuplicateWords", CInt(chkUseDuplicates.Checked))
    End Sub

    Private Sub FrmAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If wndMain.TopMost = True Then
            Me.TopMost = True
        End If

        ' Assigning the string to Checked converts it to a Boolean, where any nonzero number such
        ' as "-1" or the default "1" gives True and "0" gives False.
        rbUppercase.Checked = INI.Read("AddWords", "UppercaseWords", "0")
        rbLowercase.Checked = INI.Read("AddWords", "LowercaseWords", "0")
        ' By default words keep their case and are added already checked.
        rbLeave.Checked = INI.Read("AddWords", "LeaveWordsCase", "1")
        chkCloseWindow.Checked = INI.Read("AddWords", "CloseWindowAfterAdding", "0")
        chkCheckWord.Checked = INI.Read("AddWords", "CheckWordOnceAdded", "1")
        chkUseDuplicates.Checked = INI.Read("AddWords", "AllowDuplicateWords", "0")
    End Sub
End Class
