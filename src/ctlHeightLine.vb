''' <summary>
''' Holds its width at 16 and stretches both vertical lines to its height on every resize.
''' </summary>
Public Class ctlHeightLine

    Private Sub ctlHeightLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Width = 16
        lDarkLine.Height = Me.Height
        lLightLine.Height = Me.Height
    End Sub
End Class
