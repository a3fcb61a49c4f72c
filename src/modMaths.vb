Option Compare Text

Imports System.Security.Cryptography
Imports PassX.modMaths

Module modMaths
Public intRandomNumbers() As Integer
''' <summary>
''' One shared generator serves every draw.
''' </summary>
Private ReadOnly rngCrypto As New RNGCryptoServiceProvider()

''' <summary>
''' Returns a uniform value from 0 to intRange - 1 by redrawing the top values that would bias Mod.
''' With intRange 10, MaxValue Mod 10 is 5, so the limit is 4294967290 and the six values at or
''' above it are drawn again.
''' </summary>
Private Function math_NextIndex(ByVal intRange As Integer) As Integer
    ' A zero or negative range gives 0 without drawing.
    If intRange <= 0 Then Return 0

    Dim bytBuffer(3) As Byte
    Dim uintRange As UInteger = CUInt(intRange)
    Dim uintLimit As UInteger = UInteger.MaxValue - (UInteger.MaxValue Mod uintRange)
    Dim uintValue As UInteger

    Do
        rngCrypto.GetBytes(bytBuffer)
        uintValue = BitConverter.ToUInt32(bytBuffer, 0)
    Loop While uintValue >= uintLimit

    Return CInt(uintValue Mod uintRange)
End Function

Public Function math_isNumberEven(ByRef intNum As Integer) As Boolean
    '## Function: math_isNumberEven
    '## Version: 1.0.1 (08 January 2007)
    '## Purpose:
    '   - Checks if a number is even or not
    '## Parameters:
    '   - ByRef intNum As Integer: What number to check
    '## Usage: math_isNumberEven(intNumber)
    '## Input: Number as an integer
    '## Returns: True is number is even, False if not

    If intNum Mod 2 = 1 Then
        math_isNumberEven = False
    Else
        math_isNumberEven = True
    End If
End Function

''' <summary>
''' Returns a value from intMin + 1 to intMax, and intMin must be below intMax. With remembering on,
''' the range must hold at least intNumsToRemember + 1 values, or every draw repeats forever.
''' </summary>
Public Function math_RandomNumber(ByRef intMax As Integer, Optional ByRef intMin As Integer = 0, Optional ByRef bRememberNumbers As Boolean = True, Optional ByRef intNumsToRemember As Integer = 20) As Integer
    Dim intNum As Integer
    Dim intCount As Integer

    If bRememberNumbers Then
        ' There are intNumsToRemember + 1 slots. A slot at or below intMin, such as a fresh 0,
        ' counts as free because drawn values are always above it.
        ReDim Preserve intRandomNumbers(intNumsToRemember)
    End If

    Do
        ' --- Reset number ---
        intNum = 0

        Do Until intNum > intMin
            ' --- Generate a number capped at intMax ---
            intNum = math_NextIndex(intMax) + 1
        Loop

        If bRememberNumbers Then
            For intCount = LBound(intRandomNumbers) To UBound(intRandomNumbers)
                If intRandomNumbers(intCount) = intNum Then
                    ' This value was already given out, so draw again.
                    Continue Do
                End If
            Next intCount

            For intCount = LBound(intRandomNumbers) To UBound(intRandomNumbers)
                If intRandomNumbers(intCount) <= intMin Then
                    intRandomNumbers(intCount) = intNum

                    Exit For
                End If
            Next intCount

            ' The last slot is filled, so the history starts over.
            If intRandomNumbers(UBound(intRandomNumbers)) > intMin Then
                math_ClearRandomList(intNumsToRemember)
            End If
        End If

        Exit Do
    Loop

    math_RandomNumber = intNum
End Function

''' <summary>
''' True for numeric text that CInt turns into an Integer without overflowing.
''' </summary>
Public Function math_isInteger(ByVal strText As String) As Boolean
    Return IsNumeric(strText) AndAlso Math.Abs(CDbl(strText)) < 2147483647.5
End Function

Public Sub math_ClearRandomList(Optional ByRef intNumsToRemember As Integer = 20)
    ReDim intRandomNumbers(intNumsToRemember)
End Sub
End Module
