' On each resize, pins the height to 16 and stretches both lines to the control's full width.
Option Compare Text
Option Strict On
Option Explicit On 

Imports System.Windows.Forms

Public Class ctlWidthLine
	
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	
	Private Sub ctlWidthLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
		Height = 16
		lLightLine.Width = Width
		lDarkLine.Width = Width
	End Sub
End Class
