' Wraps directory operations. Directory_Exists guards opening in Explorer, creating and deleting,
' so each acts only when the directory is in the right state. The system and Windows directory
' paths come from kernel32 calls that fill a string buffer.
Option Compare Text
Option Strict On
Option Explicit On 

Module modDirectory

	Private Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
	Private Declare Function GetWindowsDirectory Lib "kernel32" Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
	Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As String) As Integer
	Private Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByRef pDest As String, ByRef pSource As String, ByVal dwLength As Integer)
	
	Public Sub Directory_Open(ByRef strDirectory As String, ByRef Mode As AppWinStyle)
		If Directory_Exists(strDirectory) Then
			' Nothing is launched when the directory is missing. Mode sets the Explorer window
			' style.
			Call Shell("Explorer " & strDirectory, Mode)
		End If
	End Sub
	Public Function Directory_getSystem() As String
		Dim strDirectory As String
		Dim length As Integer
		
		' The call fills a 256-space buffer and returns the number of characters written, which
		' Left uses to cut the padding. A return of 0 gives an empty string.
		strDirectory = Space(256)
		length = GetSystemDirectory(strDirectory, Len(strDirectory))
		Directory_getSystem = Left(strDirectory, length)
	End Function
	Public Function Directory_getWindows() As String
		Dim strDirectory As String
		Dim length As Integer
		
		strDirectory = Space(256)
		length = GetWindowsDirectory(strDirectory, Len(strDirectory))
		Directory_getWindows = Left(strDirectory, length)
	End Function
	Public Function Directory_Exists(ByRef strDirectory As String) As Boolean
		' If the check raises an error, the assignment is skipped, so the function returns its
		' default of False.
		On Error Resume Next
		Directory_Exists = System.IO.Directory.Exists(strDirectory)
	End Function
	Public Sub Directory_Create(ByRef strDirectory As String)
		If Directory_Exists(strDirectory) = False Then
			' Existing directories are skipped, so MkDir is not called for them.
			MkDir(strDirectory)
		End If
	End Sub
	Public Sub Directory_Delete(ByRef strDirectory As String)
		If Directory_Exists(strDirectory) = True Then
			' RmDir removes only an empty directory. One that still holds entries raises an error
			' to the caller.
			RmDir(strDirectory)
		End If
	End Sub
End Module
