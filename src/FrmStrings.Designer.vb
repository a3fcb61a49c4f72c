Partial Class FrmStrings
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
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents CtlWidthLine3 As PassX.ctlWidthLine
	Friend WithEvents CtlWidthLine1 As PassX.ctlWidthLine
	Friend WithEvents lstStrings As System.Windows.Forms.ListBox
	Friend WithEvents txtString As System.Windows.Forms.TextBox
	Friend WithEvents bAdd As System.Windows.Forms.Button
	Friend WithEvents bRemove As System.Windows.Forms.Button
	Friend WithEvents bClear As System.Windows.Forms.Button
	Friend WithEvents bInsert As System.Windows.Forms.Button
	Friend WithEvents bClose As System.Windows.Forms.Button
	Friend WithEvents tmrChecker As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CtlWidthLine3 = New PassX.ctlWidthLine
        Me.lstStrings = New System.Windows.Forms.ListBox
        Me.txtString = New System.Windows.Forms.TextBox
        Me.bAdd = New System.Windows.Forms.Button
        Me.bRemove = New System.Windows.Forms.Button
        Me.bClear = New System.Windows.Forms.Button
        Me.CtlWidthLine1 = New PassX.ctlWidthLine
        Me.bInsert = New System.Windows.Forms.Button
        Me.bClose = New System.Windows.Forms.Button
        Me.tmrChecker = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.Label6})
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 96)
        Me.Panel1.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(40, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(360, 40)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "This window will allow you to store a list of different strings, which can be used" & _
            " to generate different passwords.  If you want to add or insert a string, the opt" & _
            "ion is available below."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(194, 25)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Insert saved string:"
        '
        'CtlWidthLine3
        '
        Me.CtlWidthLine3.Location = New System.Drawing.Point(0, 88)
        Me.CtlWidthLine3.Name = "CtlWidthLine3"
        Me.CtlWidthLine3.Size = New System.Drawing.Size(480, 16)
        Me.CtlWidthLine3.TabIndex = 17
        Me.CtlWidthLine3.TabStop = False
        '
        'lstStrings
        '
        Me.lstStrings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstStrings.IntegralHeight = False
        Me.lstStrings.Location = New System.Drawing.Point(40, 112)
        Me.lstStrings.Name = "lstStrings"
        Me.lstStrings.Size = New System.Drawing.Size(360, 120)
        Me.lstStrings.TabIndex = 0
        '
        'txtString
        '
        Me.txtString.Location = New System.Drawing.Point(40, 240)
        Me.txtString.Name = "txtString"
        Me.txtString.Size = New System.Drawing.Size(272, 21)
        Me.txtString.TabIndex = 1
        '
        'bAdd
        '
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bAdd.Location = New System.Drawing.Point(328, 240)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(72, 21)
        Me.bAdd.TabIndex = 2
        Me.bAdd.Text = "Add"
        '
        'bRemove
        '
        Me.bRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bRemove.Location = New System.Drawing.Point(328, 264)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(72, 21)
        Me.bRemove.TabIndex = 3
        Me.bRemove.Text = "Remove"
        '
        'bClear
        '
        Me.bClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClear.Location = New System.Drawing.Point(328, 288)
        Me.bClear.Name = "bClear"
        Me.bClear.Size = New System.Drawing.Size(72, 21)
        Me.bClear.TabIndex = 4
        Me.bClear.Text = "Clear"
        '
        'CtlWidthLine1
        '
        Me.CtlWidthLine1.Location = New System.Drawing.Point(16, 320)
        Me.CtlWidthLine1.Name = "CtlWidthLine1"
        Me.CtlWidthLine1.Size = New System.Drawing.Size(384, 16)
        Me.CtlWidthLine1.TabIndex = 23
        Me.CtlWidthLine1.TabStop = False
        '
        'bInsert
        '
        Me.bInsert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bInsert.Location = New System.Drawing.Point(248, 344)
        Me.bInsert.Name = "bInsert"
        Me.bInsert.Size = New System.Drawing.Size(72, 24)
        Me.bInsert.TabIndex = 5
        Me.bInsert.Text = "&Insert"
        '
        'bClose
        '
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClose.Location = New System.Drawing.Point(328, 344)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(72, 24)
        Me.bClose.TabIndex = 7
        Me.bClose.Text = "&Close"
        '
        'tmrChecker
        '
        Me.tmrChecker.Enabled = True
        '
        'FrmStrings
        '
        Me.AcceptButton = Me.bInsert
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(418, 384)
        Me.ControlBox = False
        Me.Controls.Add(Me.bInsert)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.CtlWidthLine1)
        Me.Controls.Add(Me.bClear)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.txtString)
        Me.Controls.Add(Me.lstStrings)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CtlWidthLine3)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStrings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insert Saved String"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
