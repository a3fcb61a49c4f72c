''' <summary>
''' On resize, stretches four border lines to full length and puts the bottom and right ones on the
''' last pixel.
''' </summary>
Public Class ctl3DPanel

    Private Sub ctl3DPanel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        lLineLightTop.Width = Me.Width
        lLineDarkBottom.Width = Me.Width
        lLineDarkRight.Height = Me.Height
        lLineLightLeft.Height = Me.Height
        lLineDarkBottom.Top = Me.Height - 1
        lLineDarkRight.Left = Me.Width - 1
    End Sub
End Class
