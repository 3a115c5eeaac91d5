<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmOption4ExtensionBoard
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents grpInterLink As System.Windows.Forms.GroupBox
    Friend WithEvents chkInterLink1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterLink2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterLink3 As System.Windows.Forms.CheckBox

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmOption4ExtensionBoard))
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grpInterLink = New System.Windows.Forms.GroupBox
        Me.chkInterLink1 = New System.Windows.Forms.CheckBox
        Me.chkInterLink2 = New System.Windows.Forms.CheckBox
        Me.chkInterLink3 = New System.Windows.Forms.CheckBox
        Me.chk1 = New System.Windows.Forms.CheckBox
        Me.chk2 = New System.Windows.Forms.CheckBox
        Me.chk3 = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.grpInterLink.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = resources.GetString("btnExit.AccessibleDescription")
        Me.btnExit.AccessibleName = resources.GetString("btnExit.AccessibleName")
        Me.btnExit.Anchor = CType(resources.GetObject("btnExit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        'btnOK
        '
        Me.btnOK.AccessibleDescription = resources.GetString("btnOK.AccessibleDescription")
        Me.btnOK.AccessibleName = resources.GetString("btnOK.AccessibleName")
        Me.btnOK.Anchor = CType(resources.GetObject("btnOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Image)
        Me.btnOK.Dock = CType(resources.GetObject("btnOK.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOK.Enabled = CType(resources.GetObject("btnOK.Enabled"), Boolean)
        Me.btnOK.FlatStyle = CType(resources.GetObject("btnOK.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOK.Font = CType(resources.GetObject("btnOK.Font"), System.Drawing.Font)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = CType(resources.GetObject("btnOK.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOK.ImageIndex = CType(resources.GetObject("btnOK.ImageIndex"), Integer)
        Me.btnOK.ImeMode = CType(resources.GetObject("btnOK.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOK.Location = CType(resources.GetObject("btnOK.Location"), System.Drawing.Point)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = CType(resources.GetObject("btnOK.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOK.Size = CType(resources.GetObject("btnOK.Size"), System.Drawing.Size)
        Me.btnOK.TabIndex = CType(resources.GetObject("btnOK.TabIndex"), Integer)
        Me.btnOK.Text = resources.GetString("btnOK.Text")
        Me.btnOK.TextAlign = CType(resources.GetObject("btnOK.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOK.Visible = CType(resources.GetObject("btnOK.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.grpInterLink)
        Me.GroupBox1.Controls.Add(Me.chk1)
        Me.GroupBox1.Controls.Add(Me.chk2)
        Me.GroupBox1.Controls.Add(Me.chk3)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'grpInterLink
        '
        Me.grpInterLink.AccessibleDescription = resources.GetString("grpInterLink.AccessibleDescription")
        Me.grpInterLink.AccessibleName = resources.GetString("grpInterLink.AccessibleName")
        Me.grpInterLink.Anchor = CType(resources.GetObject("grpInterLink.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpInterLink.BackgroundImage = CType(resources.GetObject("grpInterLink.BackgroundImage"), System.Drawing.Image)
        Me.grpInterLink.Controls.Add(Me.chkInterLink1)
        Me.grpInterLink.Controls.Add(Me.chkInterLink2)
        Me.grpInterLink.Controls.Add(Me.chkInterLink3)
        Me.grpInterLink.Dock = CType(resources.GetObject("grpInterLink.Dock"), System.Windows.Forms.DockStyle)
        Me.grpInterLink.Enabled = CType(resources.GetObject("grpInterLink.Enabled"), Boolean)
        Me.grpInterLink.Font = CType(resources.GetObject("grpInterLink.Font"), System.Drawing.Font)
        Me.grpInterLink.ImeMode = CType(resources.GetObject("grpInterLink.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpInterLink.Location = CType(resources.GetObject("grpInterLink.Location"), System.Drawing.Point)
        Me.grpInterLink.Name = "grpInterLink"
        Me.grpInterLink.RightToLeft = CType(resources.GetObject("grpInterLink.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpInterLink.Size = CType(resources.GetObject("grpInterLink.Size"), System.Drawing.Size)
        Me.grpInterLink.TabIndex = CType(resources.GetObject("grpInterLink.TabIndex"), Integer)
        Me.grpInterLink.TabStop = False
        Me.grpInterLink.Text = resources.GetString("grpInterLink.Text")
        Me.grpInterLink.Visible = CType(resources.GetObject("grpInterLink.Visible"), Boolean)
        '
        'chkInterLink1
        '
        Me.chkInterLink1.AccessibleDescription = resources.GetString("chkInterLink1.AccessibleDescription")
        Me.chkInterLink1.AccessibleName = resources.GetString("chkInterLink1.AccessibleName")
        Me.chkInterLink1.Anchor = CType(resources.GetObject("chkInterLink1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkInterLink1.Appearance = CType(resources.GetObject("chkInterLink1.Appearance"), System.Windows.Forms.Appearance)
        Me.chkInterLink1.BackgroundImage = CType(resources.GetObject("chkInterLink1.BackgroundImage"), System.Drawing.Image)
        Me.chkInterLink1.CheckAlign = CType(resources.GetObject("chkInterLink1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkInterLink1.Dock = CType(resources.GetObject("chkInterLink1.Dock"), System.Windows.Forms.DockStyle)
        Me.chkInterLink1.Enabled = CType(resources.GetObject("chkInterLink1.Enabled"), Boolean)
        Me.chkInterLink1.FlatStyle = CType(resources.GetObject("chkInterLink1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkInterLink1.Font = CType(resources.GetObject("chkInterLink1.Font"), System.Drawing.Font)
        Me.chkInterLink1.Image = CType(resources.GetObject("chkInterLink1.Image"), System.Drawing.Image)
        Me.chkInterLink1.ImageAlign = CType(resources.GetObject("chkInterLink1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkInterLink1.ImageIndex = CType(resources.GetObject("chkInterLink1.ImageIndex"), Integer)
        Me.chkInterLink1.ImeMode = CType(resources.GetObject("chkInterLink1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkInterLink1.Location = CType(resources.GetObject("chkInterLink1.Location"), System.Drawing.Point)
        Me.chkInterLink1.Name = "chkInterLink1"
        Me.chkInterLink1.RightToLeft = CType(resources.GetObject("chkInterLink1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkInterLink1.Size = CType(resources.GetObject("chkInterLink1.Size"), System.Drawing.Size)
        Me.chkInterLink1.TabIndex = CType(resources.GetObject("chkInterLink1.TabIndex"), Integer)
        Me.chkInterLink1.Text = resources.GetString("chkInterLink1.Text")
        Me.chkInterLink1.TextAlign = CType(resources.GetObject("chkInterLink1.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkInterLink1.Visible = CType(resources.GetObject("chkInterLink1.Visible"), Boolean)
        '
        'chkInterLink2
        '
        Me.chkInterLink2.AccessibleDescription = resources.GetString("chkInterLink2.AccessibleDescription")
        Me.chkInterLink2.AccessibleName = resources.GetString("chkInterLink2.AccessibleName")
        Me.chkInterLink2.Anchor = CType(resources.GetObject("chkInterLink2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkInterLink2.Appearance = CType(resources.GetObject("chkInterLink2.Appearance"), System.Windows.Forms.Appearance)
        Me.chkInterLink2.BackgroundImage = CType(resources.GetObject("chkInterLink2.BackgroundImage"), System.Drawing.Image)
        Me.chkInterLink2.CheckAlign = CType(resources.GetObject("chkInterLink2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkInterLink2.Dock = CType(resources.GetObject("chkInterLink2.Dock"), System.Windows.Forms.DockStyle)
        Me.chkInterLink2.Enabled = CType(resources.GetObject("chkInterLink2.Enabled"), Boolean)
        Me.chkInterLink2.FlatStyle = CType(resources.GetObject("chkInterLink2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkInterLink2.Font = CType(resources.GetObject("chkInterLink2.Font"), System.Drawing.Font)
        Me.chkInterLink2.Image = CType(resources.GetObject("chkInterLink2.Image"), System.Drawing.Image)
        Me.chkInterLink2.ImageAlign = CType(resources.GetObject("chkInterLink2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkInterLink2.ImageIndex = CType(resources.GetObject("chkInterLink2.ImageIndex"), Integer)
        Me.chkInterLink2.ImeMode = CType(resources.GetObject("chkInterLink2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkInterLink2.Location = CType(resources.GetObject("chkInterLink2.Location"), System.Drawing.Point)
        Me.chkInterLink2.Name = "chkInterLink2"
        Me.chkInterLink2.RightToLeft = CType(resources.GetObject("chkInterLink2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkInterLink2.Size = CType(resources.GetObject("chkInterLink2.Size"), System.Drawing.Size)
        Me.chkInterLink2.TabIndex = CType(resources.GetObject("chkInterLink2.TabIndex"), Integer)
        Me.chkInterLink2.Text = resources.GetString("chkInterLink2.Text")
        Me.chkInterLink2.TextAlign = CType(resources.GetObject("chkInterLink2.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkInterLink2.Visible = CType(resources.GetObject("chkInterLink2.Visible"), Boolean)
        '
        'chkInterLink3
        '
        Me.chkInterLink3.AccessibleDescription = resources.GetString("chkInterLink3.AccessibleDescription")
        Me.chkInterLink3.AccessibleName = resources.GetString("chkInterLink3.AccessibleName")
        Me.chkInterLink3.Anchor = CType(resources.GetObject("chkInterLink3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkInterLink3.Appearance = CType(resources.GetObject("chkInterLink3.Appearance"), System.Windows.Forms.Appearance)
        Me.chkInterLink3.BackgroundImage = CType(resources.GetObject("chkInterLink3.BackgroundImage"), System.Drawing.Image)
        Me.chkInterLink3.CheckAlign = CType(resources.GetObject("chkInterLink3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkInterLink3.Dock = CType(resources.GetObject("chkInterLink3.Dock"), System.Windows.Forms.DockStyle)
        Me.chkInterLink3.Enabled = CType(resources.GetObject("chkInterLink3.Enabled"), Boolean)
        Me.chkInterLink3.FlatStyle = CType(resources.GetObject("chkInterLink3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkInterLink3.Font = CType(resources.GetObject("chkInterLink3.Font"), System.Drawing.Font)
        Me.chkInterLink3.Image = CType(resources.GetObject("chkInterLink3.Image"), System.Drawing.Image)
        Me.chkInterLink3.ImageAlign = CType(resources.GetObject("chkInterLink3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkInterLink3.ImageIndex = CType(resources.GetObject("chkInterLink3.ImageIndex"), Integer)
        Me.chkInterLink3.ImeMode = CType(resources.GetObject("chkInterLink3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkInterLink3.Location = CType(resources.GetObject("chkInterLink3.Location"), System.Drawing.Point)
        Me.chkInterLink3.Name = "chkInterLink3"
        Me.chkInterLink3.RightToLeft = CType(resources.GetObject("chkInterLink3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkInterLink3.Size = CType(resources.GetObject("chkInterLink3.Size"), System.Drawing.Size)
        Me.chkInterLink3.TabIndex = CType(resources.GetObject("chkInterLink3.TabIndex"), Integer)
        Me.chkInterLink3.Text = resources.GetString("chkInterLink3.Text")
        Me.chkInterLink3.TextAlign = CType(resources.GetObject("chkInterLink3.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkInterLink3.Visible = CType(resources.GetObject("chkInterLink3.Visible"), Boolean)
        '
        'chk1
        '
        Me.chk1.AccessibleDescription = resources.GetString("chk1.AccessibleDescription")
        Me.chk1.AccessibleName = resources.GetString("chk1.AccessibleName")
        Me.chk1.Anchor = CType(resources.GetObject("chk1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chk1.Appearance = CType(resources.GetObject("chk1.Appearance"), System.Windows.Forms.Appearance)
        Me.chk1.BackgroundImage = CType(resources.GetObject("chk1.BackgroundImage"), System.Drawing.Image)
        Me.chk1.CheckAlign = CType(resources.GetObject("chk1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chk1.Dock = CType(resources.GetObject("chk1.Dock"), System.Windows.Forms.DockStyle)
        Me.chk1.Enabled = CType(resources.GetObject("chk1.Enabled"), Boolean)
        Me.chk1.FlatStyle = CType(resources.GetObject("chk1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chk1.Font = CType(resources.GetObject("chk1.Font"), System.Drawing.Font)
        Me.chk1.Image = CType(resources.GetObject("chk1.Image"), System.Drawing.Image)
        Me.chk1.ImageAlign = CType(resources.GetObject("chk1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chk1.ImageIndex = CType(resources.GetObject("chk1.ImageIndex"), Integer)
        Me.chk1.ImeMode = CType(resources.GetObject("chk1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chk1.Location = CType(resources.GetObject("chk1.Location"), System.Drawing.Point)
        Me.chk1.Name = "chk1"
        Me.chk1.RightToLeft = CType(resources.GetObject("chk1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chk1.Size = CType(resources.GetObject("chk1.Size"), System.Drawing.Size)
        Me.chk1.TabIndex = CType(resources.GetObject("chk1.TabIndex"), Integer)
        Me.chk1.Text = resources.GetString("chk1.Text")
        Me.chk1.TextAlign = CType(resources.GetObject("chk1.TextAlign"), System.Drawing.ContentAlignment)
        Me.chk1.Visible = CType(resources.GetObject("chk1.Visible"), Boolean)
        '
        'chk2
        '
        Me.chk2.AccessibleDescription = resources.GetString("chk2.AccessibleDescription")
        Me.chk2.AccessibleName = resources.GetString("chk2.AccessibleName")
        Me.chk2.Anchor = CType(resources.GetObject("chk2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chk2.Appearance = CType(resources.GetObject("chk2.Appearance"), System.Windows.Forms.Appearance)
        Me.chk2.BackgroundImage = CType(resources.GetObject("chk2.BackgroundImage"), System.Drawing.Image)
        Me.chk2.CheckAlign = CType(resources.GetObject("chk2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chk2.Dock = CType(resources.GetObject("chk2.Dock"), System.Windows.Forms.DockStyle)
        Me.chk2.Enabled = CType(resources.GetObject("chk2.Enabled"), Boolean)
        Me.chk2.FlatStyle = CType(resources.GetObject("chk2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chk2.Font = CType(resources.GetObject("chk2.Font"), System.Drawing.Font)
        Me.chk2.Image = CType(resources.GetObject("chk2.Image"), System.Drawing.Image)
        Me.chk2.ImageAlign = CType(resources.GetObject("chk2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chk2.ImageIndex = CType(resources.GetObject("chk2.ImageIndex"), Integer)
        Me.chk2.ImeMode = CType(resources.GetObject("chk2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chk2.Location = CType(resources.GetObject("chk2.Location"), System.Drawing.Point)
        Me.chk2.Name = "chk2"
        Me.chk2.RightToLeft = CType(resources.GetObject("chk2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chk2.Size = CType(resources.GetObject("chk2.Size"), System.Drawing.Size)
        Me.chk2.TabIndex = CType(resources.GetObject("chk2.TabIndex"), Integer)
        Me.chk2.Text = resources.GetString("chk2.Text")
        Me.chk2.TextAlign = CType(resources.GetObject("chk2.TextAlign"), System.Drawing.ContentAlignment)
        Me.chk2.Visible = CType(resources.GetObject("chk2.Visible"), Boolean)
        '
        'chk3
        '
        Me.chk3.AccessibleDescription = resources.GetString("chk3.AccessibleDescription")
        Me.chk3.AccessibleName = resources.GetString("chk3.AccessibleName")
        Me.chk3.Anchor = CType(resources.GetObject("chk3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chk3.Appearance = CType(resources.GetObject("chk3.Appearance"), System.Windows.Forms.Appearance)
        Me.chk3.BackgroundImage = CType(resources.GetObject("chk3.BackgroundImage"), System.Drawing.Image)
        Me.chk3.CheckAlign = CType(resources.GetObject("chk3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chk3.Dock = CType(resources.GetObject("chk3.Dock"), System.Windows.Forms.DockStyle)
        Me.chk3.Enabled = CType(resources.GetObject("chk3.Enabled"), Boolean)
        Me.chk3.FlatStyle = CType(resources.GetObject("chk3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chk3.Font = CType(resources.GetObject("chk3.Font"), System.Drawing.Font)
        Me.chk3.Image = CType(resources.GetObject("chk3.Image"), System.Drawing.Image)
        Me.chk3.ImageAlign = CType(resources.GetObject("chk3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chk3.ImageIndex = CType(resources.GetObject("chk3.ImageIndex"), Integer)
        Me.chk3.ImeMode = CType(resources.GetObject("chk3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chk3.Location = CType(resources.GetObject("chk3.Location"), System.Drawing.Point)
        Me.chk3.Name = "chk3"
        Me.chk3.RightToLeft = CType(resources.GetObject("chk3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chk3.Size = CType(resources.GetObject("chk3.Size"), System.Drawing.Size)
        Me.chk3.TabIndex = CType(resources.GetObject("chk3.TabIndex"), Integer)
        Me.chk3.Text = resources.GetString("chk3.Text")
        Me.chk3.TextAlign = CType(resources.GetObject("chk3.TextAlign"), System.Drawing.ContentAlignment)
        Me.chk3.Visible = CType(resources.GetObject("chk3.Visible"), Boolean)
        '
        'dfrmOption4ExtensionBoard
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
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOK)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmOption4ExtensionBoard"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.grpInterLink.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
