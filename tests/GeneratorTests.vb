''' <summary>
''' Tests the four password generators on tabs 0 to 3 of the main window, their input checks, the
''' word list, the add-word dialog and the passwords window with its copy and save. FillAndCreate
''' builds the steps that select a tab, fill it and click Create. Create runs those steps directly;
''' AssertRefused runs them through Message and expects a message and no passwords. Passwords reads
''' the list in wndPasswords, and successive creates in one test add to it in order, which the
''' one-letter test depends on.
''' </summary>
<Collection("PassX")>
Public Class GeneratorTests

    ''' <summary>
    ''' Runs before each test, because xUnit makes a new instance for every test.
    ''' </summary>
    Public Sub New()
        Start()
    End Sub

    ''' <summary>
    ''' Returns the passwords window's checked list, read as strings in list order, so indices match
    ''' the order in which passwords were added.
    ''' </summary>
    Private Function Passwords() As List(Of String)
        Return Ui(Function() wndPasswords.clstPasswords.Items.Cast(Of String)().ToList())
    End Function

    ''' <summary>
    ''' Fills the fields of the tab and presses Create.
    ''' </summary>
    Private Function FillAndCreate(ByVal intTab As Integer, ByVal actFill As Action) As Action
        ' The steps are returned rather than run, so the caller decides how they run: directly in
        ' Create, or inside Message in AssertRefused when a message box is expected.
        Return Sub()
                   wndMain.tcOptions.SelectedIndex = intTab
                   actFill()
                   wndMain.bCreate.PerformClick()
               End Sub
    End Function

    Private Sub Create(ByVal intTab As Integer, ByVal actFill As Action)
        Ui(FillAndCreate(intTab, actFill))
    End Sub

    ''' <summary>
    ''' Creates as Create does, and checks that the generator shows its message and adds nothing.
    ''' </summary>
    Private Sub AssertRefused(ByVal strMessage As String, ByVal intTab As Integer, ByVal actFill As Action)
        Assert.StartsWith(strMessage, Message(FillAndCreate(intTab, actFill)))
        Assert.Empty(Passwords())
    End Sub

    ''' <summary>
    ''' Each word is added already checked.
    ''' </summary>
    Private Sub AddWords(ByVal ParamArray strWords As String())
        Ui(Sub()
               For Each strWord As String In strWords
                   wndMain.clstWords.Items.Add(strWord, True)
               Next
           End Sub)
    End Sub

    <Fact>
    Public Sub BuildFromRandomKeepsOutExcludedCharactersAndUsesTheChosenCase()
        Create(0, Sub()
                      With wndMain
                          ' Sets four text fields on tab 0; txtNumber is the count, since eight
                          ' passwords are expected. Uppercase is chosen for the letters.
                          .txtNonNumeric.Text = "3" : .txtNumeric.Text = "3" : .txtGroup.Text = "2" : .txtNumber.Text = "8"
                          .rbUppercase.Checked = True
                          ' Five vowels, X, Y, Z and the odd digits are excluded, and # is given
                          ' as a character every password must contain.
                          .txtLettersToNotUse.Text = "AEIOUXYZ" : .txtNumbersToNotUse.Text = "13579" : .txtInclude.Text = "#"
                      End With
                  End Sub)

        Dim lstPasswords As List(Of String) = Passwords()
        ' A distinct count of 8 shows that all eight passwords differ from each other.
        Assert.Equal(8, lstPasswords.Distinct().Count())
        For Each strPassword As String In lstPasswords
            ' The class allows uppercase letters without A, E, I, O, U, X, Y and Z, plus the even
            ' digits and #. The ranges B-D, F-H, J-N, P-T and V-W are the gaps between the
            ' excluded letters.
            Assert.Matches("^[B-DF-HJ-NP-TVW02468#]+$", strPassword)
            Assert.Contains("#", strPassword)
        Next
        Assert.Equal("Status:  8 password(s) created.", Ui(Function() wndMain.sblStatus.Text))
    End Sub

    ''' <summary>
    ''' The rows are: letters empty; group 0, which is below 1; 11 letter combinations; 11 number
    ''' combinations; and 61 passwords. The last three each cross the limit that their message
    ''' names.
    ''' </summary>
    <Theory>
    <InlineData("", "3", "2", "5", "You have not specified how many letters")>
    <InlineData("3", "3", "0", "5", "One of the values you have entered is smaller than 1")>
    <InlineData("11", "3", "2", "5", "The number of letter combinations you want to use is higher")>
    <InlineData("3", "11", "2", "5", "The number of number combinations you want to use is higher")>
    <InlineData("3", "3", "2", "61", "The number of passwords you want to create is higher")>
    Public Sub BuildFromRandomRefusesBadInput(ByVal strLetters As String, ByVal strNumbers As String, ByVal strGroup As String, ByVal strCount As String, ByVal strMessage As String)
        AssertRefused(strMessage, 0, Sub()
                                         wndMain.txtNonNumeric.Text = strLetters : wndMain.txtNumeric.Text = strNumbers
                                         wndMain.txtGroup.Text = strGroup : wndMain.txtNumber.Text = strCount
                                     End Sub)
    End Sub

    ''' <summary>
    ''' Letters only in uppercase gives A-Z. Numbers only with the mixture case gives digits only,
    ''' because case applies only to letters. Letters and numbers in lowercase gives a-z and 0-9.
    ''' </summary>
    <Theory>
    <InlineData(True, False, 0, "^[A-Z]{8}$")>
    <InlineData(False, True, 2, "^[0-9]{8}$")>
    <InlineData(True, True, 1, "^[a-z0-9]{8}$")>
    Public Sub BuildFromSettingsUsesTheChosenCharacters(ByVal bLetters As Boolean, ByVal bNumbers As Boolean, ByVal intCase As Integer, ByVal strPattern As String)
        Create(1, Sub()
                      With wndMain
                          .txtLength.Text = "8" : .txtNumber4.Text = "6"
                          .chkCIncludeLetters.Checked = bLetters : .chkCIncludeNumbers.Checked = bNumbers
                          ' Exactly one of the three case buttons ends up checked, chosen by
                          ' intCase.
                          .rbChrsUppercase.Checked = intCase = 0 : .rbChrsLowercase.Checked = intCase = 1 : .rbChrsMixture.Checked = intCase = 2
                      End With
                  End Sub)

        Dim lstPasswords As List(Of String) = Passwords()
        ' txtNumber4 is this tab's count: 6 asked for, 6 made.
        Assert.Equal(6, lstPasswords.Count)
        Assert.All(lstPasswords, Sub(p) Assert.Matches(strPattern, p))
    End Sub

    <Theory>
    <InlineData("", "6", "You have not specified how long")>
    <InlineData("0", "6", "One of the values you have entered is smaller than 1")>
    <InlineData("8", "61", "The number of passwords you want to create is higher")>
    <InlineData("8", "6", "You have not selected either letters or numbers")>
    Public Sub BuildFromSettingsRefusesBadInput(ByVal strLength As String, ByVal strCount As String, ByVal strMessage As String)
        AssertRefused(strMessage, 1, Sub()
                                         wndMain.txtLength.Text = strLength : wndMain.txtNumber4.Text = strCount
                                         ' Letters is unchecked in every row. The last row has a
                                         ' valid length and count, so with numbers also off it
                                         ' reaches the letters-or-numbers check.
                                         wndMain.chkCIncludeLetters.Checked = False
                                     End Sub)
    End Sub

    ''' <summary>
    ''' Case 0 swaps each letter's case, so abcDEF becomes ABCdef and the rest G-Z; cases 1 and 2
    ''' force upper or lower case, and case 3 leaves the string as it is. "ab cd" with no-extra on
    ''' gives only abcd, while "a b" with it off can give the space as well. Nine or eleven
    ''' characters from so few letters need duplicates on.
    ''' </summary>
    <Theory>
    <InlineData("abcDEFghijklmnopqrstuvwxyz", 0, False, True, 5, "^[ABCdefG-Z]{5}$")>
    <InlineData("abcDEFghijklmnopqrstuvwxyz", 1, False, True, 5, "^[A-Z]{5}$")>
    <InlineData("abcDEFghijklmnopqrstuvwxyz", 2, False, True, 5, "^[a-z]{5}$")>
    <InlineData("ab cd", 3, True, True, 9, "^[abcd]{9}$")>
    <InlineData("a b", 3, True, False, 11, "^[ab ]{11}$")>
    Public Sub BuildFromStringDrawsFromTheString(ByVal strString As String, ByVal intCase As Integer, ByVal bDuplicates As Boolean, ByVal bNoExtra As Boolean, ByVal intChars As Integer, ByVal strPattern As String)
        Create(2, Sub()
                      With wndMain
                          .txtString.Text = strString : .txtNumofChars.Text = CStr(intChars) : .txtNumber2.Text = "4"
                          .rbStringOpposite.Checked = intCase = 0 : .rbStringUppercase.Checked = intCase = 1
                          .rbStringLowercase.Checked = intCase = 2 : .rbStringLeave.Checked = intCase = 3
                          .chkUseDuplicates.Checked = bDuplicates : .chkNoExtraChars.Checked = bNoExtra
                      End With
                  End Sub)

        Dim lstPasswords As List(Of String) = Passwords()
        Assert.Equal(4, lstPasswords.Count)
        For Each strPassword As String In lstPasswords
            Assert.Matches(strPattern, strPassword)
            ' Without duplicates each password holds intChars different characters. They are
            ' compared in lower case, so A and a count once.
            If Not bDuplicates Then Assert.Equal(intChars, strPassword.ToLower().Distinct().Count())
        Next
    End Sub

    <Fact>
    Public Sub BuildFromStringCountsTheIndividualCharactersWhileTyping()
        ' "aAbc d" has four individual characters, a, b, c and d: case is ignored and the space is
        ' not counted.
        Ui(Sub() wndMain.txtString.Text = "aAbc d")

        Assert.Equal("Number of individual characters:  4", Ui(Function() wndMain.sblStatus.Text))
    End Sub

    ''' <summary>
    ''' aabbcc has only three different characters, so asking for four without duplicates is
    ''' refused. Asking for 6 from the six characters of abcdef is refused with the message about
    ''' using more characters.
    ''' </summary>
    <Theory>
    <InlineData("", "5", "2", "You have not specified a string")>
    <InlineData("abcdef", "x", "2", "Please check the values")>
    <InlineData("abcdef", "99999999999", "2", "Please check the values")>
    <InlineData("abcdef", "0", "2", "One of the values you have entered is smaller than 1")>
    <InlineData("abcdef", "3", "61", "The number of passwords you want to create is higher")>
    <InlineData("aabbcc", "4", "2", "When you use non duplicate characters")>
    <InlineData("abcdef", "6", "2", "You have specified to use more characters than")>
    Public Sub BuildFromStringRefusesBadInput(ByVal strString As String, ByVal strChars As String, ByVal strCount As String, ByVal strMessage As String)
        AssertRefused(strMessage, 2, Sub()
                                         wndMain.txtString.Text = strString : wndMain.txtNumofChars.Text = strChars
                                         ' Duplicates are off in every row, so the checks for
                                         ' non-duplicate characters apply.
                                         wndMain.txtNumber2.Text = strCount : wndMain.chkUseDuplicates.Checked = False
                                     End Sub)
    End Sub

    ''' <summary>
    ''' Mode 0 takes each word's first letter, giving a, b, c and d. Mode 1 takes the last letters
    ''' a, o, e and a. Mode 2 takes random letters, three per word with uses 3, so four words give
    ''' twelve letters.
    ''' </summary>
    <Theory>
    <InlineData(0, 1, "^[abcd]{4}$")>
    <InlineData(1, 1, "^[aoe]{4}$")>
    <InlineData(2, 3, "^[a-z]{12}$")>
    Public Sub BuildFromWordsTakesLettersOfEachCheckedWord(ByVal intMode As Integer, ByVal intUses As Integer, ByVal strPattern As String)
        AddWords("alpha", "bravo", "charlie", "delta")
        Create(3, Sub()
                      With wndMain
                          .rbWordFirst.Checked = intMode = 0 : .rbWordEnd.Checked = intMode = 1 : .rbWordRandom.Checked = intMode = 2
                          ' One password per row, made from the four checked words.
                          .txtUses.Text = CStr(intUses) : .txtNumber3.Text = "1"
                      End With
                  End Sub)

        Dim lstPasswords As List(Of String) = Passwords()
        Assert.Equal(1, lstPasswords.Count)
        Assert.All(lstPasswords, Sub(p) Assert.Matches(strPattern, p))
    End Sub

    <Fact>
    Public Sub BuildFromWordsPicksAnyCheckedWordAtRandom()
        ' The first letters of the three words are a, b and c, so each password is three letters
        ' drawn from them. Over eight passwords at least one must contain a, showing that every
        ' checked word can be picked.
        AddWords("alpha", "bravo", "charlie")
        Create(3, Sub()
                      wndMain.rbWordFirst.Checked = True : wndMain.chkPickRandomWords.Checked = True
                      wndMain.txtUses.Text = "1" : wndMain.txtNumber3.Text = "8"
                  End Sub)

        Dim lstPasswords As List(Of String) = Passwords()
        Assert.Equal(8, lstPasswords.Count)
        Assert.Contains(lstPasswords, Function(p) p.Contains("a"))
        Assert.All(lstPasswords, Sub(p) Assert.Matches("^[abc]{3}$", p))
    End Sub

    <Theory>
    <InlineData(0, "1", "2", "You have not entered any words")>
    <InlineData(2, "1", "2", "You have not selected a correct amount of words")>
    <InlineData(3, "", "2", "You have not specified how many times")>
    <InlineData(3, "x", "2", "Please check the values")>
    <InlineData(3, "0", "2", "One of the values you have entered is smaller than 1")>
    <InlineData(3, "1", "61", "The number of passwords you want to create is higher")>
    Public Sub BuildFromWordsRefusesBadInput(ByVal intWords As Integer, ByVal strUses As String, ByVal strCount As String, ByVal strMessage As String)
        ' Take(intWords) adds the first intWords of the three words. With none the message about
        ' entering words is shown, with two the message about the amount of words, and with three
        ' the later rows reach the uses and count checks.
        AddWords({"alpha", "bravo", "charlie"}.Take(intWords).ToArray())
        AssertRefused(strMessage, 3, Sub()
                                         wndMain.txtUses.Text = strUses : wndMain.txtNumber3.Text = strCount
                                     End Sub)
    End Sub

    ''' <summary>
    ''' Each row asks for more passwords than the tab can make different ones of. Generation must
    ''' end with the error message after making intMade distinct passwords, for example 10 one-digit
    ''' passwords when 11 are asked for on tab 1.
    ''' </summary>
    <Theory>
    <InlineData(0, 9)>
    <InlineData(1, 10)>
    <InlineData(2, 2)>
    <InlineData(3, 1)>
    Public Sub EachGeneratorEndsInAnErrorWhenNoOtherPasswordCanBeMade(ByVal intTab As Integer, ByVal intMade As Integer)
        Dim actFill As Action = Sub()
                                    With wndMain
                                        ' Every tab's fields are set at once, and FillAndCreate
                                        ' picks the tab, so one filler serves all four rows.
                                        .txtNonNumeric.Text = "0" : .txtNumeric.Text = "1" : .txtGroup.Text = "1" : .txtNumber.Text = "10"
                                        ' Tab 1: one character taken from the ten digits allows at
                                        ' most 10 distinct passwords, against 11 asked for.
                                        .txtLength.Text = "1" : .chkCIncludeLetters.Checked = False : .chkCIncludeNumbers.Checked = True : .txtNumber4.Text = "11"
                                        ' Tab 2: one character of "ab" allows two possible
                                        ' passwords, against three asked for.
                                        .txtString.Text = "ab" : .chkUseDuplicates.Checked = True : .txtNumofChars.Text = "1" : .txtNumber2.Text = "3"
                                        .txtUses.Text = "1" : .txtNumber3.Text = "2"
                                    End With
                                End Sub
        AddWords("alpha", "bravo", "charlie")

        Assert.StartsWith("There was an error while generating the passwords.", Message(FillAndCreate(intTab, actFill)))
        Assert.Equal(intMade, Passwords().Distinct().Count())
    End Sub

    <Fact>
    Public Sub AOneLetterWordOrStringGivesItsLetterAgainAndAgain()
        ' Random mode with uses 2 on three one-letter words can only draw a, b or c, two letters
        ' per word, which gives six letters.
        AddWords("a", "b", "c")
        Create(3, Sub()
                      wndMain.rbWordRandom.Checked = True : wndMain.txtUses.Text = "2" : wndMain.txtNumber3.Text = "1"
                  End Sub)
        ' A one-character string with duplicates on fills all three places with that one
        ' character.
        Create(2, Sub()
                      With wndMain
                          .txtString.Text = "x" : .chkUseDuplicates.Checked = True : .chkNoExtraChars.Checked = True
                          .txtNumofChars.Text = "3" : .txtNumber2.Text = "1"
                      End With
                  End Sub)

        Dim lstPasswords As List(Of String) = Passwords()
        ' The second create adds after the first, so index 0 is the password from the words and
        ' index 1 the one from the string.
        Assert.Matches("^[abc]{6}$", lstPasswords(0))
        Assert.Equal("xxx", lstPasswords(1))
    End Sub

    <Fact>
    Public Sub WordsListAddsRemovesAndChecksWords()
        Ui(Sub() wndMain.tcOptions.SelectedIndex = 3)
        Dim iarAdd As IAsyncResult = Begin(Sub() wndMain.bAdd.PerformClick())
        Dim wndAdd As FrmAdd = Opened(Of FrmAdd)()
        Ui(Sub()
               ' Uppercase words is on, while checking on add and close after adding are off, so
               ' the dialog stays open for the next word.
               wndAdd.rbUppercase.Checked = True : wndAdd.chkCheckWord.Checked = False : wndAdd.chkCloseWindow.Checked = False
               wndAdd.txtWord.Text = "cat" : wndAdd.bAdd.PerformClick()
           End Sub)
        ' With uppercase on, "Cat" matches the stored CAT and is refused.
        Dim strRefused As String = Message(Sub()
                                               wndAdd.txtWord.Text = "Cat" : wndAdd.bAdd.PerformClick()
                                           End Sub)
        Ui(Sub()
               ' Turning close-after-adding on makes this add also close the dialog, before Finish
               ' is called.
               wndAdd.chkCloseWindow.Checked = True
               wndAdd.txtWord.Text = "dog" : wndAdd.bAdd.PerformClick()
           End Sub)
        Finish(iarAdd)

        Assert.StartsWith("The word you have entered is already in the list.", strRefused)
        Assert.Equal({"CAT", "DOG"}, Ui(Function() wndMain.clstWords.Items.Cast(Of String)().ToArray()))
        Assert.Equal(0, Ui(Function() wndMain.clstWords.CheckedItems.Count))
        ' The dialog's options are written to the settings file, -1 for on and 0 for off.
        Dim strSettingsText As String = File.ReadAllText(strSettings)
        Assert.Contains("UppercaseWords=-1", strSettingsText)
        Assert.Contains("CloseWindowAfterAdding=-1", strSettingsText)
        Assert.Contains("CheckWordOnceAdded=0", strSettingsText)

        ' Select All checks every word and None unchecks them all. Remove acts on the selected
        ' item, and Clear empties the list.
        WaitFor(Function() wndMain.bSelectAll.Enabled)
        Ui(Sub() wndMain.bSelectAll.PerformClick())
        Assert.Equal(2, Ui(Function() wndMain.clstWords.CheckedItems.Count))
        Ui(Sub() wndMain.bNone.PerformClick())
        Assert.Equal(0, Ui(Function() wndMain.clstWords.CheckedItems.Count))
        Ui(Sub() wndMain.clstWords.SelectedIndex = 0)
        WaitFor(Function() wndMain.bRemove.Enabled)
        Ui(Sub() wndMain.bRemove.PerformClick())
        Assert.Equal({"DOG"}, Ui(Function() wndMain.clstWords.Items.Cast(Of String)().ToArray()))
        Ui(Sub() wndMain.bClear.PerformClick())
        Assert.Equal(0, Ui(Function() wndMain.clstWords.Items.Count))
    End Sub

    <Fact>
    Public Sub AClosedDialogAndItsMessageBoxAreFreedWhileTheProgramRuns()
        Ui(Sub() wndMain.tcOptions.SelectedIndex = 3)
        Dim iarAdd As IAsyncResult = Begin(Sub() wndMain.bAdd.PerformClick())
        Dim wndAdd As FrmAdd = Opened(Of FrmAdd)()
        Dim strRefused As String = Message(Sub() wndAdd.bAdd.PerformClick())
        Ui(Sub() wndAdd.bClose.PerformClick())
        Finish(iarAdd)
        ' The last reference is dropped and a collection is forced, with finalizers run. Freeing
        ' the closed dialog and its message box must not disturb the running program, so the main
        ' window must still be visible.
        wndAdd = Nothing

        GC.Collect()
        GC.WaitForPendingFinalizers()
        Assert.StartsWith("You have not entered a word to be added to the list.", strRefused)
        Assert.True(Ui(Function() wndMain.Visible))
    End Sub

    <Fact>
    Public Sub PasswordsWindowListsCopiesAndClearsThePasswords()
        ' A first create fills the list with 2 passwords of length 6. Then clear, check and show
        ' are turned on and 3 are asked for, so the passwords window opens with exactly the 3 new
        ' ones, all checked.
        Create(1, Sub()
                      wndMain.txtLength.Text = "6" : wndMain.txtNumber4.Text = "2"
                  End Sub)
        Ui(Sub()
               wndMain.chkClearPasswords.Checked = True : wndMain.chkCheckPasswords.Checked = True : wndMain.chkShowPasswords.Checked = True
               wndMain.txtNumber4.Text = "3"
           End Sub)
        Dim iarCreate As IAsyncResult = Begin(Sub() wndMain.bCreate.PerformClick())
        Opened(Of FrmPasswords)()

        Assert.Equal(3, Ui(Function() wndPasswords.clstPasswords.Items.Count))
        Assert.Equal(3, Ui(Function() wndPasswords.clstPasswords.CheckedItems.Count))
        Ui(Sub() wndPasswords.clstPasswords.SelectedIndex = 1)
        ' The length label describes the selected password.
        Assert.Equal("Password Length:  6", Ui(Function() wndPasswords.lblPasswordLength.Text))
        WaitFor(Function() wndPasswords.bCopy.Enabled)
        Ui(Sub() wndPasswords.bCopy.PerformClick())
        ' Copy puts the selected password, which is the list's Text, on the clipboard.
        Assert.Equal(Ui(Function() wndPasswords.clstPasswords.Text), Ui(Function() Clipboard.GetText()))
        Ui(Sub() wndPasswords.bNone.PerformClick())
        Assert.Equal(0, Ui(Function() wndPasswords.clstPasswords.CheckedItems.Count))
        Ui(Sub() wndPasswords.bSelectAll.PerformClick())
        Assert.Equal(3, Ui(Function() wndPasswords.clstPasswords.CheckedItems.Count))
        ' The main status bar writes the password count with two digits.
        WaitFor(Function() wndMain.sblPasswords.Text = "Passwords:  03")
        Ui(Sub() wndPasswords.bClearList.PerformClick())
        Assert.Equal(0, Ui(Function() wndPasswords.clstPasswords.Items.Count))
        Ui(Sub() wndPasswords.bClose.PerformClick())
        Finish(iarCreate)
    End Sub

    <Fact>
    Public Sub SaveWritesTheCheckedPasswordsAsNumberedText()
        Create(1, Sub()
                      wndMain.txtLength.Text = "6" : wndMain.txtNumber4.Text = "3"
                  End Sub)
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        ' The three passwords are created without the check option, so Save is refused at first
        ' because nothing is checked.
        WaitFor(Function() wndMain.bPasswords.Enabled)
        Dim iarShow As IAsyncResult = Begin(Sub() wndMain.bPasswords.PerformClick())
        Opened(Of FrmPasswords)()
        WaitFor(Function() wndPasswords.bSave.Enabled)

        Dim strRefused As String = Message(Sub() wndPasswords.bSave.PerformClick())
        Ui(Sub()
               ' Items 0 and 2 are checked, so the file must list them as Password 1 and Password
               ' 2, numbered in file order rather than by list index.
               wndPasswords.clstPasswords.SetItemChecked(0, True)
               wndPasswords.clstPasswords.SetItemChecked(2, True)
           End Sub)
        Begin(Sub() wndPasswords.bSave.PerformClick())
        ChooseFile(wndPasswords.sfDialog, strFile)
        Finish()
        Ui(Sub() wndPasswords.bClose.PerformClick())
        Finish(iarShow)

        Assert.StartsWith("You have not checked any passwords in the list.", strRefused)
        Dim strLines As String() = File.ReadAllLines(strFile)
        Dim lstPasswords As List(Of String) = Passwords()
        ' The file starts with a header giving the count saved, the time, the user, the machine
        ' and the program name. The passwords follow from the eighth line, which is why seven
        ' lines are skipped.
        Assert.Equal("Passwords saved:  2", strLines(0))
        Assert.StartsWith("Passwords created at:  ", strLines(1))
        Assert.StartsWith("Passwords created by:  " & Environment.UserName, strLines(2))
        Assert.StartsWith("Passwords created on:  " & Environment.MachineName, strLines(3))
        Assert.Equal("Passwords created with:  PassX", strLines(4))
        Assert.Equal({"Password 1:  " & lstPasswords(0), "Password 2:  " & lstPasswords(2)}, strLines.Skip(7).ToArray())
    End Sub

    <Fact>
    Public Sub HideOptionsMaskTheirFields()
        Ui(Sub()
               ' Hiding characters masks the three character fields of tab 0, and hiding the
               ' string masks the string field. Unchecking the latter must remove only its own
               ' mask.
               wndMain.chkHideCharacters.Checked = True
               wndMain.chkHideString.Checked = True
           End Sub)

        Assert.True(Ui(Function() wndMain.txtLettersToNotUse.UseSystemPasswordChar AndAlso wndMain.txtNumbersToNotUse.UseSystemPasswordChar AndAlso wndMain.txtInclude.UseSystemPasswordChar AndAlso wndMain.txtString.UseSystemPasswordChar))
        Ui(Sub() wndMain.chkHideString.Checked = False)
        Assert.False(Ui(Function() wndMain.txtString.UseSystemPasswordChar))
    End Sub

End Class
