<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlHeightLine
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

    Friend WithEvents lDarkLine As System.Windows.Forms.Label
    Friend WithEvents lLightLine As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lDarkLine = New System.Windows.Forms.Label
        Me.lLightLine = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lDarkLine
        '
        Me.lDarkLine.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lDarkLine.Location = New System.Drawing.Point(8, 0)
        Me.lDarkLine.Name = "lDarkLine"
        Me.lDarkLine.Size = New System.Drawing.Size(1, 136)
        Me.lDarkLine.TabIndex = 0
        '
        'lLightLine
        '
        Me.lLightLine.BackColor = System.Drawing.SystemColors.Window
        Me.lLightLine.Location = New System.Drawing.Point(9, 0)
        Me.lLightLine.Name = "lLightLine"
        Me.lLightLine.Size = New System.Drawing.Size(1, 136)
        Me.lLightLine.TabIndex = 1
        '
        'ctlHeightLine
        '
        Me.Controls.Add(Me.lLightLine)
        Me.Controls.Add(Me.lDarkLine)
        Me.Name = "ctlHeightLine"
        Me.Size = New System.Drawing.Size(16, 192)
        Me.ResumeLayout(False)

    End Sub
End Class
