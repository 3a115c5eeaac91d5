<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmUploadOption
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkAdjustTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkBasicConfigure As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrivilege As System.Windows.Forms.CheckBox
    Friend WithEvents chkTimeSegment As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmUploadOption))
        Me.chkAdjustTime = New System.Windows.Forms.CheckBox
        Me.chkBasicConfigure = New System.Windows.Forms.CheckBox
        Me.chkPrivilege = New System.Windows.Forms.CheckBox
        Me.chkTimeSegment = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAdjustTime
        '
        Me.chkAdjustTime.AccessibleDescription = resources.GetString("chkAdjustTime.AccessibleDescription")
        Me.chkAdjustTime.AccessibleName = resources.GetString("chkAdjustTime.AccessibleName")
        Me.chkAdjustTime.Anchor = CType(resources.GetObject("chkAdjustTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkAdjustTime.Appearance = CType(resources.GetObject("chkAdjustTime.Appearance"), System.Windows.Forms.Appearance)
        Me.chkAdjustTime.BackgroundImage = CType(resources.GetObject("chkAdjustTime.BackgroundImage"), System.Drawing.Image)
        Me.chkAdjustTime.CheckAlign = CType(resources.GetObject("chkAdjustTime.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkAdjustTime.Dock = CType(resources.GetObject("chkAdjustTime.Dock"), System.Windows.Forms.DockStyle)
        Me.chkAdjustTime.Enabled = CType(resources.GetObject("chkAdjustTime.Enabled"), Boolean)
        Me.chkAdjustTime.FlatStyle = CType(resources.GetObject("chkAdjustTime.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkAdjustTime.Font = CType(resources.GetObject("chkAdjustTime.Font"), System.Drawing.Font)
        Me.chkAdjustTime.Image = CType(resources.GetObject("chkAdjustTime.Image"), System.Drawing.Image)
        Me.chkAdjustTime.ImageAlign = CType(resources.GetObject("chkAdjustTime.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkAdjustTime.ImageIndex = CType(resources.GetObject("chkAdjustTime.ImageIndex"), Integer)
        Me.chkAdjustTime.ImeMode = CType(resources.GetObject("chkAdjustTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkAdjustTime.Location = CType(resources.GetObject("chkAdjustTime.Location"), System.Drawing.Point)
        Me.chkAdjustTime.Name = "chkAdjustTime"
        Me.chkAdjustTime.RightToLeft = CType(resources.GetObject("chkAdjustTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkAdjustTime.Size = CType(resources.GetObject("chkAdjustTime.Size"), System.Drawing.Size)
        Me.chkAdjustTime.TabIndex = CType(resources.GetObject("chkAdjustTime.TabIndex"), Integer)
        Me.chkAdjustTime.Text = resources.GetString("chkAdjustTime.Text")
        Me.chkAdjustTime.TextAlign = CType(resources.GetObject("chkAdjustTime.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkAdjustTime.Visible = CType(resources.GetObject("chkAdjustTime.Visible"), Boolean)
        '
        'chkBasicConfigure
        '
        Me.chkBasicConfigure.AccessibleDescription = resources.GetString("chkBasicConfigure.AccessibleDescription")
        Me.chkBasicConfigure.AccessibleName = resources.GetString("chkBasicConfigure.AccessibleName")
        Me.chkBasicConfigure.Anchor = CType(resources.GetObject("chkBasicConfigure.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkBasicConfigure.Appearance = CType(resources.GetObject("chkBasicConfigure.Appearance"), System.Windows.Forms.Appearance)
        Me.chkBasicConfigure.BackgroundImage = CType(resources.GetObject("chkBasicConfigure.BackgroundImage"), System.Drawing.Image)
        Me.chkBasicConfigure.CheckAlign = CType(resources.GetObject("chkBasicConfigure.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkBasicConfigure.Checked = True
        Me.chkBasicConfigure.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBasicConfigure.Dock = CType(resources.GetObject("chkBasicConfigure.Dock"), System.Windows.Forms.DockStyle)
        Me.chkBasicConfigure.Enabled = CType(resources.GetObject("chkBasicConfigure.Enabled"), Boolean)
        Me.chkBasicConfigure.FlatStyle = CType(resources.GetObject("chkBasicConfigure.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkBasicConfigure.Font = CType(resources.GetObject("chkBasicConfigure.Font"), System.Drawing.Font)
        Me.chkBasicConfigure.Image = CType(resources.GetObject("chkBasicConfigure.Image"), System.Drawing.Image)
        Me.chkBasicConfigure.ImageAlign = CType(resources.GetObject("chkBasicConfigure.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkBasicConfigure.ImageIndex = CType(resources.GetObject("chkBasicConfigure.ImageIndex"), Integer)
        Me.chkBasicConfigure.ImeMode = CType(resources.GetObject("chkBasicConfigure.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkBasicConfigure.Location = CType(resources.GetObject("chkBasicConfigure.Location"), System.Drawing.Point)
        Me.chkBasicConfigure.Name = "chkBasicConfigure"
        Me.chkBasicConfigure.RightToLeft = CType(resources.GetObject("chkBasicConfigure.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkBasicConfigure.Size = CType(resources.GetObject("chkBasicConfigure.Size"), System.Drawing.Size)
        Me.chkBasicConfigure.TabIndex = CType(resources.GetObject("chkBasicConfigure.TabIndex"), Integer)
        Me.chkBasicConfigure.Text = resources.GetString("chkBasicConfigure.Text")
        Me.chkBasicConfigure.TextAlign = CType(resources.GetObject("chkBasicConfigure.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkBasicConfigure.Visible = CType(resources.GetObject("chkBasicConfigure.Visible"), Boolean)
        '
        'chkPrivilege
        '
        Me.chkPrivilege.AccessibleDescription = resources.GetString("chkPrivilege.AccessibleDescription")
        Me.chkPrivilege.AccessibleName = resources.GetString("chkPrivilege.AccessibleName")
        Me.chkPrivilege.Anchor = CType(resources.GetObject("chkPrivilege.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkPrivilege.Appearance = CType(resources.GetObject("chkPrivilege.Appearance"), System.Windows.Forms.Appearance)
        Me.chkPrivilege.BackgroundImage = CType(resources.GetObject("chkPrivilege.BackgroundImage"), System.Drawing.Image)
        Me.chkPrivilege.CheckAlign = CType(resources.GetObject("chkPrivilege.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkPrivilege.Checked = True
        Me.chkPrivilege.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrivilege.Dock = CType(resources.GetObject("chkPrivilege.Dock"), System.Windows.Forms.DockStyle)
        Me.chkPrivilege.Enabled = CType(resources.GetObject("chkPrivilege.Enabled"), Boolean)
        Me.chkPrivilege.FlatStyle = CType(resources.GetObject("chkPrivilege.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkPrivilege.Font = CType(resources.GetObject("chkPrivilege.Font"), System.Drawing.Font)
        Me.chkPrivilege.Image = CType(resources.GetObject("chkPrivilege.Image"), System.Drawing.Image)
        Me.chkPrivilege.ImageAlign = CType(resources.GetObject("chkPrivilege.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkPrivilege.ImageIndex = CType(resources.GetObject("chkPrivilege.ImageIndex"), Integer)
        Me.chkPrivilege.ImeMode = CType(resources.GetObject("chkPrivilege.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkPrivilege.Location = CType(resources.GetObject("chkPrivilege.Location"), System.Drawing.Point)
        Me.chkPrivilege.Name = "chkPrivilege"
        Me.chkPrivilege.RightToLeft = CType(resources.GetObject("chkPrivilege.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkPrivilege.Size = CType(resources.GetObject("chkPrivilege.Size"), System.Drawing.Size)
        Me.chkPrivilege.TabIndex = CType(resources.GetObject("chkPrivilege.TabIndex"), Integer)
        Me.chkPrivilege.Text = resources.GetString("chkPrivilege.Text")
        Me.chkPrivilege.TextAlign = CType(resources.GetObject("chkPrivilege.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkPrivilege.Visible = CType(resources.GetObject("chkPrivilege.Visible"), Boolean)
        '
        'chkTimeSegment
        '
        Me.chkTimeSegment.AccessibleDescription = resources.GetString("chkTimeSegment.AccessibleDescription")
        Me.chkTimeSegment.AccessibleName = resources.GetString("chkTimeSegment.AccessibleName")
        Me.chkTimeSegment.Anchor = CType(resources.GetObject("chkTimeSegment.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkTimeSegment.Appearance = CType(resources.GetObject("chkTimeSegment.Appearance"), System.Windows.Forms.Appearance)
        Me.chkTimeSegment.BackgroundImage = CType(resources.GetObject("chkTimeSegment.BackgroundImage"), System.Drawing.Image)
        Me.chkTimeSegment.CheckAlign = CType(resources.GetObject("chkTimeSegment.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkTimeSegment.Checked = True
        Me.chkTimeSegment.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTimeSegment.Dock = CType(resources.GetObject("chkTimeSegment.Dock"), System.Windows.Forms.DockStyle)
        Me.chkTimeSegment.Enabled = CType(resources.GetObject("chkTimeSegment.Enabled"), Boolean)
        Me.chkTimeSegment.FlatStyle = CType(resources.GetObject("chkTimeSegment.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkTimeSegment.Font = CType(resources.GetObject("chkTimeSegment.Font"), System.Drawing.Font)
        Me.chkTimeSegment.Image = CType(resources.GetObject("chkTimeSegment.Image"), System.Drawing.Image)
        Me.chkTimeSegment.ImageAlign = CType(resources.GetObject("chkTimeSegment.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkTimeSegment.ImageIndex = CType(resources.GetObject("chkTimeSegment.ImageIndex"), Integer)
        Me.chkTimeSegment.ImeMode = CType(resources.GetObject("chkTimeSegment.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkTimeSegment.Location = CType(resources.GetObject("chkTimeSegment.Location"), System.Drawing.Point)
        Me.chkTimeSegment.Name = "chkTimeSegment"
        Me.chkTimeSegment.RightToLeft = CType(resources.GetObject("chkTimeSegment.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkTimeSegment.Size = CType(resources.GetObject("chkTimeSegment.Size"), System.Drawing.Size)
        Me.chkTimeSegment.TabIndex = CType(resources.GetObject("chkTimeSegment.TabIndex"), Integer)
        Me.chkTimeSegment.Text = resources.GetString("chkTimeSegment.Text")
        Me.chkTimeSegment.TextAlign = CType(resources.GetObject("chkTimeSegment.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkTimeSegment.Visible = CType(resources.GetObject("chkTimeSegment.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.chkBasicConfigure)
        Me.GroupBox1.Controls.Add(Me.chkAdjustTime)
        Me.GroupBox1.Controls.Add(Me.chkPrivilege)
        Me.GroupBox1.Controls.Add(Me.chkTimeSegment)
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
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = resources.GetString("btnCancel.AccessibleDescription")
        Me.btnCancel.AccessibleName = resources.GetString("btnCancel.AccessibleName")
        Me.btnCancel.Anchor = CType(resources.GetObject("btnCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnCancel.Dock = CType(resources.GetObject("btnCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCancel.Enabled = CType(resources.GetObject("btnCancel.Enabled"), Boolean)
        Me.btnCancel.FlatStyle = CType(resources.GetObject("btnCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCancel.Font = CType(resources.GetObject("btnCancel.Font"), System.Drawing.Font)
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = CType(resources.GetObject("btnCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCancel.ImageIndex = CType(resources.GetObject("btnCancel.ImageIndex"), Integer)
        Me.btnCancel.ImeMode = CType(resources.GetObject("btnCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCancel.Location = CType(resources.GetObject("btnCancel.Location"), System.Drawing.Point)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = CType(resources.GetObject("btnCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCancel.Size = CType(resources.GetObject("btnCancel.Size"), System.Drawing.Size)
        Me.btnCancel.TabIndex = CType(resources.GetObject("btnCancel.TabIndex"), Integer)
        Me.btnCancel.Text = resources.GetString("btnCancel.Text")
        Me.btnCancel.TextAlign = CType(resources.GetObject("btnCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCancel.Visible = CType(resources.GetObject("btnCancel.Visible"), Boolean)
        '
        'dfrmUploadOption
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmUploadOption"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
