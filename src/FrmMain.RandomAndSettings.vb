Option Compare Text
Option Strict On
Option Explicit On

#Region "Imports"
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Security
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
#End Region

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Events"

#Region "Generate"

    'Recent Filenames
    Public Sub RecentFilenameEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strMessage As String

        Try
            ' The handler works out which recent-file entry was clicked from the menu item's name,
            ' so sender must be a ToolStripMenuItem; any other sender throws and ends in the Open
            ' Error message below.
            Dim strName As String = CType(sender, ToolStripMenuItem).Name
            ' Strips the fixed 14-character "RecentFilename" prefix and keeps the rest as the
            ' index, so an item named "RecentFilename3" gives "3".
            Dim strIndex As String = Microsoft.VisualBasic.Right(strName, strName.Length - "RecentFilename".Length)

            ' The index picks the INI key, so "3" reads Filename3 from the RecentFilenames
            ' section; a missing key reads as "".
            Dim strFilename As String = modString.String_Clean(INI.Read("RecentFilenames", "Filename" & strIndex, ""))
            If modFiles.File_Exists(strFilename) = True Then
                ' The conversion to Integer happens only here and in the removal below, so a name
                ' whose suffix is not a number fails at this point and is caught.
                wndOpenRecentFilename(CType(strIndex, Integer))
            Else
                strMessage = "It has been detected the recent filename you are trying to open does not exist." & ControlChars.NewLine & ControlChars.NewLine
                strMessage = strMessage & "Please check the recent file before attempting to open it." & ControlChars.NewLine

                MsgBox(strMessage, MsgBoxStyle.Exclamation, "Recent Filename Not Found")
                ' A missing file is dropped from the recent list straight away, so the same dead
                ' entry is not offered again.
                RecentFilenames_Remove(CType(strIndex, Integer))
            End If
        Catch ex As Exception
            ' Reached for a bad sender, a non-numeric index, or any exception thrown while opening
            ' the recent file.
            strMessage = "An error occured while while trying to open." & ControlChars.NewLine & ControlChars.NewLine
            strMessage = strMessage & "This function will not continue." & ControlChars.NewLine
            MsgBox(strMessage, MsgBoxStyle.Exclamation, "Open Error")
        End Try
    End Sub
#End Region

#End Region

