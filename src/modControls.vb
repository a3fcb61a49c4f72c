' Provides helpers for Windows Forms lists and text boxes. List_RemoveItem deletes the selected
' ListBox item and keeps a selection in the list. List_Open and List_Save move items to and from a
' text file, one item per line, through fixed file number 1. Textbox_isPressCorrect checks key
' presses so a text box only builds a number with no leading zero.
Option Compare Text
Option Strict On
Option Explicit On 

Module modControls
	Public Sub List_RemoveItem(ByRef ListBoxName As System.Windows.Forms.ListBox)
		Dim intIndex As Integer
		
		Try
			If ListBoxName.SelectedIndex <> -1 Then
				' Removing the last item selects the new last item: removing index 4 of 5 selects
				' index 3. A list left empty has no selection.
				If ListBoxName.SelectedIndex = ListBoxName.Items.Count - 1 Then
					intIndex = ListBoxName.SelectedIndex
					ListBoxName.Items.RemoveAt(ListBoxName.SelectedIndex)
					If ListBoxName.Items.Count <> 0 Then
						intIndex = intIndex - 1
						ListBoxName.SelectedIndex = intIndex
					End If
				Else
					' Any other index now holds the item that followed it, so removing index 1 of
					' 5 selects what was index 2.
					intIndex = ListBoxName.SelectedIndex
					ListBoxName.Items.RemoveAt(ListBoxName.SelectedIndex)
					If ListBoxName.Items.Count <> 0 Then
						ListBoxName.SelectedIndex = intIndex
					End If
				End If
			End If
		Catch ExceptionErr As System.Exception
			' Any error here is shown to the user in a message box and is not raised to the
			' caller.
			Dim strMessage As String
			
			strMessage = "There was an error while remove the selected item from the list." & vbNewLine & vbNewLine
			strMessage = strMessage & "This function will not continue." & vbNewLine
			
			MsgBox(strMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "Error Removing List Item")
		End Try
	End Sub
	
	Public Sub List_Open(ByRef strFilename As String, ByRef ListBoxName As System.Windows.Forms.ListBox)
		Dim sline As String
		
		FileOpen(1, strFilename, OpenMode.Input)
		' Each line is appended after any items already in the list. DoEvents lets the form keep
		' responding while a long file is read.
		Do Until EOF(1)
			sline = LineInput(1)
			System.Windows.Forms.Application.DoEvents()
			ListBoxName.Items.Add(sline)
		Loop 
		FileClose(1)
	End Sub
	
	Public Sub List_Save(ByRef strFilename As String, ByRef ListBoxName As System.Windows.Forms.ListBox)
		Dim intIndex As Integer
		
		FileOpen(1, strFilename, OpenMode.Output)
		' The file is closed even when a write fails, so number 1 stays free.
		Try
			For intIndex = 0 To ListBoxName.Items.Count - 1
				PrintLine(1, ListBoxName.Items.Item(intIndex))
			Next intIndex
		Finally
			FileClose(1)
		End Try
	End Sub
	
	''' <summary>
	''' Returns True when the key should be rejected. Backspace (code 8) always passes.
	''' </summary>
	Public Function Textbox_isPressCorrect(ByRef TextName As System.Windows.Forms.TextBox, ByRef intKeyAscii As Short) As Boolean
		Dim strAllowed As String
		Dim booFailed As Boolean = False
		
		' A digit typed at the start of the number cannot be 0. That covers an empty box, a caret
		' at position 0, or a selection of the whole text. So typing "0" into an empty box returns
		' True.
		If TextName.Text = "" Then
			strAllowed = "123456789"
		ElseIf TextName.SelectionStart = 0 Then 
			strAllowed = "123456789"
		ElseIf TextName.SelectionLength = Len(TextName.Text) Then 
			strAllowed = "123456789"
		Else
			strAllowed = "0123456789"
		End If
		If intKeyAscii <> 8 Then
			If InStr(strAllowed, Chr(intKeyAscii), CompareMethod.Text) = 0 Then
				booFailed = True
			End If
		End If
		
		Textbox_isPressCorrect = booFailed
	End Function
End Module
