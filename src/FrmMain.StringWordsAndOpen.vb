' Builds passwords from a typed string or from a list of checked words, and fills the form's
' controls from a saved INI document. Both generators check their inputs in a fixed order and stop
' at the first failure with a message and focus on the offending control. Then, inside a Try, each
' generator builds one password per slot, passes it through string_Split and string_Reverse, and
' adds it to wndPasswords.clstPasswords unless the list already holds it, retrying the same slot
' on a repeat. wndOpenRecentFilename resolves a recent-file entry and hands it to wndNewDocument
' and then wndOpenDocument. wndOpenDocument sets strOpenFilename and bHasChanged, and
' wndDocumentChanged reads them to mark the title. Option Compare Text makes =, <> and the Like
' operator case-insensitive here, so "abc" <> "ABC" is False.
Option Compare Text

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Code "

    ''' <summary>
    ''' Validates the string, length and count boxes, then builds the requested number of passwords
    ''' by drawing characters from txtString. chkUseDuplicates and chkNoExtraChars choose among four
    ''' draw paths. Passwords are appended to wndPasswords.clstPasswords, or replace its items when
    ''' chkClearPasswords is checked.
    ''' </summary>
    Public Sub wndBuildFromString()

#Region " Variables "

        ' Keeps the no-duplicates draw loop running while a draw is rejected. It starts True and
        ' is set back to True after each accepted character.
        Dim bCanContinue As Boolean = True

        Dim intRejected As Integer
        Dim intFirstAdded As Integer
        Dim intPreviousLetter As Integer
        Dim intX As Integer
        Dim intNumberofChars As Integer
        Dim intNumberofPasswords As Integer
        Dim intRandomNumber As Integer
        Dim intCount As Integer
        ' Counts repeated results for the current slot only. It is reset to 0 after each
        ' successful add, so it never carries over between slots.
        Dim intTries As Integer

        Dim strError As String
        Dim strCharacter As String
        Dim strPassword As String
        Dim strString As String

#End Region

#Region " Check Controls "

        ' The checks run top to bottom, and only the first failing one is reported. Empty fields
        ' are caught before the numeric test, so that test never sees an empty box.
        If txtString.Text = "" Then

            strError = "You have not specified a string that you want to " & _
            "create the new password(s) from." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtString.Focus()

            Exit Sub

        ElseIf txtNumofChars.Text = "" Then

            strError = "You have not specified how many characters you would like to " & _
            "include in your new password(s)." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumofChars.Focus()

            Exit Sub

        ElseIf txtNumber2.Text = "" Then

            strError = "You have not specified how many passwords " & _
            "you would like generate." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumber2.Focus()

            Exit Sub

        ElseIf Not math_isInteger(txtNumofChars.Text) Or Not math_isInteger(txtNumber2.Text) Then

            strError = "Please check the values you have specified as one of them is not numeric." & _
            ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & _
            ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumofChars.Focus()

            Exit Sub

        ElseIf CInt(txtNumofChars.Text) < 1 Or CInt(txtNumber2.Text) < 1 Then

            strError = "One of the values you have entered is smaller " & _
            "than 1, which is not allowed." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & _
            ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumofChars.Focus()

            Exit Sub

        ElseIf CInt(txtNumber2.Text) > intMaxPasswords Then

            strError = "The number of passwords you want to create is higher than " & _
            "the maximum allowed (see the Preferences)." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & _
            ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumber2.Focus()

            Exit Sub

        ElseIf Not chkUseDuplicates.Checked AndAlso _
        string_NumofIndividualChars(txtString.Text) < CInt(txtNumofChars.Text) Then

            strError = "When you use non duplicate characters in any new passwords, " _
            & "you must make sure the characters you wish to use does not exceed the " _
            & "number of individual characters in the string you have entered." & _
            ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumofChars.Focus()

            Exit Sub

        End If

#End Region

        ' Any exception below ends in the single generic message, including the repeat limit
        ' thrown while adding. Passwords already added before the failure stay in the list.
        Try

