' Stand-in for the Windows DLL functions (kernel32, shlwapi, Shell32, advapi32, wininet) that the
' program calls through Declare statements, so that it runs where there is no Windows. Each
' function keeps its callers' name and parameters; a buffer that the DLL fills is a ByRef String.

Imports System.IO
Imports System.Net.NetworkInformation

''' <summary>
''' Does with .NET, Mono and xdg-open what the Windows functions of the same names do.
''' </summary>
Module modWindowsApi

    Private Const INVALID_FILE_ATTRIBUTES As Integer = -1

    ''' <summary>
    ''' Paths in the program use "\", which this system writes as its own separator.
    ''' </summary>
    Private Function api_Path(ByVal strPath As String) As String
        Return strPath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' Puts strValue into the start of a caller's buffer, ended by a null, as the DLL writes it.
    ''' </summary>
    Private Sub api_FillBuffer(ByRef strBuffer As String, ByVal strValue As String)
        strBuffer = strValue & vbNullChar & Mid(strBuffer, Len(strValue) + 2)
    End Sub

    ''' <summary>
    ''' The lines of an INI file, CRLF or LF, and the index of the section's header (-1 if none).
    ''' </summary>
    Private Function api_ReadIni(ByVal strFilename As String, ByVal strSection As String, ByRef intSection As Integer) As List(Of String)
        Dim lstLines As New List(Of String)
        Dim strLine As String

        intSection = -1
        If File.Exists(api_Path(strFilename)) Then
            For Each strLine In File.ReadAllText(api_Path(strFilename)).Replace(vbCr, "").Split(CChar(vbLf))
                lstLines.Add(strLine)
            Next
            If lstLines(lstLines.Count - 1) = "" Then lstLines.RemoveAt(lstLines.Count - 1)
        End If

        For c As Integer = 0 To lstLines.Count - 1
            If String.Equals(lstLines(c).Trim(), "[" & strSection & "]", StringComparison.OrdinalIgnoreCase) Then
                intSection = c
                Exit For
            End If
        Next c

        Return lstLines
    End Function

    ''' <summary>
    ''' The index of the key's line inside the section that starts at intSection, or -1.
    ''' intEnd is set to the index after the section's last non-empty line.
    ''' </summary>
    Private Function api_FindKey(ByVal lstLines As List(Of String), ByVal intSection As Integer, ByVal strKey As String, ByRef intEnd As Integer) As Integer
        Dim intEquals As Integer

        intEnd = intSection + 1
        For c As Integer = intSection + 1 To lstLines.Count - 1
            If lstLines(c).Trim().StartsWith("[") Then Exit For
            If lstLines(c).Trim() <> "" Then intEnd = c + 1

            intEquals = lstLines(c).IndexOf("="c)
            If intEquals > 0 AndAlso String.Equals(lstLines(c).Substring(0, intEquals).Trim(), strKey, StringComparison.OrdinalIgnoreCase) Then
                Return c
            End If
        Next c

        Return -1
    End Function

    Public Function GetPrivateProfileString(ByVal lpApplicationname As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim intSection, intKey, intEnd As Integer
        Dim strValue As String = lpDefault
        Dim lstLines As List(Of String) = api_ReadIni(lpFileName, lpApplicationname, intSection)

        If intSection > -1 Then
            intKey = api_FindKey(lstLines, intSection, lpKeyName, intEnd)
            If intKey > -1 Then
                strValue = lstLines(intKey).Substring(lstLines(intKey).IndexOf("="c) + 1).Trim()
            End If
        End If

        If Len(strValue) > nSize - 1 Then strValue = Left(strValue, nSize - 1)
        api_FillBuffer(lpReturnedString, strValue)

        Return Len(strValue)
    End Function

    Public Function WritePrivateProfileString(ByVal lpApplicationname As String, ByVal lpKeyName As String, ByVal lsString As String, ByVal lplFilename As String) As Integer
        Dim intSection, intKey, intEnd As Integer
        Dim lstLines As List(Of String) = api_ReadIni(lplFilename, lpApplicationname, intSection)
        Dim strLine As String = lpKeyName & "=" & lsString

        Try
            If intSection = -1 Then
                lstLines.Add("[" & lpApplicationname & "]")
                lstLines.Add(strLine)
            Else
                intKey = api_FindKey(lstLines, intSection, lpKeyName, intEnd)
                If intKey > -1 Then
                    lstLines(intKey) = strLine
                Else
                    lstLines.Insert(intEnd, strLine)
                End If
            End If

            File.WriteAllText(api_Path(lplFilename), String.Join(vbCrLf, lstLines) & vbCrLf)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function PathFileExists(ByVal pszPath As String) As Integer
        Return If(File.Exists(api_Path(pszPath)) OrElse Directory.Exists(api_Path(pszPath)), 1, 0)
    End Function

    Public Function GetAttributes(ByVal lpSpec As String) As Integer
        If PathFileExists(lpSpec) = 0 Then Return INVALID_FILE_ATTRIBUTES

        Return CInt(File.GetAttributes(api_Path(lpSpec)))
    End Function

    Public Function DeleteFile(ByVal lpFileName As String) As Integer
        Try
            If Not File.Exists(api_Path(lpFileName)) Then Return 0
            File.Delete(api_Path(lpFileName))
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Fills the buffer with the name as GetUserName and GetComputerName do: nSize holds the
    ''' buffer's size and comes back as the name's length, and its null where intNull is 1; a buffer
    ''' too small gives 0, with nSize set to the size needed.
    ''' </summary>
    Private Function api_FillName(ByRef lpBuffer As String, ByRef nSize As Integer, ByVal strName As String, ByVal intNull As Integer) As Integer
        If Len(strName) + 1 > nSize Then
            nSize = Len(strName) + 1
            Return 0
        End If

        api_FillBuffer(lpBuffer, strName)
        nSize = Len(strName) + intNull
        Return 1
    End Function

    Public Function GetUserName(ByRef lpBuffer As String, ByRef nSize As Integer) As Integer
        Return api_FillName(lpBuffer, nSize, Environment.UserName, 1)
    End Function

    Public Function GetComputerName(ByRef lpBuffer As String, ByRef nSize As Integer) As Integer
        Return api_FillName(lpBuffer, nSize, Environment.MachineName, 0)
    End Function

    ''' <summary>
    ''' Hands the file or address to xdg-open, which opens it in the desktop's own program. Like
    ''' the Windows function, a value above 32 means success.
    ''' </summary>
    Public Function ShellExecute(ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Dim psiOpen As New ProcessStartInfo("xdg-open", """" & lpFile.Replace("""", "\""") & """")

        psiOpen.UseShellExecute = False
        Try
            Process.Start(psiOpen)
            Return 42
        Catch ex As Exception
            ' SE_ERR_FNF
            Return 2
        End Try
    End Function

    Public Function ShellAbout(ByVal hWnd As Integer, ByVal szApp As String, ByVal szOtherStuff As String, ByVal hIcon As Integer) As Integer
        Dim strText As String = szApp & vbNewLine & Environment.OSVersion.VersionString & vbNewLine

        If szOtherStuff <> "" Then strText &= vbNewLine & szOtherStuff & vbNewLine
        MessageBox.Show(strText, "About " & szApp, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Return 1
    End Function

    Public Function InternetGetConnectedState(ByRef lpdwFlags As Integer, ByVal dwReserved As Integer) As Boolean
        lpdwFlags = 0
        Return NetworkInterface.GetIsNetworkAvailable()
    End Function

End Module
