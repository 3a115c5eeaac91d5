Partial Public Class frmDBValnevia
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnDBCreate As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblDBVersionName As System.Windows.Forms.Label
    Friend WithEvents lblDBVersion As System.Windows.Forms.Label
    Friend WithEvents btnDBUpgrade As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDBValnevia))
        Me.lblDBVersionName = New System.Windows.Forms.Label()
        Me.btnDBCreate = New System.Windows.Forms.Button()
        Me.btnDBUpgrade = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblDBVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblDBVersionName
        '
        Me.lblDBVersionName.AccessibleDescription = resources.GetString("lblDBVersionName.AccessibleDescription")
        Me.lblDBVersionName.AccessibleName = resources.GetString("lblDBVersionName.AccessibleName")
        Me.lblDBVersionName.Anchor = CType(resources.GetObject("lblDBVersionName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDBVersionName.AutoSize = CType(resources.GetObject("lblDBVersionName.AutoSize"), Boolean)
        Me.lblDBVersionName.Dock = CType(resources.GetObject("lblDBVersionName.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDBVersionName.Enabled = CType(resources.GetObject("lblDBVersionName.Enabled"), Boolean)
        Me.lblDBVersionName.Font = CType(resources.GetObject("lblDBVersionName.Font"), System.Drawing.Font)
        Me.lblDBVersionName.Image = CType(resources.GetObject("lblDBVersionName.Image"), System.Drawing.Image)
        Me.lblDBVersionName.ImageAlign = CType(resources.GetObject("lblDBVersionName.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDBVersionName.ImageIndex = CType(resources.GetObject("lblDBVersionName.ImageIndex"), Integer)
        Me.lblDBVersionName.ImeMode = CType(resources.GetObject("lblDBVersionName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDBVersionName.Location = CType(resources.GetObject("lblDBVersionName.Location"), System.Drawing.Point)
        Me.lblDBVersionName.Name = "lblDBVersionName"
        Me.lblDBVersionName.RightToLeft = CType(resources.GetObject("lblDBVersionName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblDBVersionName.Size = CType(resources.GetObject("lblDBVersionName.Size"), System.Drawing.Size)
        Me.lblDBVersionName.TabIndex = CType(resources.GetObject("lblDBVersionName.TabIndex"), Integer)
        Me.lblDBVersionName.Text = resources.GetString("lblDBVersionName.Text")
        Me.lblDBVersionName.TextAlign = CType(resources.GetObject("lblDBVersionName.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDBVersionName.Visible = CType(resources.GetObject("lblDBVersionName.Visible"), Boolean)
        '
        'btnDBCreate
        '
        Me.btnDBCreate.AccessibleDescription = resources.GetString("btnDBCreate.AccessibleDescription")
        Me.btnDBCreate.AccessibleName = resources.GetString("btnDBCreate.AccessibleName")
        Me.btnDBCreate.Anchor = CType(resources.GetObject("btnDBCreate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDBCreate.BackgroundImage = CType(resources.GetObject("btnDBCreate.BackgroundImage"), System.Drawing.Image)
        Me.btnDBCreate.Dock = CType(resources.GetObject("btnDBCreate.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDBCreate.Enabled = CType(resources.GetObject("btnDBCreate.Enabled"), Boolean)
        Me.btnDBCreate.FlatStyle = CType(resources.GetObject("btnDBCreate.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDBCreate.Font = CType(resources.GetObject("btnDBCreate.Font"), System.Drawing.Font)
        Me.btnDBCreate.Image = CType(resources.GetObject("btnDBCreate.Image"), System.Drawing.Image)
        Me.btnDBCreate.ImageAlign = CType(resources.GetObject("btnDBCreate.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDBCreate.ImageIndex = CType(resources.GetObject("btnDBCreate.ImageIndex"), Integer)
        Me.btnDBCreate.ImeMode = CType(resources.GetObject("btnDBCreate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDBCreate.Location = CType(resources.GetObject("btnDBCreate.Location"), System.Drawing.Point)
        Me.btnDBCreate.Name = "btnDBCreate"
        Me.btnDBCreate.RightToLeft = CType(resources.GetObject("btnDBCreate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDBCreate.Size = CType(resources.GetObject("btnDBCreate.Size"), System.Drawing.Size)
        Me.btnDBCreate.TabIndex = CType(resources.GetObject("btnDBCreate.TabIndex"), Integer)
        Me.btnDBCreate.Text = resources.GetString("btnDBCreate.Text")
        Me.btnDBCreate.TextAlign = CType(resources.GetObject("btnDBCreate.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDBCreate.Visible = CType(resources.GetObject("btnDBCreate.Visible"), Boolean)
        '
        'btnDBUpgrade
        '
        Me.btnDBUpgrade.AccessibleDescription = resources.GetString("btnDBUpgrade.AccessibleDescription")
        Me.btnDBUpgrade.AccessibleName = resources.GetString("btnDBUpgrade.AccessibleName")
        Me.btnDBUpgrade.Anchor = CType(resources.GetObject("btnDBUpgrade.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDBUpgrade.BackgroundImage = CType(resources.GetObject("btnDBUpgrade.BackgroundImage"), System.Drawing.Image)
        Me.btnDBUpgrade.Dock = CType(resources.GetObject("btnDBUpgrade.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDBUpgrade.Enabled = CType(resources.GetObject("btnDBUpgrade.Enabled"), Boolean)
        Me.btnDBUpgrade.FlatStyle = CType(resources.GetObject("btnDBUpgrade.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDBUpgrade.Font = CType(resources.GetObject("btnDBUpgrade.Font"), System.Drawing.Font)
        Me.btnDBUpgrade.Image = CType(resources.GetObject("btnDBUpgrade.Image"), System.Drawing.Image)
        Me.btnDBUpgrade.ImageAlign = CType(resources.GetObject("btnDBUpgrade.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDBUpgrade.ImageIndex = CType(resources.GetObject("btnDBUpgrade.ImageIndex"), Integer)
        Me.btnDBUpgrade.ImeMode = CType(resources.GetObject("btnDBUpgrade.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDBUpgrade.Location = CType(resources.GetObject("btnDBUpgrade.Location"), System.Drawing.Point)
        Me.btnDBUpgrade.Name = "btnDBUpgrade"
        Me.btnDBUpgrade.RightToLeft = CType(resources.GetObject("btnDBUpgrade.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDBUpgrade.Size = CType(resources.GetObject("btnDBUpgrade.Size"), System.Drawing.Size)
        Me.btnDBUpgrade.TabIndex = CType(resources.GetObject("btnDBUpgrade.TabIndex"), Integer)
        Me.btnDBUpgrade.Text = resources.GetString("btnDBUpgrade.Text")
        Me.btnDBUpgrade.TextAlign = CType(resources.GetObject("btnDBUpgrade.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDBUpgrade.Visible = CType(resources.GetObject("btnDBUpgrade.Visible"), Boolean)
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = resources.GetString("btnExit.AccessibleDescription")
        Me.btnExit.AccessibleName = resources.GetString("btnExit.AccessibleName")
        Me.btnExit.Anchor = CType(resources.GetObject("btnExit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.Dock = CType(resources.GetObject("btnExit.Dock"), System.Windows.Forms.DockStyle)
        Me.btnExit.Enabled = CType(resources.GetObject("btnExit.Enabled"), Boolean)
        Me.btnExit.FlatStyle = CType(resources.GetObject("btnExit.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnExit.Font = CType(resources.GetObject("btnExit.Font"), System.Drawing.Font)
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = CType(resources.GetObject("btnExit.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnExit.ImageIndex = CType(resources.GetObject("btnExit.ImageIndex"), Integer)
        Me.btnExit.ImeMode = CType(resources.GetObject("btnExit.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnExit.Location = CType(resources.GetObject("btnExit.Location"), System.Drawing.Point)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.RightToLeft = CType(resources.GetObject("btnExit.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnExit.Size = CType(resources.GetObject("btnExit.Size"), System.Drawing.Size)
        Me.btnExit.TabIndex = CType(resources.GetObject("btnExit.TabIndex"), Integer)
        Me.btnExit.Text = resources.GetString("btnExit.Text")
        Me.btnExit.TextAlign = CType(resources.GetObject("btnExit.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnExit.Visible = CType(resources.GetObject("btnExit.Visible"), Boolean)
        '
        'lblDBVersion
        '
        Me.lblDBVersion.AccessibleDescription = resources.GetString("lblDBVersion.AccessibleDescription")
        Me.lblDBVersion.AccessibleName = resources.GetString("lblDBVersion.AccessibleName")
        Me.lblDBVersion.Anchor = CType(resources.GetObject("lblDBVersion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDBVersion.AutoSize = CType(resources.GetObject("lblDBVersion.AutoSize"), Boolean)
        Me.lblDBVersion.Dock = CType(resources.GetObject("lblDBVersion.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDBVersion.Enabled = CType(resources.GetObject("lblDBVersion.Enabled"), Boolean)
        Me.lblDBVersion.Font = CType(resources.GetObject("lblDBVersion.Font"), System.Drawing.Font)
        Me.lblDBVersion.Image = CType(resources.GetObject("lblDBVersion.Image"), System.Drawing.Image)
        Me.lblDBVersion.ImageAlign = CType(resources.GetObject("lblDBVersion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDBVersion.ImageIndex = CType(resources.GetObject("lblDBVersion.ImageIndex"), Integer)
        Me.lblDBVersion.ImeMode = CType(resources.GetObject("lblDBVersion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDBVersion.Location = CType(resources.GetObject("lblDBVersion.Location"), System.Drawing.Point)
        Me.lblDBVersion.Name = "lblDBVersion"
        Me.lblDBVersion.RightToLeft = CType(resources.GetObject("lblDBVersion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblDBVersion.Size = CType(resources.GetObject("lblDBVersion.Size"), System.Drawing.Size)
        Me.lblDBVersion.TabIndex = CType(resources.GetObject("lblDBVersion.TabIndex"), Integer)
        Me.lblDBVersion.Text = resources.GetString("lblDBVersion.Text")
        Me.lblDBVersion.TextAlign = CType(resources.GetObject("lblDBVersion.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDBVersion.Visible = CType(resources.GetObject("lblDBVersion.Visible"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'frmDBValnevia
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDBVersion)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDBUpgrade)
        Me.Controls.Add(Me.btnDBCreate)
        Me.Controls.Add(Me.lblDBVersionName)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmDBValnevia"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
