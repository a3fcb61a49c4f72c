<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInsert
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lstChars As System.Windows.Forms.ListBox
    Friend WithEvents txtChars As System.Windows.Forms.TextBox
    Friend WithEvents CtlWidthLine1 As PassX.ctlWidthLine
    Friend WithEvents bClose As System.Windows.Forms.Button
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtlWidthLine3 As PassX.ctlWidthLine

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstChars = New System.Windows.Forms.ListBox
        Me.txtChars = New System.Windows.Forms.TextBox
        Me.CtlWidthLine1 = New PassX.ctlWidthLine
        Me.bClose = New System.Windows.Forms.Button
        Me.bAdd = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CtlWidthLine3 = New PassX.ctlWidthLine
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstChars
        '
        Me.lstChars.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstChars.IntegralHeight = False
        Me.lstChars.Location = New System.Drawing.Point(40, 112)
        Me.lstChars.Name = "lstChars"
        Me.lstChars.Size = New System.Drawing.Size(256, 120)
        Me.lstChars.TabIndex = 0
        '
        'txtChars
        '
        Me.txtChars.Location = New System.Drawing.Point(40, 240)
        Me.txtChars.Name = "txtChars"
        Me.txtChars.Size = New System.Drawing.Size(256, 21)
        Me.txtChars.TabIndex = 1
        '
        'CtlWidthLine1
        '
        Me.CtlWidthLine1.Location = New System.Drawing.Point(16, 272)
        Me.CtlWidthLine1.Name = "CtlWidthLine1"
        Me.CtlWidthLine1.Size = New System.Drawing.Size(280, 16)
        Me.CtlWidthLine1.TabIndex = 3
        Me.CtlWidthLine1.TabStop = False
        '
        'bClose
        '
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClose.Location = New System.Drawing.Point(224, 296)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(72, 24)
        Me.bClose.TabIndex = 4
        Me.bClose.Text = "&Close"
        '
        'bAdd
        '
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bAdd.Location = New System.Drawing.Point(144, 296)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(72, 24)
        Me.bAdd.TabIndex = 2
        Me.bAdd.Text = "&Add"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(352, 96)
        Me.Panel1.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(40, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 40)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "This window will allow you to add special characters to the selected text field o" & _
        "n the main window."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(248, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Insert special characters:"
        '
        'CtlWidthLine3
        '
        Me.CtlWidthLine3.Location = New System.Drawing.Point(0, 88)
        Me.CtlWidthLine3.Name = "CtlWidthLine3"
        Me.CtlWidthLine3.Size = New System.Drawing.Size(384, 16)
        Me.CtlWidthLine3.TabIndex = 15
        Me.CtlWidthLine3.TabStop = False
        '
        'FrmInsert
        '
        Me.AcceptButton = Me.bAdd
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.bClose
        Me.ClientSize = New System.Drawing.Size(314, 336)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CtlWidthLine3)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.CtlWidthLine1)
        Me.Controls.Add(Me.txtChars)
        Me.Controls.Add(Me.lstChars)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmInsert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insert Special Characters"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
