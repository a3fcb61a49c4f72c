' Starts the application and moves saved settings between the INI file and the main form. Sub Main
' sets the test label and the settings file path, then hands the command-line arguments to the
' private overload. That overload stops if another copy is running. Otherwise it prepares folders
' and the settings file, loads options and the recent-files menu into wndMain, opens any file
' named on the command line, and runs the message loop. wndGetSettings and wndSaveSettings use the
' same section and key names, so a key renamed in one must be renamed in the other. The INI object
' and the form instances here are module-level and are read by other modules.
Option Compare Text

Imports System.Reflection
Imports System.Security.Permissions

Module modMain
''' <summary>
''' Kept as strings because they are passed as INI.Read defaults; the value read is assigned to the
''' form's maximum fields.
''' </summary>
Public Const MAXLETTERS As String = "10"
Public Const MAXNUMBERS As String = "10"
Public Const MAXPASSWORDS As String = "60"
Public strTestInfo As String
''' <summary>
''' Shared settings store; Sub Main sets its Filename before any read or write happens.
''' </summary>
Public INI As New clsINI
Public oColor As Color = Color.Lavender

''' <summary>
''' Created when the module is first used; wndMain is the form handed to Application.Run.
''' </summary>
Public wndMain As New FrmMain
Public wndPasswords As New FrmPasswords

Sub Main()
strTestInfo = "Beta 1"
     INI.Filename = My.Application.Info.DirectoryPath & "\settings.ini"
     ' GetCommandLineArgs puts the executable path at index 0, so a file passed by the user
     ' arrives at index 1.
     Main(System.Environment.GetCommandLineArgs())
     
End Sub


Private Sub Main(ByVal strArguments As String())
	Dim strMessage As String

	' GetProcessesByName includes the current process, so UBound > 0 means at least two copies;
	' for example, one other copy gives an array of length 2 and UBound 1.
	If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then
		strMessage = "It has been detected that there is another version of this application already running." & vbNewLine & vbNewLine
		strMessage &= "This application will now be closed." & vbNewLine

		MsgBox(strMessage, MsgBoxStyle.Exclamation, Assembly.GetExecutingAssembly().GetName.Name & " Already Running")
		' No message loop has started yet, so Main simply returns and the process ends.
		Application.Exit()
	Else
		' --- Get INI settings ---
		modRecentFilenames.intMAXFILES = INI.Read("Settings", "RecentFilenamesAllowed", "30")

		' --- Can not hide a little, we must hide a lot (well, one) ---
		wndPasswords.Hide()

		' --- Ensure our directories are broad and our doors open ---
		Directory_Create(Application.StartupPath & "\Updates")
		Directory_Create(Application.StartupPath & "\Documents")

		' --- Ensure we have someplace to save our settings ---
		If File_Exists(INI.Filename) = False Then
			' Append mode creates the file when it is missing; the header line leaves a file in
			' place for later INI writes.
			FileOpen(1, INI.Filename, OpenMode.Append)
			PrintLine(1, "; PassX Settings:")
			PrintLine(1, "")
			FileClose(1)
		End If

		' --- Get settings and cater for them ---
		wndGetSettings()

		' --- Get recent files and what not ---
		RecentFilenames_Open()

		' --- Done with settings ---
		With wndMain
			' --- Info ---
			If strTestInfo = "" Then
				' The bug-report menu entries appear only while strTestInfo is non-empty; Sub Main
				' sets it to "Beta 1".
				wndMain.mnuReportBug.Visible = False
				wndMain.mnuLineReportBug.Visible = False
			Else
				wndMain.mnuReportBug.Visible = True
				wndMain.mnuLineReportBug.Visible = True
			End If

			' --- Statusbar ---
			.slblMenuText.Visible = False
			.slblMenuText.Spring = False

			' --- Other setting ---
			.wndUpdate()
			.wndFocusControl()

			' --- --- ---
			.intMaxLetters = INI.Read("Settings", "MaximumLetterCombinations", MAXLETTERS)
			.intMaxNumbers = INI.Read("Settings", "MaximumNumberCombinations", MAXNUMBERS)
			.intMaxPasswords = INI.Read("Settings", "MaximumPasswordsToCreate", MAXPASSWORDS)

			' --- Start with a new document ---
			.wndNewDocument(True)

			' --- Open filename from the command line ---
			If strArguments IsNot Nothing AndAlso strArguments.Length > 1 Then
				' Only the first user argument is opened; any further arguments are ignored.
				.wndOpenDocument(strArguments(1))
			End If

			' --- Start any timers ---
			.tmrChecker.Enabled = True
			' Timers start only after the document and settings are in place.
			.tmrMenuText.Enabled = True
		End With

		' --- Start application ---
		Application.Run(wndMain)
		' Application.Run blocks until wndMain closes, so Destroy runs at shutdown.
		Destroy()
	End If
End Sub

Sub Destroy()
	wndMain = Nothing
	wndPasswords  = Nothing
End Sub