#Region "Functions"
    ''' <summary>
    ''' Recomputes the enabled state of both copies of the edit menu (the mnu items and their 2
    ''' counterparts are always set together), the word-list buttons, the Passwords button and the
    ''' status bar from the current focus and contents; it is driven by tmrChecker_Tick, so every
    ''' change here shows up on the next tick.
    ''' </summary>
    Public Sub wndUpdate()
        Dim strClipboardText As String
        Dim cbTextbox As TextBox
        Dim clstList As CheckedListBox

        ' When the clipboard holds no text this gives Nothing, and VB's = treats Nothing as equal
        ' to "", so the Paste items are disabled in that case as well.
        strClipboardText = CType(Clipboard.GetDataObject.GetData(DataFormats.Text), String)
        ' Only a TextBox or a CheckedListBox gets any edit items; focus on any other control falls
        ' to the Else branch, which disables all twelve.
        If TypeOf Me.ActiveControl Is TextBox Or TypeOf Me.ActiveControl Is CheckedListBox Then
            If TypeOf Me.ActiveControl Is TextBox Then
                If strClipboardText = "" Then
                    mnuPaste.Enabled = False
                    mnuPaste2.Enabled = False
                Else
                    mnuPaste.Enabled = True
                    mnuPaste2.Enabled = True
                End If

                ' Insert stays available for any focused TextBox, even an empty one.
                mnuInsert.Enabled = True
                mnuInsert2.Enabled = True

                cbTextbox = CType(Me.ActiveControl, TextBox)
                ' Reflects the box's own undo buffer, which wndReset empties with ClearUndo, so
                ' Undo is off right after a new document.
                If cbTextbox.CanUndo = True Then
                    mnuUndo.Enabled = True
                    mnuUndo2.Enabled = True
                Else
                    mnuUndo.Enabled = False
                    mnuUndo2.Enabled = False
                End If

                ' An empty box disables Cut, Copy and Select All together; with text present
                ' Select All is on and Cut and Copy then depend only on the selection.
                If cbTextbox.Text = "" Then
                    mnuCut.Enabled = False
                    mnuCopy.Enabled = False
                    mnuSelectAll.Enabled = False
                    mnuCut2.Enabled = False
                    mnuCopy2.Enabled = False
                    mnuSelectAll2.Enabled = False
                Else
                    mnuSelectAll.Enabled = True
                    mnuSelectAll2.Enabled = True
                    If cbTextbox.SelectedText = "" Then
                        mnuCut.Enabled = False
                        mnuCopy.Enabled = False
                        mnuCut2.Enabled = False
                        mnuCopy2.Enabled = False
                    Else
                        mnuCut.Enabled = True
                        mnuCopy.Enabled = True
                        mnuCut2.Enabled = True
                        mnuCopy2.Enabled = True
                    End If
                End If
            End If

            ' For a list, only Cut and Copy can apply, and only when there are items and one is
            ' selected; the other four items are switched off.
            If TypeOf Me.ActiveControl Is CheckedListBox Then
                mnuUndo.Enabled = False
                mnuPaste.Enabled = False
                mnuInsert.Enabled = False
                mnuSelectAll.Enabled = False
                mnuUndo2.Enabled = False
                mnuPaste2.Enabled = False
                mnuInsert2.Enabled = False
                mnuSelectAll2.Enabled = False

                clstList = CType(Me.ActiveControl, CheckedListBox)
                If clstList.Items.Count = 0 Then
                    mnuCut.Enabled = False
                    mnuCopy.Enabled = False
                    mnuCut2.Enabled = False
                    mnuCopy2.Enabled = False
                ElseIf clstList.SelectedIndex > -1 Then
                    mnuCut.Enabled = True
                    mnuCopy.Enabled = True
                    mnuCut2.Enabled = True
                    mnuCopy2.Enabled = True
                Else
                    mnuCut.Enabled = False
                    mnuCopy.Enabled = False
                    mnuCut2.Enabled = False
                    mnuCopy2.Enabled = False
                End If
            End If
        Else
            mnuUndo.Enabled = False
            mnuCut.Enabled = False
            mnuCopy.Enabled = False
            mnuPaste.Enabled = False
            mnuInsert.Enabled = False
            mnuSelectAll.Enabled = False
            mnuUndo2.Enabled = False
            mnuCut2.Enabled = False
            mnuCopy2.Enabled = False
            mnuPaste2.Enabled = False
            mnuInsert2.Enabled = False
            mnuSelectAll2.Enabled = False
        End If

        ' The word-list buttons follow clstWords whatever has focus; Remove needs a selected word,
        ' while Clear, Select All and None need only a non-empty list.
        If clstWords.Items.Count = 0 Then
            bRemove.Enabled = False
            bClear.Enabled = False
            bSelectAll.Enabled = False
            bNone.Enabled = False
        Else
            If clstWords.SelectedIndex > -1 Then
                bRemove.Enabled = True
            Else
                bRemove.Enabled = False
            End If
            bClear.Enabled = True
            bSelectAll.Enabled = True
            bNone.Enabled = True
        End If

        ' The Passwords button is enabled only while the passwords window's list holds at least
        ' one generated password.
        If wndPasswords.clstPasswords.Items.Count = 0 Then
            bPasswords.Enabled = False
        Else
            bPasswords.Enabled = True
        End If

        ' bMenuMessageShown swaps the status label for the menu-text label; Spring lets the menu
        ' text take the freed width of the strip.
        If bMenuMessageShown = True Then
            sblStatus.Visible = False
            slblMenuText.Spring = True
            slblMenuText.Visible = True
        Else
            sblStatus.Visible = True
            slblMenuText.Spring = False
            slblMenuText.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Syncs the View menu's four build items with the open tab and moves focus to that tab's first
    ''' input, using intSelected to remember which tab was handled last.
    ''' </summary>
    Public Sub wndFocusControl()
        ' All four checks are cleared first so exactly one ends up checked for tabs 0 to 3; any
        ' other index leaves none checked.
        mnuBuildFromRandom.Checked = False
        mnuBuildFromSettings.Checked = False
        mnuBuildFromString.Checked = False
        mnuBuildFromWords.Checked = False

        If tcOptions.SelectedIndex = 0 Then
            ' Focus is moved only when the tab has actually changed since the last call, so
            ' clicking the already open tab keeps the caret wherever the user left it.
            If Not tcOptions.SelectedIndex = intSelected Then txtNonNumeric.Focus()
            mnuBuildFromRandom.Checked = True
        ElseIf tcOptions.SelectedIndex = 1 Then
            If Not tcOptions.SelectedIndex = intSelected Then txtLength.Focus()
            mnuBuildFromSettings.Checked = True
        ElseIf tcOptions.SelectedIndex = 2 Then
            If Not tcOptions.SelectedIndex = intSelected Then txtString.Focus()
            mnuBuildFromString.Checked = True
        ElseIf tcOptions.SelectedIndex = 3 Then
            If Not tcOptions.SelectedIndex = intSelected Then clstWords.Focus()
            mnuBuildFromWords.Checked = True
        End If
        ' Must be stored after the checks above; storing it earlier would make every tab look
        ' unchanged and focus would never move.
        intSelected = tcOptions.SelectedIndex
    End Sub

    ''' <summary>
    ''' Walks the control tree below wndParent depth-first and empties every TextBox and
    ''' CheckedListBox it finds; check boxes, radio buttons and other controls keep their state.
    ''' </summary>
    Public Sub wndReset(ByVal wndParent As Control)
        Dim wndSingle As Control

        ' loop through all the controls in the form
        For Each wndSingle In wndParent.Controls
            ' recurse into subcontrols
            If Not wndSingle.Controls Is Nothing AndAlso wndSingle.Controls.Count > 0 Then

                ' A control that has children is recursed into rather than cleared itself, so only
                ' leaf controls are ever reset.
                wndReset(wndSingle)
            Else
                ' set as appropriate
                If TypeOf wndSingle Is TextBox Then
                    CType(wndSingle, TextBox).Clear()
                    ' Clearing the undo buffer as well stops Undo from bringing back text from the
                    ' previous document.
                    CType(wndSingle, TextBox).ClearUndo()
                ElseIf TypeOf wndSingle Is CheckedListBox Then
                    CType(wndSingle, CheckedListBox).Items.Clear()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False only when strLetter matches one of the excluded letters loaded into strCHAR by
    ''' wndAddLetters; with no exclusions typed, every letter passes.
    ''' </summary>
    Public Function isLetterOK(ByVal strLetter As String) As Boolean
        Dim a As Integer

        ' The array is consulted only while the box has text, so a stale strCHAR left from an
        ' earlier run is ignored once the box is emptied.
        If txtLettersToNotUse.Text <> "" Then
            For a = LBound(strCHAR) To UBound(strCHAR)
                ' Under Option Compare Text this comparison ignores case, so excluding "a" also
                ' rejects "A". Index 0 of strCHAR is never filled and compares equal only to "",
                ' which is never passed in.
                If strCHAR(a) = strLetter Then
                    isLetterOK = False
                    Exit Function
                End If
            Next
        Else
            isLetterOK = True
            Exit Function
        End If

        isLetterOK = True
    End Function

    ''' <summary>
    ''' Same rule as isLetterOK for digits: strNumber is a single digit as text, checked against the
    ''' excluded digits in strNUM.
    ''' </summary>
    Public Function isNumberOK(ByVal strNumber As String) As Boolean
        Dim a As Integer

        If txtNumbersToNotUse.Text <> "" Then
            For a = LBound(strNUM) To UBound(strNUM)
                If strNUM(a) = strNumber Then
                    isNumberOK = False
                    Exit Function
                End If
            Next
        Else
            isNumberOK = True
            Exit Function
        End If

        isNumberOK = True
    End Function

    ''' <summary>
    ''' Returns one randomly chosen include character from strINCLUDE, or "" when the include box is
    ''' empty, so callers can append the result unconditionally.
    ''' </summary>
    Public Function wndPickCharacter() As String
        Dim intNumber As Integer

        If txtInclude.Text <> "" Then
            ' strINCLUDE holds the characters at indices 1 to its upper bound, as filled by
            ' wndAddCharacters; index 0 is left unset.
            intNumber = math_RandomNumber(UBound(strINCLUDE), 0, False, 20)
            Return strINCLUDE(intNumber)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Splits the include box into one character per element, and must run before wndPickCharacter
    ''' is used.
    ''' </summary>
    Public Sub wndAddCharacters()
        Dim x As Integer

        If txtInclude.Text <> "" Then
            ' ReDim to the text length gives indices 0 to Len, and the loop fills 1 to Len, so
            ' "xy" gives elements 1 = "x" and 2 = "y" with 0 unset. An empty box leaves the
            ' previous array as it was.
            ReDim strINCLUDE(Len(txtInclude.Text))
            For x = 1 To Len(txtInclude.Text)
                strINCLUDE(x) = Mid(txtInclude.Text, x, 1)
            Next
        End If
    End Sub

    Public Sub wndAddLetters()
        Dim x As Integer

        If txtLettersToNotUse.Text <> "" Then
            ' Same layout as wndAddCharacters: one excluded letter per element from index 1.
            ReDim strCHAR(Len(txtLettersToNotUse.Text))
            For x = 1 To Len(txtLettersToNotUse.Text)
                strCHAR(x) = Mid(txtLettersToNotUse.Text, x, 1)
            Next
        End If
    End Sub

    Public Sub wndAddNumbers()
        Dim x As Integer

        If txtNumbersToNotUse.Text <> "" Then
            ' Same layout: one excluded digit per element from index 1.
            ReDim strNUM(Len(txtNumbersToNotUse.Text))
            For x = 1 To Len(txtNumbersToNotUse.Text)
                strNUM(x) = Mid(txtNumbersToNotUse.Text, x, 1)
            Next
        End If
    End Sub
#End Region

#Region "Subs"

#Region "Generate"

#Region "String Builder"
    ''' <summary>
    ''' Validates the Random tab's four counts, then builds each password by drawing a pool of
    ''' digits and a pool of letters and stitching alternating slices of them together, with an
    ''' optional include character after each slice; new passwords are added to the passwords
    ''' window's list.
    ''' </summary>
    Public Sub wndBuildFromRandom()
        Dim intLetters, intGroupSize, intNumberofPasswords, intNumbers As Integer
        Dim intLettersToDraw, intNumbersToDraw, intFirstAdded, intPrevious, intNumberofGroups As Integer
        Dim intRandomNumber, intGroupLength, n As Integer
        Dim intTries As Integer
        Dim strPassword, strChars, strNumbers As String
        Dim strError As String

        If txtNonNumeric.Text = "" Then
            strError = "You have not specified how many letters you would like to use in the password(s)." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNonNumeric.Focus()
            Exit Sub
        End If

        If txtNumeric.Text = "" Then
            strError = "You have not specified how many numbers you would like to use in the password(s)." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumeric.Focus()
            Exit Sub
        End If

        If txtGroup.Text = "" Then
            strError = "You have not specified how many characters of the same type should be grouped together." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtGroup.Focus()
            Exit Sub
        End If

        If txtNumber.Text = "" Then
            strError = "You have not specified how many passwords you would like generate." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumber.Focus()
            Exit Sub
        End If

        ' Each check exits before the Try, so no password is built and the list is untouched when
        ' any value is missing, non-numeric or out of range.
        If Not math_isInteger(txtNonNumeric.Text) Or Not math_isInteger(txtNumeric.Text) Or Not math_isInteger(txtGroup.Text) Or Not math_isInteger(txtNumber.Text) Then
            strError = "Please check the values you have specified as one of them is not numeric." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNonNumeric.Focus()
            Exit Sub
        End If

        ' Letter and number counts may be 0, but the grouping size and the password count must be
        ' at least 1.
        If CType(txtNonNumeric.Text, Integer) < 0 Or CType(txtNumeric.Text, Integer) < 0 Or _
            CType(txtGroup.Text, Integer) < 1 Or CType(txtNumber.Text, Integer) < 1 Then
            strError = "One of the values you have entered is smaller than 1, which is not allowed." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNonNumeric.Focus()
            Exit Sub
        End If

        ' The upper limits come from intMaxLetters, intMaxNumbers and intMaxPasswords, checked in
        ' that order after the lower bounds.
        If CType(txtNonNumeric.Text, Integer) > intMaxLetters Then
            strError = "The number of letter combinations you want to use is higher than the maximum allowed (see the Preferences)." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNonNumeric.Focus()
            Exit Sub
        End If

        If CType(txtNumeric.Text, Integer) > intMaxNumbers Then
            strError = "The number of number combinations you want to use is higher than the maximum allowed (see the Preferences)." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumeric.Focus()
            Exit Sub
        End If

        If CType(txtNumber.Text, Integer) > intMaxPasswords Then
            strError = "The number of passwords you want to create is higher than the maximum allowed (see the Preferences)." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumber.Focus()
            Exit Sub
        End If

        Try
            sblStatus.Text = "Status:  Creating password(s), please wait..."

            intNumbers = CType(txtNumeric.Text, Integer)
            intLetters = CType(txtNonNumeric.Text, Integer)
            intNumberofPasswords = CType(txtNumber.Text, Integer)
            intGroupSize = CType(txtGroup.Text, Integer)

            ' The exclusion and include arrays are rebuilt from the boxes before any draw, since
            ' isLetterOK, isNumberOK and wndPickCharacter read them.
            wndAddLetters()
            wndAddNumbers()
            wndAddCharacters()

            pbProgress.Maximum = intNumberofPasswords
            pbProgress.Minimum = 0
            pbProgress.Enabled = True

            ' intFirstAdded records where this run's passwords start, so the first new one can be
            ' selected at the end.
            If chkClearPasswords.Checked = True Then
                wndPasswords.clstPasswords.Items.Clear()
                intFirstAdded = 0
            Else
                intFirstAdded = wndPasswords.clstPasswords.Items.Count
            End If

            ' Each pool is six times the requested count, so 2 letters and 3 numbers draw 12
            ' letters and 18 digits per password.
            intLettersToDraw = intLetters * 6
            intNumbersToDraw = intNumbers * 6

            ' One slice per requested character: with 2 letters and 3 numbers there are 5 slices,
            ' taken digits, letters, digits, letters, digits. With both counts 0 there are no
            ' slices and every password is empty, so a second password can only repeat the first.
            intNumberofGroups = intNumbers + intLetters
            ' intPrevious carries across the digit and letter pools and across passwords, but
            ' digit values 0 to 9 never equal letter codes, so it only stops the same digit or the
            ' same letter twice in a row.
            intPrevious = 0

            For a As Integer = 1 To intNumberofPasswords
restart:
                strChars = ""
                strNumbers = ""
                strPassword = ""

                For n = 1 To intNumbersToDraw
loop1:
                    intRandomNumber = math_RandomNumber(9, 0, False, 20)
                    ' A rejected digit jumps back and redraws without advancing n, so the pool
                    ' always ends up with exactly intNumbersToDraw digits.
                    If Not isNumberOK(CType(intRandomNumber, String)) Then GoTo loop1
                    If intRandomNumber = intPrevious Then GoTo loop1
                    strNumbers = strNumbers & CType(intRandomNumber, String)
                    intPrevious = intRandomNumber
                Next

                If rbUppercase.Checked = True Then
                    For n = 1 To intLettersToDraw
loop2:
                        ' Codes 65 to 90 are A to Z in ASCII, and Chr turns the code into that
                        ' letter.
                        intRandomNumber = math_RandomNumber(90, 65, False, 20)
                        If Not isLetterOK(Chr(intRandomNumber)) Then GoTo loop2
                        If intRandomNumber = intPrevious Then GoTo loop2
                        strChars = strChars & Chr(intRandomNumber)
                        intPrevious = intRandomNumber
                    Next
                ElseIf rbLowercase.Checked = True Then
                    For n = 1 To intLettersToDraw
loop3:
                        ' Codes 97 to 122 are a to z.
                        intRandomNumber = math_RandomNumber(122, 97, False, 20)
                        If Not isLetterOK(Chr(intRandomNumber)) Then GoTo loop3
                        If intRandomNumber = intPrevious Then GoTo loop3
                        strChars = strChars & Chr(intRandomNumber)
                        intPrevious = intRandomNumber
                    Next
                ElseIf rbMixture.Checked = True Then
                    For n = 1 To intLettersToDraw
loop4:
                        intRandomNumber = math_RandomNumber(122, 65, False, 20)
                        If Not isLetterOK(Chr(intRandomNumber)) Then GoTo loop4
                        If intRandomNumber = intPrevious Then GoTo loop4
                        ' The Mixture range 65 to 122 also covers codes 91 to 96, the six symbols
                        ' between Z and a, so those are redrawn to keep only letters.
                        If intRandomNumber >= 91 And intRandomNumber <= 96 Then GoTo loop4
                        strChars = strChars & Chr(intRandomNumber)
                        intPrevious = intRandomNumber
                    Next
                End If

                ' Odd slice numbers take from the digit pool and even ones from the letter pool,
                ' so the first slice is always digits.
                For n = 1 To intNumberofGroups
                    ' Each slice gets a freshly drawn length, drawn with the Grouping value as its
                    ' first argument, and a freshly drawn start in the pool; Mid returns fewer
                    ' characters when start plus length runs past the end of the pool.
                    intGroupLength = math_RandomNumber(intGroupSize, 0, False, 20)
                    If n Mod 2 = 1 Then
                        intRandomNumber = math_RandomNumber(Len(strNumbers), 0, False, 20)
                        strPassword = strPassword & Mid(strNumbers, intRandomNumber, intGroupLength)
                    Else
                        intRandomNumber = math_RandomNumber(Len(strChars), 0, False, 20)
                        strPassword = strPassword & Mid(strChars, intRandomNumber, intGroupLength)
                    End If

                    ' One include character follows every slice; when the include box is empty
                    ' wndPickCharacter returns "" and nothing is added.
                    strPassword = strPassword & wndPickCharacter()
                Next

                ' The duplicate test covers every item already listed, including passwords kept
                ' from earlier runs when clearing is off.
                If Not wndPasswords.clstPasswords.Items.Contains(strPassword) Then
                    If chkCheckPasswords.Checked = True Then
                        wndPasswords.clstPasswords.Items.Add(strPassword, True)
                    Else
                        wndPasswords.clstPasswords.Items.Add(strPassword, False)
                    End If
                Else
                    ' The values may allow fewer different passwords than were asked for, so a
                    ' long run of repeats ends in the error below.
                    intTries += 1
                    ' intTries counts repeats in a row; the 1000th throws, the Catch below shows
                    ' the error, and passwords added before that stay in the list.
                    If intTries = 1000 Then Throw New InvalidOperationException("No new password was found.")
                    GoTo restart
                End If
                ' Reset after each new password, so the 1000-repeat limit applies separately to
                ' each password.
                intTries = 0

                ' Value runs from 1 up to the Maximum set above, so the bar is full exactly when
                ' the last password is added.
                pbProgress.Value = a
                sblStatus.Text = "Status:  " & CType(a, String) & " password(s) created."
            Next
            ' Selects the first password made by this run, at index 0 when the list was cleared.
            wndPasswords.clstPasswords.SelectedIndex = intFirstAdded

            If chkShowPasswords.Checked = True Then
                wndPasswords.ShowDialog()
            End If
        Catch ex As Exception
            strError = "There was an error while generating the passwords." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Validates the Settings tab, picks a character-code range from the letter and number check
    ''' boxes, then builds each password one character at a time, applying the chosen case before
    ''' adding it to the passwords window's list.
    ''' </summary>
    Public Sub wndBuildFromSettings()
        Dim x, intCount, intNumberofPasswords As Integer
        Dim intRandomNumber, intPrevious, intFirstAdded As Integer
        Dim intTries As Integer
        Dim strPassword, strError As String
        Dim intLowestCode, intHighestCode As Integer

        If txtLength.Text = "" Then
            strError = "You have not specified how long you want each passwrd to be." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtLength.Focus()
            Exit Sub
        ElseIf txtNumber4.Text = "" Then
            strError = "You have not specified how many passwords you would like generate." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumber4.Focus()
            Exit Sub
        End If

        If Not math_isInteger(txtLength.Text) Or Not math_isInteger(txtNumber4.Text) Then
            strError = "Please check the values you have specified as one of them is not numeric." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtLength.Focus()
            Exit Sub
        End If

        If CType(txtLength.Text, Integer) < 1 Or CType(txtNumber4.Text, Integer) < 1 Then
            strError = "One of the values you have entered is smaller than 1, which is not allowed." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtLength.Focus()
            Exit Sub
        End If

        If CType(txtNumber4.Text, Integer) > intMaxPasswords Then
            strError = "The number of passwords you want to create is higher than the maximum allowed (see the Preferences)." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumber4.Focus()
            Exit Sub
        End If

        ' At least one of letters or numbers must be chosen, otherwise no code range would be set
        ' below.
        If chkCIncludeLetters.Checked = False And chkCIncludeNumbers.Checked = False Then
            strError = "You have not selected either letters or numbers to be included in the new password(s)." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            chkCIncludeLetters.Focus()
            Exit Sub
        End If
        intNumberofPasswords = CType(txtNumber4.Text, Integer)
        sblStatus.Text = "Status:  Creating password(s), please wait..."

        pbProgress.Maximum = intNumberofPasswords
        pbProgress.Minimum = 0
        pbProgress.Enabled = True

        If chkClearPasswords.Checked = True Then
            wndPasswords.clstPasswords.Items.Clear()
            intFirstAdded = 0
        Else
            intFirstAdded = wndPasswords.clstPasswords.Items.Count
        End If

        intPrevious = 0

        ' Letters alone span codes 65 to 122; numbers alone span 48 to 57; both together span 48
        ' to 122, since the lower bound is replaced and the upper one kept.
        If chkCIncludeLetters.Checked = True Then
            intLowestCode = 65
            intHighestCode = 122
        End If
        If chkCIncludeNumbers.Checked = True Then
            intLowestCode = 48
            If chkCIncludeLetters.Checked = False Then
                intHighestCode = 57
            End If
        End If

        Try
            For intCount = 1 To intNumberofPasswords
restart:
                strPassword = ""
                For x = 1 To CType(txtLength.Text, Integer)
loop1:
                    ' intLowestCode is passed reduced by one together with the other arguments as
                    ' shown; the code checks below reject any value outside the wanted characters.
                    intRandomNumber = math_RandomNumber(intHighestCode, intLowestCode - 1, True, 5)
                    ' Compares codes, not final characters, so under Uppercase or Lowercase "a"
                    ' followed by "A" can still come out as two identical characters.
                    If intRandomNumber = intPrevious Then GoTo loop1
                    ' Drops the seven symbols between 9 and A (58 to 64) and the six between Z and
                    ' a (91 to 96); And binds tighter than Or, so each pair of bounds is tested
                    ' together.
                    If intRandomNumber >= 58 And intRandomNumber <= 64 Or intRandomNumber >= 91 And intRandomNumber <= 96 Then GoTo loop1
                    intPrevious = intRandomNumber

                    ' UCase and LCase leave digits unchanged; forcing one case maps both codes of
                    ' a letter to the same character, so each letter is twice as likely as each
                    ' digit when both are included.
                    If rbChrsUppercase.Checked = True Then
                        strPassword = strPassword & UCase(Chr(intRandomNumber))
                    ElseIf rbChrsLowercase.Checked = True Then
                        strPassword = strPassword & LCase(Chr(intRandomNumber))
                    ElseIf rbChrsMixture.Checked = True Then
                        strPassword = strPassword & Chr(intRandomNumber)
                    End If
                Next

                ' Duplicate handling matches wndBuildFromRandom: a repeat redraws the whole
                ' password, and 1000 repeats in a row end the run through the Catch.
                If Not wndPasswords.clstPasswords.Items.Contains(strPassword) Then
                    If chkCheckPasswords.Checked = True Then
                        wndPasswords.clstPasswords.Items.Add(strPassword, True)
                    Else
                        wndPasswords.clstPasswords.Items.Add(strPassword, False)
                    End If
                Else
                    ' The values may allow fewer different passwords than were asked for, so a
                    ' long run of repeats ends in the error below.
                    intTries += 1
                    If intTries = 1000 Then Throw New InvalidOperationException("No new password was found.")
                    GoTo restart
                End If
                intTries = 0

                pbProgress.Value = intCount
                sblStatus.Text = "Status:  " & CType(intCount, String) & " password(s) created."
            Next
            ' Selects the first password from this run, as in wndBuildFromRandom.
            wndPasswords.clstPasswords.SelectedIndex = intFirstAdded

            If chkShowPasswords.Checked = True Then
                wndPasswords.ShowDialog()
            End If
        Catch ex As Exception
            strError = "There was an error while generating the passwords." & ControlChars.NewLine & _
                       ControlChars.NewLine
            strError = strError & "This function will not continue." & ControlChars.NewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            Exit Sub
        End Try
    End Sub
#End Region

#End Region

#End Region

End Class