#Region " Initialize "

            intNumberofPasswords = CInt(txtNumber2.Text)
            intNumberofChars = CInt(txtNumofChars.Text)
            strString = txtString.Text

            If chkUseDuplicates.Checked = False Then

                ' This is a second, stricter test on the raw length, spaces included. The string
                ' must be longer than the requested length. An 8-character string allows at most
                ' 7, even though the check above passes 8 when all 8 characters differ.
                If Len(strString) <= intNumberofChars Then

                    strError = "You have specified to use more characters than " & _
                    "are currently available in the string you have entered." & _
                    ControlChars.NewLine _
                    & ControlChars.NewLine

                    strError = strError & "You must specify to use only 1 less than the characters " & _
                    "available when you don't want to use duplicates." & ControlChars.NewLine

                    MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
                    txtNumofChars.Focus()

                    Exit Sub

                End If

            End If

            sblStatus.Text = "Status:  Creating password(s), please wait..."

            ' Maximum equals the password count, so pbProgress.Value = intCount reaches the end on
            ' the last slot.
            pbProgress.Maximum = intNumberofPasswords
            pbProgress.Minimum = 0
            pbProgress.Enabled = True

            ' intFirstAdded is the index of the first password this run adds; it is used to
            ' select that entry when generation ends.
            If chkClearPasswords.Checked = True Then

                wndPasswords.clstPasswords.Items.Clear()
                intFirstAdded = 0

            Else

                intFirstAdded = wndPasswords.clstPasswords.Items.Count

            End If

            ' The case change is applied once, before any draw. Every draw and the InStr repeat
            ' test then see the changed text; with rbStringLeave, strString is used as typed.
            If rbStringOpposite.Checked = True Then

                strString = string_SwitchCases(strString)
            ElseIf rbStringLowercase.Checked = True Then

                strString = LCase(strString)
            ElseIf rbStringUppercase.Checked = True Then

                strString = UCase(strString)

            End If

            ' intPreviousLetter is not reset between passwords. The first character of a password
            ' can't come from the same position as the last character of the previous one, unless
            ' the string has only that one.
            intPreviousLetter = 0

#End Region

            'Creating the passwords:

            For intCount = 1 To intNumberofPasswords

' The GoTo below returns here without advancing intCount. Only strPassword and intRejected start
' over; intPreviousLetter keeps the last position drawn.
CreateNewPassword:

                strPassword = ""
                ' intRejected counts rejected draws for the whole password, not for each
                ' character.
                intRejected = 0

                ' Each pass appends the result of one Mid$ call at the drawn position. The
                ' password is built before string_Split and string_Reverse act on it.
                For intX = 1 To intNumberofChars

