<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctl3DPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lLineDarkBottom As System.Windows.Forms.Label
    Friend WithEvents lLineLightTop As System.Windows.Forms.Label
    Friend WithEvents lLineLightLeft As System.Windows.Forms.Label
    Friend WithEvents lLineDarkRight As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lLineDarkBottom = New System.Windows.Forms.Label
        Me.lLineLightTop = New System.Windows.Forms.Label
        Me.lLineLightLeft = New System.Windows.Forms.Label
        Me.lLineDarkRight = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lLineDarkBottom
        '
        Me.lLineDarkBottom.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lLineDarkBottom.Location = New System.Drawing.Point(0, 32)
        Me.lLineDarkBottom.Name = "lLineDarkBottom"
        Me.lLineDarkBottom.Size = New System.Drawing.Size(200, 1)
        Me.lLineDarkBottom.TabIndex = 0
        '
        'lLineLightTop
        '
        Me.lLineLightTop.BackColor = System.Drawing.SystemColors.Window
        Me.lLineLightTop.Location = New System.Drawing.Point(0, 0)
        Me.lLineLightTop.Name = "lLineLightTop"
        Me.lLineLightTop.Size = New System.Drawing.Size(200, 1)
        Me.lLineLightTop.TabIndex = 1
        '
        'lLineLightLeft
        '
        Me.lLineLightLeft.BackColor = System.Drawing.SystemColors.Window
        Me.lLineLightLeft.Location = New System.Drawing.Point(0, 0)
        Me.lLineLightLeft.Name = "lLineLightLeft"
        Me.lLineLightLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lLineLightLeft.Size = New System.Drawing.Size(1, 32)
        Me.lLineLightLeft.TabIndex = 2
        '
        'lLineDarkRight
        '
        Me.lLineDarkRight.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lLineDarkRight.Location = New System.Drawing.Point(200, 0)
        Me.lLineDarkRight.Name = "lLineDarkRight"
        Me.lLineDarkRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lLineDarkRight.Size = New System.Drawing.Size(1, 32)
        Me.lLineDarkRight.TabIndex = 3
        '
        'ctl3DPanel
        '
        Me.Controls.Add(Me.lLineDarkRight)
        Me.Controls.Add(Me.lLineDarkBottom)
        Me.Controls.Add(Me.lLineLightLeft)
        Me.Controls.Add(Me.lLineLightTop)
        Me.Name = "ctl3DPanel"
        Me.Size = New System.Drawing.Size(216, 48)
        Me.ResumeLayout(False)

    End Sub
End Class
