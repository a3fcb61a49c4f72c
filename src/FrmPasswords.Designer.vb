Partial Class FrmPasswords
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtlWidthLine3 As PassX.ctlWidthLine
    Friend WithEvents clstPasswords As System.Windows.Forms.CheckedListBox
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bClearList As System.Windows.Forms.Button
    Friend WithEvents lblPasswordLength As System.Windows.Forms.Label
    Friend WithEvents bCopy As System.Windows.Forms.Button
    Friend WithEvents bClose As System.Windows.Forms.Button
    Friend WithEvents CtlWidthLine1 As PassX.ctlWidthLine
    Friend WithEvents sfDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tmrChecker As System.Windows.Forms.Timer
    Friend WithEvents bSelectAll As System.Windows.Forms.Button
    Friend WithEvents bNone As System.Windows.Forms.Button
    Friend WithEvents bPrint As System.Windows.Forms.Button
    Friend WithEvents pDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents pdPrintDoc As System.Drawing.Printing.PrintDocument
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CtlWidthLine3 = New PassX.ctlWidthLine
        Me.clstPasswords = New System.Windows.Forms.CheckedListBox
        Me.bSave = New System.Windows.Forms.Button
        Me.bClearList = New System.Windows.Forms.Button
        Me.lblPasswordLength = New System.Windows.Forms.Label
        Me.bCopy = New System.Windows.Forms.Button
        Me.bClose = New System.Windows.Forms.Button
        Me.CtlWidthLine1 = New PassX.ctlWidthLine
        Me.sfDialog = New System.Windows.Forms.SaveFileDialog
        Me.tmrChecker = New System.Windows.Forms.Timer(Me.components)
        Me.bSelectAll = New System.Windows.Forms.Button
        Me.bNone = New System.Windows.Forms.Button
        Me.bPrint = New System.Windows.Forms.Button
        Me.pDialog = New System.Windows.Forms.PrintDialog
        Me.pdPrintDoc = New System.Drawing.Printing.PrintDocument
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 96)
        Me.Panel1.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(40, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(416, 40)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "This window contains all of the passwords that have been generated from the main " & _
            "window.  The passwords are not seperated by the section that created them.  Addit" & _
            "ional options are available below."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(220, 25)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Generated passwords:"
        '
        'CtlWidthLine3
        '
        Me.CtlWidthLine3.Location = New System.Drawing.Point(0, 88)
        Me.CtlWidthLine3.Name = "CtlWidthLine3"
        Me.CtlWidthLine3.Size = New System.Drawing.Size(480, 16)
        Me.CtlWidthLine3.TabIndex = 19
        Me.CtlWidthLine3.TabStop = False
        '
        'clstPasswords
        '
        Me.clstPasswords.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.clstPasswords.IntegralHeight = False
        Me.clstPasswords.Location = New System.Drawing.Point(40, 112)
        Me.clstPasswords.Name = "clstPasswords"
        Me.clstPasswords.Size = New System.Drawing.Size(416, 128)
        Me.clstPasswords.TabIndex = 0
        '
        'bSave
        '
        Me.bSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSave.Location = New System.Drawing.Point(304, 304)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(72, 24)
        Me.bSave.TabIndex = 3
        Me.bSave.Text = "&Save »"
        '
        'bClearList
        '
        Me.bClearList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClearList.Location = New System.Drawing.Point(64, 304)
        Me.bClearList.Name = "bClearList"
        Me.bClearList.Size = New System.Drawing.Size(72, 24)
        Me.bClearList.TabIndex = 6
        Me.bClearList.Text = "« C&lear"
        '
        'lblPasswordLength
        '
        Me.lblPasswordLength.AutoSize = True
        Me.lblPasswordLength.BackColor = System.Drawing.Color.Transparent
        Me.lblPasswordLength.Location = New System.Drawing.Point(40, 248)
        Me.lblPasswordLength.Name = "lblPasswordLength"
        Me.lblPasswordLength.Size = New System.Drawing.Size(124, 13)
        Me.lblPasswordLength.TabIndex = 30
        Me.lblPasswordLength.Text = "Password Length:  None"
        '
        'bCopy
        '
        Me.bCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bCopy.Location = New System.Drawing.Point(224, 304)
        Me.bCopy.Name = "bCopy"
        Me.bCopy.Size = New System.Drawing.Size(72, 24)
        Me.bCopy.TabIndex = 4
        Me.bCopy.Text = "« Co&py"
        '
        'bClose
        '
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClose.Location = New System.Drawing.Point(384, 304)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(72, 24)
        Me.bClose.TabIndex = 7
        Me.bClose.Text = "&Close"
        '
        'CtlWidthLine1
        '
        Me.CtlWidthLine1.Location = New System.Drawing.Point(16, 280)
        Me.CtlWidthLine1.Name = "CtlWidthLine1"
        Me.CtlWidthLine1.Size = New System.Drawing.Size(440, 16)
        Me.CtlWidthLine1.TabIndex = 36
        Me.CtlWidthLine1.TabStop = False
        '
        'tmrChecker
        '
        Me.tmrChecker.Enabled = True
        '
        'bSelectAll
        '
        Me.bSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSelectAll.Location = New System.Drawing.Point(384, 248)
        Me.bSelectAll.Name = "bSelectAll"
        Me.bSelectAll.Size = New System.Drawing.Size(72, 21)
        Me.bSelectAll.TabIndex = 2
        Me.bSelectAll.Text = "Select All"
        '
        'bNone
        '
        Me.bNone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bNone.Location = New System.Drawing.Point(304, 248)
        Me.bNone.Name = "bNone"
        Me.bNone.Size = New System.Drawing.Size(72, 21)
        Me.bNone.TabIndex = 1
        Me.bNone.Text = "None"
        '
        'bPrint
        '
        Me.bPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPrint.Location = New System.Drawing.Point(144, 304)
        Me.bPrint.Name = "bPrint"
        Me.bPrint.Size = New System.Drawing.Size(72, 24)
        Me.bPrint.TabIndex = 5
        Me.bPrint.Text = "« P&rint"
        '
        'FrmPasswords
        '
        Me.AcceptButton = Me.bSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.bClose
        Me.ClientSize = New System.Drawing.Size(474, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.bPrint)
        Me.Controls.Add(Me.bNone)
        Me.Controls.Add(Me.bSelectAll)
        Me.Controls.Add(Me.CtlWidthLine1)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.clstPasswords)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.bClearList)
        Me.Controls.Add(Me.lblPasswordLength)
        Me.Controls.Add(Me.bCopy)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CtlWidthLine3)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPasswords"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generated Passwords"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