#Region " Create the characters "

                    ' Four paths are possible: duplicates allowed with or without the space
                    ' filter, and duplicates refused with or without it.
                    If chkUseDuplicates.Checked = True Then

                        If chkNoExtraChars.Checked = True Then

                            Do

                                ' Len(strString) is passed to math_RandomNumber, and the result is
                                ' used as the 1-based position for Mid$.
                                intRandomNumber = math_RandomNumber(Len(strString), 0, False, 20)
                                strCharacter = Mid$(strString, intRandomNumber, 1)

                                ' Spaces and tabs are never taken, and neither is the position
                                ' just used, though the same character may still come from another
                                ' position. A string with one character beside spaces has no other.
                                If strCharacter = " " OrElse strCharacter = ControlChars.Tab Then Continue Do
                                If intRandomNumber <> intPreviousLetter OrElse Len(Trim(strString)) < 2 Then Exit Do

                            Loop

                            ' The position is remembered across characters and across passwords.
                            ' It is what the next filtered draw must differ from.
                            intPreviousLetter = intRandomNumber

                            strPassword = strPassword & strCharacter

                        Else

                            ' Without the filter, any position can be taken, including spaces,
                            ' tabs and the position just used.
                            intRandomNumber = math_RandomNumber(Len(strString), 0, False, 20)

                            strPassword = strPassword & Mid$(strString, intRandomNumber, 1)

                        End If

                    Else

                        ' Draws repeat until one is accepted. A draw is accepted when the password
                        ' is still empty, when the character is not yet in the password, or when
                        ' the rejection count reaches Len(strString).
                        Do

                            If chkNoExtraChars.Checked = True Then

                                Do

                                    intRandomNumber = math_RandomNumber(Len(strString), 0, False, 20)
                                    strCharacter = Mid$(strString, intRandomNumber, 1)

                                    If strCharacter = " " OrElse strCharacter = ControlChars.Tab Then Continue Do
                                    If intRandomNumber <> intPreviousLetter OrElse Len(Trim(strString)) < 2 Then Exit Do

                                Loop

                                intPreviousLetter = intRandomNumber

                            Else

                                intRandomNumber = math_RandomNumber(Len(strString), 0, False, 20)
                                strCharacter = Mid$(strString, intRandomNumber, 1)

                            End If

                            ' An empty password accepts its first draw outright.
                            If strPassword = "" Then

                                bCanContinue = False

                            End If

                            ' CompareMethod.Text makes this test case-insensitive. With "A"
                            ' already taken, a drawn "a" is rejected.
                            If InStr(strPassword, strCharacter, CompareMethod.Text) = 0 Then

                                bCanContinue = False

                            Else

                                intRejected += 1

                            End If

                            ' The test is for equality with the string length. For a 10-character
                            ' string, the draw that brings the count to 10 is kept even though it
                            ' repeats a character.
                            If intRejected = Len(strString) Then

                                bCanContinue = False

                            End If

                        Loop While bCanContinue

                        ' intRandomNumber still holds the accepted draw, so this appends the same
                        ' character that strCharacter held.
                        strPassword = strPassword & Mid$(strString, intRandomNumber, 1)

                        ' Do ... Loop While tests the flag only at the end of the loop. The flag
                        ' must be True again here, or the next character's first rejected draw
                        ' would end its loop.
                        bCanContinue = True

                    End If

#End Region

                Next intX

#Region " Split the code, if specified "

                ' Splitting and reversing run after every character is drawn. The list check below
                ' compares the final text.
                strPassword = string_Split(strPassword)

#End Region

#Region " Reverse the password, if specified "

                strPassword = string_Reverse(strPassword)

#End Region

#Region " Add to the list "

                ' Contains is a method call, not the = operator, so Option Compare Text does not
                ' govern it. The search covers every entry, including those kept from earlier
                ' runs.
                If wndPasswords.clstPasswords.Items.Contains(strPassword) = False Then

                    If chkCheckPasswords.Checked = True Then

                        ' The new entry's check state follows chkCheckPasswords.
                        wndPasswords.clstPasswords.Items.Add(strPassword, True)

                    Else

                        wndPasswords.clstPasswords.Items.Add(strPassword, False)

                    End If

                Else

                    ' The values may allow fewer different passwords than were asked for, so a
                    ' long run of repeats ends in the error below.
                    intTries += 1
                    ' The limit is 1000 consecutive repeats for one slot. The throw is caught by
                    ' the handler at the end of the method.
                    If intTries = 1000 Then Throw New InvalidOperationException("No new password was found.")
                    GoTo CreateNewPassword

                End If

                ' This is reached only after a successful add, so the next slot starts with a
                ' fresh repeat count.
                intTries = 0

#End Region

#Region " Update Status "

                ' Progress and status are updated only after a password is actually added.
                pbProgress.Value = intCount
                sblStatus.Text = "Status:  " & intCount & " password(s) created."

#End Region

            Next intCount

            ' This selects the first password added in this run. The index is 0 after a clear, or
            ' the old item count otherwise.
            wndPasswords.clstPasswords.SelectedIndex = intFirstAdded

            ' ShowDialog is modal, so this method returns only after the passwords window is
            ' closed.
            If chkShowPasswords.Checked = True Then wndPasswords.ShowDialog()

        Catch ex As Exception

#Region " Unforseen Error "

            ' The exception itself is not shown; every failure inside the Try produces this same
            ' text.
            strError = "There was an error while generating the passwords." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")

