Option Compare Text

Imports PassX.modMaths

Module modString
''' <summary>
''' Removes only one trailing null, so "ab" followed by two Chr(0) keeps one of them. Nothing throws
''' when Length is read.
''' </summary>
Public Function String_Clean(ByVal strString As String) As String
        '## Function: String_Clean
        '## Version: 1.3.0 (08 January 2007)
        '## Purpose:
        '   - Makes sure no null characters at end of string
        '## Parameters:
        '   - ByVal strString As String: What text
        '## Usage: String_Clean(strString)
        '## Input: String
        '## Returns: Fixed string

        Dim strTmp As String = strString

        If strTmp.Length = 0 Then Return strString
        If Asc(Right(strTmp, 1)) = 0 Then
            strTmp = Left(strTmp, Len(strTmp) - 1)
        End If

        Return strTmp
    End Function

    Public Function string_NumofIndividualChars(ByVal strString As String) As Integer
        '## Function: string_NumofIndividualChars
        '## Version: 2.0.0 (08 January 2007)
        '## Purpose:
        '   - Finds all individual characters in a string
        '## Parameters:
        '   - ByVal strString As String: Text to filter
        '## Usage: string_NumofIndividualChars(strString)
        '## Input: String
        '## Returns: Text as number

        Dim strContain As String = ""

        strString = Replace(strString, " ", "")
        strString = Replace(strString, vbTab, "")

        For c As Integer = 1 To Len(strString)
            ' Option Compare Text makes InStr ignore case here, so "Aab" counts 2 distinct
            ' characters.
            If InStr(strContain, Mid(strString, c, 1)) = 0 Then
                strContain &= Mid(strString, c, 1)
            End If
        Next c

        Return Len(strContain)
    End Function

    ''' <summary>
    ''' Only spaces are removed here, so tabs still count, unlike in string_NumofIndividualChars.
    ''' </summary>
    Public Function string_CharsNoSpaces(ByVal strText As String) As Integer
        strText = Replace(strText, " ", "")

        Return Len(strText)
    End Function

    ''' <summary>
    ''' Even-length text swaps its halves: "abcdef" gives "defabc". Empty text returns empty.
    ''' </summary>
    Public Function string_Split(ByVal strText As String) As String
        '## Function: string_Split
        '## Version: 1.2.0 (08 January 2007)
        '## Purpose:
        '   - Splits up the string and swaps its halves
        '## Parameters:
        '   - ByVal strText As String: Text to filter
        '## Usage: string_Split(strText)
        '## Input: String
        '## Returns: Text

        Dim intHalfLen As Integer = Len(strText) \ 2
        Dim strFirstHalf As String
        Dim strMiddle As String
        Dim strSecondHalf As String

        ' --- Check if number is even ---
        If math_isNumberEven(Len(strText)) = False Then
            ' --- Uneven ---
            ' --- Remove left digits ---
            strFirstHalf = Left(strText, intHalfLen)

            ' --- Remove left digits ---
            strText = Right(strText, intHalfLen + 1)

            ' --- Remove all but one digit ---
            strSecondHalf = Right(strText, intHalfLen)

            ' --- Remove all but one digit ---
            strText = Left(strText, 1)
            strMiddle = strText

            ' --- Combine final string ---
            string_Split = strSecondHalf & strMiddle & strFirstHalf
        Else
            ' --- Even ---
            ' --- Remove left digits ---
            strFirstHalf = Left(strText, intHalfLen)

            ' --- Remove all but the half columns's characters ---
            strSecondHalf = Right(strText, Len(strText) - Len(strFirstHalf))

            ' --- Combine final string ---
            string_Split = strSecondHalf & strFirstHalf
        End If
    End Function

    ''' <summary>
    ''' Takes characters from the end backwards: "abc" gives "cba".
    ''' </summary>
    Public Function string_Reverse(ByVal strText As String) As String
        '## Function: string_Reverse
        '## Version: 1.4.1 (08 January 2007)
        '## Purpose:
        '   - Remakes and reverses the string
        '## Parameters:
        '   - ByVal strText As String: Text to filter
        '## Usage: string_Reverse(strText)
        '## Input: String
        '## Returns: Text

        Dim intNum As Integer = -1
        ' Starting at -1 makes the Until test end at once for empty text, giving "".
        Dim strKeep As String = ""

        ' --- Loop through entire string ---
        Do Until intNum = Len(strText) - 1
            ' --- Prepare data ---
            intNum += 1

            ' --- Add each character to the end of the string ---
            strKeep &= Mid(strText, Len(strText) - intNum, 1)
        Loop

        ' --- Finished combining characters, get final string ---
        string_Reverse = strKeep
    End Function

    Public Function string_SwitchCases(ByVal strText As String) As String
        '## Function: string_SwitchCases
        '## Version: 1.5.1 (08 January 2007)
        '## Purpose:
        '   - Switches cases of each character
        '## Parameters:
        '   - ByVal strText As String: Text to filter
        '## Usage: string_SwitchCases(strText)
        '## Input: String
        '## Returns: Text

        Dim c As Integer
        Dim strChar As String
        Dim strSwitched As String

        For c = 1 To Len(strText)
            ' --- Prepare data ---
            strChar = Mid(strText, c, 1)

            ' Only ASCII a to z and A to Z flip, and all other characters stay as they are. The
            ' two cases are 32 codes apart, so "a" (97) becomes "A" (65).
            If (Asc(strChar) >= 97 And Asc(strChar) <= 122) Then
                strSwitched = Chr(Asc(strChar) - 32)
            ElseIf (Asc(strChar) >= 65 And Asc(strChar) <= 90) Then
                strSwitched = Chr(Asc(strChar) + 32)
            Else
                strSwitched = strChar
            End If

            ' Replaces one character in the local copy, so the length never changes.
            Mid(strText, c, 1) = strSwitched
        Next c

        ' --- Finished switching cases ---
        Return strText
    End Function

    ''' <summary>
    ''' Adds one "0" per digit of intMax except the last, then "#": 60 gives "0#" and 100 gives
    ''' "00#". As a custom numeric format, "00#" writes 7 as "007".
    ''' </summary>
    Public Function string_FormatNumber(ByVal intMax As Integer) As String
        Dim strTemp As String = ""
        Dim c As Integer

        For c = 1 To Len(CStr(intMax)) - 1
            strTemp &= "0"
        Next c

        strTemp &= "#"

        Return strTemp
    End Function

End Module
