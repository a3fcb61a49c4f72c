''' <summary>
''' Checks the main window's document handling, preferences, recent filenames, edit and insert
''' menus, saved strings, window options and menu help text by driving its menus and dialogs. The
''' Collection attribute puts this class and GeneratorTests in one xUnit collection, so their tests
''' never run in parallel with each other. xUnit builds a fresh instance for each test, so every
''' test gets its own temporary .pxf path and calls Start in its constructor. FillEveryTab and
''' AssertEveryTab are a pair: the second checks exactly the values the first sets, so a document
''' saved after one must give the other back when reopened. A click that shows a dialog is wrapped
''' in Begin and Finish, with Opened finding the dialog and ChooseFile answering a file dialog.
''' </summary>
<Collection("PassX")>
Public Class DocumentTests

    ''' <summary>
    ''' A new GUID for each instance gives each test its own file name in the temp folder, so no two
    ''' tests share a document path.
    ''' </summary>
    Private ReadOnly strDocument As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".pxf")

    ''' <summary>
    ''' Runs once before each test, because xUnit makes a new instance of the class for every test.
    ''' </summary>
    Public Sub New()
        Start()
    End Sub

    ''' <summary>
    ''' Gives each of the four tabs (tcOptions indices 0 to 3) a value that differs from an empty
    ''' form. It also sets the clear-passwords option and the selected tab, so a save and reopen can
    ''' be checked field by field.
    ''' </summary>
    Private Sub FillEveryTab()
        Ui(Sub()
               With wndMain
                   .txtNonNumeric.Text = "4" : .txtNumeric.Text = "3" : .txtGroup.Text = "2" : .txtNumber.Text = "9"
                   .rbLowercase.Checked = True : .txtLettersToNotUse.Text = "xyz" : .txtNumbersToNotUse.Text = "7" : .txtInclude.Text = "!?"
                   .txtLength.Text = "14" : .chkCIncludeNumbers.Checked = True : .rbChrsUppercase.Checked = True : .txtNumber4.Text = "5"
                   .txtString.Text = "Some String" : .rbStringOpposite.Checked = True : .chkUseDuplicates.Checked = True : .txtNumofChars.Text = "6" : .txtNumber2.Text = "7"
                   ' Both words go in checked. The saved document is expected to store them under
                   ' numbered keys, with dogs as Word2.
                   .clstWords.Items.Add("cats", True) : .clstWords.Items.Add("dogs", True)
                   .rbWordRandom.Checked = True : .chkPickRandomWords.Checked = True : .txtUses.Text = "2" : .txtNumber3.Text = "8"
                   ' Tab 3 is selected last, so AssertEveryTab can also check that the selected
                   ' tab survives a save and reopen.
                   .chkClearPasswords.Checked = True : .tcOptions.SelectedIndex = 3
               End With
           End Sub)
    End Sub

    ''' <summary>
    ''' Checks the values in the same order FillEveryTab sets them: the fourteen texts first, then
    ''' the eight option states together with the tab index, then the word list.
    ''' </summary>
    Private Sub AssertEveryTab()
        Assert.Equal({"4", "3", "2", "9", "xyz", "7", "!?", "14", "5", "Some String", "6", "7", "2", "8"}, Ui(Function()
                                                                                                                   With wndMain
                                                                                                                       Return New String() {.txtNonNumeric.Text, .txtNumeric.Text, .txtGroup.Text, .txtNumber.Text, .txtLettersToNotUse.Text, .txtNumbersToNotUse.Text, .txtInclude.Text, .txtLength.Text, .txtNumber4.Text, .txtString.Text, .txtNumofChars.Text, .txtNumber2.Text, .txtUses.Text, .txtNumber3.Text}
                                                                                                                   End With
                                                                                                               End Function))
        Assert.True(Ui(Function()
                           With wndMain
                               Return .rbLowercase.Checked AndAlso .chkCIncludeNumbers.Checked AndAlso .rbChrsUppercase.Checked AndAlso .rbStringOpposite.Checked AndAlso .chkUseDuplicates.Checked AndAlso .rbWordRandom.Checked AndAlso .chkPickRandomWords.Checked AndAlso .chkClearPasswords.Checked AndAlso .tcOptions.SelectedIndex = 3
                           End With
                       End Function))
        Assert.Equal({"cats", "dogs"}, Ui(Function() wndMain.clstWords.Items.Cast(Of String)().ToArray()))
    End Sub

    ''' <summary>
    ''' Returns the main window's caption. The tests read the document's file name in brackets from
    ''' it, with an asterisk before the name while there are unsaved changes.
    ''' </summary>
    Private Function Title() As String
        Return Ui(Function() wndMain.Text)
    End Function

    <Fact>
    Public Sub SaveAsThenSaveWriteTheDocumentAndMarkItsTitle()
        Dim strName As String = Path.GetFileName(strDocument)
        FillEveryTab()
        Begin(Sub() wndMain.mnuSaveAs.PerformClick())
        ChooseFile(wndMain.sfDialog, strDocument)
        Finish()

        ' After Save As the caption holds only the file name, not the full path.
        Assert.Equal("PassX - [" & strName & "]", Title())
        ' The document is plain text with key=value lines; the string field is stored under String
        ' and the second word under Word2.
        Assert.Contains("String=Some String", File.ReadAllText(strDocument))
        Assert.Contains("Word2=dogs", File.ReadAllText(strDocument))
        ' The saved document's full path becomes the first entry of the recent-files submenu.
        Assert.Equal(strDocument, Ui(Function() wndMain.mnuRecentFilenames.DropDownItems(0).Text))
        ' Any edit to a field marks the document as unsaved, which puts an asterisk before the
        ' name in the caption.
        Ui(Sub() wndMain.txtString.Text = "Changed")
        Assert.Equal("PassX - [*" & strName & "]", Title())
        ' Save writes to the same path without showing a dialog, and it removes the asterisk.
        Ui(Sub() wndMain.mnuSave.PerformClick())
        Assert.Equal("PassX - [" & strName & "]", Title())
        Assert.Contains("String=Changed", File.ReadAllText(strDocument))

        ' The file is deleted under the program. Save must then show its message about the missing
        ' document and must not write the file again, which the next assertion checks.
        File.Delete(strDocument)
        Assert.StartsWith("The document you have open no longer exists.", Message(Sub() wndMain.mnuSave.PerformClick()))
        Assert.False(File.Exists(strDocument))
    End Sub

    <Fact>
    Public Sub OpenBringsBackEveryFieldAndWord()
        FillEveryTab()
        Ui(Sub()
               ' Saves straight through wndSaveDocument, then calls wndNewDocument(True) before
               ' the Open. The checks below therefore depend on what Open reads back from the
               ' file.
               wndMain.wndSaveDocument(strDocument)
               wndMain.wndNewDocument(True)
           End Sub)

        Begin(Sub() wndMain.mnuOpen.PerformClick())
        ChooseFile(wndMain.ofDialog, strDocument)
        Finish()

        AssertEveryTab()
        Assert.Equal("PassX - [" & Path.GetFileName(strDocument) & "]", Title())
        Assert.Equal(strDocument, Ui(Function() wndMain.mnuRecentFilenames.DropDownItems(0).Text))
        ' Opening a path that does not exist shows its own message. Adding the .gone suffix gives
        ' a name that was never written.
        Assert.StartsWith("It has been detected the filename you are trying to open does not exist.", Message(Sub() wndMain.wndOpenDocument(strDocument & ".gone")))
    End Sub

    <Fact>
    Public Sub NewAndOpenAskFirstWhenTheDocumentIsUnsaved()
        ' Adds a BuildFromRandom section to the settings file that sets the uppercase default (-1
        ' is how VB writes True). The new document must pick it up, which the rbUppercase check at
        ' the end confirms.
        File.AppendAllText(strSettings, "[BuildFromRandom]" & vbCrLf & "LettersUppercase=-1" & vbCrLf & "LettersMixture=0" & vbCrLf)
        Ui(Sub()
               wndMain.wndSaveDocument(strDocument)
               ' Changing a field after the save makes the document unsaved, so both Open and New
               ' must ask before going on.
               wndMain.txtNumber.Text = "5"
           End Sub)

        ' Answering No leaves the document and its fields untouched, which is why txtNumber still
        ' holds 5 afterwards.
        Assert.StartsWith("You have not saved the open document.", Message(Sub() wndMain.mnuOpen.PerformClick(), "No"))
        Assert.StartsWith("You have not saved the open document.", Message(Sub() wndMain.bNew.PerformClick(), "No"))
        Assert.Equal("5", Ui(Function() wndMain.txtNumber.Text))
        ' Answering Yes discards the changes: the fields are emptied and the new document takes
        ' its letter case from the settings written above.
        Message(Sub() wndMain.mnuNew.PerformClick(), "Yes")
        Assert.Equal("", Ui(Function() wndMain.txtNumber.Text))
        Assert.Equal("PassX - [Untiled]", Title())
        Assert.True(Ui(Function() wndMain.rbUppercase.Checked))
    End Sub

    <Fact>
    Public Sub PreferencesAreSavedAndAppliedAtOnce()
        Begin(Sub() wndMain.mnuPreferences.PerformClick())
        Dim wndPreferences As FrmPreferences = Opened(Of FrmPreferences)()
        Ui(Sub()
               ' Sets the limits to 4 letter combinations, 5 number combinations and 3 passwords.
               ' Save must both write them to the settings file and update the main window's
               ' fields at once.
               wndPreferences.txtLetters.Text = "4" : wndPreferences.txtNumbers.Text = "5" : wndPreferences.txtPasswords.Text = "3"
               wndPreferences.bSave.PerformClick()
           End Sub)
        Finish()

        Dim strSaved As String = File.ReadAllText(strSettings)
        Assert.Contains("MaximumLetterCombinations=4", strSaved)
        Assert.Contains("MaximumPasswordsToCreate=3", strSaved)
        Assert.Equal({4, 5, 3}, {wndMain.intMaxLetters, wndMain.intMaxNumbers, wndMain.intMaxPasswords})
        ' With the password limit now 3, asking tab 1 for 4 passwords is refused. This shows the
        ' new limit takes effect without a restart.
        Assert.StartsWith("The number of passwords you want to create is higher", Message(Sub()
                                                                                             wndMain.tcOptions.SelectedIndex = 1
                                                                                             wndMain.txtLength.Text = "5" : wndMain.txtNumber4.Text = "4"
                                                                                             wndMain.bCreate.PerformClick()
                                                                                         End Sub))
    End Sub

    ''' <summary>
    ''' Each row puts one bad value into the letter field: empty; not a number; eleven digits, more
    ''' than an Integer can hold; or below 1. Only the start of the message shown is compared.
    ''' </summary>
    <Theory>
    <InlineData("", "You have not entered anything into:  Maximum Letter Combinations.")>
    <InlineData("ab", "Please check the values")>
    <InlineData("99999999999", "Please check the values")>
    <InlineData("0", "One of the values you have entered is smaller than 1")>
    Public Sub PreferencesRefuseBadValues(ByVal strLetters As String, ByVal strMessage As String)
        ' The handle is kept so that this Begin is finished explicitly after the dialog is closed
        ' with bClose.
        Dim iarShow As IAsyncResult = Begin(Sub() wndMain.mnuPreferences.PerformClick())
        Dim wndPreferences As FrmPreferences = Opened(Of FrmPreferences)()

        Dim strShown As String = Message(Sub()
                                             wndPreferences.txtLetters.Text = strLetters
                                             wndPreferences.bSave.PerformClick()
                                         End Sub)
        Ui(Sub() wndPreferences.bClose.PerformClick())
        Finish(iarShow)

        Assert.StartsWith(strMessage, strShown)
        ' A refused value must not reach the settings file at all, not even as an empty key.
        Assert.DoesNotContain("MaximumLetterCombinations", File.ReadAllText(strSettings))
    End Sub

    <Fact>
    Public Sub PreferencesClearEmptiesTheRecentFiles()
        ' Puts one path into the recent list first, so that Clear has something to empty.
        Ui(Sub() RecentFilenames_Save(strDocument))
        Begin(Sub() wndMain.mnuPreferences.PerformClick())
        Dim wndPreferences As FrmPreferences = Opened(Of FrmPreferences)()
        Ui(Sub()
               wndPreferences.bClear.PerformClick()
               wndPreferences.bClose.PerformClick()
           End Sub)
        Finish()

        ' Clear must empty both the submenu and the stored list.
        Assert.Equal(0, Ui(Function() wndMain.mnuRecentFilenames.DropDownItems.Count))
        Assert.True(RecentFilenames_isClear())
    End Sub

    <Fact>
    Public Sub EditMenuActsOnTheActiveFieldWhenItCan()
        ' Tab 2's string field is made active and empty. Each change is followed by a wndUpdate
        ' call before the menu states are read.
        Ui(Sub()
               wndMain.tcOptions.SelectedIndex = 2
               wndMain.ActiveControl = wndMain.txtString
               wndMain.txtString.Text = ""
               wndMain.wndUpdate()
           End Sub)
        Assert.False(Ui(Function() wndMain.mnuCut.Enabled OrElse wndMain.mnuCopy.Enabled OrElse wndMain.mnuSelectAll.Enabled OrElse wndMain.mnuUndo2.Enabled))

        Ui(Sub()
               wndMain.txtString.Text = "password"
               ' Select(1, 3) selects "ass" inside "password". Cut should therefore leave "pword"
               ' in the field and put "ass" on the clipboard.
               wndMain.txtString.Select(1, 3)
               wndMain.wndUpdate()
           End Sub)
        ' Several commands exist as two menu items (mnuCut and mnuCut2, mnuCopy and mnuCopy2,
        ' mnuPaste and mnuPaste2, mnuSelectAll and mnuSelectAll2); the test uses both copies.
        Assert.True(Ui(Function() wndMain.mnuCut.Enabled AndAlso wndMain.mnuCopy2.Enabled AndAlso wndMain.mnuSelectAll.Enabled AndAlso wndMain.mnuInsert.Enabled))
        Ui(Sub() wndMain.mnuCut.PerformClick())
        Assert.Equal("pword", Ui(Function() wndMain.txtString.Text))
        Assert.Equal("ass", Ui(Function() Clipboard.GetText()))
        Ui(Sub()
               wndMain.wndUpdate()
               ' Undo puts back the text from before the Cut.
               wndMain.mnuUndo.PerformClick()
           End Sub)
        Assert.Equal("password", Ui(Function() wndMain.txtString.Text))
        ' Select All and Copy, then clearing the field and pasting, must bring the whole word back
        ' through the clipboard.
        Ui(Sub()
               wndMain.mnuSelectAll2.PerformClick()
               wndMain.wndUpdate()
               wndMain.mnuCopy.PerformClick()
               wndMain.txtString.Text = ""
               wndMain.wndUpdate()
               wndMain.mnuPaste2.PerformClick()
           End Sub)
        Assert.Equal("password", Ui(Function() Clipboard.GetText()))
        Assert.Equal("password", Ui(Function() wndMain.txtString.Text))

        ' On the words list, a selected item can be cut, but Paste and Select All stay disabled.
        Ui(Sub()
               wndMain.tcOptions.SelectedIndex = 3
               wndMain.clstWords.Items.AddRange({"cats", "dogs"})
               wndMain.ActiveControl = wndMain.clstWords
               wndMain.clstWords.SelectedIndex = 1
               wndMain.wndUpdate()
           End Sub)
        Assert.False(Ui(Function() wndMain.mnuPaste.Enabled OrElse wndMain.mnuSelectAll.Enabled))
        ' Cut on the list puts the selected word, dogs at index 1, on the clipboard and removes it
        ' from the list.
        Ui(Sub() wndMain.mnuCut2.PerformClick())
        Assert.Equal("dogs", Ui(Function() Clipboard.GetText()))
        Assert.Equal({"cats"}, Ui(Function() wndMain.clstWords.Items.Cast(Of String)().ToArray()))
    End Sub

    <Fact>
    Public Sub InsertSpecialAddsTheChosenCharactersToTheActiveField()
        Ui(Sub()
               wndMain.txtInclude.Text = "ab"
               wndMain.ActiveControl = wndMain.txtInclude
               ' A zero-length selection at index 1 puts the caret between a and b, which is where
               ' the chosen characters are inserted.
               wndMain.txtInclude.Select(1, 0)
               wndMain.wndUpdate()
           End Sub)
        Begin(Sub() wndMain.mnuInsert.PerformClick())
        Dim wndInsert As FrmInsert = Opened(Of FrmInsert)()
        ' The dialog reacts to a double click on its list. OnDoubleClick is protected, so the test
        ' calls it through reflection on the Control type to raise the event as a real double
        ' click would.
        Dim actDoubleClick As Action(Of String) = Sub(strChar)
                                                      ' The list items are Char values, so the string is
                                                      ' turned into a Char before IndexOf can find it.
                                                      wndInsert.lstChars.SelectedIndex = wndInsert.lstChars.Items.IndexOf(CChar(strChar))
                                                      GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(wndInsert.lstChars, {EventArgs.Empty})
                                                  End Sub
        Ui(Sub()
               actDoubleClick("#")
               actDoubleClick("%")
           End Sub)
        ' Choosing # a second time in the same dialog is refused with a message, so it is added
        ' only once.
        Dim strRefused As String = Message(Sub() actDoubleClick("#"))
        Ui(Sub() wndInsert.bAdd.PerformClick())
        Finish()

        Assert.StartsWith("The character you have selected has already been added.", strRefused)
        ' # and then % are inserted at the caret in the order chosen, which gives a#%b.
        Assert.Equal("a#%b", Ui(Function() wndMain.txtInclude.Text))
    End Sub

    <Fact>
    Public Sub SavedStringsAreKeptAndInsertedIntoTheStringField()
        ' strings.lst in the program folder holds one saved string per line. It is deleted first
        ' so the dialog starts with an empty list.
        Dim strList As String = strFolder & "strings.lst"
        File.Delete(strList)
        Ui(Sub() wndMain.tcOptions.SelectedIndex = 2)
        Begin(Sub() wndMain.bInsert.PerformClick())
        Dim wndStrings As FrmStrings = Opened(Of FrmStrings)()
        ' Adding an empty string is refused with a message.
        Dim strEmpty As String = Message(Sub()
                                             wndStrings.txtString.Text = ""
                                             wndStrings.bAdd.PerformClick()
                                         End Sub)
        Ui(Sub()
               wndStrings.txtString.Text = "first string" : wndStrings.bAdd.PerformClick()
               wndStrings.txtString.Text = "second string" : wndStrings.bAdd.PerformClick()
               wndStrings.txtString.Text = "third string" : wndStrings.bAdd.PerformClick()
           End Sub)
        ' A string that is already in the list is refused, so "first string" is not added a second
        ' time.
        Dim strRepeated As String = Message(Sub()
                                                wndStrings.txtString.Text = "first string"
                                                wndStrings.bAdd.PerformClick()
                                            End Sub)
        ' The test waits for Remove to be enabled after the selection before clicking it; removing
        ' index 0 drops "first string".
        Ui(Sub() wndStrings.lstStrings.SelectedIndex = 0)
        WaitFor(Function() wndStrings.bRemove.Enabled)
        Ui(Sub() wndStrings.bRemove.PerformClick())
        Ui(Sub() wndStrings.bClose.PerformClick())
        Finish()

        Assert.StartsWith("You have not entered a string to be added the list.", strEmpty)
        Assert.StartsWith("The string you have entered is already in the list.", strRepeated)
        ' Once the dialog is closed, the file holds the two remaining strings in list order.
        Assert.Equal({"second string", "third string"}, File.ReadAllLines(strList))

        ' After Start, the reopened dialog must load both saved strings from the file. Insert then
        ' copies the selected one, index 1, into the string field.
        Start()
        Ui(Sub() wndMain.tcOptions.SelectedIndex = 2)
        Begin(Sub() wndMain.bInsert.PerformClick())
        wndStrings = Opened(Of FrmStrings)()
        WaitFor(Function() wndStrings.lstStrings.Items.Count = 2)
        Ui(Sub() wndStrings.lstStrings.SelectedIndex = 1)
        WaitFor(Function() wndStrings.bInsert.Enabled)
        Ui(Sub() wndStrings.bInsert.PerformClick())
        Finish()
        Assert.Equal("third string", Ui(Function() wndMain.txtString.Text))

        Begin(Sub() wndMain.bInsert.PerformClick())
        wndStrings = Opened(Of FrmStrings)()
        ' Clear empties the list and deletes the file instead of leaving it empty.
        WaitFor(Function() wndStrings.bClear.Enabled)
        Ui(Sub()
               wndStrings.bClear.PerformClick()
               wndStrings.bClose.PerformClick()
           End Sub)
        Finish()
        Assert.False(File.Exists(strList))
    End Sub

    <Fact>
    Public Sub WindowMenuSetsOnTopSwitchesTabsAndCentres()
        Ui(Sub() wndMain.mnuAlwaysOnTop.PerformClick())
        Assert.True(Ui(Function() wndMain.TopMost AndAlso wndMain.mnuAlwaysOnTop.Checked))
        ' The setting is written to the settings file as soon as the menu item is clicked, as 1.
        Assert.Contains("AlwaysOnTop=1", File.ReadAllText(strSettings))

        ' Build From Words selects tab 3 and moves the menu check away from Build From Random.
        Ui(Sub() wndMain.mnuBuildFromWords.PerformClick())
        Assert.Equal(3, Ui(Function() wndMain.tcOptions.SelectedIndex))
        Assert.True(Ui(Function() wndMain.mnuBuildFromWords.Checked AndAlso Not wndMain.mnuBuildFromRandom.Checked))

        Ui(Sub()
               ' The window is moved to the corner first so that Centre Window has to move it. The
               ' expected spot is half the working area less half the window, each rounded by
               ' CInt: for example, a 1920 by 1040 area and an 800 by 600 window give (560, 220).
               wndMain.Location = New Point(0, 0)
               wndMain.mnuCentreWindow.PerformClick()
           End Sub)
        Dim recArea As Rectangle = Screen.PrimaryScreen.WorkingArea
        Assert.Equal(New Point(CInt(recArea.Width / 2 - wndMain.Width / 2), CInt(recArea.Height / 2 - wndMain.Height / 2)), Ui(Function() wndMain.Location))
    End Sub

    <Fact>
    Public Sub HighlightedMenuShowsItsHelpTextInTheStatusBar()
        ' Selecting the Window menu shows its help text in a separate status label. The usual
        ' status label is hidden while that text is shown.
        Ui(Sub() wndMain.mnuWindow.Select())

        WaitFor(Function() wndMain.slblMenuText.Text = "Contains all of the window options.")
        WaitFor(Function() wndMain.slblMenuText.Visible AndAlso Not wndMain.sblStatus.Visible)
    End Sub

End Class