#End Region

        End Try

    End Sub

    ''' <summary>
    ''' Builds passwords by taking letters from the checked entries of clstWords. It uses each
    ''' word's first letter, its last letter, or intUse random letters, with the words taken in
    ''' order or picked at random. The validation, list handling, retry-on-repeat and progress steps
    ''' match wndBuildFromString.
    ''' </summary>
    Public Sub wndBuildFromWords()

#Region " Variables "

        Dim intCreate As Integer
        Dim intFirstAdded As Integer
        Dim intUse As Integer
        Dim intNumberofPasswords As Integer
        Dim intPreviousLetter As Integer
        Dim intRandomNumber As Integer
        Dim intCount As Integer
        Dim intTries As Integer

        Dim strError As String
        Dim strCharacter As String
        Dim strPassword As String
        Dim strWord As String

        ' Holds a copy of the checked words for this run. Later index lookups go through it rather
        ' than through clstWords.
        Dim alWords As New ArrayList

#End Region

#Region " Check Controls "

        ' An empty list is reported before the checked count, so the two cases get different
        ' messages.
        If clstWords.Items.Count = 0 Then

            strError = "You have not entered any words for the passwords to be " & _
            "generated from." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            clstWords.Focus()

            Exit Sub

        ElseIf clstWords.CheckedItems.Count < 3 Then

            strError = "You have not selected a correct amount of words for the passwords to be " & _
            "generated from." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "You need to select more than 3 words for " & _
            "the passwords to be secure." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            clstWords.Focus()

            Exit Sub

        ElseIf txtUses.Text = "" Then

            strError = "You have not specified how many times you want to use each word." & _
            ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtUses.Focus()

            Exit Sub

        ElseIf txtNumber3.Text = "" Then

            strError = "You have not specified how many passwords " & _
            "you would like generate." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumber3.Focus()

            Exit Sub

        ElseIf Not math_isInteger(txtUses.Text) Or Not math_isInteger(txtNumber3.Text) Then

            strError = "Please check the values you have specified as one of them is not numeric." & _
            ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & _
            ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtUses.Focus()

            Exit Sub

        ElseIf CInt(txtUses.Text) < 1 Or CInt(txtNumber3.Text) < 1 Then

            strError = "One of the values you have entered is smaller " & _
            "than 1, which is not allowed." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & _
            ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtUses.Focus()

            Exit Sub

        ElseIf CInt(txtNumber3.Text) > intMaxPasswords Then

            strError = "The number of passwords you want to create is higher than " & _
            "the maximum allowed (see the Preferences)." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & _
            ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")
            txtNumber3.Focus()

            Exit Sub

        End If

#End Region

        Try

#Region " Initialize "

            intNumberofPasswords = CInt(txtNumber3.Text)
            ' intUse is read only in random-letter mode; first and last letter take one character
            ' per word whatever txtUses holds.
            intUse = CInt(txtUses.Text)

            sblStatus.Text = "Status:  Creating password(s), please wait..."

            pbProgress.Maximum = intNumberofPasswords
            pbProgress.Minimum = 0
            pbProgress.Enabled = True

            ' Only checked items are copied, in the order CheckedItems returns them.
            alWords.AddRange(clstWords.CheckedItems)
            alWords.TrimToSize()

            If chkClearPasswords.Checked = True Then

                wndPasswords.clstPasswords.Items.Clear()
                intFirstAdded = 0

            Else

                intFirstAdded = wndPasswords.clstPasswords.Items.Count

            End If

            ' intPreviousLetter holds the last letter position drawn in random-letter mode. It is
            ' kept across words and passwords, so two draws in a row never take the same position
            ' but in a one-letter word.
            intPreviousLetter = 0

#End Region

            'Create the passwords :

            For intCreate = 1 To intNumberofPasswords

