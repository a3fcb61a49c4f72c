Option Compare Text

Public Class FrmInsert

    Private Sub FrmInsert_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        lstChars.Focus()
        ' Shown runs once, so the characters collected survive a message box or a switch to
        ' another window.
        txtChars.Text = ""
    End Sub

    Private Sub txtChars_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChars.GotFocus
        txtChars.SelectionStart = 0
        txtChars.SelectionLength = Len(txtChars.Text)
        txtChars.BackColor = oColor
    End Sub

    Private Sub txtChars_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChars.LostFocus
        txtChars.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        Dim MsgStr As String, TextBoxActive As TextBox

        If txtChars.Text = "" Then
            MsgStr = "You have not specified any special characters to add." & vbCrLf & vbCrLf
            MsgStr = MsgStr + "This function will not continue." & vbCrLf
            MsgBox(MsgStr, MsgBoxStyle.Exclamation, "Error Adding Special Characters")
            txtChars.Focus()

            Exit Sub
        End If

        'Check to see if the active control is a textbox
        If TypeOf wndMain.ActiveControl Is TextBox Then
            ' SelectedText replaces the selection in that box, or inserts at the caret when
            ' nothing is selected.
            TextBoxActive = wndMain.ActiveControl
            'Add the characters specified
            TextBoxActive.SelectedText = txtChars.Text
        End If

        ' Closes even when no text box was active and nothing was inserted.
        Me.Close()
    End Sub

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub FrmInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Integer

        'Set form to always on top if main form is set to on top
        If wndMain.TopMost = True Then Me.TopMost = True

        ' Starts at 33 to leave out control characters and the space. Chr maps 128 to 255 through
        ' the system ANSI code page, so those entries vary by locale.
        For I = 33 To 255
            lstChars.Items.Add(Chr(I))
        Next I
    End Sub

    Private Sub lstChars_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstChars.DoubleClick
        Dim AddChar As String

        AddChar = lstChars.Items(lstChars.SelectedIndex)

        ' A binary compare tells a letter from its other case, which Option Compare Text would not.
        If InStr(txtChars.Text, AddChar, CompareMethod.Binary) > 0 Then
            Dim MsgStr As String

            MsgStr = "The character you have selected has already been added." & vbCrLf & vbCrLf
            MsgStr = MsgStr + "This function will not continue." & vbCrLf
            MsgBox(MsgStr, MsgBoxStyle.Exclamation, "Error Adding Special Characters")

            Exit Sub
        End If

        'Add the character to the textbox
        txtChars.Text = txtChars.Text + AddChar
    End Sub
End Class
