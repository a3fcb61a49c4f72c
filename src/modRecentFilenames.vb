' Keeps a recent-files list in the INI "RecentFilenames" section as keys Filename1 to FilenameN,
' where N is intMAXFILES, and mirrors it into the main form's recent-files menu. Saving puts a new
' name in slot 1 and pushes the others down. Removing blanks a slot and pulls later ones up. Both
' end by rebuilding the menu through RecentFilenames_Open. Counting stops at the first empty slot,
' so the list is treated as packed from Filename1.
Option Compare Text

Imports PassX.modMain
Imports PassX.modFiles
Imports PassX.modString

Module modRecentFilenames
    ''' <summary>
    ''' Set by modMain from RecentFilenamesAllowed before the menu is first built; while it is 0,
    ''' every loop here does nothing.
    ''' </summary>
    Public intMAXFILES As Integer

    Public Function RecentFilenames_Count() As Integer
        Dim intTotal As Integer = 0
        Dim c As Integer
        Dim strTemp As String

        ' Stops at the first blank slot; for example, with Filename1 and Filename2 set, Filename3
        ' empty and Filename4 set, the count is 2.
        For c = 1 To intMAXFILES
            strTemp = INI.Read("RecentFilenames", "Filename" & c, "")

            If strTemp <> "" Then
                intTotal += 1
            Else
                Exit For
            End If
        Next c

        Return intTotal
    End Function

    Public Function RecentFilenames_isClear() As Boolean
        Dim boolIs As Boolean = True
        Dim c As Integer
        Dim strTemp As String

        ' Unlike the count, this scans every slot past gaps and ignores a value that is only a
        ' trailing null.
        For c = 1 To intMAXFILES
            strTemp = INI.Read("RecentFilenames", "Filename" & c, "")

            If strTemp <> "" Then
                strTemp = String_Clean(strTemp)
            End If

            If strTemp <> "" Then
                boolIs = False
            End If
        Next c

        Return boolIs
    End Function

    Public Sub RecentFilenames_Clear()
        Dim c As Integer

        For c = 1 To intMAXFILES
            INI.Write("RecentFilenames", "Filename" & c, "")
        Next c
    End Sub

    ''' <summary>
    ''' Rebuilds File > Recent Files from the settings, one entry a filename, named "RecentFilename" & N.
    ''' </summary>
    Public Sub RecentFilenames_Open()
        Dim c As Integer
        Dim strTemp As String
        Dim mnuFilename As ToolStripMenuItem

        RecentFilenames_RemoveMenus()

        ' The item name carries the INI slot number c.
        For c = 1 To RecentFilenames_Count()
            strTemp = String_Clean(INI.Read("RecentFilenames", "Filename" & c, ""))

            mnuFilename = New ToolStripMenuItem(strTemp)
            mnuFilename.Name = "RecentFilename" & c
            AddHandler mnuFilename.Click, AddressOf wndMain.RecentFilenameEvent_Click

            wndMain.mnuRecentFilenames.DropDownItems.Add(mnuFilename)
        Next c
    End Sub

    Public Sub RecentFilenames_RemoveMenus()
        ' Any exception from clearing is swallowed.
        Try
            ' --- Clear current menus ---
            wndMain.mnuRecentFilenames.DropDownItems.Clear()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub RecentFilenames_Remove(ByVal intPosition As Integer)
        Dim c As Integer
        Dim strFilename As String = ""

        INI.Write("RecentFilenames", "Filename" & intPosition, "")

        ' Pulls later entries up by one. For example, with 3 slots, removing 1 copies slot 2 to 1,
        ' then slot 3 to 2, then blanks slot 3.
        For c = intPosition + 1 To intMAXFILES
            strFilename = INI.Read("RecentFilenames", "Filename" & c, "")
            INI.Write("RecentFilenames", "Filename" & c - 1, strFilename)
            INI.Write("RecentFilenames", "Filename" & c, "")
        Next c

        RecentFilenames_Open()
    End Sub

    Public Sub RecentFilenames_Save(ByVal strFilename As String)
        ' Index 0 is unused; slots map to indices 1 through intMAXFILES.
        Dim strFilenames(intMAXFILES) As String
        Dim c As Integer

        For c = 1 To intMAXFILES
            strFilenames(c) = INI.Read("RecentFilenames", "Filename" & c, "")

            If strFilenames(c) <> "" Then
                strFilenames(c) = String_Clean(strFilenames(c))
            End If

            ' Comparison ignores case; a name already in the list leaves the order and the menu
            ' unchanged.
            If LCase(strFilenames(c)) = LCase(strFilename) Then
                Exit Sub
            End If
        Next c

        INI.Write("RecentFilenames", "Filename" & 1, strFilename)

        ' Shifts each entry down one slot and drops the last one. For example, with 3 slots, the
        ' new name goes to 1, old 1 to 2, old 2 to 3, and old 3 is lost.
        For c = 2 To intMAXFILES
            INI.Write("RecentFilenames", "Filename" & c, strFilenames(c - 1))
        Next c

        ' ---
        RecentFilenames_Open()
    End Sub

End Module
