''' <summary>
''' Wraps one INI file whose path comes from Filename; Read and Write use the Windows profile-string
''' functions, while Create and Delete act on the file itself.
''' </summary>
Public Class clsINI

    Private strINI_Filename As String = ""


    Public Sub Delete()
        IO.File.Delete(strINI_Filename)

    End Sub

    Public Sub Create()

        'Low Level Datei anlegen
        FileOpen(1, strINI_Filename, OpenMode.Append)

        FileClose(1)

    End Sub

    Public Property Filename() As String
        Get
            Filename = strINI_Filename
        End Get
        Set(ByVal Value As String)
            strINI_Filename = Value
        End Set
    End Property

    Public Function Read(ByVal strSection As String, ByVal strSetting As String, ByVal strDefault As String) As String
        Dim intCopied As Integer
        Dim strValue As String

        ' A 1000-character buffer caps how much of a value can be read.
        strValue = Space$(1000)

        ' A missing file returns strDefault without calling the API.
        If IO.File.Exists(strINI_Filename) = False Then
            Read = strDefault
        Else
            intCopied = GetPrivateProfileString(strSection, strSetting, strDefault, strValue, Len(strValue), strINI_Filename)

            ' The count is the number of characters copied; zero, as for an empty value, falls
            ' back to strDefault.
            If intCopied Then
                Read = Trim$(Left$(strValue, intCopied))
            Else
                Read = strDefault
            End If
        End If

    End Function

    Public Sub Write(ByVal strSection As String, ByVal strSetting As String, ByVal strValue As String)
        WritePrivateProfileString(strSection, strSetting, strValue, strINI_Filename)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

End Class