' The GoTo below returns here without advancing intCreate, so each slot ends with one new
' password, or the run ends in an error.
CreateNewPassword:

                strPassword = ""

                ' The loop runs once per checked word. With random picking, a word may be used
                ' several times or not at all. With 4 words, the indexes might come out 2, 2, 0,
                ' 3.
                For intCount = 0 To alWords.Count - 1

                    If chkPickRandomWords.Checked = True Then

                        ' Here the result is used as a zero-based index into alWords.
                        intRandomNumber = math_RandomNumber(alWords.Count, 0, False, 20) - 1

                    Else

                        ' In order, word intCount is used, so every password walks the words in
                        ' the same sequence.
                        intRandomNumber = intCount

                    End If

#Region " Create password "

                    strCharacter = ""
                    ' Each item is read through ToString, whatever type it was stored as.
                    strWord = alWords(intRandomNumber).ToString

                    ' With words apple, bear and cat in order, rbWordFirst gives "abc" and
                    ' rbWordEnd gives "ert". If no option is checked, strCharacter stays empty and
                    ' the word adds nothing.
                    If rbWordFirst.Checked = True Then

                        strCharacter = Strings.Left(strWord, 1)

                    ElseIf rbWordEnd.Checked = True Then

                        strCharacter = Strings.Right(strWord, 1)

                    ElseIf rbWordRandom.Checked = True Then

                        ' Each word adds intUse letters, so the password before splitting has
                        ' words times intUse letters. For example, 4 words and 2 uses give 8
                        ' letters.
                        For intX As Integer = 1 To intUse

                            Do

                                ' Here the result is used as a 1-based position for Mid$.
                                ' Positions can repeat within a word as long as they are not
                                ' adjacent draws, so 3 uses of a 2-letter word gives letters like
                                ' 1, 2, 1. A one-letter word has only its one position.
                                intRandomNumber = math_RandomNumber(Len(strWord), 0, False, 20)

                            Loop Until intRandomNumber <> intPreviousLetter OrElse Len(strWord) < 2

                            ' The position carries into the next word and the next password, where
                            ' it is compared against positions in a different word.
                            intPreviousLetter = intRandomNumber

                            strCharacter = strCharacter & Mid$(strWord, intRandomNumber, 1)

                        Next intX

                    End If

                    ' The letters for this word are appended in word order, after all of its
                    ' draws.
                    strPassword = strPassword & strCharacter

#End Region

                Next intCount

#Region " Split the code, if specified "

                ' As in the string builder, split and reverse act on the finished text before the
                ' list check.
                strPassword = string_Split(strPassword)

#End Region

#Region " Reverse the password, if specified "

                strPassword = string_Reverse(strPassword)

#End Region

#Region " Add to the list "

                ' Contains uses the items' own equality, not Option Compare Text. Only an exact
                ' match counts as a repeat here.
                If wndPasswords.clstPasswords.Items.Contains(strPassword) = False Then

                    If chkCheckPasswords.Checked = True Then

                        wndPasswords.clstPasswords.Items.Add(strPassword, True)

                    Else

                        wndPasswords.clstPasswords.Items.Add(strPassword, False)

                    End If

                Else

                    ' The values may allow fewer different passwords than were asked for, so a
                    ' long run of repeats ends in the error below.
                    intTries += 1
                    ' After 1000 repeats for this slot, the throw reaches the generic error
                    ' handler below. Passwords added earlier in the run remain.
                    If intTries = 1000 Then Throw New InvalidOperationException("No new password was found.")
                    GoTo CreateNewPassword

                End If

                intTries = 0

#End Region

#Region " Update Status "

                ' The bar and label advance by intCreate, so they show only slots that received a
                ' new password.
                pbProgress.Value = intCreate
                sblStatus.Text = "Status:  " & intCreate & " password(s) created."

#End Region

            Next intCreate

            ' This points at the first entry of this run, either 0 after a clear or the earlier
            ' item count.
            wndPasswords.clstPasswords.SelectedIndex = intFirstAdded

            If chkShowPasswords.Checked = True Then wndPasswords.ShowDialog()

        Catch ex As Exception

#Region " Unforseen Error "

            strError = "There was an error while generating the passwords." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Generating Passwords")

