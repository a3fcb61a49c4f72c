' Option Compare Text makes string comparisons here, such as the file-name check after the save
' dialog, ignore case. The form manages a checked list of passwords: the user can check or uncheck
' all, clear the list, copy the highlighted entry, or write the checked entries to a text file or
' a printer. Saving and printing both start from the checked items. They produce the same layout:
' a header, two blank lines, then numbered password lines. For printing, the click handler fills a
' shared string that the page handler uses up one page at a time. A timer polls the list to enable
' the buttons and update the main window's status text.
Option Compare Text

Imports System.Drawing.Printing

Public Class FrmPasswords

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Page settings created once with the form and assigned to the print document before each
    ''' print.
    ''' </summary>
    Private ppSettings As New PageSettings
    ''' <summary>
    ''' Text still waiting to be printed: filled by the print button, trimmed by each printed page,
    ''' then reset to the full list when the last page is done.
    ''' </summary>
    Private strStringPrint As String
    ''' <summary>
    ''' The same font measures and draws each page, so the measured fit matches what is drawn.
    ''' </summary>
    Private oPrintFont As New Font("Tahoma", 10)

    ''' <summary>
    ''' Builds the print text in the same layout that the save handler writes. The timestamp is
    ''' taken at the moment of the call, and the number format comes from the count of checked
    ''' items.
    ''' </summary>
    Private Function wndListString() As String
        Dim I As Integer
        Dim alPasswords As New ArrayList
        Dim strNumberFormat As String
        Dim strScrap As String
        ' Checked items are copied in list order, so the numbering follows the list.
        alPasswords.AddRange(clstPasswords.CheckedItems)
        alPasswords.TrimToSize()
        ' The format is chosen from the total count and then applied to each 1-based index.
        strNumberFormat = string_FormatNumber(alPasswords.Count)
        strScrap = "Passwords saved:  " & alPasswords.Count & vbNewLine
        strScrap &= "Passwords created at:  " & Now() & vbNewLine
        strScrap &= "Passwords created by:  " & windows_getCurrentUsername() & vbNewLine
        strScrap &= "Passwords created on:  " & windows_getCurrentPCName() & vbNewLine
        strScrap &= "Passwords created with:  PassX" & vbNewLine & vbNewLine & vbNewLine
        For I = 0 To (alPasswords.Count - 1)
            strScrap &= "Password " & Format((I + 1), strNumberFormat) & ":  " & alPasswords(I).ToString & vbNewLine
        Next
        Return strScrap
    End Function

    Private Sub bCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCopy.Click
        ' Text is the highlighted item, not the checked ones, so only that single password reaches
        ' the clipboard. The timer disables this button when nothing is highlighted.
        System.Windows.Forms.Clipboard.SetDataObject(clstPasswords.Text)
    End Sub

    Private Sub bSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bSave.Click
        Dim I As Integer, intReturn As Integer
        Dim strFilename As String = ""
        Dim strNumberFormat As String
        Dim alPasswords As New ArrayList
        Try
            alPasswords.AddRange(clstPasswords.CheckedItems)
            alPasswords.TrimToSize()
            ' Refuses to open the save dialog when nothing is checked, and returns focus to the
            ' list.
            If alPasswords.Count = 0 Then
                Dim strError As String
                strError = "You have not checked any passwords in the list." & vbNewLine & vbNewLine
                strError &= "This function will not continue." & vbNewLine
                MsgBox(strError, MsgBoxStyle.Exclamation, "Error Saving Passwords")
                clstPasswords.Focus()
                Exit Sub
            End If
            With sfDialog
                .Title = "Save Password(s) As Text..."
                .FileName = ""
                .Filter = "TEXT Document|*.txt"
                .FilterIndex = 0
                .AddExtension = True
                .OverwritePrompt = True
                intReturn = .ShowDialog()
            End With
            ' Cancelling the dialog ends the save before any file is opened.
            If intReturn = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If sfDialog.FileName <> "" Then strFilename = sfDialog.FileName
            strNumberFormat = string_FormatNumber(alPasswords.Count)
            ' Output mode creates the file or overwrites an existing one; file number 1 is used
            ' for every write below.
            FileOpen(1, strFilename, OpenMode.Output)
            PrintLine(1, "Passwords saved:  " & alPasswords.Count)
            PrintLine(1, "Passwords created at:  " & Now())
            PrintLine(1, "Passwords created by:  " & windows_getCurrentUsername())
            PrintLine(1, "Passwords created on:  " & windows_getCurrentPCName())
            PrintLine(1, "Passwords created with:  PassX")
            PrintLine(1, "")
            PrintLine(1, "")
            ' Mirrors the loop in the list-string builder, so a saved file and a printout carry
            ' the same lines.
            For I = 0 To (alPasswords.Count - 1)
                PrintLine(1, "Password " & Format((I + 1), strNumberFormat) & ":  " & alPasswords(I).ToString)
            Next
            FileClose(1)
        Catch ex As Exception
            Dim strError As String
            ' A failed write leaves file number 1 open, which would lock the file and fail later saves.
            FileClose(1)
            strError = "An error occured while while trying to save." & vbNewLine & vbNewLine
            strError &= "This function will not continue." & vbNewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Save Error")
            Exit Sub
        End Try
    End Sub

    Private Sub bClearList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bClearList.Click
        clstPasswords.Items.Clear()
    End Sub

    Private Sub bClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bClose.Click
        Me.Close()
    End Sub

    Private Sub clstPasswords_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clstPasswords.SelectedIndexChanged
        ' Len of the highlighted item's text gives its character count; with nothing highlighted,
        ' Text is empty and the count is 0.
        lblPasswordLength.Text = "Password Length:  " & Len(clstPasswords.Text)
    End Sub

    ''' <summary>
    ''' Polls the list instead of reacting to its change events, so button states follow any change
    ''' to the list within one tick.
    ''' </summary>
    Private Sub tmrChecker_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrChecker.Tick
        If clstPasswords.Items.Count = 0 Then
            bCopy.Enabled = False
            bClearList.Enabled = False
            bSave.Enabled = False
            bNone.Enabled = False
            bSelectAll.Enabled = False
            bPrint.Enabled = False
            wndMain.sblPasswords.Text = "Passwords:  None"
        Else
            ' Copy needs a highlighted item, because it copies the list's Text.
            If clstPasswords.SelectedIndex > -1 Then bCopy.Enabled = True Else bCopy.Enabled = False
            bClearList.Enabled = True
            bSave.Enabled = True
            bNone.Enabled = True
            bSelectAll.Enabled = True
            bPrint.Enabled = True
            ' The "0#" format pads to at least two digits, e.g. 7 shows as "07" and 123 as "123".
            wndMain.sblPasswords.Text = "Passwords:  " & Format(clstPasswords.Items.Count, "0#")
        End If
    End Sub

    Private Sub bSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bSelectAll.Click
        Dim I As Integer
        For I = 0 To (clstPasswords.Items.Count - 1)
            clstPasswords.SetItemCheckState(I, CheckState.Checked)
        Next
    End Sub

    Private Sub bNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bNone.Click
        Dim I As Integer
        For I = 0 To (clstPasswords.Items.Count - 1)
            clstPasswords.SetItemCheckState(I, CheckState.Unchecked)
        Next
    End Sub

    Private Sub FrmPasswords_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Matches the main window's always-on-top state so this form does not fall behind it.
        If wndMain.TopMost = True Then Me.TopMost = True
    End Sub

    Private Sub pdPrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdPrintDoc.PrintPage
        Dim intLineFit As Integer, intCharFit As Integer, strContinuingDoc As String
        Dim strf As New StringFormat
        ' The full margin box is used for drawing.
        Dim rectStart As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        ' Measuring uses a box one font line shorter than the margins, so the text counted as
        ' fitting leaves a line of slack in the full box.
        Dim sizeFullView As New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - oPrintFont.GetHeight(e.Graphics))
        strf.Trimming = StringTrimming.Word
        ' Mono lays printed text out in points whatever the PageUnit but clips in the PageUnit;
        ' points scaled to hundredths of an inch, the printer's own unit, keep the two together.
        ' The Transform is assigned, not scaled, as one Graphics may serve every page.
        e.Graphics.PageUnit = GraphicsUnit.Point
        e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        ' intCharFit receives how many leading characters fit in the measuring box; intLineFit is
        ' not used afterward.
        e.Graphics.MeasureString(strStringPrint, oPrintFont, sizeFullView, strf, intCharFit, intLineFit)
        ' The substring that fit is what this page draws.
        strContinuingDoc = strStringPrint.Substring(0, intCharFit)
        e.Graphics.DrawString(strContinuingDoc, oPrintFont, Brushes.Black, rectStart, strf)
        ' For example, with 5000 characters of which 3000 fit, this page draws the first 3000,
        ' keeps the last 2000 and asks for another page, which starts from those.
        If intCharFit < strStringPrint.Length Then
            strStringPrint = strStringPrint.Substring(intCharFit)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Rebuilding the full text means a later print of the same document starts over from
            ' the first line.
            strStringPrint = wndListString()
        End If
    End Sub

    Private Sub bPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bPrint.Click
        Dim alPasswords As New ArrayList, strError As String, intReturn As Integer
        alPasswords.AddRange(clstPasswords.CheckedItems)
        alPasswords.TrimToSize()
        ' Same empty-selection guard as saving, so no print dialog opens for an empty printout.
        If alPasswords.Count = 0 Then
            strError = "You have not checked any passwords in the list." & vbNewLine & vbNewLine
            strError &= "This function will not continue." & vbNewLine
            MsgBox(strError, MsgBoxStyle.Exclamation, "Error Printing Passwords")
            clstPasswords.Focus()
        Else
            Try
                ' The saved page settings are reapplied to the document before each print.
                pdPrintDoc.DefaultPageSettings = ppSettings
                ' The text must be ready before printing starts, because the page handler reads it
                ' directly.
                strStringPrint = wndListString()
                pDialog.Document = pdPrintDoc
                intReturn = pDialog.ShowDialog()
                ' Only an OK from the printer dialog starts printing; any other result ends
                ' silently.
                If intReturn = Windows.Forms.DialogResult.OK Then
                    pdPrintDoc.Print()
                End If
            Catch ex As Exception
                strError = "An error occured while while trying to print." & vbNewLine & vbNewLine
                strError &= "This function will not continue." & vbNewLine
                MsgBox(strError, MsgBoxStyle.Exclamation, "Error Printing Passwords")
                Exit Sub
            End Try
        End If
    End Sub
End Class
