Partial Class FrmAdd
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bClose As System.Windows.Forms.Button
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents txtWord As System.Windows.Forms.TextBox
    Friend WithEvents rbUppercase As System.Windows.Forms.RadioButton
    Friend WithEvents rbLowercase As System.Windows.Forms.RadioButton
    Friend WithEvents rbLeave As System.Windows.Forms.RadioButton
    Friend WithEvents chkCloseWindow As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckWord As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseDuplicates As System.Windows.Forms.CheckBox
    Friend WithEvents CtlWidthLine1 As PassX.ctlWidthLine
    Friend WithEvents CtlWidthLine2 As PassX.ctlWidthLine
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtlWidthLine3 As ctlWidthLine
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtWord = New System.Windows.Forms.TextBox
        Me.rbUppercase = New System.Windows.Forms.RadioButton
        Me.rbLowercase = New System.Windows.Forms.RadioButton
        Me.rbLeave = New System.Windows.Forms.RadioButton
        Me.bClose = New System.Windows.Forms.Button
        Me.bAdd = New System.Windows.Forms.Button
        Me.chkCloseWindow = New System.Windows.Forms.CheckBox
        Me.chkCheckWord = New System.Windows.Forms.CheckBox
        Me.chkUseDuplicates = New System.Windows.Forms.CheckBox
        Me.CtlWidthLine1 = New PassX.ctlWidthLine
        Me.CtlWidthLine2 = New PassX.ctlWidthLine
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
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
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter new word:"
        '
        'txtWord
        '
        Me.txtWord.Location = New System.Drawing.Point(40, 128)
        Me.txtWord.Name = "txtWord"
        Me.txtWord.Size = New System.Drawing.Size(296, 21)
        Me.txtWord.TabIndex = 0
        '
        'rbUppercase
        '
        Me.rbUppercase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbUppercase.Location = New System.Drawing.Point(40, 152)
        Me.rbUppercase.Name = "rbUppercase"
        Me.rbUppercase.Size = New System.Drawing.Size(296, 16)
        Me.rbUppercase.TabIndex = 1
        Me.rbUppercase.Text = "Case:  Uppercase the word entered..."
        '
        'rbLowercase
        '
        Me.rbLowercase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbLowercase.Location = New System.Drawing.Point(40, 168)
        Me.rbLowercase.Name = "rbLowercase"
        Me.rbLowercase.Size = New System.Drawing.Size(296, 16)
        Me.rbLowercase.TabIndex = 2
        Me.rbLowercase.Text = "Case:  Lowercase the word entered..."
        '
        'rbLeave
        '
        Me.rbLeave.Checked = True
        Me.rbLeave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbLeave.Location = New System.Drawing.Point(40, 184)
        Me.rbLeave.Name = "rbLeave"
        Me.rbLeave.Size = New System.Drawing.Size(296, 16)
        Me.rbLeave.TabIndex = 3
        Me.rbLeave.TabStop = True
        Me.rbLeave.Text = "Case:  Leave the case in its current state..."
        '
        'bClose
        '
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClose.Location = New System.Drawing.Point(264, 304)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(72, 24)
        Me.bClose.TabIndex = 9
        Me.bClose.Text = "&Close"
        '
        'bAdd
        '
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bAdd.Location = New System.Drawing.Point(184, 304)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(72, 24)
        Me.bAdd.TabIndex = 7
        Me.bAdd.Text = "&Add"
        '
        'chkCloseWindow
        '
        Me.chkCloseWindow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCloseWindow.Location = New System.Drawing.Point(40, 224)
        Me.chkCloseWindow.Name = "chkCloseWindow"
        Me.chkCloseWindow.Size = New System.Drawing.Size(296, 16)
        Me.chkCloseWindow.TabIndex = 4
        Me.chkCloseWindow.Text = "Close this window after adding..."
        '
        'chkCheckWord
        '
        Me.chkCheckWord.Checked = True
        Me.chkCheckWord.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCheckWord.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCheckWord.Location = New System.Drawing.Point(40, 240)
        Me.chkCheckWord.Name = "chkCheckWord"
        Me.chkCheckWord.Size = New System.Drawing.Size(296, 16)
        Me.chkCheckWord.TabIndex = 5
        Me.chkCheckWord.Text = "Check the word once it has been added..."
        '
        'chkUseDuplicates
        '
        Me.chkUseDuplicates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseDuplicates.Location = New System.Drawing.Point(40, 256)
        Me.chkUseDuplicates.Name = "chkUseDuplicates"
        Me.chkUseDuplicates.Size = New System.Drawing.Size(296, 16)
        Me.chkUseDuplicates.TabIndex = 6
        Me.chkUseDuplicates.Text = "Allow duplicate words to be added to the list..."
        '
        'CtlWidthLine1
        '
        Me.CtlWidthLine1.Location = New System.Drawing.Point(40, 200)
        Me.CtlWidthLine1.Name = "CtlWidthLine1"
        Me.CtlWidthLine1.Size = New System.Drawing.Size(296, 16)
        Me.CtlWidthLine1.TabIndex = 10
        Me.CtlWidthLine1.TabStop = False
        '
        'CtlWidthLine2
        '
        Me.CtlWidthLine2.Location = New System.Drawing.Point(16, 280)
        Me.CtlWidthLine2.Name = "CtlWidthLine2"
        Me.CtlWidthLine2.Size = New System.Drawing.Size(320, 16)
        Me.CtlWidthLine2.TabIndex = 11
        Me.CtlWidthLine2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(360, 96)
        Me.Panel1.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(40, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 40)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "This window will allow you to add new words to the list on the main window.  Addi" & _
        "tional settings are available to specify how the word is setup."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Add new word(s):"
        '
        'CtlWidthLine3
        '
        Me.CtlWidthLine3.Location = New System.Drawing.Point(0, 88)
        Me.CtlWidthLine3.Name = "CtlWidthLine3"
        Me.CtlWidthLine3.Size = New System.Drawing.Size(384, 16)
        Me.CtlWidthLine3.TabIndex = 13
        Me.CtlWidthLine3.TabStop = False
        '
        'FrmAdd
        '
        Me.AcceptButton = Me.bAdd
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.bClose
        Me.ClientSize = New System.Drawing.Size(354, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CtlWidthLine3)
        Me.Controls.Add(Me.CtlWidthLine2)
        Me.Controls.Add(Me.CtlWidthLine1)
        Me.Controls.Add(Me.chkUseDuplicates)
        Me.Controls.Add(Me.chkCheckWord)
        Me.Controls.Add(Me.chkCloseWindow)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.rbLeave)
        Me.Controls.Add(Me.rbLowercase)
        Me.Controls.Add(Me.rbUppercase)
        Me.Controls.Add(Me.txtWord)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAdd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add New Word(s)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
