Option Compare Text
Option Strict Off
Option Explicit On

Partial Class ctlWidthLine
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents lLightLine As System.Windows.Forms.Label
    Friend WithEvents lDarkLine As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlWidthLine))
		Me.lLightLine = New System.Windows.Forms.Label
		Me.lDarkLine = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'lLightLine
		'
		Me.lLightLine.AccessibleDescription = resources.GetString("lLightLine.AccessibleDescription")
		Me.lLightLine.AccessibleName = resources.GetString("lLightLine.AccessibleName")
		Me.lLightLine.Anchor = CType(resources.GetObject("lLightLine.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.lLightLine.AutoSize = CType(resources.GetObject("lLightLine.AutoSize"), Boolean)
		Me.lLightLine.BackColor = System.Drawing.SystemColors.Window
		Me.lLightLine.Dock = CType(resources.GetObject("lLightLine.Dock"), System.Windows.Forms.DockStyle)
		Me.lLightLine.Enabled = CType(resources.GetObject("lLightLine.Enabled"), Boolean)
		Me.lLightLine.Font = CType(resources.GetObject("lLightLine.Font"), System.Drawing.Font)
		Me.lLightLine.Image = CType(resources.GetObject("lLightLine.Image"), System.Drawing.Image)
		Me.lLightLine.ImageAlign = CType(resources.GetObject("lLightLine.ImageAlign"), System.Drawing.ContentAlignment)
		Me.lLightLine.ImageIndex = CType(resources.GetObject("lLightLine.ImageIndex"), Integer)
		Me.lLightLine.ImeMode = CType(resources.GetObject("lLightLine.ImeMode"), System.Windows.Forms.ImeMode)
		Me.lLightLine.Location = CType(resources.GetObject("lLightLine.Location"), System.Drawing.Point)
		Me.lLightLine.Name = "lLightLine"
		Me.lLightLine.RightToLeft = CType(resources.GetObject("lLightLine.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.lLightLine.Size = CType(resources.GetObject("lLightLine.Size"), System.Drawing.Size)
		Me.lLightLine.TabIndex = CType(resources.GetObject("lLightLine.TabIndex"), Integer)
		Me.lLightLine.Text = resources.GetString("lLightLine.Text")
		Me.lLightLine.TextAlign = CType(resources.GetObject("lLightLine.TextAlign"), System.Drawing.ContentAlignment)
		Me.lLightLine.Visible = CType(resources.GetObject("lLightLine.Visible"), Boolean)
		'
		'lDarkLine
		'
		Me.lDarkLine.AccessibleDescription = resources.GetString("lDarkLine.AccessibleDescription")
		Me.lDarkLine.AccessibleName = resources.GetString("lDarkLine.AccessibleName")
		Me.lDarkLine.Anchor = CType(resources.GetObject("lDarkLine.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.lDarkLine.AutoSize = CType(resources.GetObject("lDarkLine.AutoSize"), Boolean)
		Me.lDarkLine.BackColor = System.Drawing.SystemColors.ControlDark
		Me.lDarkLine.Dock = CType(resources.GetObject("lDarkLine.Dock"), System.Windows.Forms.DockStyle)
		Me.lDarkLine.Enabled = CType(resources.GetObject("lDarkLine.Enabled"), Boolean)
		Me.lDarkLine.Font = CType(resources.GetObject("lDarkLine.Font"), System.Drawing.Font)
		Me.lDarkLine.Image = CType(resources.GetObject("lDarkLine.Image"), System.Drawing.Image)
		Me.lDarkLine.ImageAlign = CType(resources.GetObject("lDarkLine.ImageAlign"), System.Drawing.ContentAlignment)
		Me.lDarkLine.ImageIndex = CType(resources.GetObject("lDarkLine.ImageIndex"), Integer)
		Me.lDarkLine.ImeMode = CType(resources.GetObject("lDarkLine.ImeMode"), System.Windows.Forms.ImeMode)
		Me.lDarkLine.Location = CType(resources.GetObject("lDarkLine.Location"), System.Drawing.Point)
		Me.lDarkLine.Name = "lDarkLine"
		Me.lDarkLine.RightToLeft = CType(resources.GetObject("lDarkLine.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.lDarkLine.Size = CType(resources.GetObject("lDarkLine.Size"), System.Drawing.Size)
		Me.lDarkLine.TabIndex = CType(resources.GetObject("lDarkLine.TabIndex"), Integer)
		Me.lDarkLine.Text = resources.GetString("lDarkLine.Text")
		Me.lDarkLine.TextAlign = CType(resources.GetObject("lDarkLine.TextAlign"), System.Drawing.ContentAlignment)
		Me.lDarkLine.Visible = CType(resources.GetObject("lDarkLine.Visible"), Boolean)
		'
		'ctlWidthLine
		'
		Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
		Me.AccessibleName = resources.GetString("$this.AccessibleName")
		Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
		Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
		Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.Controls.Add(Me.lLightLine)
		Me.Controls.Add(Me.lDarkLine)
		Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
		Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
		Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
		Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
		Me.Name = "ctlWidthLine"
		Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
		Me.ResumeLayout(False)

	End Sub
End Class
