Partial Class dfrmSelectConsumer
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
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstOptionalUsers As System.Windows.Forms.ListBox
    Friend WithEvents lstSelectedUsers As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnAddAllUsers As System.Windows.Forms.Button
    Friend WithEvents btnAddOneUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllUsers As System.Windows.Forms.Button
    Friend WithEvents grpUsers As System.Windows.Forms.GroupBox
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmSelectConsumer))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpUsers = New System.Windows.Forms.GroupBox
        Me.lstSelectedUsers = New System.Windows.Forms.ListBox
        Me.lstOptionalUsers = New System.Windows.Forms.ListBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnAddAllUsers = New System.Windows.Forms.Button
        Me.btnAddOneUser = New System.Windows.Forms.Button
        Me.btnDeleteOneUser = New System.Windows.Forms.Button
        Me.btnDeleteAllUsers = New System.Windows.Forms.Button
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        Me.grpUsers.SuspendLayout()
        Me.SuspendLayout()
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
        'grpUsers
        '
        Me.grpUsers.AccessibleDescription = resources.GetString("grpUsers.AccessibleDescription")
        Me.grpUsers.AccessibleName = resources.GetString("grpUsers.AccessibleName")
        Me.grpUsers.Anchor = CType(resources.GetObject("grpUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpUsers.BackgroundImage = CType(resources.GetObject("grpUsers.BackgroundImage"), System.Drawing.Image)
        Me.grpUsers.Controls.Add(Me.lstSelectedUsers)
        Me.grpUsers.Controls.Add(Me.lstOptionalUsers)
        Me.grpUsers.Controls.Add(Me.Label11)
        Me.grpUsers.Controls.Add(Me.Label12)
        Me.grpUsers.Controls.Add(Me.btnAddAllUsers)
        Me.grpUsers.Controls.Add(Me.btnAddOneUser)
        Me.grpUsers.Controls.Add(Me.btnDeleteOneUser)
        Me.grpUsers.Controls.Add(Me.btnDeleteAllUsers)
        Me.grpUsers.Dock = CType(resources.GetObject("grpUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.grpUsers.Enabled = CType(resources.GetObject("grpUsers.Enabled"), Boolean)
        Me.grpUsers.Font = CType(resources.GetObject("grpUsers.Font"), System.Drawing.Font)
        Me.grpUsers.ImeMode = CType(resources.GetObject("grpUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpUsers.Location = CType(resources.GetObject("grpUsers.Location"), System.Drawing.Point)
        Me.grpUsers.Name = "grpUsers"
        Me.grpUsers.RightToLeft = CType(resources.GetObject("grpUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpUsers.Size = CType(resources.GetObject("grpUsers.Size"), System.Drawing.Size)
        Me.grpUsers.TabIndex = CType(resources.GetObject("grpUsers.TabIndex"), Integer)
        Me.grpUsers.TabStop = False
        Me.grpUsers.Text = resources.GetString("grpUsers.Text")
        Me.grpUsers.Visible = CType(resources.GetObject("grpUsers.Visible"), Boolean)
        '
        'lstSelectedUsers
        '
        Me.lstSelectedUsers.AccessibleDescription = resources.GetString("lstSelectedUsers.AccessibleDescription")
        Me.lstSelectedUsers.AccessibleName = resources.GetString("lstSelectedUsers.AccessibleName")
        Me.lstSelectedUsers.Anchor = CType(resources.GetObject("lstSelectedUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstSelectedUsers.BackgroundImage = CType(resources.GetObject("lstSelectedUsers.BackgroundImage"), System.Drawing.Image)
        Me.lstSelectedUsers.ColumnWidth = CType(resources.GetObject("lstSelectedUsers.ColumnWidth"), Integer)
        Me.lstSelectedUsers.Dock = CType(resources.GetObject("lstSelectedUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.lstSelectedUsers.Enabled = CType(resources.GetObject("lstSelectedUsers.Enabled"), Boolean)
        Me.lstSelectedUsers.Font = CType(resources.GetObject("lstSelectedUsers.Font"), System.Drawing.Font)
        Me.lstSelectedUsers.HorizontalExtent = CType(resources.GetObject("lstSelectedUsers.HorizontalExtent"), Integer)
        Me.lstSelectedUsers.HorizontalScrollbar = CType(resources.GetObject("lstSelectedUsers.HorizontalScrollbar"), Boolean)
        Me.lstSelectedUsers.ImeMode = CType(resources.GetObject("lstSelectedUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstSelectedUsers.IntegralHeight = CType(resources.GetObject("lstSelectedUsers.IntegralHeight"), Boolean)
        Me.lstSelectedUsers.ItemHeight = CType(resources.GetObject("lstSelectedUsers.ItemHeight"), Integer)
        Me.lstSelectedUsers.Location = CType(resources.GetObject("lstSelectedUsers.Location"), System.Drawing.Point)
        Me.lstSelectedUsers.Name = "lstSelectedUsers"
        Me.lstSelectedUsers.RightToLeft = CType(resources.GetObject("lstSelectedUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstSelectedUsers.ScrollAlwaysVisible = CType(resources.GetObject("lstSelectedUsers.ScrollAlwaysVisible"), Boolean)
        Me.lstSelectedUsers.Size = CType(resources.GetObject("lstSelectedUsers.Size"), System.Drawing.Size)
        Me.lstSelectedUsers.TabIndex = CType(resources.GetObject("lstSelectedUsers.TabIndex"), Integer)
        Me.lstSelectedUsers.Visible = CType(resources.GetObject("lstSelectedUsers.Visible"), Boolean)
        '
        'lstOptionalUsers
        '
        Me.lstOptionalUsers.AccessibleDescription = resources.GetString("lstOptionalUsers.AccessibleDescription")
        Me.lstOptionalUsers.AccessibleName = resources.GetString("lstOptionalUsers.AccessibleName")
        Me.lstOptionalUsers.Anchor = CType(resources.GetObject("lstOptionalUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstOptionalUsers.BackgroundImage = CType(resources.GetObject("lstOptionalUsers.BackgroundImage"), System.Drawing.Image)
        Me.lstOptionalUsers.ColumnWidth = CType(resources.GetObject("lstOptionalUsers.ColumnWidth"), Integer)
        Me.lstOptionalUsers.Dock = CType(resources.GetObject("lstOptionalUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.lstOptionalUsers.Enabled = CType(resources.GetObject("lstOptionalUsers.Enabled"), Boolean)
        Me.lstOptionalUsers.Font = CType(resources.GetObject("lstOptionalUsers.Font"), System.Drawing.Font)
        Me.lstOptionalUsers.HorizontalExtent = CType(resources.GetObject("lstOptionalUsers.HorizontalExtent"), Integer)
        Me.lstOptionalUsers.HorizontalScrollbar = CType(resources.GetObject("lstOptionalUsers.HorizontalScrollbar"), Boolean)
        Me.lstOptionalUsers.ImeMode = CType(resources.GetObject("lstOptionalUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstOptionalUsers.IntegralHeight = CType(resources.GetObject("lstOptionalUsers.IntegralHeight"), Boolean)
        Me.lstOptionalUsers.ItemHeight = CType(resources.GetObject("lstOptionalUsers.ItemHeight"), Integer)
        Me.lstOptionalUsers.Location = CType(resources.GetObject("lstOptionalUsers.Location"), System.Drawing.Point)
        Me.lstOptionalUsers.Name = "lstOptionalUsers"
        Me.lstOptionalUsers.RightToLeft = CType(resources.GetObject("lstOptionalUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstOptionalUsers.ScrollAlwaysVisible = CType(resources.GetObject("lstOptionalUsers.ScrollAlwaysVisible"), Boolean)
        Me.lstOptionalUsers.Size = CType(resources.GetObject("lstOptionalUsers.Size"), System.Drawing.Size)
        Me.lstOptionalUsers.TabIndex = CType(resources.GetObject("lstOptionalUsers.TabIndex"), Integer)
        Me.lstOptionalUsers.Visible = CType(resources.GetObject("lstOptionalUsers.Visible"), Boolean)
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = resources.GetString("Label11.AccessibleDescription")
        Me.Label11.AccessibleName = resources.GetString("Label11.AccessibleName")
        Me.Label11.Anchor = CType(resources.GetObject("Label11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = CType(resources.GetObject("Label11.AutoSize"), Boolean)
        Me.Label11.Dock = CType(resources.GetObject("Label11.Dock"), System.Windows.Forms.DockStyle)
        Me.Label11.Enabled = CType(resources.GetObject("Label11.Enabled"), Boolean)
        Me.Label11.Font = CType(resources.GetObject("Label11.Font"), System.Drawing.Font)
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = CType(resources.GetObject("Label11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label11.ImageIndex = CType(resources.GetObject("Label11.ImageIndex"), Integer)
        Me.Label11.ImeMode = CType(resources.GetObject("Label11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.Point)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = CType(resources.GetObject("Label11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label11.Size = CType(resources.GetObject("Label11.Size"), System.Drawing.Size)
        Me.Label11.TabIndex = CType(resources.GetObject("Label11.TabIndex"), Integer)
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.TextAlign = CType(resources.GetObject("Label11.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label11.Visible = CType(resources.GetObject("Label11.Visible"), Boolean)
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = resources.GetString("Label12.AccessibleDescription")
        Me.Label12.AccessibleName = resources.GetString("Label12.AccessibleName")
        Me.Label12.Anchor = CType(resources.GetObject("Label12.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = CType(resources.GetObject("Label12.AutoSize"), Boolean)
        Me.Label12.Dock = CType(resources.GetObject("Label12.Dock"), System.Windows.Forms.DockStyle)
        Me.Label12.Enabled = CType(resources.GetObject("Label12.Enabled"), Boolean)
        Me.Label12.Font = CType(resources.GetObject("Label12.Font"), System.Drawing.Font)
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.ImageAlign = CType(resources.GetObject("Label12.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label12.ImageIndex = CType(resources.GetObject("Label12.ImageIndex"), Integer)
        Me.Label12.ImeMode = CType(resources.GetObject("Label12.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label12.Location = CType(resources.GetObject("Label12.Location"), System.Drawing.Point)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = CType(resources.GetObject("Label12.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label12.Size = CType(resources.GetObject("Label12.Size"), System.Drawing.Size)
        Me.Label12.TabIndex = CType(resources.GetObject("Label12.TabIndex"), Integer)
        Me.Label12.Text = resources.GetString("Label12.Text")
        Me.Label12.TextAlign = CType(resources.GetObject("Label12.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label12.Visible = CType(resources.GetObject("Label12.Visible"), Boolean)
        '
        'btnAddAllUsers
        '
        Me.btnAddAllUsers.AccessibleDescription = resources.GetString("btnAddAllUsers.AccessibleDescription")
        Me.btnAddAllUsers.AccessibleName = resources.GetString("btnAddAllUsers.AccessibleName")
        Me.btnAddAllUsers.Anchor = CType(resources.GetObject("btnAddAllUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddAllUsers.BackgroundImage = CType(resources.GetObject("btnAddAllUsers.BackgroundImage"), System.Drawing.Image)
        Me.btnAddAllUsers.Dock = CType(resources.GetObject("btnAddAllUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddAllUsers.Enabled = CType(resources.GetObject("btnAddAllUsers.Enabled"), Boolean)
        Me.btnAddAllUsers.FlatStyle = CType(resources.GetObject("btnAddAllUsers.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddAllUsers.Font = CType(resources.GetObject("btnAddAllUsers.Font"), System.Drawing.Font)
        Me.btnAddAllUsers.Image = CType(resources.GetObject("btnAddAllUsers.Image"), System.Drawing.Image)
        Me.btnAddAllUsers.ImageAlign = CType(resources.GetObject("btnAddAllUsers.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllUsers.ImageIndex = CType(resources.GetObject("btnAddAllUsers.ImageIndex"), Integer)
        Me.btnAddAllUsers.ImeMode = CType(resources.GetObject("btnAddAllUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddAllUsers.Location = CType(resources.GetObject("btnAddAllUsers.Location"), System.Drawing.Point)
        Me.btnAddAllUsers.Name = "btnAddAllUsers"
        Me.btnAddAllUsers.RightToLeft = CType(resources.GetObject("btnAddAllUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddAllUsers.Size = CType(resources.GetObject("btnAddAllUsers.Size"), System.Drawing.Size)
        Me.btnAddAllUsers.TabIndex = CType(resources.GetObject("btnAddAllUsers.TabIndex"), Integer)
        Me.btnAddAllUsers.Text = resources.GetString("btnAddAllUsers.Text")
        Me.btnAddAllUsers.TextAlign = CType(resources.GetObject("btnAddAllUsers.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllUsers.Visible = CType(resources.GetObject("btnAddAllUsers.Visible"), Boolean)
        '
        'btnAddOneUser
        '
        Me.btnAddOneUser.AccessibleDescription = resources.GetString("btnAddOneUser.AccessibleDescription")
        Me.btnAddOneUser.AccessibleName = resources.GetString("btnAddOneUser.AccessibleName")
        Me.btnAddOneUser.Anchor = CType(resources.GetObject("btnAddOneUser.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddOneUser.BackgroundImage = CType(resources.GetObject("btnAddOneUser.BackgroundImage"), System.Drawing.Image)
        Me.btnAddOneUser.Dock = CType(resources.GetObject("btnAddOneUser.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddOneUser.Enabled = CType(resources.GetObject("btnAddOneUser.Enabled"), Boolean)
        Me.btnAddOneUser.FlatStyle = CType(resources.GetObject("btnAddOneUser.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddOneUser.Font = CType(resources.GetObject("btnAddOneUser.Font"), System.Drawing.Font)
        Me.btnAddOneUser.Image = CType(resources.GetObject("btnAddOneUser.Image"), System.Drawing.Image)
        Me.btnAddOneUser.ImageAlign = CType(resources.GetObject("btnAddOneUser.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneUser.ImageIndex = CType(resources.GetObject("btnAddOneUser.ImageIndex"), Integer)
        Me.btnAddOneUser.ImeMode = CType(resources.GetObject("btnAddOneUser.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddOneUser.Location = CType(resources.GetObject("btnAddOneUser.Location"), System.Drawing.Point)
        Me.btnAddOneUser.Name = "btnAddOneUser"
        Me.btnAddOneUser.RightToLeft = CType(resources.GetObject("btnAddOneUser.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddOneUser.Size = CType(resources.GetObject("btnAddOneUser.Size"), System.Drawing.Size)
        Me.btnAddOneUser.TabIndex = CType(resources.GetObject("btnAddOneUser.TabIndex"), Integer)
        Me.btnAddOneUser.Text = resources.GetString("btnAddOneUser.Text")
        Me.btnAddOneUser.TextAlign = CType(resources.GetObject("btnAddOneUser.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneUser.Visible = CType(resources.GetObject("btnAddOneUser.Visible"), Boolean)
        '
        'btnDeleteOneUser
        '
        Me.btnDeleteOneUser.AccessibleDescription = resources.GetString("btnDeleteOneUser.AccessibleDescription")
        Me.btnDeleteOneUser.AccessibleName = resources.GetString("btnDeleteOneUser.AccessibleName")
        Me.btnDeleteOneUser.Anchor = CType(resources.GetObject("btnDeleteOneUser.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteOneUser.BackgroundImage = CType(resources.GetObject("btnDeleteOneUser.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteOneUser.Dock = CType(resources.GetObject("btnDeleteOneUser.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteOneUser.Enabled = CType(resources.GetObject("btnDeleteOneUser.Enabled"), Boolean)
        Me.btnDeleteOneUser.FlatStyle = CType(resources.GetObject("btnDeleteOneUser.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteOneUser.Font = CType(resources.GetObject("btnDeleteOneUser.Font"), System.Drawing.Font)
        Me.btnDeleteOneUser.Image = CType(resources.GetObject("btnDeleteOneUser.Image"), System.Drawing.Image)
        Me.btnDeleteOneUser.ImageAlign = CType(resources.GetObject("btnDeleteOneUser.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneUser.ImageIndex = CType(resources.GetObject("btnDeleteOneUser.ImageIndex"), Integer)
        Me.btnDeleteOneUser.ImeMode = CType(resources.GetObject("btnDeleteOneUser.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteOneUser.Location = CType(resources.GetObject("btnDeleteOneUser.Location"), System.Drawing.Point)
        Me.btnDeleteOneUser.Name = "btnDeleteOneUser"
        Me.btnDeleteOneUser.RightToLeft = CType(resources.GetObject("btnDeleteOneUser.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteOneUser.Size = CType(resources.GetObject("btnDeleteOneUser.Size"), System.Drawing.Size)
        Me.btnDeleteOneUser.TabIndex = CType(resources.GetObject("btnDeleteOneUser.TabIndex"), Integer)
        Me.btnDeleteOneUser.Text = resources.GetString("btnDeleteOneUser.Text")
        Me.btnDeleteOneUser.TextAlign = CType(resources.GetObject("btnDeleteOneUser.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneUser.Visible = CType(resources.GetObject("btnDeleteOneUser.Visible"), Boolean)
        '
        'btnDeleteAllUsers
        '
        Me.btnDeleteAllUsers.AccessibleDescription = resources.GetString("btnDeleteAllUsers.AccessibleDescription")
        Me.btnDeleteAllUsers.AccessibleName = resources.GetString("btnDeleteAllUsers.AccessibleName")
        Me.btnDeleteAllUsers.Anchor = CType(resources.GetObject("btnDeleteAllUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAllUsers.BackgroundImage = CType(resources.GetObject("btnDeleteAllUsers.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteAllUsers.Dock = CType(resources.GetObject("btnDeleteAllUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteAllUsers.Enabled = CType(resources.GetObject("btnDeleteAllUsers.Enabled"), Boolean)
        Me.btnDeleteAllUsers.FlatStyle = CType(resources.GetObject("btnDeleteAllUsers.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteAllUsers.Font = CType(resources.GetObject("btnDeleteAllUsers.Font"), System.Drawing.Font)
        Me.btnDeleteAllUsers.Image = CType(resources.GetObject("btnDeleteAllUsers.Image"), System.Drawing.Image)
        Me.btnDeleteAllUsers.ImageAlign = CType(resources.GetObject("btnDeleteAllUsers.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllUsers.ImageIndex = CType(resources.GetObject("btnDeleteAllUsers.ImageIndex"), Integer)
        Me.btnDeleteAllUsers.ImeMode = CType(resources.GetObject("btnDeleteAllUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteAllUsers.Location = CType(resources.GetObject("btnDeleteAllUsers.Location"), System.Drawing.Point)
        Me.btnDeleteAllUsers.Name = "btnDeleteAllUsers"
        Me.btnDeleteAllUsers.RightToLeft = CType(resources.GetObject("btnDeleteAllUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteAllUsers.Size = CType(resources.GetObject("btnDeleteAllUsers.Size"), System.Drawing.Size)
        Me.btnDeleteAllUsers.TabIndex = CType(resources.GetObject("btnDeleteAllUsers.TabIndex"), Integer)
        Me.btnDeleteAllUsers.Text = resources.GetString("btnDeleteAllUsers.Text")
        Me.btnDeleteAllUsers.TextAlign = CType(resources.GetObject("btnDeleteAllUsers.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllUsers.Visible = CType(resources.GetObject("btnDeleteAllUsers.Visible"), Boolean)
        '
        'TimerStartSlow
        '
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        '
        'dfrmSelectConsumer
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
        Me.Controls.Add(Me.grpUsers)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmSelectConsumer"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.grpUsers.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
