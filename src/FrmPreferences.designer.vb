<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPreferences
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtlWidthLine1 As PassX.ctlWidthLine
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bClear As System.Windows.Forms.Button
    Friend WithEvents CtlWidthLine2 As PassX.ctlWidthLine
    Friend WithEvents bClose As System.Windows.Forms.Button
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents txtLetters As System.Windows.Forms.TextBox
    Friend WithEvents txtNumbers As System.Windows.Forms.TextBox
    Friend WithEvents txtPasswords As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtlWidthLine3 As PassX.ctlWidthLine
#End Region
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLetters = New System.Windows.Forms.TextBox
        Me.txtNumbers = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPasswords = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CtlWidthLine1 = New PassX.ctlWidthLine
        Me.Label4 = New System.Windows.Forms.Label
        Me.bClear = New System.Windows.Forms.Button
        Me.CtlWidthLine2 = New PassX.ctlWidthLine
        Me.bClose = New System.Windows.Forms.Button
        Me.bSave = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CtlWidthLine3 = New PassX.ctlWidthLine
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(40, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Maximum letter combinations that can be used:"
        '
        'txtLetters
        '
        Me.txtLetters.Location = New System.Drawing.Point(336, 112)
        Me.txtLetters.Name = "txtLetters"
        Me.txtLetters.Size = New System.Drawing.Size(72, 21)
        Me.txtLetters.TabIndex = 0
        '
        'txtNumbers
        '
        Me.txtNumbers.Location = New System.Drawing.Point(336, 136)
        Me.txtNumbers.Name = "txtNumbers"
        Me.txtNumbers.Size = New System.Drawing.Size(72, 21)
        Me.txtNumbers.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(40, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(243, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Maximum number combinations that can be used:"
        '
        'txtPasswords
        '
        Me.txtPasswords.Location = New System.Drawing.Point(336, 160)
        Me.txtPasswords.Name = "txtPasswords"
        Me.txtPasswords.Size = New System.Drawing.Size(72, 21)
        Me.txtPasswords.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(40, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(258, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Maximum number of passwords created at one time:"
        '
        'CtlWidthLine1
        '
        Me.CtlWidthLine1.Location = New System.Drawing.Point(40, 192)
        Me.CtlWidthLine1.Name = "CtlWidthLine1"
        Me.CtlWidthLine1.Size = New System.Drawing.Size(368, 16)
        Me.CtlWidthLine1.TabIndex = 6
        Me.CtlWidthLine1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(40, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(182, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Clear the recent filenames menu list:"
        '
        'bClear
        '
        Me.bClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClear.Location = New System.Drawing.Point(336, 216)
        Me.bClear.Name = "bClear"
        Me.bClear.Size = New System.Drawing.Size(72, 24)
        Me.bClear.TabIndex = 3
        Me.bClear.Text = "C&lear"
        '
        'CtlWidthLine2
        '
        Me.CtlWidthLine2.Location = New System.Drawing.Point(16, 256)
        Me.CtlWidthLine2.Name = "CtlWidthLine2"
        Me.CtlWidthLine2.Size = New System.Drawing.Size(392, 16)
        Me.CtlWidthLine2.TabIndex = 9
        Me.CtlWidthLine2.TabStop = False
        '
        'bClose
        '
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClose.Location = New System.Drawing.Point(336, 280)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(72, 24)
        Me.bClose.TabIndex = 6
        Me.bClose.Text = "&Close"
        '
        'bSave
        '
        Me.bSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSave.Location = New System.Drawing.Point(256, 280)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(72, 24)
        Me.bSave.TabIndex = 4
        Me.bSave.Text = "&Save"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 96)
        Me.Panel1.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(40, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(368, 40)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "This window will allow you to select additional settings that apply mainly to th" & _
        "e creation of new passwords.  Once you have specified your settings, click 'Save" & _
        "' and these settings will be stored."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 25)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Preferences:"
        '
        'CtlWidthLine3
        '
        Me.CtlWidthLine3.Location = New System.Drawing.Point(0, 88)
        Me.CtlWidthLine3.Name = "CtlWidthLine3"
        Me.CtlWidthLine3.Size = New System.Drawing.Size(480, 16)
        Me.CtlWidthLine3.TabIndex = 15
        Me.CtlWidthLine3.TabStop = False
        '
        'FrmPreferences
        '
        Me.AcceptButton = Me.bSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.bClose
        Me.ClientSize = New System.Drawing.Size(426, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CtlWidthLine3)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.CtlWidthLine2)
        Me.Controls.Add(Me.bClear)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CtlWidthLine1)
        Me.Controls.Add(Me.txtPasswords)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNumbers)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLetters)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPreferences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preferences"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
