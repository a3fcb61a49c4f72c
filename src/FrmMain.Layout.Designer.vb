Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.bCreate = New System.Windows.Forms.Button()
        Me.bExit = New System.Windows.Forms.Button()
        Me.bNew = New System.Windows.Forms.Button()
        Me.bPasswords = New System.Windows.Forms.Button()
        Me.ttHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkClearPasswords = New System.Windows.Forms.CheckBox()
        Me.tcOptions = New System.Windows.Forms.TabControl()
        Me.tbRandom = New System.Windows.Forms.TabPage()
        Me.chkHideCharacters = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtInclude = New System.Windows.Forms.TextBox()
        Me.cmMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuUndo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInsert2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectAll2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNumbersToNotUse = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLettersToNotUse = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGroup = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbMixture = New System.Windows.Forms.RadioButton()
        Me.rbLowercase = New System.Windows.Forms.RadioButton()
        Me.rbUppercase = New System.Windows.Forms.RadioButton()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNumeric = New System.Windows.Forms.TextBox()
        Me.txtNonNumeric = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbSettings = New System.Windows.Forms.TabPage()
        Me.rbChrsMixture = New System.Windows.Forms.RadioButton()
        Me.rbChrsLowercase = New System.Windows.Forms.RadioButton()
        Me.rbChrsUppercase = New System.Windows.Forms.RadioButton()
        Me.txtNumber4 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkCIncludeNumbers = New System.Windows.Forms.CheckBox()
        Me.chkCIncludeLetters = New System.Windows.Forms.CheckBox()
        Me.txtLength = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tpString = New System.Windows.Forms.TabPage()
        Me.bInsert = New System.Windows.Forms.Button()
        Me.chkNoExtraChars = New System.Windows.Forms.CheckBox()
        Me.txtNumofChars = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkUseDuplicates = New System.Windows.Forms.CheckBox()
        Me.chkHideString = New System.Windows.Forms.CheckBox()
        Me.txtNumber2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rbStringLeave = New System.Windows.Forms.RadioButton()
        Me.rbStringLowercase = New System.Windows.Forms.RadioButton()
        Me.rbStringUppercase = New System.Windows.Forms.RadioButton()
        Me.rbStringOpposite = New System.Windows.Forms.RadioButton()
        Me.txtString = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbWords = New System.Windows.Forms.TabPage()
        Me.chkPickRandomWords = New System.Windows.Forms.CheckBox()
        Me.bNone = New System.Windows.Forms.Button()
        Me.bSelectAll = New System.Windows.Forms.Button()
        Me.txtNumber3 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtUses = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.rbWordRandom = New System.Windows.Forms.RadioButton()
        Me.rbWordEnd = New System.Windows.Forms.RadioButton()
        Me.rbWordFirst = New System.Windows.Forms.RadioButton()
        Me.clstWords = New System.Windows.Forms.CheckedListBox()
        Me.bClear = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tmrChecker = New System.Windows.Forms.Timer(Me.components)
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentFilenames = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPreferences = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAlwaysOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBuildFromRandom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBuildFromSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBuildFromString = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBuildFromWords = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCentreWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForums = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHomepage = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSoftwareDisclaimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAboutWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAboutApp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ofDialog = New System.Windows.Forms.OpenFileDialog()
        Me.sfDialog = New System.Windows.Forms.SaveFileDialog()
        Me.hpMessages = New System.Windows.Forms.HelpProvider()
        Me.chkCheckPasswords = New System.Windows.Forms.CheckBox()
        Me.chkShowPasswords = New System.Windows.Forms.CheckBox()
        Me.pbProgress = New System.Windows.Forms.ProgressBar()
        Me.mmMenu = New System.Windows.Forms.MenuStrip()
        Me.sbStatusBar = New System.Windows.Forms.StatusStrip()
        Me.slblMenuText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sblPasswords = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tmrMenuText = New System.Windows.Forms.Timer(Me.components)
        Me.mnuReportBug = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLineReportBug = New System.Windows.Forms.ToolStripSeparator()
        Me.CtlHeightLine1 = New PassX.ctlHeightLine()
        Me.CtlWidthLine2 = New PassX.ctlWidthLine()
        Me.tcOptions.SuspendLayout()
        Me.tbRandom.SuspendLayout()
        Me.cmMenu.SuspendLayout()
        Me.tbSettings.SuspendLayout()
        Me.tpString.SuspendLayout()
        Me.tbWords.SuspendLayout()
        Me.mmMenu.SuspendLayout()
        Me.sbStatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'bCreate
        '
        Me.bCreate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bCreate, "Creates the passwords from the information that you have entered into the selecte" & _
                "d section.")
        Me.bCreate.Location = New System.Drawing.Point(432, 472)
        Me.bCreate.Name = "bCreate"
        Me.hpMessages.SetShowHelp(Me.bCreate, True)
        Me.bCreate.Size = New System.Drawing.Size(72, 24)
        Me.bCreate.TabIndex = 27
        Me.bCreate.Text = "&Create »"
        '
        'bExit
        '
        Me.bExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bExit, "Closes the program.")
        Me.bExit.Location = New System.Drawing.Point(512, 472)
        Me.bExit.Name = "bExit"
        Me.hpMessages.SetShowHelp(Me.bExit, True)
        Me.bExit.Size = New System.Drawing.Size(72, 24)
        Me.bExit.TabIndex = 30
        Me.bExit.Text = "E&xit"
        '
        'bNew
        '
        Me.bNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bNew, "Creates a new password document.")
        Me.bNew.Location = New System.Drawing.Point(352, 472)
        Me.bNew.Name = "bNew"
        Me.hpMessages.SetShowHelp(Me.bNew, True)
        Me.bNew.Size = New System.Drawing.Size(72, 24)
        Me.bNew.TabIndex = 28
        Me.bNew.Text = "« &New"
        '
        'bPasswords
        '
        Me.bPasswords.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bPasswords, "Opens the Generated Passwords' window, which shows all of the passwords created a" & _
                "nd offers additional features for handling the passwords.")
        Me.bPasswords.Location = New System.Drawing.Point(16, 472)
        Me.bPasswords.Name = "bPasswords"
        Me.hpMessages.SetShowHelp(Me.bPasswords, True)
        Me.bPasswords.Size = New System.Drawing.Size(192, 24)
        Me.bPasswords.TabIndex = 29
        Me.bPasswords.Text = "Show Generated &Passwords..."
        '
        'chkClearPasswords
        '
        Me.chkClearPasswords.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkClearPasswords, "Clears the password list each time new passwords are generated.")
        Me.chkClearPasswords.Location = New System.Drawing.Point(32, 360)
        Me.chkClearPasswords.Name = "chkClearPasswords"
        Me.hpMessages.SetShowHelp(Me.chkClearPasswords, True)
        Me.chkClearPasswords.Size = New System.Drawing.Size(552, 16)
        Me.chkClearPasswords.TabIndex = 24
        Me.chkClearPasswords.Text = "Clear all passwords already available in the list as new passwords are generated." & _
            ".."
        '
        'tcOptions
        '
        Me.tcOptions.Controls.Add(Me.tbRandom)
        Me.tcOptions.Controls.Add(Me.tbSettings)
        Me.tcOptions.Controls.Add(Me.tpString)
        Me.tcOptions.Controls.Add(Me.tbWords)
        Me.tcOptions.Location = New System.Drawing.Point(32, 32)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.SelectedIndex = 0
        Me.tcOptions.Size = New System.Drawing.Size(552, 312)
        Me.tcOptions.TabIndex = 0
        Me.tcOptions.TabStop = False
        '
        'tbRandom
        '
        Me.tbRandom.BackColor = System.Drawing.Color.Transparent
        Me.tbRandom.Controls.Add(Me.chkHideCharacters)
        Me.tbRandom.Controls.Add(Me.Label8)
        Me.tbRandom.Controls.Add(Me.txtInclude)
        Me.tbRandom.Controls.Add(Me.Label10)
        Me.tbRandom.Controls.Add(Me.txtNumbersToNotUse)
        Me.tbRandom.Controls.Add(Me.Label7)
        Me.tbRandom.Controls.Add(Me.txtLettersToNotUse)
        Me.tbRandom.Controls.Add(Me.Label6)
        Me.tbRandom.Controls.Add(Me.txtGroup)
        Me.tbRandom.Controls.Add(Me.Label5)
        Me.tbRandom.Controls.Add(Me.rbMixture)
        Me.tbRandom.Controls.Add(Me.rbLowercase)
        Me.tbRandom.Controls.Add(Me.rbUppercase)
        Me.tbRandom.Controls.Add(Me.txtNumber)
        Me.tbRandom.Controls.Add(Me.Label3)
        Me.tbRandom.Controls.Add(Me.txtNumeric)
        Me.tbRandom.Controls.Add(Me.txtNonNumeric)
        Me.tbRandom.Controls.Add(Me.Label2)
        Me.tbRandom.Controls.Add(Me.Label1)
        Me.tbRandom.Location = New System.Drawing.Point(4, 22)
        Me.tbRandom.Name = "tbRandom"
        Me.tbRandom.Size = New System.Drawing.Size(544, 286)
        Me.tbRandom.TabIndex = 0
        Me.tbRandom.Text = "Build From Random:"
        Me.tbRandom.UseVisualStyleBackColor = True
        '
        'chkHideCharacters
        '
        Me.chkHideCharacters.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkHideCharacters, "Hides the characters that have been entered into these three sections.")
        Me.chkHideCharacters.Location = New System.Drawing.Point(144, 248)
        Me.chkHideCharacters.Name = "chkHideCharacters"
        Me.hpMessages.SetShowHelp(Me.chkHideCharacters, True)
        Me.chkHideCharacters.Size = New System.Drawing.Size(384, 16)
        Me.chkHideCharacters.TabIndex = 11
        Me.chkHideCharacters.Text = "Hide the characters entered into these sections..."
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(360, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 48)
        Me.Label8.TabIndex = 107
        Me.Label8.Text = "(Leave these sections blank if you do not wish to use them)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtInclude
        '
        Me.txtInclude.BackColor = System.Drawing.SystemColors.Window
        Me.txtInclude.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtInclude, "In this section, you can specify which extra characters should be included in you" & _
                "r new password(s).  If you don't want to include any extra characters, leave thi" & _
                "s section blank.")
        Me.txtInclude.Location = New System.Drawing.Point(144, 224)
        Me.txtInclude.MaxLength = 162
        Me.txtInclude.Name = "txtInclude"
        Me.hpMessages.SetShowHelp(Me.txtInclude, True)
        Me.txtInclude.Size = New System.Drawing.Size(208, 21)
        Me.txtInclude.TabIndex = 10
        '
        'cmMenu
        '
        Me.cmMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndo2, Me.MenuItem16, Me.mnuCut2, Me.mnuCopy2, Me.mnuPaste2, Me.MenuItem9, Me.mnuInsert2, Me.MenuItem14, Me.mnuSelectAll2})
        Me.cmMenu.Name = "cmMenu"
        Me.cmMenu.Size = New System.Drawing.Size(169, 154)
        '
        'mnuUndo2
        '
        Me.mnuUndo2.Image = CType(resources.GetObject("mnuUndo2.Image"), System.Drawing.Image)
        Me.mnuUndo2.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuUndo2.MergeIndex = 0
        Me.mnuUndo2.Name = "mnuUndo2"
        Me.mnuUndo2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuUndo2.Size = New System.Drawing.Size(168, 22)
        Me.mnuUndo2.Text = "&Undo"
        '
        'MenuItem16
        '
        Me.MenuItem16.MergeIndex = 1
        Me.MenuItem16.Name = "MenuItem16"
        Me.MenuItem16.Size = New System.Drawing.Size(165, 6)
        '
        'mnuCut2
        '
        Me.mnuCut2.Image = CType(resources.GetObject("mnuCut2.Image"), System.Drawing.Image)
        Me.mnuCut2.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuCut2.MergeIndex = 2
        Me.mnuCut2.Name = "mnuCut2"
        Me.mnuCut2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuCut2.Size = New System.Drawing.Size(168, 22)
        Me.mnuCut2.Text = "&Cut"
        '
        'mnuCopy2
        '
        Me.mnuCopy2.Image = CType(resources.GetObject("mnuCopy2.Image"), System.Drawing.Image)
        Me.mnuCopy2.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuCopy2.MergeIndex = 3
        Me.mnuCopy2.Name = "mnuCopy2"
        Me.mnuCopy2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy2.Size = New System.Drawing.Size(168, 22)
        Me.mnuCopy2.Text = "C&opy"
        '
        'mnuPaste2
        '
        Me.mnuPaste2.Image = CType(resources.GetObject("mnuPaste2.Image"), System.Drawing.Image)
        Me.mnuPaste2.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuPaste2.MergeIndex = 4
        Me.mnuPaste2.Name = "mnuPaste2"
        Me.mnuPaste2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPaste2.Size = New System.Drawing.Size(168, 22)
        Me.mnuPaste2.Text = "&Paste"
        '
        'MenuItem9
        '
        Me.MenuItem9.MergeIndex = 5
        Me.MenuItem9.Name = "MenuItem9"
        Me.MenuItem9.Size = New System.Drawing.Size(165, 6)
        '
        'mnuInsert2
        '
        Me.mnuInsert2.MergeIndex = 6
        Me.mnuInsert2.Name = "mnuInsert2"
        Me.mnuInsert2.Size = New System.Drawing.Size(168, 22)
        Me.mnuInsert2.Text = "&Insert Special..."
        '
        'MenuItem14
        '
        Me.MenuItem14.MergeIndex = 7
        Me.MenuItem14.Name = "MenuItem14"
        Me.MenuItem14.Size = New System.Drawing.Size(165, 6)
        '
        'mnuSelectAll2
        '
        Me.mnuSelectAll2.MergeIndex = 8
        Me.mnuSelectAll2.Name = "mnuSelectAll2"
        Me.mnuSelectAll2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll2.Size = New System.Drawing.Size(168, 22)
        Me.mnuSelectAll2.Text = "&Select All..."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(16, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 13)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "Characters to include:"
        '
        'txtNumbersToNotUse
        '
        Me.txtNumbersToNotUse.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumbersToNotUse.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtNumbersToNotUse, "In this section, you can specify which numbers should not be included in your new" & _
                " password(s).  If you want to include all of the numbers available, leave this s" & _
                "ection blank.")
        Me.txtNumbersToNotUse.Location = New System.Drawing.Point(144, 200)
        Me.txtNumbersToNotUse.MaxLength = 10
        Me.txtNumbersToNotUse.Name = "txtNumbersToNotUse"
        Me.hpMessages.SetShowHelp(Me.txtNumbersToNotUse, True)
        Me.txtNumbersToNotUse.Size = New System.Drawing.Size(208, 21)
        Me.txtNumbersToNotUse.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(16, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 13)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "Numbers not to use:"
        '
        'txtLettersToNotUse
        '
        Me.txtLettersToNotUse.BackColor = System.Drawing.SystemColors.Window
        Me.txtLettersToNotUse.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtLettersToNotUse, resources.GetString("txtLettersToNotUse.HelpString"))
        Me.txtLettersToNotUse.Location = New System.Drawing.Point(144, 176)
        Me.txtLettersToNotUse.MaxLength = 26
        Me.txtLettersToNotUse.Name = "txtLettersToNotUse"
        Me.hpMessages.SetShowHelp(Me.txtLettersToNotUse, True)
        Me.txtLettersToNotUse.Size = New System.Drawing.Size(208, 21)
        Me.txtLettersToNotUse.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(16, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "Letters not to use:"
        '
        'txtGroup
        '
        Me.txtGroup.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtGroup, resources.GetString("txtGroup.HelpString"))
        Me.txtGroup.Location = New System.Drawing.Point(144, 64)
        Me.txtGroup.Name = "txtGroup"
        Me.hpMessages.SetShowHelp(Me.txtGroup, True)
        Me.txtGroup.Size = New System.Drawing.Size(64, 21)
        Me.txtGroup.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(16, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "Character grouping:"
        '
        'rbMixture
        '
        Me.rbMixture.Checked = True
        Me.rbMixture.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbMixture, "Uses a micture of lowercase and uppercase letters in the new passwords.")
        Me.rbMixture.Location = New System.Drawing.Point(144, 144)
        Me.rbMixture.Name = "rbMixture"
        Me.hpMessages.SetShowHelp(Me.rbMixture, True)
        Me.rbMixture.Size = New System.Drawing.Size(384, 16)
        Me.rbMixture.TabIndex = 7
        Me.rbMixture.TabStop = True
        Me.rbMixture.Text = "Letters:  Use a mixture of uppercase and lowercase letters..."
        '
        'rbLowercase
        '
        Me.rbLowercase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbLowercase, "Makes sure that only lowercase letters are used in the new passwords.")
        Me.rbLowercase.Location = New System.Drawing.Point(144, 128)
        Me.rbLowercase.Name = "rbLowercase"
        Me.hpMessages.SetShowHelp(Me.rbLowercase, True)
        Me.rbLowercase.Size = New System.Drawing.Size(384, 16)
        Me.rbLowercase.TabIndex = 6
        Me.rbLowercase.Text = "Letters:  Use lowercase letters in the passwords..."
        '
        'rbUppercase
        '
        Me.rbUppercase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbUppercase, "Makes sure that only uppercase letters are used in the new passwords.")
        Me.rbUppercase.Location = New System.Drawing.Point(144, 112)
        Me.rbUppercase.Name = "rbUppercase"
        Me.hpMessages.SetShowHelp(Me.rbUppercase, True)
        Me.rbUppercase.Size = New System.Drawing.Size(384, 16)
        Me.rbUppercase.TabIndex = 5
        Me.rbUppercase.Text = "Letters:  Use uppercase letters in the passwords..."
        '
        'txtNumber
        '
        Me.txtNumber.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtNumber, resources.GetString("txtNumber.HelpString"))
        Me.txtNumber.Location = New System.Drawing.Point(144, 88)
        Me.txtNumber.Name = "txtNumber"
        Me.hpMessages.SetShowHelp(Me.txtNumber, True)
        Me.txtNumber.Size = New System.Drawing.Size(64, 21)
        Me.txtNumber.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "Passwords:"
        '
        'txtNumeric
        '
        Me.txtNumeric.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtNumeric, resources.GetString("txtNumeric.HelpString"))
        Me.txtNumeric.Location = New System.Drawing.Point(144, 40)
        Me.txtNumeric.Name = "txtNumeric"
        Me.hpMessages.SetShowHelp(Me.txtNumeric, True)
        Me.txtNumeric.Size = New System.Drawing.Size(64, 21)
        Me.txtNumeric.TabIndex = 2
        '
        'txtNonNumeric
        '
        Me.txtNonNumeric.BackColor = System.Drawing.SystemColors.Window
        Me.txtNonNumeric.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtNonNumeric, resources.GetString("txtNonNumeric.HelpString"))
        Me.txtNonNumeric.Location = New System.Drawing.Point(144, 16)
        Me.txtNonNumeric.Name = "txtNonNumeric"
        Me.hpMessages.SetShowHelp(Me.txtNonNumeric, True)
        Me.txtNonNumeric.Size = New System.Drawing.Size(64, 21)
        Me.txtNonNumeric.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(16, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 13)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "Number combinations:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Letter combinations:"
        '
        'tbSettings
        '
        Me.tbSettings.BackColor = System.Drawing.Color.Transparent
        Me.tbSettings.Controls.Add(Me.rbChrsMixture)
        Me.tbSettings.Controls.Add(Me.rbChrsLowercase)
        Me.tbSettings.Controls.Add(Me.rbChrsUppercase)
        Me.tbSettings.Controls.Add(Me.txtNumber4)
        Me.tbSettings.Controls.Add(Me.Label17)
        Me.tbSettings.Controls.Add(Me.chkCIncludeNumbers)
        Me.tbSettings.Controls.Add(Me.chkCIncludeLetters)
        Me.tbSettings.Controls.Add(Me.txtLength)
        Me.tbSettings.Controls.Add(Me.Label16)
        Me.tbSettings.Location = New System.Drawing.Point(4, 22)
        Me.tbSettings.Name = "tbSettings"
        Me.tbSettings.Size = New System.Drawing.Size(544, 286)
        Me.tbSettings.TabIndex = 3
        Me.tbSettings.Text = "Build From Settings:"
        Me.tbSettings.UseVisualStyleBackColor = True
        '
        'rbChrsMixture
        '
        Me.rbChrsMixture.Checked = True
        Me.rbChrsMixture.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbChrsMixture, "Ensures the passwords contain the characters that are picked out randomly.")
        Me.rbChrsMixture.Location = New System.Drawing.Point(144, 128)
        Me.rbChrsMixture.Name = "rbChrsMixture"
        Me.hpMessages.SetShowHelp(Me.rbChrsMixture, True)
        Me.rbChrsMixture.Size = New System.Drawing.Size(384, 16)
        Me.rbChrsMixture.TabIndex = 6
        Me.rbChrsMixture.TabStop = True
        Me.rbChrsMixture.Text = "Characters:  Use the characters as they are randomly picked..."
        '
        'rbChrsLowercase
        '
        Me.rbChrsLowercase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbChrsLowercase, "Ensures that only lowercase characters are used in the passwords.")
        Me.rbChrsLowercase.Location = New System.Drawing.Point(144, 112)
        Me.rbChrsLowercase.Name = "rbChrsLowercase"
        Me.hpMessages.SetShowHelp(Me.rbChrsLowercase, True)
        Me.rbChrsLowercase.Size = New System.Drawing.Size(384, 16)
        Me.rbChrsLowercase.TabIndex = 5
        Me.rbChrsLowercase.Text = "Characters:  Make sure only lowercase letters are used..."
        '
        'rbChrsUppercase
        '
        Me.rbChrsUppercase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbChrsUppercase, "Ensures that only uppercase characters are used in the passwords.")
        Me.rbChrsUppercase.Location = New System.Drawing.Point(144, 96)
        Me.rbChrsUppercase.Name = "rbChrsUppercase"
        Me.hpMessages.SetShowHelp(Me.rbChrsUppercase, True)
        Me.rbChrsUppercase.Size = New System.Drawing.Size(384, 16)
        Me.rbChrsUppercase.TabIndex = 4
        Me.rbChrsUppercase.Text = "Characters:  Make sure only uppercase letters are used..."
        '
        'txtNumber4
        '
        Me.txtNumber4.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtNumber4, resources.GetString("txtNumber4.HelpString"))
        Me.txtNumber4.Location = New System.Drawing.Point(144, 160)
        Me.txtNumber4.Name = "txtNumber4"
        Me.hpMessages.SetShowHelp(Me.txtNumber4, True)
        Me.txtNumber4.Size = New System.Drawing.Size(64, 21)
        Me.txtNumber4.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(16, 160)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 13)
        Me.Label17.TabIndex = 87
        Me.Label17.Text = "Passwords:"
        '
        'chkCIncludeNumbers
        '
        Me.chkCIncludeNumbers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkCIncludeNumbers, "Specifies that numbers can be used in the new passwords generated.")
        Me.chkCIncludeNumbers.Location = New System.Drawing.Point(144, 64)
        Me.chkCIncludeNumbers.Name = "chkCIncludeNumbers"
        Me.hpMessages.SetShowHelp(Me.chkCIncludeNumbers, True)
        Me.chkCIncludeNumbers.Size = New System.Drawing.Size(384, 16)
        Me.chkCIncludeNumbers.TabIndex = 3
        Me.chkCIncludeNumbers.Text = "Characters:  Include numbers (0 to 9)..."
        '
        'chkCIncludeLetters
        '
        Me.chkCIncludeLetters.Checked = True
        Me.chkCIncludeLetters.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCIncludeLetters.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkCIncludeLetters, "Specifies that letters can be used in the new passwords generated.")
        Me.chkCIncludeLetters.Location = New System.Drawing.Point(144, 48)
        Me.chkCIncludeLetters.Name = "chkCIncludeLetters"
        Me.hpMessages.SetShowHelp(Me.chkCIncludeLetters, True)
        Me.chkCIncludeLetters.Size = New System.Drawing.Size(384, 16)
        Me.chkCIncludeLetters.TabIndex = 2
        Me.chkCIncludeLetters.Text = "Characters:  Include letters (A to Z)..."
        '
        'txtLength
        '
        Me.txtLength.BackColor = System.Drawing.SystemColors.Window
        Me.txtLength.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtLength, "Specifies how long each password should be when created.  The setting that you ent" & _
                "er will apply to all of the passwords created from this section.")
        Me.txtLength.Location = New System.Drawing.Point(144, 16)
        Me.txtLength.Name = "txtLength"
        Me.hpMessages.SetShowHelp(Me.txtLength, True)
        Me.txtLength.Size = New System.Drawing.Size(64, 21)
        Me.txtLength.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(16, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(103, 13)
        Me.Label16.TabIndex = 81
        Me.Label16.Text = "Password(s) length:"
        '
        'tpString
        '
        Me.tpString.BackColor = System.Drawing.Color.Transparent
        Me.tpString.Controls.Add(Me.bInsert)
        Me.tpString.Controls.Add(Me.chkNoExtraChars)
        Me.tpString.Controls.Add(Me.txtNumofChars)
        Me.tpString.Controls.Add(Me.Label15)
        Me.tpString.Controls.Add(Me.chkUseDuplicates)
        Me.tpString.Controls.Add(Me.chkHideString)
        Me.tpString.Controls.Add(Me.txtNumber2)
        Me.tpString.Controls.Add(Me.Label13)
        Me.tpString.Controls.Add(Me.rbStringLeave)
        Me.tpString.Controls.Add(Me.rbStringLowercase)
        Me.tpString.Controls.Add(Me.rbStringUppercase)
        Me.tpString.Controls.Add(Me.rbStringOpposite)
        Me.tpString.Controls.Add(Me.txtString)
        Me.tpString.Controls.Add(Me.Label9)
        Me.tpString.Location = New System.Drawing.Point(4, 22)
        Me.tpString.Name = "tpString"
        Me.tpString.Size = New System.Drawing.Size(544, 286)
        Me.tpString.TabIndex = 1
        Me.tpString.Text = "Build From String:"
        Me.tpString.UseVisualStyleBackColor = True
        '
        'bInsert
        '
        Me.bInsert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bInsert, "This button will open a window that will list all of the strings you have saved.  " & _
                "From there, you can select a string you wish to use in the new passwords.")
        Me.bInsert.Location = New System.Drawing.Point(472, 16)
        Me.bInsert.Name = "bInsert"
        Me.hpMessages.SetShowHelp(Me.bInsert, True)
        Me.bInsert.Size = New System.Drawing.Size(56, 21)
        Me.bInsert.TabIndex = 2
        Me.bInsert.Text = "Insert"
        '
        'chkNoExtraChars
        '
        Me.chkNoExtraChars.Checked = True
        Me.chkNoExtraChars.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNoExtraChars.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkNoExtraChars, "Forces the new passwords not to include any extra characters.  For example, space" & _
                "s and tabs.")
        Me.chkNoExtraChars.Location = New System.Drawing.Point(144, 224)
        Me.chkNoExtraChars.Name = "chkNoExtraChars"
        Me.hpMessages.SetShowHelp(Me.chkNoExtraChars, True)
        Me.chkNoExtraChars.Size = New System.Drawing.Size(384, 16)
        Me.chkNoExtraChars.TabIndex = 11
        Me.chkNoExtraChars.Text = "Do not include extra characters (spaces, tabs, etc)..."
        '
        'txtNumofChars
        '
        Me.txtNumofChars.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtNumofChars, "In this setion, you can specify how many characters will be picked randomly from t" & _
                "he string that you have entered.  This will determine the length of your passwor" & _
                "d and the level of security around it.")
        Me.txtNumofChars.Location = New System.Drawing.Point(144, 152)
        Me.txtNumofChars.Name = "txtNumofChars"
        Me.hpMessages.SetShowHelp(Me.txtNumofChars, True)
        Me.txtNumofChars.Size = New System.Drawing.Size(64, 21)
        Me.txtNumofChars.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(16, 152)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 13)
        Me.Label15.TabIndex = 101
        Me.Label15.Text = "Number of characters:"
        '
        'chkUseDuplicates
        '
        Me.chkUseDuplicates.Checked = True
        Me.chkUseDuplicates.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseDuplicates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkUseDuplicates, "Allows the password generator to use the same characters more than once.")
        Me.chkUseDuplicates.Location = New System.Drawing.Point(144, 208)
        Me.chkUseDuplicates.Name = "chkUseDuplicates"
        Me.hpMessages.SetShowHelp(Me.chkUseDuplicates, True)
        Me.chkUseDuplicates.Size = New System.Drawing.Size(384, 16)
        Me.chkUseDuplicates.TabIndex = 10
        Me.chkUseDuplicates.Text = "Allow the use of duplicate characters..."
        '
        'chkHideString
        '
        Me.chkHideString.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkHideString, "Hides the the string that has been entered.")
        Me.chkHideString.Location = New System.Drawing.Point(144, 40)
        Me.chkHideString.Name = "chkHideString"
        Me.hpMessages.SetShowHelp(Me.chkHideString, True)
        Me.chkHideString.Size = New System.Drawing.Size(384, 16)
        Me.chkHideString.TabIndex = 3
        Me.chkHideString.Text = "Hide the string that has been entered..."
        '
        'txtNumber2
        '
        Me.txtNumber2.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtNumber2, resources.GetString("txtNumber2.HelpString"))
        Me.txtNumber2.Location = New System.Drawing.Point(144, 176)
        Me.txtNumber2.Name = "txtNumber2"
        Me.hpMessages.SetShowHelp(Me.txtNumber2, True)
        Me.txtNumber2.Size = New System.Drawing.Size(64, 21)
        Me.txtNumber2.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(16, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 97
        Me.Label13.Text = "Passwords:"
        '
        'rbStringLeave
        '
        Me.rbStringLeave.Checked = True
        Me.rbStringLeave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbStringLeave, "Leaves the characters as they are when they are picked.")
        Me.rbStringLeave.Location = New System.Drawing.Point(144, 120)
        Me.rbStringLeave.Name = "rbStringLeave"
        Me.hpMessages.SetShowHelp(Me.rbStringLeave, True)
        Me.rbStringLeave.Size = New System.Drawing.Size(384, 16)
        Me.rbStringLeave.TabIndex = 7
        Me.rbStringLeave.TabStop = True
        Me.rbStringLeave.Text = "String:  Leave letters in thier current cases..."
        '
        'rbStringLowercase
        '
        Me.rbStringLowercase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbStringLowercase, "Converts all characters picked into lowercase.")
        Me.rbStringLowercase.Location = New System.Drawing.Point(144, 104)
        Me.rbStringLowercase.Name = "rbStringLowercase"
        Me.hpMessages.SetShowHelp(Me.rbStringLowercase, True)
        Me.rbStringLowercase.Size = New System.Drawing.Size(384, 16)
        Me.rbStringLowercase.TabIndex = 6
        Me.rbStringLowercase.Text = "String:  Lowercase all letters in new password(s)..."
        '
        'rbStringUppercase
        '
        Me.rbStringUppercase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbStringUppercase, "Converts all characters picked into uppercase.")
        Me.rbStringUppercase.Location = New System.Drawing.Point(144, 88)
        Me.rbStringUppercase.Name = "rbStringUppercase"
        Me.hpMessages.SetShowHelp(Me.rbStringUppercase, True)
        Me.rbStringUppercase.Size = New System.Drawing.Size(384, 16)
        Me.rbStringUppercase.TabIndex = 5
        Me.rbStringUppercase.Text = "String:  Uppercase all letters in new password(s)..."
        '
        'rbStringOpposite
        '
        Me.rbStringOpposite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbStringOpposite, "Forces all characters picked to be converted to thier opposite case.")
        Me.rbStringOpposite.Location = New System.Drawing.Point(144, 72)
        Me.rbStringOpposite.Name = "rbStringOpposite"
        Me.hpMessages.SetShowHelp(Me.rbStringOpposite, True)
        Me.rbStringOpposite.Size = New System.Drawing.Size(384, 16)
        Me.rbStringOpposite.TabIndex = 4
        Me.rbStringOpposite.Text = "String:  Change letters to opposite cases in new password(s)..."
        '
        'txtString
        '
        Me.txtString.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtString, resources.GetString("txtString.HelpString"))
        Me.txtString.Location = New System.Drawing.Point(144, 16)
        Me.txtString.Name = "txtString"
        Me.hpMessages.SetShowHelp(Me.txtString, True)
        Me.txtString.Size = New System.Drawing.Size(320, 21)
        Me.txtString.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(16, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Enter string:"
        '
        'tbWords
        '
        Me.tbWords.BackColor = System.Drawing.Color.Transparent
        Me.tbWords.Controls.Add(Me.chkPickRandomWords)
        Me.tbWords.Controls.Add(Me.bNone)
        Me.tbWords.Controls.Add(Me.bSelectAll)
        Me.tbWords.Controls.Add(Me.txtNumber3)
        Me.tbWords.Controls.Add(Me.Label14)
        Me.tbWords.Controls.Add(Me.txtUses)
        Me.tbWords.Controls.Add(Me.Label12)
        Me.tbWords.Controls.Add(Me.rbWordRandom)
        Me.tbWords.Controls.Add(Me.rbWordEnd)
        Me.tbWords.Controls.Add(Me.rbWordFirst)
        Me.tbWords.Controls.Add(Me.clstWords)
        Me.tbWords.Controls.Add(Me.bClear)
        Me.tbWords.Controls.Add(Me.bRemove)
        Me.tbWords.Controls.Add(Me.bAdd)
        Me.tbWords.Controls.Add(Me.Label11)
        Me.tbWords.Location = New System.Drawing.Point(4, 22)
        Me.tbWords.Name = "tbWords"
        Me.tbWords.Size = New System.Drawing.Size(544, 286)
        Me.tbWords.TabIndex = 2
        Me.tbWords.Text = "Build From Words:"
        Me.tbWords.UseVisualStyleBackColor = True
        '
        'chkPickRandomWords
        '
        Me.chkPickRandomWords.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkPickRandomWords, "Forces the password generator to pick out words randomly instead of working throug" & _
                "h the checked items in order.")
        Me.chkPickRandomWords.Location = New System.Drawing.Point(144, 232)
        Me.chkPickRandomWords.Name = "chkPickRandomWords"
        Me.hpMessages.SetShowHelp(Me.chkPickRandomWords, True)
        Me.chkPickRandomWords.Size = New System.Drawing.Size(384, 16)
        Me.chkPickRandomWords.TabIndex = 12
        Me.chkPickRandomWords.Text = "Pick out the checked words randomly (duplicates will be used)..."
        '
        'bNone
        '
        Me.bNone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bNone, "Unchecks every word in the list.")
        Me.bNone.Location = New System.Drawing.Point(456, 144)
        Me.bNone.Name = "bNone"
        Me.hpMessages.SetShowHelp(Me.bNone, True)
        Me.bNone.Size = New System.Drawing.Size(72, 24)
        Me.bNone.TabIndex = 6
        Me.bNone.Text = "None"
        '
        'bSelectAll
        '
        Me.bSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bSelectAll, "Makes sure all of the words in the list are checked.")
        Me.bSelectAll.Location = New System.Drawing.Point(456, 112)
        Me.bSelectAll.Name = "bSelectAll"
        Me.hpMessages.SetShowHelp(Me.bSelectAll, True)
        Me.bSelectAll.Size = New System.Drawing.Size(72, 24)
        Me.bSelectAll.TabIndex = 5
        Me.bSelectAll.Text = "Select All"
        '
        'txtNumber3
        '
        Me.txtNumber3.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtNumber3, resources.GetString("txtNumber3.HelpString"))
        Me.txtNumber3.Location = New System.Drawing.Point(144, 200)
        Me.txtNumber3.Name = "txtNumber3"
        Me.hpMessages.SetShowHelp(Me.txtNumber3, True)
        Me.txtNumber3.Size = New System.Drawing.Size(64, 21)
        Me.txtNumber3.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(16, 200)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 13)
        Me.Label14.TabIndex = 101
        Me.Label14.Text = "Passwords:"
        '
        'txtUses
        '
        Me.txtUses.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.txtUses, resources.GetString("txtUses.HelpString"))
        Me.txtUses.Location = New System.Drawing.Point(144, 176)
        Me.txtUses.Name = "txtUses"
        Me.hpMessages.SetShowHelp(Me.txtUses, True)
        Me.txtUses.Size = New System.Drawing.Size(64, 21)
        Me.txtUses.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(16, 176)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Uses of each word:"
        '
        'rbWordRandom
        '
        Me.rbWordRandom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbWordRandom, "Picks out a random character from each word for the new passwords.")
        Me.rbWordRandom.Location = New System.Drawing.Point(144, 144)
        Me.rbWordRandom.Name = "rbWordRandom"
        Me.hpMessages.SetShowHelp(Me.rbWordRandom, True)
        Me.rbWordRandom.Size = New System.Drawing.Size(296, 16)
        Me.rbWordRandom.TabIndex = 9
        Me.rbWordRandom.Text = "Word:  Pick random character from each word..."
        '
        'rbWordEnd
        '
        Me.rbWordEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbWordEnd, "Uses the end character of each word for the new passwords.")
        Me.rbWordEnd.Location = New System.Drawing.Point(144, 128)
        Me.rbWordEnd.Name = "rbWordEnd"
        Me.hpMessages.SetShowHelp(Me.rbWordEnd, True)
        Me.rbWordEnd.Size = New System.Drawing.Size(296, 16)
        Me.rbWordEnd.TabIndex = 8
        Me.rbWordEnd.Text = "Word:  Use end character of each word..."
        '
        'rbWordFirst
        '
        Me.rbWordFirst.Checked = True
        Me.rbWordFirst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.rbWordFirst, "Uses the first character of each word for the new passwords.")
        Me.rbWordFirst.Location = New System.Drawing.Point(144, 112)
        Me.rbWordFirst.Name = "rbWordFirst"
        Me.hpMessages.SetShowHelp(Me.rbWordFirst, True)
        Me.rbWordFirst.Size = New System.Drawing.Size(296, 16)
        Me.rbWordFirst.TabIndex = 7
        Me.rbWordFirst.TabStop = True
        Me.rbWordFirst.Text = "Word:  Use first character of each word..."
        '
        'clstWords
        '
        Me.clstWords.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.clstWords.ContextMenuStrip = Me.cmMenu
        Me.hpMessages.SetHelpString(Me.clstWords, "Lists all of the words that will be used to create the psswords (only the checked" & _
                " words are used in the passwords).")
        Me.clstWords.IntegralHeight = False
        Me.clstWords.Location = New System.Drawing.Point(144, 16)
        Me.clstWords.Name = "clstWords"
        Me.hpMessages.SetShowHelp(Me.clstWords, True)
        Me.clstWords.Size = New System.Drawing.Size(296, 88)
        Me.clstWords.TabIndex = 1
        '
        'bClear
        '
        Me.bClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bClear, "Clears all of the words that have been entered.")
        Me.bClear.Location = New System.Drawing.Point(456, 80)
        Me.bClear.Name = "bClear"
        Me.hpMessages.SetShowHelp(Me.bClear, True)
        Me.bClear.Size = New System.Drawing.Size(72, 24)
        Me.bClear.TabIndex = 4
        Me.bClear.Text = "Clear"
        '
        'bRemove
        '
        Me.bRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bRemove, "Removes the selected word from the list.")
        Me.bRemove.Location = New System.Drawing.Point(456, 48)
        Me.bRemove.Name = "bRemove"
        Me.hpMessages.SetShowHelp(Me.bRemove, True)
        Me.bRemove.Size = New System.Drawing.Size(72, 24)
        Me.bRemove.TabIndex = 3
        Me.bRemove.Text = "Remove"
        '
        'bAdd
        '
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.bAdd, "Allows you to add a new word to the list.")
        Me.bAdd.Location = New System.Drawing.Point(456, 16)
        Me.bAdd.Name = "bAdd"
        Me.hpMessages.SetShowHelp(Me.bAdd, True)
        Me.bAdd.Size = New System.Drawing.Size(72, 24)
        Me.bAdd.TabIndex = 2
        Me.bAdd.Text = "Add"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(16, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Enter words to use:"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.MenuItem3, Me.mnuOpen, Me.MenuItem6, Me.mnuSave, Me.mnuSaveAs, Me.MenuItem8, Me.mnuRecentFilenames, Me.MenuItem2, Me.mnuPreferences, Me.MenuItem10, Me.mnuExit})
        Me.mnuFile.MergeIndex = 0
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Image = CType(resources.GetObject("mnuNew.Image"), System.Drawing.Image)
        Me.mnuNew.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuNew.MergeIndex = 0
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNew.Size = New System.Drawing.Size(182, 22)
        Me.mnuNew.Text = "&New..."
        '
        'MenuItem3
        '
        Me.MenuItem3.MergeIndex = 1
        Me.MenuItem3.Name = "MenuItem3"
        Me.MenuItem3.Size = New System.Drawing.Size(179, 6)
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuOpen.MergeIndex = 2
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuOpen.Size = New System.Drawing.Size(182, 22)
        Me.mnuOpen.Text = "&Open..."
        '
        'MenuItem6
        '
        Me.MenuItem6.MergeIndex = 3
        Me.MenuItem6.Name = "MenuItem6"
        Me.MenuItem6.Size = New System.Drawing.Size(179, 6)
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuSave.MergeIndex = 4
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(182, 22)
        Me.mnuSave.Text = "&Save..."
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.MergeIndex = 5
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(182, 22)
        Me.mnuSaveAs.Text = "Save &As..."
        '
        'MenuItem8
        '
        Me.MenuItem8.MergeIndex = 6
        Me.MenuItem8.Name = "MenuItem8"
        Me.MenuItem8.Size = New System.Drawing.Size(179, 6)
        '
        'mnuRecentFilenames
        '
        Me.mnuRecentFilenames.MergeIndex = 7
        Me.mnuRecentFilenames.Name = "mnuRecentFilenames"
        Me.mnuRecentFilenames.Size = New System.Drawing.Size(182, 22)
        Me.mnuRecentFilenames.Text = "&Recent Files:"
        '
        'MenuItem2
        '
        Me.MenuItem2.MergeIndex = 12
        Me.MenuItem2.Name = "MenuItem2"
        Me.MenuItem2.Size = New System.Drawing.Size(179, 6)
        '
        'mnuPreferences
        '
        Me.mnuPreferences.Image = CType(resources.GetObject("mnuPreferences.Image"), System.Drawing.Image)
        Me.mnuPreferences.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuPreferences.MergeIndex = 13
        Me.mnuPreferences.Name = "mnuPreferences"
        Me.mnuPreferences.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPreferences.Size = New System.Drawing.Size(182, 22)
        Me.mnuPreferences.Text = "&Preferences..."
        '
        'MenuItem10
        '
        Me.MenuItem10.MergeIndex = 14
        Me.MenuItem10.Name = "MenuItem10"
        Me.MenuItem10.Size = New System.Drawing.Size(179, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Image = CType(resources.GetObject("mnuExit.Image"), System.Drawing.Image)
        Me.mnuExit.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuExit.MergeIndex = 15
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(182, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndo, Me.MenuItem15, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.MenuItem11, Me.mnuInsert, Me.MenuItem13, Me.mnuSelectAll})
        Me.mnuEdit.MergeIndex = 1
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(37, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuUndo
        '
        Me.mnuUndo.Image = CType(resources.GetObject("mnuUndo.Image"), System.Drawing.Image)
        Me.mnuUndo.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuUndo.MergeIndex = 0
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuUndo.Size = New System.Drawing.Size(168, 22)
        Me.mnuUndo.Text = "&Undo"
        '
        'MenuItem15
        '
        Me.MenuItem15.MergeIndex = 1
        Me.MenuItem15.Name = "MenuItem15"
        Me.MenuItem15.Size = New System.Drawing.Size(165, 6)
        '
        'mnuCut
        '
        Me.mnuCut.Image = CType(resources.GetObject("mnuCut.Image"), System.Drawing.Image)
        Me.mnuCut.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuCut.MergeIndex = 2
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuCut.Size = New System.Drawing.Size(168, 22)
        Me.mnuCut.Text = "&Cut"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuCopy.MergeIndex = 3
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(168, 22)
        Me.mnuCopy.Text = "C&opy"
        '
        'mnuPaste
        '
        Me.mnuPaste.Image = CType(resources.GetObject("mnuPaste.Image"), System.Drawing.Image)
        Me.mnuPaste.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuPaste.MergeIndex = 4
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPaste.Size = New System.Drawing.Size(168, 22)
        Me.mnuPaste.Text = "&Paste"
        '
        'MenuItem11
        '
        Me.MenuItem11.MergeIndex = 5
        Me.MenuItem11.Name = "MenuItem11"
        Me.MenuItem11.Size = New System.Drawing.Size(165, 6)
        '
        'mnuInsert
        '
        Me.mnuInsert.MergeIndex = 6
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.Size = New System.Drawing.Size(168, 22)
        Me.mnuInsert.Text = "&Insert Special..."
        '
        'MenuItem13
        '
        Me.MenuItem13.MergeIndex = 7
        Me.MenuItem13.Name = "MenuItem13"
        Me.MenuItem13.Size = New System.Drawing.Size(165, 6)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.MergeIndex = 8
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(168, 22)
        Me.mnuSelectAll.Text = "&Select All..."
        '
        'mnuWindow
        '
        Me.mnuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAlwaysOnTop, Me.MenuItem12, Me.mnuBuildFromRandom, Me.mnuBuildFromSettings, Me.mnuBuildFromString, Me.mnuBuildFromWords, Me.MenuItem4, Me.mnuCentreWindow})
        Me.mnuWindow.MergeIndex = 2
        Me.mnuWindow.Name = "mnuWindow"
        Me.mnuWindow.Size = New System.Drawing.Size(57, 20)
        Me.mnuWindow.Text = "&Window"
        '
        'mnuAlwaysOnTop
        '
        Me.mnuAlwaysOnTop.MergeIndex = 0
        Me.mnuAlwaysOnTop.Name = "mnuAlwaysOnTop"
        Me.mnuAlwaysOnTop.Size = New System.Drawing.Size(177, 22)
        Me.mnuAlwaysOnTop.Text = "&Always On Top..."
        '
        'MenuItem12
        '
        Me.MenuItem12.MergeIndex = 1
        Me.MenuItem12.Name = "MenuItem12"
        Me.MenuItem12.Size = New System.Drawing.Size(174, 6)
        '
        'mnuBuildFromRandom
        '
        Me.mnuBuildFromRandom.MergeIndex = 2
        Me.mnuBuildFromRandom.Name = "mnuBuildFromRandom"
        Me.mnuBuildFromRandom.Size = New System.Drawing.Size(177, 22)
        Me.mnuBuildFromRandom.Text = "Build From &Random..."
        '
        'mnuBuildFromSettings
        '
        Me.mnuBuildFromSettings.MergeIndex = 3
        Me.mnuBuildFromSettings.Name = "mnuBuildFromSettings"
        Me.mnuBuildFromSettings.Size = New System.Drawing.Size(177, 22)
        Me.mnuBuildFromSettings.Text = "Build From &Settings..."
        '
        'mnuBuildFromString
        '
        Me.mnuBuildFromString.MergeIndex = 4
        Me.mnuBuildFromString.Name = "mnuBuildFromString"
        Me.mnuBuildFromString.Size = New System.Drawing.Size(177, 22)
        Me.mnuBuildFromString.Text = "Build From Strin&g..."
        '
        'mnuBuildFromWords
        '
        Me.mnuBuildFromWords.MergeIndex = 5
        Me.mnuBuildFromWords.Name = "mnuBuildFromWords"
        Me.mnuBuildFromWords.Size = New System.Drawing.Size(177, 22)
        Me.mnuBuildFromWords.Text = "Build From &Words..."
        '
        'MenuItem4
        '
        Me.MenuItem4.MergeIndex = 6
        Me.MenuItem4.Name = "MenuItem4"
        Me.MenuItem4.Size = New System.Drawing.Size(174, 6)
        '
        'mnuCentreWindow
        '
        Me.mnuCentreWindow.MergeIndex = 7
        Me.mnuCentreWindow.Name = "mnuCentreWindow"
        Me.mnuCentreWindow.Size = New System.Drawing.Size(177, 22)
        Me.mnuCentreWindow.Text = "&Centre..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportBug, Me.mnuLineReportBug, Me.mnuForums, Me.mnuHomepage, Me.MenuItem5, Me.mnuCheckForUpdates, Me.MenuItem7, Me.mnuSoftwareDisclaimer, Me.MenuItem1, Me.mnuAboutWindows, Me.mnuAboutApp})
        Me.mnuHelp.MergeIndex = 3
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuForums
        '
        Me.mnuForums.Image = CType(resources.GetObject("mnuForums.Image"), System.Drawing.Image)
        Me.mnuForums.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuForums.MergeIndex = 0
        Me.mnuForums.Name = "mnuForums"
        Me.mnuForums.Size = New System.Drawing.Size(192, 22)
        Me.mnuForums.Text = "Valretia &Forums..."
        '
        'mnuHomepage
        '
        Me.mnuHomepage.Image = CType(resources.GetObject("mnuHomepage.Image"), System.Drawing.Image)
        Me.mnuHomepage.ImageTransparentColor = System.Drawing.Color.Silver
        Me.mnuHomepage.MergeIndex = 1
        Me.mnuHomepage.Name = "mnuHomepage"
        Me.mnuHomepage.Size = New System.Drawing.Size(192, 22)
        Me.mnuHomepage.Text = "Valretia &Homepage..."
        '
        'MenuItem5
        '
        Me.MenuItem5.MergeIndex = 2
        Me.MenuItem5.Name = "MenuItem5"
        Me.MenuItem5.Size = New System.Drawing.Size(189, 6)
        '
        'mnuCheckForUpdates
        '
        Me.mnuCheckForUpdates.MergeIndex = 3
        Me.mnuCheckForUpdates.Name = "mnuCheckForUpdates"
        Me.mnuCheckForUpdates.Size = New System.Drawing.Size(192, 22)
        Me.mnuCheckForUpdates.Text = "&Check For Updates..."
        '
        'MenuItem7
        '
        Me.MenuItem7.MergeIndex = 4
        Me.MenuItem7.Name = "MenuItem7"
        Me.MenuItem7.Size = New System.Drawing.Size(189, 6)
        '
        'mnuSoftwareDisclaimer
        '
        Me.mnuSoftwareDisclaimer.MergeIndex = 5
        Me.mnuSoftwareDisclaimer.Name = "mnuSoftwareDisclaimer"
        Me.mnuSoftwareDisclaimer.Size = New System.Drawing.Size(192, 22)
        Me.mnuSoftwareDisclaimer.Text = "Software &Disclaimer..."
        '
        'MenuItem1
        '
        Me.MenuItem1.MergeIndex = 6
        Me.MenuItem1.Name = "MenuItem1"
        Me.MenuItem1.Size = New System.Drawing.Size(189, 6)
        '
        'mnuAboutWindows
        '
        Me.mnuAboutWindows.MergeIndex = 7
        Me.mnuAboutWindows.Name = "mnuAboutWindows"
        Me.mnuAboutWindows.Size = New System.Drawing.Size(192, 22)
        Me.mnuAboutWindows.Text = "About &Windows..."
        '
        'mnuAboutApp
        '
        Me.mnuAboutApp.MergeIndex = 8
        Me.mnuAboutApp.Name = "mnuAboutApp"
        Me.mnuAboutApp.Size = New System.Drawing.Size(192, 22)
        Me.mnuAboutApp.Text = "&About PassX..."
        '
        'chkCheckPasswords
        '
        Me.chkCheckPasswords.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkCheckPasswords, "This setting checks all of the new passwords as they are added to the passwords l" & _
                "ist.")
        Me.chkCheckPasswords.Location = New System.Drawing.Point(32, 376)
        Me.chkCheckPasswords.Name = "chkCheckPasswords"
        Me.hpMessages.SetShowHelp(Me.chkCheckPasswords, True)
        Me.chkCheckPasswords.Size = New System.Drawing.Size(552, 16)
        Me.chkCheckPasswords.TabIndex = 25
        Me.chkCheckPasswords.Text = "Check the passwords as they are generated and added to the list..."
        '
        'chkShowPasswords
        '
        Me.chkShowPasswords.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hpMessages.SetHelpString(Me.chkShowPasswords, "This setting makes sure that the passwords list is shown once all of the new passw" & _
                "ords have been generated.")
        Me.chkShowPasswords.Location = New System.Drawing.Point(32, 392)
        Me.chkShowPasswords.Name = "chkShowPasswords"
        Me.hpMessages.SetShowHelp(Me.chkShowPasswords, True)
        Me.chkShowPasswords.Size = New System.Drawing.Size(552, 16)
        Me.chkShowPasswords.TabIndex = 26
        Me.chkShowPasswords.Text = "Show the passwords list once the new passwords have been generated..."
        '
        'pbProgress
        '
        Me.hpMessages.SetHelpString(Me.pbProgress, "Shows the stage the password generater is currently at.")
        Me.pbProgress.Location = New System.Drawing.Point(32, 424)
        Me.pbProgress.Name = "pbProgress"
        Me.hpMessages.SetShowHelp(Me.pbProgress, True)
        Me.pbProgress.Size = New System.Drawing.Size(552, 16)
        Me.pbProgress.TabIndex = 35
        '
        'mmMenu
        '
        Me.mmMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuWindow, Me.mnuHelp})
        Me.mmMenu.Location = New System.Drawing.Point(0, 0)
        Me.mmMenu.Name = "mmMenu"
        Me.mmMenu.Size = New System.Drawing.Size(602, 24)
        Me.mmMenu.TabIndex = 36
        '
        'sbStatusBar
        '
        Me.sbStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.slblMenuText, Me.sblStatus, Me.sblPasswords})
        Me.sbStatusBar.Location = New System.Drawing.Point(0, 514)
        Me.sbStatusBar.Name = "sbStatusBar"
        Me.sbStatusBar.Size = New System.Drawing.Size(602, 22)
        Me.sbStatusBar.SizingGrip = False
        Me.sbStatusBar.TabIndex = 37
        Me.sbStatusBar.Text = "StatusStrip1"
        '
        'slblMenuText
        '
        Me.slblMenuText.Name = "slblMenuText"
        Me.slblMenuText.Size = New System.Drawing.Size(58, 17)
        Me.slblMenuText.Text = "Menu Text"
        Me.slblMenuText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sblStatus
        '
        Me.sblStatus.Name = "sblStatus"
        Me.sblStatus.Size = New System.Drawing.Size(405, 17)
        Me.sblStatus.Spring = True
        Me.sblStatus.Text = "Status:  Waiting..."
        Me.sblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sblPasswords
        '
        Me.sblPasswords.Name = "sblPasswords"
        Me.sblPasswords.Size = New System.Drawing.Size(93, 17)
        Me.sblPasswords.Text = "Passwords:  None"
        '
        'tmrMenuText
        '
        Me.tmrMenuText.Interval = 1
        '
        'mnuReportBug
        '
        Me.mnuReportBug.Name = "mnuReportBug"
        Me.mnuReportBug.Size = New System.Drawing.Size(192, 22)
        Me.mnuReportBug.Text = "&Report Bug..."
        '
        'mnuLineReportBug
        '
        Me.mnuLineReportBug.Name = "mnuLineReportBug"
        Me.mnuLineReportBug.Size = New System.Drawing.Size(189, 6)
        '
        'CtlHeightLine1
        '
        Me.CtlHeightLine1.Location = New System.Drawing.Point(8, 32)
        Me.CtlHeightLine1.Name = "CtlHeightLine1"
        Me.CtlHeightLine1.Size = New System.Drawing.Size(16, 424)
        Me.CtlHeightLine1.TabIndex = 32
        Me.CtlHeightLine1.TabStop = False
        '
        'CtlWidthLine2
        '
        Me.CtlWidthLine2.Location = New System.Drawing.Point(16, 448)
        Me.CtlWidthLine2.Name = "CtlWidthLine2"
        Me.CtlWidthLine2.Size = New System.Drawing.Size(568, 16)
        Me.CtlWidthLine2.TabIndex = 33
        Me.CtlWidthLine2.TabStop = False
        '
        'FrmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(602, 536)
        Me.Controls.Add(Me.sbStatusBar)
        Me.Controls.Add(Me.mmMenu)
        Me.Controls.Add(Me.pbProgress)
        Me.Controls.Add(Me.chkShowPasswords)
        Me.Controls.Add(Me.chkCheckPasswords)
        Me.Controls.Add(Me.tcOptions)
        Me.Controls.Add(Me.CtlHeightLine1)
        Me.Controls.Add(Me.CtlWidthLine2)
        Me.Controls.Add(Me.bCreate)
        Me.Controls.Add(Me.chkClearPasswords)
        Me.Controls.Add(Me.bPasswords)
        Me.Controls.Add(Me.bNew)
        Me.Controls.Add(Me.bExit)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PassX"
        Me.tcOptions.ResumeLayout(False)
        Me.tbRandom.ResumeLayout(False)
        Me.tbRandom.PerformLayout()
        Me.cmMenu.ResumeLayout(False)
        Me.tbSettings.ResumeLayout(False)
        Me.tbSettings.PerformLayout()
        Me.tpString.ResumeLayout(False)
        Me.tpString.PerformLayout()
        Me.tbWords.ResumeLayout(False)
        Me.tbWords.PerformLayout()
        Me.mmMenu.ResumeLayout(False)
        Me.mmMenu.PerformLayout()
        Me.sbStatusBar.ResumeLayout(False)
        Me.sbStatusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
