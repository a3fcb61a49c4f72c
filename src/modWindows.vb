''' <summary>
''' Thin wrappers over Shell32, WinINet, Advapi32 and Kernel32 calls, plus saving and restoring the
''' form position under the "Position" section of modMain.INI.
''' </summary>
Module modWindows
    Enum internet_LoadStyle
        ''' <summary>
        ''' These values are passed straight to ShellExecute as nShowCmd, so they match
        ''' SW_SHOWMAXIMIZED, SW_SHOWMINIMIZED and SW_SHOWNORMAL.
        ''' </summary>
        Maximized = 3
        Minimized = 2
        Normal = 1
    End Enum
    Sub windows_GetPosition(ByRef FormName As Form)
        ' The third argument centres the form on the primary screen's working area, e.g. width
        ' 1280 and form width 400 give 640 - 200 = 440.
        FormName.Left = CInt(modMain.INI.Read("Position", "Left", CStr(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / 2 - FormName.Width / 2)))
        FormName.Top = CInt(modMain.INI.Read("Position", "Top", CStr(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 2 - FormName.Height / 2)))
    End Sub

    Sub windows_SavePosition(ByRef FormName As Form)
        ' A minimized window reports a position far off screen, so saving it would restore the
        ' form out of sight.
        If Not FormName.WindowState = FormWindowState.Minimized Then
            modMain.INI.Write("Position", "Left", CStr(FormName.Left))
            modMain.INI.Write("Position", "Top", CStr(FormName.Top))
        End If
    End Sub

    Sub windows_About(ByVal Form_hwnd As Integer, ByVal strInfo As String)
        ShellAbout(Form_hwnd, "Windows", strInfo, 1)
    End Sub

    Function windows_isNetConnected() As Boolean
        'Shows The Users Internet Connection State.(Regardless If the internet is even connected or not.)
        'Uses True/False

        Dim bConnected As Boolean 'Varriable For information recived from GetInternetConnectedState
        Dim intFlags As Integer
        ' intFlags receives the connection-type flags but is ignored; only the return value decides
        ' the result.
        bConnected = InternetGetConnectedState(intFlags, 0) 'Gets the information from GetInternetConnectedState & passes it to bConnected.
        If bConnected = True Then windows_isNetConnected = True Else windows_isNetConnected = False
    End Function

    Function windows_getCurrentUsername() As String
        'Returns the Current Logged in Users Name

        Dim sBuffer As String
        Dim lBufferLen As Integer
        ' The buffer holds 30 characters including the terminator. A longer name makes the call
        ' fail, the return value is ignored, and the spaces come back unchanged.
        sBuffer = Space(30) 'This creates the variable as a string. & makes room for the username.
        lBufferLen = 30 'This determines the size of the space for the username.

        GetUserName(sBuffer, lBufferLen) 'GetUserName(lpBuffer, nSize)
        ' nSize comes back as the name's length and its null; the null and padding are left out.
        windows_getCurrentUsername = Left(sBuffer, lBufferLen - 1)
    End Function

    Function windows_getCurrentPCName() As String
        'Returns Computer Name

        Dim sBuffer As String
        Dim lBufferLen As Integer
        sBuffer = Space(30) 'Turns Variable into A string & makes room for the Computer Name
        lBufferLen = 30 'This determins the size of the space for the ComputerName
        ' Computer names are at most 15 characters, so 30 always fits.
        GetComputerName(sBuffer, lBufferLen) 'GetComputerName(lpBuffer, nSize)
        windows_getCurrentPCName = Left(sBuffer, lBufferLen)
    End Function

    Sub windows_OpenWebsite(ByRef FormName As Form, ByRef strURLAddress As String, ByRef WindowState As internet_LoadStyle)
        'FormName = The Form That Called Me
        'WindowState = internetnet_LoadStyle(Maximized,Minimized,Normal)
        'strURLAddress = Website Address

        ShellExecute(FormName.Handle.ToInt32, "Open", strURLAddress, "", "", WindowState)
    End Sub

    ''' <summary>
    ''' The subject is appended without URL encoding, so characters such as &amp; or # reach the
    ''' mail URL as typed.
    ''' </summary>
    Sub windows_OpenEmail(ByRef FormName As Form, ByRef strEmailAddress As String, ByRef strEmailSubject As String, ByRef WindowState As internet_LoadStyle)
        'FormName = The Form That Called Me
        'WindowState = internetnet_LoadStyle(Maximized,Minimized,Normal)
        'strEmailAddress = Email To:
        'strEmailSubject = Subject

        ShellExecute(FormName.Handle.ToInt32, "Open", "mailto:" & strEmailAddress & "?SUBJECT=" & strEmailSubject, "", "", WindowState)
    End Sub
End Module
