Option Compare Text
Option Explicit On
Partial Class FrmUpdates
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents bClose As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblNewVersion As System.Windows.Forms.Label
    Friend WithEvents lblNewBuild As System.Windows.Forms.Label
    Friend WithEvents lblNewDiscription As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents pAvailable As System.Windows.Forms.Panel
    Friend WithEvents bBack As System.Windows.Forms.Button
    Friend WithEvents bNext As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pFinish As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents llHomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CtlWidthLine1 As PassX.ctlWidthLine
    Friend WithEvents pStart As System.Windows.Forms.Panel

#End Region

    Private Sub InitializeComponent()
        Me.bClose = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblNewVersion = New System.Windows.Forms.Label
        Me.lblNewBuild = New System.Windows.Forms.Label
        Me.lblNewDiscription = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.pAvailable = New System.Windows.Forms.Panel
        Me.bBack = New System.Windows.Forms.Button
        Me.bNext = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.pFinish = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.llHomepage = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.pStart = New System.Windows.Forms.Panel
        Me.CtlWidthLine1 = New PassX.ctlWidthLine
        Me.pAvailable.SuspendLayout()
        Me.pFinish.SuspendLayout()
        Me.pStart.SuspendLayout()
        Me.SuspendLayout()
        '
        'bClose
        '
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.No
        Me.bClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bClose.Location = New System.Drawing.Point(304, 152)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(72, 24)
        Me.bClose.TabIndex = 1
        Me.bClose.Text = "&Close"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(368, 32)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "A new version of this software has been found.  Information about this version i" & _
        "s shown below:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Version:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Build:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Build Discription:"
        '
        'lblNewVersion
        '
        Me.lblNewVersion.AutoSize = True
        Me.lblNewVersion.Location = New System.Drawing.Point(144, 48)
        Me.lblNewVersion.Name = "lblNewVersion"
        Me.lblNewVersion.Size = New System.Drawing.Size(73, 13)
        Me.lblNewVersion.TabIndex = 19
        Me.lblNewVersion.Text = "lblNewVersion"
        '
        'lblNewBuild
        '
        Me.lblNewBuild.AutoSize = True
        Me.lblNewBuild.Location = New System.Drawing.Point(144, 64)
        Me.lblNewBuild.Name = "lblNewBuild"
        Me.lblNewBuild.Size = New System.Drawing.Size(60, 13)
        Me.lblNewBuild.TabIndex = 20
        Me.lblNewBuild.Text = "lblNewBuild"
        '
        'lblNewDiscription
        '
        Me.lblNewDiscription.AutoSize = True
        Me.lblNewDiscription.Location = New System.Drawing.Point(144, 80)
        Me.lblNewDiscription.Name = "lblNewDiscription"
        Me.lblNewDiscription.Size = New System.Drawing.Size(87, 13)
        Me.lblNewDiscription.TabIndex = 21
        Me.lblNewDiscription.Text = "lblNewDiscription"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(255, 13)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Press 'Download' to continue and close this window."
        '
        'pAvailable
        '
        Me.pAvailable.BackColor = System.Drawing.Color.White
        Me.pAvailable.Controls.Add(Me.Label11)
        Me.pAvailable.Controls.Add(Me.lblNewDiscription)
        Me.pAvailable.Controls.Add(Me.lblNewBuild)
        Me.pAvailable.Controls.Add(Me.lblNewVersion)
        Me.pAvailable.Controls.Add(Me.Label8)
        Me.pAvailable.Controls.Add(Me.Label9)
        Me.pAvailable.Controls.Add(Me.Label10)
        Me.pAvailable.Controls.Add(Me.Label5)
        Me.pAvailable.Location = New System.Drawing.Point(0, 0)
        Me.pAvailable.Name = "pAvailable"
        Me.pAvailable.Size = New System.Drawing.Size(384, 144)
        Me.pAvailable.TabIndex = 36
        '
        'bBack
        '
        Me.bBack.Enabled = False
        Me.bBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bBack.Location = New System.Drawing.Point(144, 152)
        Me.bBack.Name = "bBack"
        Me.bBack.Size = New System.Drawing.Size(72, 24)
        Me.bBack.TabIndex = 2
        Me.bBack.Text = "« &Back"
        '
        'bNext
        '
        Me.bNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bNext.Location = New System.Drawing.Point(224, 152)
        Me.bNext.Name = "bNext"
        Me.bNext.Size = New System.Drawing.Size(72, 23)
        Me.bNext.TabIndex = 0
        Me.bNext.Text = "&Next »"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(368, 56)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Sorry, there is no new version of this software available for download at this mo" & _
        "ment.  Please keep checking for updates on a regular basis."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Press 'Finish' to continue."
        '
        'pFinish
        '
        Me.pFinish.BackColor = System.Drawing.Color.White
        Me.pFinish.Controls.Add(Me.Label7)
        Me.pFinish.Controls.Add(Me.Label6)
        Me.pFinish.Location = New System.Drawing.Point(0, 0)
        Me.pFinish.Name = "pFinish"
        Me.pFinish.Size = New System.Drawing.Size(384, 144)
        Me.pFinish.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 32)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "This window will allow you to check for the lastest updates available for this so" & _
        "ftware."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Press 'Next' to continue."
        '
        'llHomepage
        '
        Me.llHomepage.AutoSize = True
        Me.llHomepage.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.llHomepage.LinkColor = System.Drawing.Color.Blue
        Me.llHomepage.Location = New System.Drawing.Point(8, 64)
        Me.llHomepage.Name = "llHomepage"
        Me.llHomepage.Size = New System.Drawing.Size(144, 13)
        Me.llHomepage.TabIndex = 33
        Me.llHomepage.TabStop = True
        Me.llHomepage.Text = "http://www.valretia.com/"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(321, 13)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "If you want to update via our website, please click the link below:"
        '
        'pStart
        '
        Me.pStart.BackColor = System.Drawing.Color.White
        Me.pStart.Controls.Add(Me.Label4)
        Me.pStart.Controls.Add(Me.llHomepage)
        Me.pStart.Controls.Add(Me.Label2)
        Me.pStart.Controls.Add(Me.Label1)
        Me.pStart.Location = New System.Drawing.Point(0, 0)
        Me.pStart.Name = "pStart"
        Me.pStart.Size = New System.Drawing.Size(384, 144)
        Me.pStart.TabIndex = 35
        '
        'CtlWidthLine1
        '
        Me.CtlWidthLine1.Location = New System.Drawing.Point(0, 136)
        Me.CtlWidthLine1.Name = "CtlWidthLine1"
        Me.CtlWidthLine1.Size = New System.Drawing.Size(384, 16)
        Me.CtlWidthLine1.TabIndex = 40
        '
        'FrmUpdates
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(385, 185)
        Me.Controls.Add(Me.bBack)
        Me.Controls.Add(Me.bNext)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.pStart)
        Me.Controls.Add(Me.pFinish)
        Me.Controls.Add(Me.pAvailable)
        Me.Controls.Add(Me.CtlWidthLine1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUpdates"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check For Latest Updates"
        Me.pAvailable.ResumeLayout(False)
        Me.pAvailable.PerformLayout()
        Me.pFinish.ResumeLayout(False)
        Me.pFinish.PerformLayout()
        Me.pStart.ResumeLayout(False)
        Me.pStart.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
