' Keeps a user's list of saved strings that persists in strings.lst in the application's startup
' folder. Load reads the file once into the list box, Add and Remove rewrite the whole file after
' each change, and Clear deletes it. A timer keeps the buttons enabled to match the list's state,
' and Insert copies the selected string into the main window's text box.
Option Compare Text

Public Class FrmStrings

    Private Sub txtString_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtString.GotFocus

        ' While the text box has focus, Enter adds its text; once focus leaves, Enter inserts the
        ' selected string instead.
        AcceptButton = bAdd

        txtString.SelectionStart = 0
        txtString.SelectionLength = Len(txtString.Text)

        txtString.BackColor = oColor

    End Sub

    Private Sub txtString_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtString.LostFocus

        AcceptButton = bInsert

        ' An OLE value of &HFFFFFF gives white, restoring the normal background.
        txtString.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClose.Click

        Close()

    End Sub

    ''' <summary>
    ''' Polling keeps Remove and Insert disabled when nothing is selected, which keeps their
    ''' handlers away from a SelectedIndex of -1.
    ''' </summary>
    Private Sub tmrChecker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrChecker.Tick

        If lstStrings.Items.Count = 0 Then

            bRemove.Enabled = False
            bClear.Enabled = False
            bInsert.Enabled = False

        Else

            If lstStrings.SelectedIndex > -1 Then

                bRemove.Enabled = True
                bInsert.Enabled = True

            Else

                bRemove.Enabled = False
                bInsert.Enabled = False

            End If

            bClear.Enabled = True

        End If

    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click

        Dim sPrompt As String

        If txtString.Text = "" Then

            sPrompt = "You have not entered a string to be added the list." & vbCrLf & vbCrLf
            sPrompt &= "This function will not continue." & vbCrLf

            MsgBox(sPrompt, MsgBoxStyle.Exclamation, "Error Adding Sting")

            txtString.Focus()

        Else

            ' Duplicates are refused, so each entry is stored once.
            If lstStrings.Items.Contains(txtString.Text) = False Then

                lstStrings.Items.Add(txtString.Text)
                txtString.Text = ""

                ' The whole list is saved after every add, so the file always matches the list
                ' box.
                List_Save(Application.StartupPath & "\" & "strings.lst", lstStrings)

                txtString.Focus()

            Else

                sPrompt = "The string you have entered is already in the list." & vbCrLf & vbCrLf
                sPrompt &= "This function will not continue." & vbCrLf

                MsgBox(sPrompt, MsgBoxStyle.Exclamation, "Error Adding String")

                txtString.Focus()

            End If

        End If

    End Sub

    Private Sub bClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClear.Click

        lstStrings.Items.Clear()

        File_Delete(Application.StartupPath & "\" & "strings.lst")

    End Sub

    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove.Click

        List_RemoveItem(lstStrings)

        List_Save(Application.StartupPath & "\" & "strings.lst", lstStrings)

    End Sub

    Private Sub FrmStrings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If wndMain.TopMost = True Then TopMost = True

        ' The file is read only into an empty list, so a second load adds no duplicate entries.
        If lstStrings.Items.Count = 0 Then

            If File_Exists(Application.StartupPath & "\" & "strings.lst") = True Then

                List_Open(Application.StartupPath & "\" & "strings.lst", lstStrings)

            End If

        End If

    End Sub

    Private Sub FrmStrings_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Moving focus to the list makes Enter trigger Insert rather than Add.
        txtString.Text = ""
        lstStrings.Focus()

    End Sub

    Private Sub bInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bInsert.Click

        wndMain.txtString.Text = lstStrings.Items(lstStrings.SelectedIndex)
        ' The form closes before focus returns to the main window's text box.
        Close()
        wndMain.txtString.Focus()

    End Sub

End Class