#End Region

        End Try

    End Sub

    ''' <summary>
    ''' Marks the open document as changed and puts an asterisk before its short path in the title.
    ''' </summary>
    Public Sub wndDocumentChanged()

        bHasChanged = True

        ' When no file is open, the flag goes straight back to False, so a document that has never
        ' been saved is never marked changed.
        If strOpenFilename <> "" Then

            Me.Text = "PassX - [*" & File_ShortPath(strOpenFilename) & "]"

        Else

            bHasChanged = False

        End If

    End Sub

    ''' <summary>
    ''' Opens the recent-file entry numbered intNumber, read from key "Filename" plus that number
    ''' under RecentFilenames.
    ''' </summary>
    Public Sub wndOpenRecentFilename(ByVal intNumber As Integer)

        Dim strFile As String = String_Clean(INI.Read("RecentFilenames", "Filename" & intNumber, ""))

        ' A missing file also removes its entry from the recent list, so it is not offered again.
        If File_Exists(strFile) = False Then

            Dim strError As String = "It has been detected the filename you are trying to " & _
            "open does not exist." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "Please check the filename selected before continuing." & _
            ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Filename Not Found")
            RecentFilenames_Remove(intNumber)

            Exit Sub

        End If

        ' A value that still ends in Chr(0) has that character dropped too before it is compared
        ' and opened.
        If Asc(Strings.Right(strFile, 1)) = 0 Then

            strFile = Strings.Left(strFile, Len(strFile) - 1)

        End If

        ' Option Compare Text makes this comparison case-insensitive, so the file already open is
        ' not reloaded even if its path differs only in letter case.
        If strFile <> strOpenFilename Then

            ' The form is reset through wndNewDocument(False) before the file's values are loaded.
            ' clstWords is not cleared in wndOpenDocument, so this reset comes first.
            wndNewDocument(False)
            wndOpenDocument(strFile)

        End If

    End Sub

    ''' <summary>
    ''' Fills every build option, the word list and the general settings from the INI file
    ''' strFilename. It then records that file as the open, unchanged document.
    ''' </summary>
    Public Sub wndOpenDocument(ByVal strFilename As String)

        Dim intX As Integer = 0
        ' This local INI hides, inside this method, the INI used by wndOpenRecentFilename. All
        ' reads here go to the file being opened.
        Dim INI As New clsINI

        If File_Exists(strFilename) = False Then

            Dim strError As String = "It has been detected the filename you are trying " & _
            "to open does not exist." & ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "Please check the filename entered/selected before " & _
            "continuing." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Filename Not Found")

            Exit Sub

        End If

        Try

#Region " Read Document "

            ' Filename must be set before the first Read, since every read below goes through this
            ' object.
            INI.Filename = strFilename

            txtNonNumeric.Text = INI.Read("BuildFromRandom", "Letters", "")
            txtNumeric.Text = INI.Read("BuildFromRandom", "Numbers", "")
            txtNumber.Text = INI.Read("BuildFromRandom", "Passwords", "")
            txtGroup.Text = INI.Read("BuildFromRandom", "Grouping", "")

            ' CBool turns "1" into True and "0" into False. Text that is neither a number nor True
            ' or False throws, and the Catch below reports it.
            rbUppercase.Checked = CBool(INI.Read("BuildFromRandom", "LettersUppercase", "0"))
            rbLowercase.Checked = CBool(INI.Read("BuildFromRandom", "LettersLowercase", "0"))
            rbMixture.Checked = CBool(INI.Read("BuildFromRandom", "LettersMixture", "1"))

            txtLettersToNotUse.Text = INI.Read("BuildFromRandom", "LettersNoToInclude", "")
            txtNumbersToNotUse.Text = INI.Read("BuildFromRandom", "NumbersNoToInclude", "")
            txtInclude.Text = INI.Read("BuildFromRandom", "CharactersToInclude", "")

            chkHideCharacters.Checked = CBool(INI.Read("BuildFromRandom", "HideCharacters", "0"))

            txtLength.Text = INI.Read("BuildFromSettings", "Length", "")

            chkCIncludeLetters.Checked = CBool(INI.Read("BuildFromSettings", "IncludeLetters", "1"))
            chkCIncludeNumbers.Checked = CBool(INI.Read("BuildFromSettings", "IncludeNumbers", "0"))

            rbChrsUppercase.Checked = CBool(INI.Read("BuildFromSettings", "CharsUppercase", "0"))
            rbChrsLowercase.Checked = CBool(INI.Read("BuildFromSettings", "CharsLowercase", "0"))
            rbChrsMixture.Checked = CBool(INI.Read("BuildFromSettings", "CharsMixture", "1"))

            txtNumber4.Text = INI.Read("BuildFromSettings", "Passwords", "")

            txtString.Text = INI.Read("BuildFromString", "String", "")

            chkHideString.Checked = CBool(INI.Read("BuildFromString", "HideString", "0"))

            rbStringOpposite.Checked = CBool(INI.Read("BuildFromString", "StringOpposite", "0"))
            rbStringUppercase.Checked = CBool(INI.Read("BuildFromString", "StringUppercase", "0"))
            rbStringLowercase.Checked = CBool(INI.Read("BuildFromString", "StringLowercase", "0"))
            rbStringLeave.Checked = CBool(INI.Read("BuildFromString", "StringLeave", "1"))

            chkUseDuplicates.Checked = CBool(INI.Read("BuildFromString", "UseDuplicates", "0"))
            chkNoExtraChars.Checked = CBool(INI.Read("BuildFromString", "NoExtraChars", "1"))

            txtNumofChars.Text = INI.Read("BuildFromString", "NumberofChars", "")

            txtNumber2.Text = INI.Read("BuildFromString", "Passwords", "")

            rbWordFirst.Checked = CBool(INI.Read("BuildFromWords", "WordFirst", "1"))
            rbWordEnd.Checked = CBool(INI.Read("BuildFromWords", "WordEnd", "0"))
            rbWordRandom.Checked = CBool(INI.Read("BuildFromWords", "WordRandom", "0"))

            chkPickRandomWords.Checked = CBool(INI.Read("BuildFromWords", "PickRandomWords", "0"))

            txtUses.Text = INI.Read("BuildFromWords", "UseofEachWord", "")
            txtNumber3.Text = INI.Read("BuildFromWords", "Passwords", "")

            Dim strWord As String

            ' Keys Word1, Word2 and so on are read until the first empty value, so a gap ends the
            ' list. With Word1, Word2 and Word4, only two words are loaded.
            Do

                intX += 1

                strWord = INI.Read("BuildFromWords", "Word" & intX, "")

                If strWord <> "" Then

                    ' Loaded words are added checked.
                    clstWords.Items.Add(strWord, True)

                End If

            Loop Until strWord = ""

            chkClearPasswords.Checked = CBool(INI.Read("Settings", "ClearPasswords", "0"))
            chkCheckPasswords.Checked = CBool(INI.Read("Settings", "CheckPasswords", "1"))
            chkShowPasswords.Checked = CBool(INI.Read("Settings", "ShowPasswords", "0"))

            ' intSelected is copied from the tab control after the index is applied, so the two
            ' agree.
            tcOptions.SelectedIndex = CInt(INI.Read("Settings", "SelectedSection", "0"))
            intSelected = tcOptions.SelectedIndex

#End Region

            wndFocusControl()

            ' The filename, flag and title change only after every read has succeeded. If an
            ' exception occurs, some controls may be filled while the title and strOpenFilename
            ' still name the previous file.
            strOpenFilename = strFilename
            ' Clearing the flag after all controls are filled makes the loaded document start
            ' unchanged.
            bHasChanged = False

            ' The title has no asterisk here, unlike the one wndDocumentChanged sets.
            Me.Text = "PassX - [" & File_ShortPath(strOpenFilename) & "]"

        Catch ex As Exception

            Dim strError As String = "There was an error while trying to open the file." & _
            ControlChars.NewLine _
            & ControlChars.NewLine

            strError = strError & "This function will not continue." & ControlChars.NewLine

            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Opening File")

        End Try

    End Sub

#End Region

End Class
