Option Compare Text

Module modFiles

    '--------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Structure SHFILEOPSTRUCT
        ''' <summary>
        ''' The structure is passed by reference to SHFileOperation, so the order and types of these
        ''' fields must match the layout the shell reads.
        ''' </summary>
        Dim hWnd As Integer
        Dim wFunc As Integer
        Dim pFrom As String
        Dim pTo As String
        Dim fFlags As Short
        Dim fAnyOperationsAborted As Boolean
        Dim hNameMappings As Integer
        Dim lpszProgressTitle As String 'only used if FOF_SIMPLEPROGRESS
    End Structure
    Public Const FO_DELETE As Short = 3
    Public Const FO_MOVE As Short = 1
    Public Const FO_COPY As Short = 2
    Public Const FOF_ALLOWUNDO As Short = &H40
    Public Const FOF_NOCONFIRMATION As Short = &H10
    Public Const FOF_SILENT As Short = &H4
    '--------------------------------------------------------------------------------------------------------------------------------------------------------------------

    Public Enum file_LoadStyle 'These are the same as the WindowState property Const Values
        wsHide = 0
        wsNormal = 1
        wsMinimized = 2
        wsMaximized = 3
        wsNormalNoFocus = 4
        wsMinimizedNoFocus = 6
    End Enum
    Public Enum file_Attributes
        faNormal = &H0  'Normal file
        faReadOnly = &H1  'Read only file
        faHidden = &H2  'Hidden file
        faSystem = &H4  'System file
        faVolume = &H8  'Volume label
        faDirectory = &H10  'Directory entry
        faArchive = &H20  'File changed flag
        faTemporary = &H100  'Temporary file
        faCompressed = &H800  'Compressed
    End Enum

    Public Enum Dialog_Mode
        'Detirmines the Function Files_ShowDialog's dialog style
        mdOpen 'Show The Open File Dialog
        mdSave 'Show The Save File Dialog
    End Enum

    'Get/Set Attributes
    Private Declare Function SetAttributes Lib "kernel32" Alias "SetFileAttributesA" (ByVal lpSpec As String, ByVal dwAttributes As Integer) As Integer
    'SHFileOperation, SHEmptyRecycleBin
    Private Declare Function SHFileOperation Lib "Shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer
    Private Declare Function SHEmptyRecycleBin Lib "Shell32.dll" Alias "SHEmptyRecycleBinA" (ByVal hWnd As Integer, ByVal pszRootPath As String, ByVal dwFlags As Integer) As Integer
    'Run/Edit
    Private Declare Function ShellExecute Lib "Shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    'Search
    Private Declare Function SearchTreeForFile Lib "IMAGEHLP.DLL" (ByVal lpRootPath As String, ByVal lpInputName As String, ByVal lpOutputName As String) As Integer
    'Copy/Move
    Private Declare Function MoveFile Lib "kernel32.dll" Alias "MoveFileA" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String) As Integer
    Private Declare Function CopyFile Lib "kernel32.dll" Alias "CopyFileA" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Integer) As Integer

    Public Function File_Download(ByRef strDownloadFile As String, ByRef strLocationToStoreFilename As String, _
                            ByVal bShowErrors As Boolean) As Boolean
        Try
            'Use a 100K buffer
            Dim bytBuffer(100000) As [Byte]
            Dim lngBytesRead As Integer
            Dim lngLeftToRead As Integer
            Dim lngPosition As Integer
            'Get the internet stream
            Dim wRemote As System.Net.HttpWebRequest
            wRemote = CType(Net.WebRequest.Create(strDownloadFile), Net.HttpWebRequest)
            'Get the response stream
            Dim hWebResponse As System.Net.HttpWebResponse
            hWebResponse = CType(wRemote.GetResponse(), Net.HttpWebResponse)
            'Read the stream into the byte array, and write it over to the local location
            Using sChunks As IO.Stream = hWebResponse.GetResponseStream, _
                  nFile As New IO.FileStream(strLocationToStoreFilename, IO.FileMode.Create, IO.FileAccess.Write)

                lngLeftToRead = bytBuffer.Length
                lngPosition = 0
                ' Read may return fewer bytes than asked, so the loop keeps reading until the stream
                ' returns 0 at its end. Each time the buffer is full it is written and used again.
                While lngLeftToRead > 0
                    lngBytesRead = sChunks.Read(bytBuffer, lngPosition, lngLeftToRead)
                    If lngBytesRead = 0 Then
                        Exit While
                    End If
                    lngPosition += lngBytesRead
                    lngLeftToRead -= lngBytesRead
                    If lngLeftToRead = 0 Then
                        nFile.Write(bytBuffer, 0, lngPosition)
                        lngPosition = 0
                        lngLeftToRead = bytBuffer.Length
                    End If
                End While

                ' Only the lngPosition bytes actually received are written, not the whole buffer.
                nFile.Write(bytBuffer, 0, lngPosition)

            End Using

            Return True

        Catch ex As Exception
            If bShowErrors = True Then
                Dim strTmp As String
                strTmp = "An error occured while trying to download the specific file:" & vbNewLine
                strTmp &= strDownloadFile & vbNewLine & vbNewLine
                strTmp &= "This function will not continue." & vbNewLine
                MessageBox.Show(strTmp, "Download File Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            'Return that the file was not downloaded
            Return False
        End Try
    End Function

    Public Sub File_EmptyRecycleBin(ByRef FormName As Form)
        'Empties up the recycle bin
        Dim hWnd As Integer
        Dim strTmp As String = ""
        hWnd = FormName.Handle.ToInt32
        SHEmptyRecycleBin(hWnd, strTmp, 2)
    End Sub

    Public Function File_Size(ByRef strFilename As String) As String
        'Returns the size of the file in Bytes
        Return CStr(FileLen(strFilename))
    End Function


    Public Function File_Search(ByRef strFilename As String, ByRef strRootPath As String) As String
        'Searches for a specified path, this will let the user search in a specific folder
        'Returns the full path of the file from the starting folder from where the search started
        'Will return a null value if the searched file is not found
        Dim retVal As Integer
        Dim strPath As String = Space(512)
        Dim lngLength As Integer

        retVal = SearchTreeForFile(strRootPath, strFilename, strPath)
        If retVal Then
            ' SearchTreeForFile writes a null-ended path into the 512-character buffer; the text
            ' before the first null is the result.
            lngLength = InStr(1, strPath, Chr(0))
            strPath = Left(strPath, lngLength - 1)
            File_Search = strPath
        Else
            File_Search = vbNullString
        End If
    End Function

    Public Sub File_Open(ByRef FormName As Form, ByRef strFilename As String, ByRef WindowState As file_LoadStyle)
        'Opens the file to the window
        ShellExecute(FormName.Handle.ToInt32, "Open", strFilename, "", "", WindowState)
    End Sub

    Public Sub File_roWarning(ByRef strFilename As String)
        'Checks if the file is readonly, then displays a warning message
        If File_GetAttribute(strFilename, file_Attributes.faReadOnly) Then
            Dim strMessage As String
            strMessage = "This file that you have opened appears to be Read-Only." & vbNewLine & vbNewLine
            strMessage &= "You will not be able to make any changes to this file while it's open." & vbNewLine
            MessageBox.Show(strMessage, "File Read-Only Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Public Function File_OnlyFilename(ByRef strFilename As String) As String
        'This is different than Short Path ... this removes the extension also
        On Error GoTo L0
        Dim strTemp As String

        strTemp = File_ShortPath(strFilename)
        ' Example: "C:\dir\a.txt" gives "a.txt" and "txt", and 5 - 3 - 1 = 1 keeps "a". With no
        ' dot the extension is the whole name, the length goes negative, Left raises and the input
        ' is returned unchanged.
        Return Left(strTemp, Len(strTemp) - Len(File_Extension(strTemp)) - 1)
L0:
        Return strFilename
    End Function

    Public Sub File_Delete(ByRef strFilename As String)
        On Error GoTo L0
        If File_Exists(strFilename) Then
            ' Read-only files are skipped without any message.
            If Not File_GetAttribute(strFilename, file_Attributes.faReadOnly) Then
                ' DeleteFile reports failure by returning 0 instead of raising, so the handler
                ' below only sees errors raised in this code.
                DeleteFile(strFilename)
            End If
        End If
        Exit Sub
L0:
        Dim strMessage As String
        strMessage = "There was an error while trying to delete the following file:" & vbNewLine
        strMessage &= strFilename & vbNewLine & vbNewLine
        strMessage &= "Please check that the file is not being used by another program or user." & vbNewLine
        MessageBox.Show(strMessage, "Deleting File Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Sub File_DeleteA(ByVal strFilename As String, Optional ByVal bConfirm As Boolean = True, Optional ByVal bSilent As Boolean = False)
        Dim lpFileOp As SHFILEOPSTRUCT
        On Error GoTo L0

        With lpFileOp
            .wFunc = FO_DELETE
            ' The shell reads pFrom as a list of names split by nulls and ended by an empty name,
            ' so the string must end in two nulls.
            .pFrom = strFilename & vbNullChar & vbNullChar
            ' With FOF_ALLOWUNDO a delete goes to the Recycle Bin rather than removing the file
            ' outright.
            .fFlags = FOF_ALLOWUNDO
        End With
        If bConfirm = False Then
            ' Adding works like a bitwise Or here only because each flag is a distinct bit and is
            ' added at most once.
            lpFileOp.fFlags += FOF_NOCONFIRMATION
        End If
        If bSilent = True Then
            lpFileOp.fFlags += FOF_SILENT
        End If
        SHFileOperation(lpFileOp)
        Exit Sub
L0:
        Dim strTMP As String
        strTMP = "An error occured while trying to delete the filename" & vbNewLine
        strTMP &= strFilename & vbNewLine & vbNewLine
        strTMP &= "This function will not continue." & vbNewLine
        MessageBox.Show(strTMP, "Error Deleting File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Public Function File_CorrectSize(ByVal strFilename As String, Optional ByVal bIncludeMB As Boolean = True) As String
        'This should correct the size of the file IF it is larger than the KB limit

        Dim Size As Long
        Size = FileLen(strFilename) ' get that file's size in bytes
        ' Up to and including 1024 bytes the size is shown in bytes; above that it goes straight
        ' to MB with two decimals, so 1025 bytes shows "0 MB" and 1572864 shows "1.5 MB".
        If Size > 1024 Then
            ' if greater than 1 KB
            Dim Megabyte As Double
            Megabyte = Size / 1024 ' divide by 1024 to display in KB
            Megabyte = Megabyte / 1024 ' divide by 1024 to display in MB
            If bIncludeMB = True Then
                File_CorrectSize = Math.Round(Megabyte, 2) & " MB"
            Else
                File_CorrectSize = Math.Round(Megabyte, 2).ToString
            End If
        Else
            If bIncludeMB = True Then
                File_CorrectSize = CStr(Size) & " Bytes"
            Else
                File_CorrectSize = Size.ToString
            End If
        End If
    End Function

    Public Function File_CorrectSize_VAL(ByVal lSize As Long, Optional ByVal bIncludeMB As Boolean = True) As String
        'Same as File_CorrectSize, but instead of accepting a file, this will accept a value.
        Dim Size As Long
        Size = lSize
        ' Same thresholds as File_CorrectSize: 1024 stays "1024 Bytes", 5242880 becomes "5 MB".
        If Size > 1024 Then
            ' if greater than 1 KB
            Dim Megabyte As Double
            Megabyte = Size / 1024 ' divide by 1024 to display in KB
            Megabyte = Megabyte / 1024 ' divide by 1024 to display in MB
            If bIncludeMB = True Then
                File_CorrectSize_VAL = Math.Round(Megabyte, 2) & " MB"
            Else
                File_CorrectSize_VAL = Math.Round(Megabyte, 2).ToString
            End If
        Else
            If bIncludeMB = True Then
                File_CorrectSize_VAL = CStr(Size) & " Bytes"
            Else
                File_CorrectSize_VAL = Size.ToString
            End If
        End If
    End Function

    Public Function File_Rename(ByRef strOldFilename As String, ByRef strNewFilename As String) As Boolean
        'renames the file, and returns true if it succeded
        On Error GoTo L0
        Rename(strOldFilename, strNewFilename)

        Return True
L0:
        'if it failed
        Return False
    End Function

    Public Sub File_Copy(ByRef strFilename As String, ByRef strDestination As String)
        'copies the selected path to the destination
        'strDestination path MUST not be a directory, it has to be a FILENAME and not just a Path
        'If the file already exists it will just be overwritten ... replaced

        CopyFile(strFilename, strDestination, 0)
    End Sub

    Public Sub File_CopyA(ByRef strFilename As String, ByRef strDestination As String)
        'The previous function File_Copy only works for one file..

        Dim lpFileOp As SHFILEOPSTRUCT
        With lpFileOp
            .hWnd = 0
            .wFunc = FO_COPY
            .pFrom = strFilename & vbNullChar & vbNullChar
            .pTo = strDestination & vbNullChar & vbNullChar
            ' FOF_NOCONFIRMATION makes the shell replace existing targets without asking; pFrom
            ' and pTo both need the double null ending.
            .fFlags = FOF_ALLOWUNDO Or FOF_NOCONFIRMATION
        End With
        SHFileOperation(lpFileOp)
    End Sub

    Public Sub File_Move(ByRef strFilename As String, ByRef strDestination As String)
        'moves a file from the selected path to the destination
        'strDestination path MUST not be a directory, it has to be a FILENAME and not just a Path

        MoveFile(strFilename, strDestination)
    End Sub

    Public Sub File_MoveA(ByRef strFilename As String, ByRef strDestination As String)
        Dim lpFileOp As SHFILEOPSTRUCT
        With lpFileOp
            .hWnd = 0
            .wFunc = FO_MOVE
            .pFrom = strFilename & vbNullChar & vbNullChar
            .pTo = strDestination & vbNullChar & vbNullChar
            .fFlags = FOF_ALLOWUNDO Or FOF_NOCONFIRMATION
        End With
        SHFileOperation(lpFileOp)
    End Sub

    ''' <summary>
    ''' PathFileExists also returns True for a folder, so this is True for folder paths as well.
    ''' </summary>
    Public Function File_Exists(ByRef strFilename As String) As Boolean
        'Checks if the file exists
        File_Exists = CBool(PathFileExists(strFilename)) '<- Very Fast
    End Function

    Public Function File_GetAttribute(ByRef strFilename As String, ByVal Attrib As file_Attributes) As Boolean
        'Returns whether the attribute is set for the specified file
        ' A missing file gives -1, every bit set, which is no attribute at all.
        Dim intAttributes As Integer = GetAttributes(strFilename)
        File_GetAttribute = intAttributes <> -1 AndAlso CBool((intAttributes And Attrib) = Attrib)
    End Function

    'Sets the attribute for the specified filename
    Public Sub File_SetAttribute(ByRef strFilename As String, ByVal Attrib As file_Attributes, Optional ByRef bturnOff As Boolean = False)
        Dim retVal As Integer
        ' Reading the current value first and changing one bit keeps the other attributes as they
        ' were.
        retVal = GetAttributes(strFilename)
        If bturnOff = True Then
            SetAttributes(strFilename, retVal And (Not Attrib))
        Else
            SetAttributes(strFilename, retVal Or Attrib)
        End If
    End Sub

    Public Function File_Extension(ByRef strFilename As String) As String
        'returns the file extension
        File_Extension = Mid(strFilename, InStrRev(strFilename, ".") + 1)
    End Function

    Public Function File_ShortPath(ByRef strFilename As String) As String
        'Returns only the filename ("/" is the folder separator where Mono runs)
        File_ShortPath = Mid(strFilename, InStrRev(Replace(strFilename, "/", "\"), "\") + 1)
    End Function

    Public Function File_GetPath(ByRef strFilename As String) As String
        'Attempts to get the file path on the selected filename
        File_GetPath = Mid(strFilename, 1, Math.Max(InStrRev(strFilename, "\") - 1, 0))
    End Function

    Public Function Filename_getLineCount(ByVal strFilename As String) As Integer
        'Returns how many lines are in the filename
        Dim lngnum As Integer
        Dim lngy As Integer
        lngy = 0
        Try
            If File_Exists(strFilename) Then
                ' All the line readers use file number 1, so none of them can be called while
                ' another file is open on that number.
                FileOpen(1, strFilename, OpenMode.Input)
                Do While EOF(1) = False
                    LineInput(1)
                    lngy = lngy + 1
                Loop
                FileClose(1)
                lngnum = lngy
            Else
                lngnum = 0
            End If
        Catch ex As Exception
            lngnum = 0
        End Try
        Filename_getLineCount = lngnum
    End Function

    Public Function Filename_findLine(ByRef strFilename As String, ByRef strText As String) As Boolean
        'This function searches a filename for a line ... for example settings, delimited by a = sign
        Dim strTmp As String = ""
        Filename_findLine = False
        If File_Exists(strFilename) Then 'If the file exists then do the rest ... else return false...
            'Open the specific filename
            FileOpen(1, strFilename, OpenMode.Input)
            Do While EOF(1) = False
                ' LineInput reads whole lines, commas and quotes included.
                strTmp = LineInput(1)
                ' DoEvents lets other UI events run while file 1 is still open.
                Application.DoEvents()
                ' Option Compare Text already makes = ignore case, so LCase here does not change
                ' the result.
                If LCase(strTmp) = LCase(strText) Then 'Case Insensetive Compare
                    Filename_findLine = True
                    FileClose(1)
                    Exit Function
                End If
            Loop
            'Close the file
            FileClose(1)
        End If
    End Function

    Public Function Filename_getLine(ByRef strFilename As String, ByRef intLine As Integer) As String
        'This function gets a specific line out of the filename
        'Example: strFilename , 2 gets line 2 out of the selected filename
        'Will return "" incase it doesn't find the line
        Dim lngLoop As Integer
        Dim strTmp As String = ""
        If File_Exists(strFilename) Then 'If the file exists then do the rest
            FileOpen(1, strFilename, OpenMode.Input)
            ' The file is read from the start on every call, so line n costs n reads; zero, a
            ' negative number or a line past the end returns "".
            For lngLoop = 1 To intLine
                strTmp = ""
                If EOF(1) Then Exit For
                strTmp = LineInput(1)
            Next
            'Close the file
            FileClose(1)
            Filename_getLine = strTmp
        Else
            Filename_getLine = ""
        End If
    End Function
End Module
