' Saves the main window's password-generation options to a document file and handles the window's
' events around them. wndSaveDocument writes a commented header with plain file I/O, then stores
' each tab's options as INI sections through clsINI. wndNewDocument resets the form, and the File
' menu handlers link these to the save and open dialogs and the recent-file list. The form-level
' state strOpenFilename and bHasChanged is shared by these handlers: saving or resetting clears
' bHasChanged, edit handlers call wndDocumentChanged, and New, Open and closing ask for
' confirmation while bHasChanged is set. Option Compare Text makes the string comparisons here
' case-insensitive, including the filename check after Save As.
Option Compare Text

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    '/* Window Handlers */
    Public Sub wndSaveDocument(ByVal strFilename As String)

        ' iNum walks the word list when the Build From Words entries are written; x and intLength
        ' build the underline bar for the header.
        Dim iNum As Integer = 0

        Dim x As Integer = 0
        Dim intLength As Integer = 0

        Dim strMsg As String = ""

        Dim strTitle As String = ""
        Dim strBar As String = ""

        Dim ini As New clsINI

        Try
            ' OpenMode.Output creates the file or truncates an existing one, so earlier content of
            ' the document is discarded before the settings are rewritten; file number 1 is fixed,
            ' so no other file may be open under that number during the save.
            FileOpen(1, strFilename, OpenMode.Output)

            ' The header starts with a semicolon, the usual INI comment marker, so an INI reader
            ' skips it as a comment.
            strTitle = "; " & File_OnlyFilename(strFilename) & " Password Settings"

            intLength = Len(strTitle)

            ' The bar matches the title character for character: for a 20-character title it is
            ' ";" then a space then 18 dashes, mirroring the "; " prefix of the title.
            For x = 1 To intLength

                If x = 1 Then

                    strBar = ";"

                ElseIf x = 2 Then

                    strBar &= " "

                Else

                    strBar &= "-"

                End If

            Next

            PrintLine(1, strTitle)
            PrintLine(1, strBar)
            ' Two blank lines separate the header from the sections that the INI writer appends
            ' next.
            PrintLine(1, "")
            PrintLine(1, "")

            FileClose(1)

            ' The INI writer is pointed at the file only after file number 1 is closed, so the
            ' header is already on disk when the first section is added.
            ini.Filename = strFilename

            'Generated Passwords
            'BuildFromRandom
            ini.Write("BuildFromRandom", "Letters", txtNonNumeric.Text)
            ' Text boxes are stored as their raw text, so an empty box is saved as an empty value;
            ' the numeric boxes can only hold text that passed IsNumeric, or nothing, because of
            ' the TextChanged handlers below.
            ini.Write("BuildFromRandom", "Numbers", txtNumeric.Text)
            ini.Write("BuildFromRandom", "Passwords", txtNumber.Text)
            ini.Write("BuildFromRandom", "Grouping", txtGroup.Text)
            ' CInt turns True into -1 and False into 0 in Visual Basic, so each check or radio
            ' state in the document is saved as -1 or 0.
            ini.Write("BuildFromRandom", "LettersUppercase", CInt(rbUppercase.Checked))
            ini.Write("BuildFromRandom", "LettersLowercase", CInt(rbLowercase.Checked))
            ini.Write("BuildFromRandom", "LettersMixture", CInt(rbMixture.Checked))
            ini.Write("BuildFromRandom", "LettersNoToInclude", txtLettersToNotUse.Text)
            ini.Write("BuildFromRandom", "NumbersNoToInclude", txtNumbersToNotUse.Text)
            ini.Write("BuildFromRandom", "CharactersToInclude", txtInclude.Text)
            ini.Write("BuildFromRandom", "HideCharacters", CInt(chkHideCharacters.Checked))

            'BuildFromSettings
            ini.Write("BuildFromSettings", "Length", txtLength.Text)
            ' The Build From Settings password count comes from txtNumber4, not txtNumber, so each
            ' tab keeps its own count under its own section.
            ini.Write("BuildFromSettings", "IncludeLetters", CInt(chkCIncludeLetters.Checked))
            ini.Write("BuildFromSettings", "IncludeNumbers", CInt(chkCIncludeNumbers.Checked))
            ini.Write("BuildFromSettings", "CharsUppercase", CInt(rbChrsUppercase.Checked))
            ini.Write("BuildFromSettings", "CharsLowercase", CInt(rbChrsLowercase.Checked))
            ini.Write("BuildFromSettings", "CharsMixture", CInt(rbChrsMixture.Checked))
            ini.Write("BuildFromSettings", "Passwords", txtNumber4.Text)

            'BuildFromString
            ini.Write("BuildFromString", "String", txtString.Text)
            ' Each button of a radio group is written as its own flag, rather than the group
            ' storing a single chosen value.
            ini.Write("BuildFromString", "HideString", CInt(chkHideString.Checked))
            ini.Write("BuildFromString", "StringOpposite", CInt(rbStringOpposite.Checked))
            ini.Write("BuildFromString", "StringUppercase", CInt(rbStringUppercase.Checked))
            ini.Write("BuildFromString", "StringLowercase", CInt(rbStringLowercase.Checked))
            ini.Write("BuildFromString", "StringLeave", CInt(rbStringLeave.Checked))
            ini.Write("BuildFromString", "UseDuplicates", CInt(chkUseDuplicates.Checked))
            ini.Write("BuildFromString", "NoExtraChars", CInt(chkNoExtraChars.Checked))
            ini.Write("BuildFromString", "NumberofChars", txtNumofChars.Text)
            ini.Write("BuildFromString", "Passwords", txtNumber2.Text)

            'BuildFromWords
            For iNum = 0 To clstWords.Items.Count - 1
                ' Word keys are numbered from 1, so a three-item list gives Word1, Word2 and
                ' Word3; an empty list writes no word keys, and only the item text is stored, not
                ' its check state.
                ini.Write("BuildFromWords", "Word" & CStr(iNum + 1), CStr(clstWords.Items(iNum)))
            Next

            ini.Write("BuildFromWords", "WordFirst", CInt(rbWordFirst.Checked))
            ini.Write("BuildFromWords", "WordEnd", CInt(rbWordEnd.Checked))
            ini.Write("BuildFromWords", "WordRandom", CInt(rbWordRandom.Checked))
            ini.Write("BuildFromWords", "PickRandomWords", CInt(chkPickRandomWords.Checked))
            ini.Write("BuildFromWords", "UseofEachWord", txtUses.Text)
            ini.Write("BuildFromWords", "Passwords", txtNumber3.Text)

            'Settings
            ini.Write("Settings", "ClearPasswords", CInt(chkClearPasswords.Checked))
            ' The selected tab index is stored with the other settings; its values 0 to 3 are the
            ' same ones bCreate dispatches on.
            ini.Write("Settings", "CheckPasswords", CInt(chkCheckPasswords.Checked))
            ini.Write("Settings", "ShowPasswords", CInt(chkShowPasswords.Checked))
            ini.Write("Settings", "SelectedSection", tcOptions.SelectedIndex)

            ' These updates run only when every write above succeeded, because an exception jumps
            ' straight to the Catch block; mnuSaveAs relies on strOpenFilename changing only here.
            strOpenFilename = strFilename
            bHasChanged = False

            Me.Text = "PassX - [" & File_ShortPath(strFilename) & "]"

        Catch ex As Exception

            ' A failed write of the header leaves file number 1 open, which would fail later saves.
            FileClose(1)
            ' The exception is reported and not rethrown, so callers such as mnuSave and mnuSaveAs
            ' get a normal return even when the save failed.
            strMsg = "There was an error while trying to save the file." & vbNewLine & vbNewLine
            strMsg &= "This function will not continue." & vbNewLine

            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Error Saving File")

        End Try

    End Sub

    ''' <summary>
    ''' Resets the form and the document state; bComplete True, used by New, also resets the title,
    ''' tab, focus and the passwords window, while Open passes False and those parts are left as
    ''' they are.
    ''' </summary>
    Public Sub wndNewDocument(Optional ByVal bComplete As Boolean = True)
        ' The form is reset first and the default settings are read afterwards, so the defaults
        ' are what remain on the form.
        Call wndReset(Me)

        'Read Default Settings
        Call wndGetSettings()

        'Reset So Far
        strOpenFilename = ""
        ' The status text, progress value and progress bar state go back to their idle values, so
        ' nothing from the previous run is left showing.
        sblStatus.Text = "Status:  Waiting..."
        pbProgress.Value = 0
        pbProgress.Enabled = False
        bHasChanged = False

        If bComplete Then

            Me.Text = "PassX - [Untiled]"
            tcOptions.SelectedIndex = 0
            intSelected = 0

            Call wndFocusControl()

            'Clear Passwords
            wndPasswords.clstPasswords.Items.Clear()
            ' wndPasswords is the same window that bPasswords shows, so clearing its list here
            ' removes the passwords generated for the previous document.
            wndPasswords.lblPasswordLength.Text = "Password Length:  None"

        End If

        ' The flag is cleared a second time after the optional block, so the document ends
        ' unmarked even if the calls in that block raised change handlers that call
        ' wndDocumentChanged.
        bHasChanged = False

    End Sub

    '/* Tab: Build From Random */
    Private Sub txtNumeric_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumeric.GotFocus

        ' Each input box follows this pattern: GotFocus selects the whole text, so typing replaces
        ' it, and tints the box with the shared oColor.
        txtNumeric.SelectAll()
        txtNumeric.BackColor = oColor

    End Sub

    Private Sub txtNumber_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber.GotFocus

        txtNumber.SelectAll()
        txtNumber.BackColor = oColor

    End Sub

    Private Sub txtNonNumeric_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNonNumeric.GotFocus

        txtNonNumeric.SelectAll()
        txtNonNumeric.BackColor = oColor

    End Sub

    ''' <summary>
    ''' Dispatches on the active tab index; an index outside 0 to 3, such as -1 when no tab is
    ''' selected, falls through and builds nothing.
    ''' </summary>
    Private Sub bCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bCreate.Click
        '/*
        '   This code will call the run correct window to build a password from.
        '   This code will be linked to the 'Create' button for this window.
        '   */
        If tcOptions.SelectedIndex = 0 Then

            'Returns Run Deatils Window For 'Build From Random'
            wndBuildFromRandom()

        ElseIf tcOptions.SelectedIndex = 1 Then

            'Returns Run Deatils Window For 'Build From Settings'
            wndBuildFromSettings()

        ElseIf tcOptions.SelectedIndex = 2 Then

            'Returns Run Deatils Window For 'Build From String'
            wndBuildFromString()

        ElseIf tcOptions.SelectedIndex = 3 Then

            'Returns Run Deatils Window For 'Build From Words'
            wndBuildFromWords()

        End If

    End Sub

    ''' <summary>
    ''' txtGroup holds the value saved as Grouping in the BuildFromRandom section and gets the same
    ''' focus tint as the other boxes.
    ''' </summary>
    Private Sub txtGroup_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroup.GotFocus

        txtGroup.SelectAll()
        txtGroup.BackColor = oColor

    End Sub

    Private Sub txtNumeric_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeric.LostFocus

        ' FromOle reads &HFFFFFF as an OLE BGR color, which is white, so LostFocus always restores
        ' white rather than the color the box had before it got focus.
        txtNumeric.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub txtNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumber.LostFocus

        txtNumber.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub txtNonNumeric_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNonNumeric.LostFocus

        txtNonNumeric.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub txtGroup_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroup.LostFocus

        txtGroup.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    ''' <summary>
    ''' This box is one of the three that chkHideCharacters masks together.
    ''' </summary>
    Private Sub txtLettersToNotUse_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLettersToNotUse.GotFocus

        txtLettersToNotUse.SelectAll()
        txtLettersToNotUse.BackColor = oColor

    End Sub

    Private Sub txtLettersToNotUse_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLettersToNotUse.LostFocus

        txtLettersToNotUse.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub txtNumbersToNotUse_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumbersToNotUse.GotFocus

        txtNumbersToNotUse.SelectAll()
        txtNumbersToNotUse.BackColor = oColor

    End Sub


    Private Sub txtNumbersToNotUse_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumbersToNotUse.LostFocus

        txtNumbersToNotUse.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub txtInclude_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInclude.GotFocus

        txtInclude.SelectAll()
        txtInclude.BackColor = oColor

    End Sub

    Private Sub txtInclude_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInclude.LostFocus

        txtInclude.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    '/* Tab: Build From String */
    Private Sub txtString_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtString.GotFocus

        'Select Text
        txtString.SelectionStart = 0
        ' The selection is set by start and length here instead of SelectAll; with an empty string
        ' the length is 0 and nothing is selected.
        txtString.SelectionLength = Len(txtString.Text)

        txtString.BackColor = oColor
        ' The current status text is saved before it is replaced, so LostFocus can put it back;
        ' the count comes from string_NumofIndividualChars over the whole string.
        strPreviousMessage = sblStatus.Text

        sblStatus.Text = "Number of individual  characters:  " & string_NumofIndividualChars(txtString.Text)

    End Sub

    Private Sub txtString_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtString.LostFocus

        txtString.BackColor = ColorTranslator.FromOle(&HFFFFFF)
        ' Restoring the saved text also discards the counts that txtString_TextChanged wrote while
        ' the user typed.
        sblStatus.Text = strPreviousMessage

    End Sub

    '/* Tab: Build From Words */
    Private Sub txtUses_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUses.GotFocus

        txtUses.SelectAll()
        txtUses.BackColor = oColor

    End Sub

    Private Sub txtUses_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUses.LostFocus

        txtUses.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub bAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bAdd.Click

        ' Each modal dialog in this file is created for one use, shown with ShowDialog and
        ' disposed afterwards, because a form shown modally is not disposed automatically when it
        ' closes.
        Dim wndAdd As New FrmAdd

        wndAdd.ShowDialog()
        wndAdd.Dispose()
        wndAdd = Nothing

    End Sub

    Private Sub bClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bClear.Click

        ' Clearing and removing words mark the document changed because the word list is saved
        ' under BuildFromWords.
        clstWords.Items.Clear()
        Call wndDocumentChanged()

    End Sub

    Private Sub bRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bRemove.Click

        Call List_RemoveItem(clstWords)
        Call wndDocumentChanged()

    End Sub

    Private Sub txtNumber2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber2.GotFocus

        txtNumber2.SelectAll()
        txtNumber2.BackColor = oColor

    End Sub

    Private Sub txtNumber2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumber2.LostFocus

        txtNumber2.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub chkHideString_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHideString.CheckedChanged

        ' The mask follows the checkbox, and the toggle marks the document changed because
        ' HideString is one of the saved flags.
        If chkHideString.Checked = True Then
            txtString.UseSystemPasswordChar = True
        Else
            txtString.UseSystemPasswordChar = False
        End If

        Call wndDocumentChanged()

    End Sub

    Private Sub txtNumber3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber3.GotFocus

        txtNumber3.SelectAll()
        txtNumber3.BackColor = oColor

    End Sub

    Private Sub txtNumber3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumber3.LostFocus

        txtNumber3.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub chkHideCharacters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHideCharacters.CheckedChanged

        ' One checkbox masks all three character filter boxes together, matching the single
        ' HideCharacters flag saved for them.
        If chkHideCharacters.Checked = True Then
            txtLettersToNotUse.UseSystemPasswordChar = True
            txtNumbersToNotUse.UseSystemPasswordChar = True
            txtInclude.UseSystemPasswordChar = True
        Else
            txtLettersToNotUse.UseSystemPasswordChar = False
            txtNumbersToNotUse.UseSystemPasswordChar = False
            txtInclude.UseSystemPasswordChar = False
        End If

        Call wndDocumentChanged()

    End Sub

    Private Sub bSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bSelectAll.Click

        Dim i As Integer

        ' Checking or unchecking all words does not call wndDocumentChanged; wndSaveDocument
        ' stores only the item text, not the check states.
        For i = 0 To clstWords.Items.Count - 1

            clstWords.SetItemCheckState(i, CheckState.Checked)

        Next i

    End Sub

    Private Sub bNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bNone.Click

        Dim i As Integer

        For i = 0 To clstWords.Items.Count - 1

            clstWords.SetItemCheckState(i, CheckState.Unchecked)

        Next i

    End Sub

    '/* Forced Updates */
    Private Sub tmrChecker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrChecker.Tick
        ' wndUpdate runs on each tick of tmrChecker; the Closing handler stops the timer while its
        ' confirmation is open.
        Call wndUpdate()
    End Sub

    Private Sub txtNumofChars_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumofChars.GotFocus

        txtNumofChars.SelectAll()
        txtNumofChars.BackColor = oColor

    End Sub

    Private Sub txtNumofChars_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumofChars.LostFocus

        txtNumofChars.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    '/* Tools Menu Buttons */
    Private Sub mnuCheckForUpdates_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCheckForUpdates.Click

        Dim frmNew As New FrmUpdates

        frmNew.ShowDialog()
        frmNew.Dispose()
        frmNew = Nothing

    End Sub

    '/* Help Menu Buttons */
    Private Sub mnuAboutApp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAboutApp.Click

        Dim frmNew As New FrmAbout

        frmNew.ShowDialog()
        frmNew.Dispose()
        frmNew = Nothing

    End Sub

    Private Sub mnuHomepage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHomepage.Click

        ' Opens the homepage in a maximized browser window through windows_OpenWebsite.
        windows_OpenWebsite(Me, "http://www.valretia.example/", internet_LoadStyle.Maximized)

    End Sub

    Private Sub mnuAboutWindows_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAboutWindows.Click

        ' The form's window handle is narrowed to a 32-bit integer for windows_About, with an
        ' empty string as the second argument.
        windows_About(Handle.ToInt32, "")

    End Sub

    '/* File Menu */
    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bNew.Click, mnuNew.Click

        ' The prompt appears only while bHasChanged is set; any answer but Yes leaves the current
        ' document untouched.
        Dim iAnswer As Integer = 0
        Dim strMsg As String = ""

        If bHasChanged Then

            strMsg = "You have not saved the open document." & vbNewLine & vbNewLine
            strMsg &= "Are you sure you want to create a new PassX document?" & vbNewLine

            iAnswer = MessageBox.Show(strMsg, "Create New PassX Document Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' MessageBox.Show returns a DialogResult, which is compared with the Visual Basic
            ' constant vbYes; both use 6 for Yes, and No and Cancel also share values, so these
            ' comparisons hold.
            If iAnswer = vbYes Then

                Call wndNewDocument(True)

            End If

        Else

            Call wndNewDocument(True)

        End If

    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bExit.Click, mnuExit.Click

        ' Close raises the Closing event handled below, which asks about unsaved changes, so Exit
        ' needs no check of its own.
        Me.Close()

    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSaveAs.Click

        Dim iAnswer As Integer = 0
        Dim strFilename As String = ""
        Dim strMsg As String = ""

        Try

            ' The dialog opens in a Documents folder under the startup path, appends the .pxf
            ' extension when the name has none, and asks before overwriting an existing file.
            With sfDialog

                .Title = "Save Document..."
                .InitialDirectory = Application.StartupPath & "\Documents"
                .FileName = ""
                .Filter = "PassX Document|*.pxf"
                .FilterIndex = 0
                .AddExtension = True
                .OverwritePrompt = True

                iAnswer = .ShowDialog()

                ' Cancelling the dialog ends Save As with nothing written and no change to the
                ' open filename.
                If iAnswer = vbCancel Then

                    Exit Sub

                End If

                If .FileName <> "" Then

                    strFilename = .FileName

                End If

                ' wndSaveDocument catches its own errors, so the Catch of this method deals with
                ' failures of the dialog or of RecentFilenames_Save rather than of the write.
                Call wndSaveDocument(strFilename)
                ' wndSaveDocument sets strOpenFilename only when the save succeeded.
                If strOpenFilename = strFilename Then Call RecentFilenames_Save(strFilename)

            End With

        Catch ex As Exception

            strMsg = "An error occured while while trying to save." & vbNewLine & vbNewLine
            strMsg &= "This function will not continue." & vbNewLine

            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Save Error")

        End Try

    End Sub

    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpen.Click

        Dim iAnswer As Integer = 0
        Dim strFilename As String = ""
        Dim strMsg As String = ""

        ' As with New, unsaved changes need a Yes before another document replaces them.
        If bHasChanged Then

            strMsg = "You have not saved the open document." & vbNewLine & vbNewLine
            strMsg &= "Are you sure you want to open another document?" & vbNewLine

            iAnswer = MessageBox.Show(strMsg, "Open Document Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If iAnswer = vbNo Then

                Exit Sub

            End If

        End If

        Try

            With ofDialog

                .Title = "Open Document..."
                .InitialDirectory = Application.StartupPath & "\Documents"
                .FileName = ""
                .Filter = "PassX Document|*.pxf"
                .FilterIndex = 0
                .Multiselect = False

                iAnswer = .ShowDialog()

                If iAnswer = vbCancel Then

                    Exit Sub

                End If

                If .FileName <> "" Then

                    strFilename = .FileName

                End If

                'Open Document
                Call wndNewDocument(False)

                ' The recent list is updated right after wndOpenDocument returns; if either call
                ' throws, the Catch below reports it and the filename is not recorded.
                Call wndOpenDocument(strFilename)
                Call RecentFilenames_Save(strFilename)

            End With

        Catch ex As Exception

            strMsg = "An error occured while while trying to open." & vbNewLine & vbNewLine
            strMsg &= "This function will not continue." & vbNewLine

            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Open Error")

        End Try


    End Sub

    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSave.Click

        Dim strMsg As String = ""

        Try

            ' With no document file yet, Save acts as Save As, passing mnuSave as the sender.
            If strOpenFilename = "" Then

                Call mnuSaveAs_Click(mnuSave, New EventArgs)

            Else

                ' A document whose file was deleted or moved is not recreated silently; the user
                ' is told and must use Save As to pick a path.
                If File_Exists(strOpenFilename) = False Then

                    strMsg = "The document you have open no longer exists." & vbNewLine
                    strMsg &= vbNewLine
                    strMsg &= "Please check the filename before continuing." & vbNewLine

                    MsgBox(strMsg, MsgBoxStyle.Exclamation, "Filename Not Found")

                    Exit Sub

                End If

                ' Saves straight to the open filename with no dialog, and wndSaveDocument
                ' truncates and rewrites the whole file.
                Call wndSaveDocument(strOpenFilename)

            End If

        Catch ex As Exception

            strMsg = "An error occured while while trying to save." & vbNewLine & vbNewLine
            strMsg &= "This function will not continue." & vbNewLine

            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Save Error")

        End Try


    End Sub

    Private Sub mnuPreferences_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPreferences.Click

        Dim frmNew As New FrmPreferences

        frmNew.ShowDialog()
        frmNew.Dispose()
        frmNew = Nothing

    End Sub

    '/* On Text Changed */
    ' *** Not the cleanest way to do this, but I have to workaround *** '
    Private Sub txtNumeric_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumeric.TextChanged

        ' Each numeric box marks the document changed first, then clears itself when the text is
        ' not numeric, so one stray character wipes the entry: "12a" becomes empty. IsNumeric also
        ' accepts values such as "1.5" or "-3", so these boxes are not limited to whole positive
        ' numbers.
        wndDocumentChanged()

        If IsNumeric(txtNumeric.Text) = False Then

            txtNumeric.Text = ""

        End If

    End Sub

    Private Sub txtNonNumeric_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNonNumeric.TextChanged

        wndDocumentChanged()

        If IsNumeric(txtNonNumeric.Text) = False Then

            txtNonNumeric.Text = ""

        End If

    End Sub

    Private Sub txtNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber.TextChanged

        wndDocumentChanged()

        If IsNumeric(txtNumber.Text) = False Then

            txtNumber.Text = ""

        End If

    End Sub

    Private Sub txtGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroup.TextChanged

        wndDocumentChanged()

        If IsNumeric(txtGroup.Text) = False Then

            txtGroup.Text = ""

        End If

    End Sub

    Private Sub txtNumber3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber3.TextChanged

        wndDocumentChanged()

        If IsNumeric(txtNumber3.Text) = False Then

            txtNumber3.Text = ""

        End If

    End Sub

    Private Sub txtNumbersToNotUse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumbersToNotUse.TextChanged

        wndDocumentChanged()

        ' The digit filter passes through IsNumeric too, so a run such as "137" is kept while any
        ' letter clears it; the letter filter txtLettersToNotUse has no such check.
        If IsNumeric(txtNumbersToNotUse.Text) = False Then

            txtNumbersToNotUse.Text = ""

        End If

    End Sub

    Private Sub txtNumber2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber2.TextChanged

        wndDocumentChanged()

        If IsNumeric(txtNumber2.Text) = False Then

            txtNumber2.Text = ""

        End If

    End Sub

    Private Sub txtNumber4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber4.TextChanged

        wndDocumentChanged()

        If IsNumeric(txtNumber4.Text) = False Then

            txtNumber4.Text = ""

        End If

    End Sub

    Private Sub txtString_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtString.TextChanged

        wndDocumentChanged()

        ' Unlike the numeric boxes, txtString accepts any text, and each edit refreshes the
        ' distinct-character count in the status bar.
        sblStatus.Text = "Number of individual characters:  " & string_NumofIndividualChars(txtString.Text)

    End Sub

    Private Sub txtLettersToNotUse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLettersToNotUse.TextChanged

        wndDocumentChanged()

    End Sub

    Private Sub txtInclude_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInclude.TextChanged

        wndDocumentChanged()

    End Sub

    Private Sub txtUses_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUses.TextChanged

        wndDocumentChanged()

    End Sub

    Private Sub CheckItems_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkClearPasswords.CheckedChanged, rbMixture.CheckedChanged, rbLowercase.CheckedChanged, rbUppercase.CheckedChanged, rbStringLeave.CheckedChanged, rbStringLowercase.CheckedChanged, rbStringUppercase.CheckedChanged, rbStringOpposite.CheckedChanged, rbWordRandom.CheckedChanged, rbWordEnd.CheckedChanged, rbWordFirst.CheckedChanged, chkUseDuplicates.CheckedChanged, chkPickRandomWords.CheckedChanged, chkCIncludeNumbers.CheckedChanged, chkCIncludeLetters.CheckedChanged, chkCheckPasswords.CheckedChanged, chkShowPasswords.CheckedChanged, chkNoExtraChars.CheckedChanged, rbChrsMixture.CheckedChanged, rbChrsLowercase.CheckedChanged, rbChrsUppercase.CheckedChanged

        ' Marks the document changed for the saved check boxes and radio buttons that have no
        ' handler of their own; a click on a radio button raises CheckedChanged on both the newly
        ' checked button and the one it clears, so one click can call this twice.
        Call wndDocumentChanged()

    End Sub

    '/* Help Menu Options */
    Private Sub mnuSoftwareDisclaimer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSoftwareDisclaimer.Click
        '/* 
        '   Message stating that generated passwords are not the responbilty of the software.
        '   */
        Dim strMsg As String = ""

        strMsg = "Passwords that are generated using this software are not the responsbility of Valretia." & vbNewLine & vbNewLine
        strMsg &= "Any password used from this program is used at the users risk and Valretia cannot be held responsible for any mis-use or damaged caused as a result of a generated passwored being broken (in a very slim case)." & vbNewLine

        MsgBox(strMsg, MsgBoxStyle.Exclamation, "Software Disclaimer")

    End Sub

    '/* Main Form Closing */
    Private Sub FrmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Dim iAnswer As Integer = 0
        Dim strMsg As String = ""

        ' The timer is stopped before the prompt so wndUpdate does not run while the question is
        ' open, and it is restarted only if closing is cancelled.
        tmrChecker.Enabled = False

        If bHasChanged Then

            strMsg = "You have not saved the open document." & vbNewLine & vbNewLine
            strMsg &= "Are you sure you want to close PassX?" & vbNewLine

            iAnswer = MessageBox.Show(strMsg, "Close PassX Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If iAnswer = vbNo Then

                ' Setting e.Cancel keeps the form open with the document as it was; nothing is
                ' saved.
                e.Cancel = True

                tmrChecker.Enabled = True

            Else

                ' Confirmed closing calls windows_SavePosition and wndSaveSettings, the
                ' counterparts of FrmMain_Load's windows_GetPosition and the settings read, but
                ' the document itself is not saved.
                Call windows_SavePosition(Me)
                Call wndSaveSettings()

            End If

        Else

            Call windows_SavePosition(Me)
            Call wndSaveSettings()

        End If

    End Sub

    '/* Copy, Paste, Cut, Select All, Insert */
    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCut.Click, mnuCut2.Click

        If TypeOf Me.ActiveControl Is TextBox Then

            ' Cut takes the selection of a focused text box, or the selected item of a focused
            ' checked list box, which is copied and then removed; any other focused control is
            ' ignored.
            Dim tb As TextBox = CType(Me.ActiveControl, TextBox)

            Clipboard.SetDataObject(tb.SelectedText)

            tb.SelectedText = ""

        ElseIf TypeOf Me.ActiveControl Is CheckedListBox Then

            Dim cstList As CheckedListBox = CType(Me.ActiveControl, CheckedListBox)

            Clipboard.SetDataObject(cstList.Text)

            ' SelectedIndex is -1 when no item is selected, so nothing is removed in that case.
            If cstList.SelectedIndex <> -1 Then
                cstList.Items.RemoveAt(cstList.SelectedIndex)
            End If

        End If

    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCopy.Click, mnuCopy2.Click

        If TypeOf Me.ActiveControl Is TextBox Then

            Dim tb As TextBox = CType(Me.ActiveControl, TextBox)

            Clipboard.SetDataObject(tb.SelectedText)

        ElseIf TypeOf Me.ActiveControl Is CheckedListBox Then

            Dim cstList As CheckedListBox = CType(Me.ActiveControl, CheckedListBox)

            ' For a list box, Text is the text of the selected item, so Copy takes that item's
            ' text.
            Clipboard.SetDataObject(cstList.Text)

        End If

    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPaste.Click, mnuPaste2.Click

        ' The clipboard is read as a string before the focus check, and only a focused text box
        ' receives it, replacing its current selection.
        Dim strText As String = CStr(Clipboard.GetDataObject.GetData(DataFormats.StringFormat))

        If TypeOf Me.ActiveControl Is TextBox Then

            Dim tb As TextBox = CType(Me.ActiveControl, TextBox)

            tb.SelectedText = strText

        End If

    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSelectAll.Click, mnuSelectAll2.Click

        If TypeOf Me.ActiveControl Is TextBox Then

            Dim tb As TextBox = CType(Me.ActiveControl, TextBox)

            tb.SelectAll()

        End If

    End Sub

    Private Sub mnuInsert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuInsert.Click, mnuInsert2.Click

        Dim wndNew As New FrmInsert

        wndNew.ShowDialog()
        wndNew.Dispose()
        wndNew = Nothing

    End Sub

    '/* Password Length */
    Private Sub txtLength_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLength.TextChanged

        ' txtLength follows the same rule as the count boxes: a non-numeric entry is cleared after
        ' the change is marked.
        wndDocumentChanged()

        If IsNumeric(txtLength.Text) = False Then

            txtLength.text = ""

        End If

    End Sub

    Private Sub txtLength_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLength.GotFocus

        txtLength.SelectAll()
        txtLength.BackColor = oColor

    End Sub

    Private Sub txtLength_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLength.LostFocus

        txtLength.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub txtNumber4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber4.GotFocus

        txtNumber4.SelectAll()
        txtNumber4.BackColor = oColor

    End Sub

    Private Sub txtNumber4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber4.LostFocus

        txtNumber4.BackColor = ColorTranslator.FromOle(&HFFFFFF)

    End Sub

    Private Sub tcOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tcOptions.Click

        ' Clicking a tab header calls wndFocusControl, as the View menu items do after they switch
        ' tabs.
        Call wndFocusControl()

    End Sub

    Private Sub bInsert_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles bInsert.Click

        Dim wndView As New FrmStrings

        wndView.ShowDialog()
        wndView.Dispose()
        wndView = Nothing

    End Sub

    ''' <summary>
    ''' Restores the saved window position on load, the counterpart of windows_SavePosition in the
    ''' Closing handler.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '/* Load Main Form */
        Call windows_GetPosition(Me)

    End Sub

    '/* TOP MENU */
    Private Sub bPasswords_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles bPasswords.Click

        ' wndPasswords is shown modally but not disposed, because wndNewDocument clears and reuses
        ' the same instance.
        wndPasswords.ShowDialog()

    End Sub

    '/* Tools and Options Menu Options */
    Private Sub mnuAlwaysOnTop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAlwaysOnTop.Click
        '/*
        '   Alwasy On Top Code
        '   */
        If mnuAlwaysOnTop.Checked Then

            ' The check mark is toggled by hand so TopMost and the menu stay in step; the choice
            ' goes to INI, which is separate from the local clsINI in wndSaveDocument, as "1" or
            ' "0" rather than the -1 used for document flags.
            Me.TopMost = False
            mnuAlwaysOnTop.Checked = False

            'Save Setting To Setting File
            INI.Write("Window", "AlwaysOnTop", "0")

        Else

            Me.TopMost = True
            mnuAlwaysOnTop.Checked = True

            'Save Setting To Setting File
            INI.Write("Window", "AlwaysOnTop", "1")

        End If

    End Sub

    '/* View Menu */
    Private Sub mnuBuildFromRandom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBuildFromRandom.Click
        '/*
        '   Select The Build From Random Area.
        '   */
        tcOptions.SelectedIndex = 0

        ' Each View menu item selects its tab by the same index that bCreate dispatches on, then
        ' calls wndFocusControl.
        Call wndFocusControl()

    End Sub

    Private Sub mnuBuildFromSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBuildFromSettings.Click
        '/*
        '   Select The Build From Settings Area.
        '   */
        tcOptions.SelectedIndex = 1

        Call wndFocusControl()

    End Sub

    Private Sub mnuBuildFromString_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBuildFromString.Click
        '/* 
        '   Select The Build From String Area.
        '   */
        tcOptions.SelectedIndex = 2

        Call wndFocusControl()

    End Sub

    Private Sub mnuBuildFromWords_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBuildFromWords.Click
        '/*
        '   Select The Build From Words Area.
        '   */
        tcOptions.SelectedIndex = 3

        Call wndFocusControl()

    End Sub

    '/* Help Menu */
    Private Sub mnuForums_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuForums.Click

        ' Opens the forum page maximized through windows_OpenWebsite, like the Homepage item.
        windows_OpenWebsite(Me, "http://www.valretia.example/forum/", internet_LoadStyle.Maximized)

    End Sub

End Class