''' <summary>
''' Each stored number becomes a Checked flag, where nonzero means checked; the defaults of 1 select
''' one option in each radio group.
''' </summary>
Public Sub wndGetSettings()
    With wndMain
        ' --- Letters ---
        .rbUppercase.Checked = INI.Read("BuildFromRandom", "LettersUppercase", 0)
        .rbLowercase.Checked = INI.Read("BuildFromRandom", "LettersLowercase", 0)
        .rbMixture.Checked = INI.Read("BuildFromRandom", "LettersMixture", 1)
        .chkHideCharacters.Checked = INI.Read("BuildFromRandom", "HideCharacters", 0)

        ' --- Combine ---
        .chkCIncludeLetters.Checked = INI.Read("BuildFromSettings", "IncludeLetters", 1)
        .chkCIncludeNumbers.Checked = INI.Read("BuildFromSettings", "IncludeNumbers", 0)
		.rbChrsUppercase.Checked = INI.Read("BuildFromSettings", "CharsUppercase", 0)
		.rbChrsLowercase.Checked = INI.Read("BuildFromSettings", "CharsLowercase", 0)
		.rbChrsMixture.Checked = INI.Read("BuildFromSettings", "CharsMixture", 1)

        ' --- Extract ---
        .chkHideString.Checked = INI.Read("BuildFromString", "HideString", 0)
        .rbStringOpposite.Checked = INI.Read("BuildFromString", "StringOpposite", 0)
        .rbStringUppercase.Checked = INI.Read("BuildFromString", "StringUppercase", 0)
        .rbStringLowercase.Checked = INI.Read("BuildFromString", "StringLowercase", 0)
        .rbStringLeave.Checked = INI.Read("BuildFromString", "StringLeave", 1)
        .chkUseDuplicates.Checked = INI.Read("BuildFromString", "UseDuplicates", 0)
        .chkNoExtraChars.Checked = INI.Read("BuildFromString", "NoExtraChars", 1)

		' --- Mutate
        .rbWordFirst.Checked = INI.Read("BuildFromWords", "WordFirst", 1)
        .rbWordEnd.Checked = INI.Read("BuildFromWords", "WordEnd", 0)
        .rbWordRandom.Checked = INI.Read("BuildFromWords", "WordRandom", 0)
        .chkPickRandomWords.Checked = INI.Read("BuildFromWords", "PickRandomWords", 0)

        ' --- General Settings ---
        .chkClearPasswords.Checked = INI.Read("Settings", "ClearPasswords", 0)
        .chkCheckPasswords.Checked = INI.Read("Settings", "CheckPasswords", 0)
        .chkShowPasswords.Checked = INI.Read("Settings", "ShowPasswords", 0)

		' --- Selected Tab ---
		.tcOptions.SelectedIndex = INI.Read("Settings", "SelectedSection", 0)

		' --- TopMost ---
        If INI.Read("Window", "AlwaysOnTop", 0) Then
			' TopMost and the menu check mark are set together so they stay in step.
			.TopMost = True
			.mnuAlwaysOnTop.Checked = True
        Else
			.TopMost = False
			.mnuAlwaysOnTop.Checked = False
        End If
    End With
End Sub

''' <summary>
''' CInt(True) is -1 in VB, so a checked box is stored as -1 and an unchecked one as 0; reading -1
''' back gives True. The Window/AlwaysOnTop key is not written here.
''' </summary>
Public Sub wndSaveSettings()
	With wndMain
		' --- Letters ---
		INI.Write("BuildFromRandom", "LettersUppercase", CInt(.rbUppercase.Checked))
		INI.Write("BuildFromRandom", "LettersLowercase", CInt(.rbLowercase.Checked))
		INI.Write("BuildFromRandom", "LettersMixture", CInt(.rbMixture.Checked))
		INI.Write("BuildFromRandom", "HideCharacters", CInt(.chkHideCharacters.Checked))

		' --- Combine ---
		INI.Write("BuildFromSettings", "IncludeLetters", CInt(.chkCIncludeLetters.Checked))
		INI.Write("BuildFromSettings", "IncludeNumbers", CInt(.chkCIncludeNumbers.Checked))
		INI.Write("BuildFromSettings", "CharsUppercase", CInt(.rbChrsUppercase.Checked))
		INI.Write("BuildFromSettings", "CharsLowercase", CInt(.rbChrsLowercase.Checked))
		INI.Write("BuildFromSettings", "CharsMixture", CInt(.rbChrsMixture.Checked))

		' --- Extract ---
		INI.Write("BuildFromString", "HideString", CInt(.chkHideString.Checked))
		INI.Write("BuildFromString", "StringOpposite", CInt(.rbStringOpposite.Checked))
		INI.Write("BuildFromString", "StringUppercase", CInt(.rbStringUppercase.Checked))
		INI.Write("BuildFromString", "StringLowercase", CInt(.rbStringLowercase.Checked))
		INI.Write("BuildFromString", "StringLeave", CInt(.rbStringLeave.Checked))
		INI.Write("BuildFromString", "UseDuplicates", CInt(.chkUseDuplicates.Checked))
		INI.Write("BuildFromString", "NoExtraChars", CInt(.chkNoExtraChars.Checked))

        ' --- Mutate ---
        INI.Write("BuildFromWords", "WordFirst", CInt(.rbWordFirst.Checked))
        INI.Write("BuildFromWords", "WordEnd", CInt(.rbWordEnd.Checked))
        INI.Write("BuildFromWords", "WordRandom", CInt(.rbWordRandom.Checked))
        INI.Write("BuildFromWords", "PickRandomWords", CInt(.chkPickRandomWords.Checked))


		' --- General Settings ---
		INI.Write("Settings", "ClearPasswords", CInt(.chkClearPasswords.Checked))
		INI.Write("Settings", "CheckPasswords", CInt(.chkCheckPasswords.Checked))
		INI.Write("Settings", "ShowPasswords", CInt(.chkShowPasswords.Checked))

		' --- Selected Tab ---
		INI.Write("Settings", "SelectedSection", .tcOptions.SelectedIndex)
	End With
End Sub

End Module
