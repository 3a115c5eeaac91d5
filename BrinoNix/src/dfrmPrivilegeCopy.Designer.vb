Partial Class dfrmPrivilegeCopy
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmPrivilegeCopy))
        Me.btnAddOneUser4Copy = New System.Windows.Forms.Button
        Me.btnDeleteOneUser4Copy = New System.Windows.Forms.Button
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.lstOptionalUsers = New System.Windows.Forms.ListBox
        Me.lstSelectedUsers = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAddAllUsers = New System.Windows.Forms.Button
        Me.btnAddOneUser = New System.Windows.Forms.Button
        Me.btnDeleteOneUser = New System.Windows.Forms.Button
        Me.btnDeleteAllUsers = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnCopyPass = New System.Windows.Forms.Button
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button
        Me.btnCopyPassAndUpload = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstSelectedUsers4Copy = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'btnAddOneUser4Copy
        '
        Me.btnAddOneUser4Copy.AccessibleDescription = resources.GetString("btnAddOneUser4Copy.AccessibleDescription")
        Me.btnAddOneUser4Copy.AccessibleName = resources.GetString("btnAddOneUser4Copy.AccessibleName")
        Me.btnAddOneUser4Copy.Anchor = CType(resources.GetObject("btnAddOneUser4Copy.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddOneUser4Copy.BackgroundImage = CType(resources.GetObject("btnAddOneUser4Copy.BackgroundImage"), System.Drawing.Image)
        Me.btnAddOneUser4Copy.Dock = CType(resources.GetObject("btnAddOneUser4Copy.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddOneUser4Copy.Enabled = CType(resources.GetObject("btnAddOneUser4Copy.Enabled"), Boolean)
        Me.btnAddOneUser4Copy.FlatStyle = CType(resources.GetObject("btnAddOneUser4Copy.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddOneUser4Copy.Font = CType(resources.GetObject("btnAddOneUser4Copy.Font"), System.Drawing.Font)
        Me.btnAddOneUser4Copy.Image = CType(resources.GetObject("btnAddOneUser4Copy.Image"), System.Drawing.Image)
        Me.btnAddOneUser4Copy.ImageAlign = CType(resources.GetObject("btnAddOneUser4Copy.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneUser4Copy.ImageIndex = CType(resources.GetObject("btnAddOneUser4Copy.ImageIndex"), Integer)
        Me.btnAddOneUser4Copy.ImeMode = CType(resources.GetObject("btnAddOneUser4Copy.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddOneUser4Copy.Location = CType(resources.GetObject("btnAddOneUser4Copy.Location"), System.Drawing.Point)
        Me.btnAddOneUser4Copy.Name = "btnAddOneUser4Copy"
        Me.btnAddOneUser4Copy.RightToLeft = CType(resources.GetObject("btnAddOneUser4Copy.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddOneUser4Copy.Size = CType(resources.GetObject("btnAddOneUser4Copy.Size"), System.Drawing.Size)
        Me.btnAddOneUser4Copy.TabIndex = CType(resources.GetObject("btnAddOneUser4Copy.TabIndex"), Integer)
        Me.btnAddOneUser4Copy.Text = resources.GetString("btnAddOneUser4Copy.Text")
        Me.btnAddOneUser4Copy.TextAlign = CType(resources.GetObject("btnAddOneUser4Copy.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneUser4Copy.Visible = CType(resources.GetObject("btnAddOneUser4Copy.Visible"), Boolean)
        '
        'btnDeleteOneUser4Copy
        '
        Me.btnDeleteOneUser4Copy.AccessibleDescription = resources.GetString("btnDeleteOneUser4Copy.AccessibleDescription")
        Me.btnDeleteOneUser4Copy.AccessibleName = resources.GetString("btnDeleteOneUser4Copy.AccessibleName")
        Me.btnDeleteOneUser4Copy.Anchor = CType(resources.GetObject("btnDeleteOneUser4Copy.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteOneUser4Copy.BackgroundImage = CType(resources.GetObject("btnDeleteOneUser4Copy.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteOneUser4Copy.Dock = CType(resources.GetObject("btnDeleteOneUser4Copy.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteOneUser4Copy.Enabled = CType(resources.GetObject("btnDeleteOneUser4Copy.Enabled"), Boolean)
        Me.btnDeleteOneUser4Copy.FlatStyle = CType(resources.GetObject("btnDeleteOneUser4Copy.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteOneUser4Copy.Font = CType(resources.GetObject("btnDeleteOneUser4Copy.Font"), System.Drawing.Font)
        Me.btnDeleteOneUser4Copy.Image = CType(resources.GetObject("btnDeleteOneUser4Copy.Image"), System.Drawing.Image)
        Me.btnDeleteOneUser4Copy.ImageAlign = CType(resources.GetObject("btnDeleteOneUser4Copy.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneUser4Copy.ImageIndex = CType(resources.GetObject("btnDeleteOneUser4Copy.ImageIndex"), Integer)
        Me.btnDeleteOneUser4Copy.ImeMode = CType(resources.GetObject("btnDeleteOneUser4Copy.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteOneUser4Copy.Location = CType(resources.GetObject("btnDeleteOneUser4Copy.Location"), System.Drawing.Point)
        Me.btnDeleteOneUser4Copy.Name = "btnDeleteOneUser4Copy"
        Me.btnDeleteOneUser4Copy.RightToLeft = CType(resources.GetObject("btnDeleteOneUser4Copy.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteOneUser4Copy.Size = CType(resources.GetObject("btnDeleteOneUser4Copy.Size"), System.Drawing.Size)
        Me.btnDeleteOneUser4Copy.TabIndex = CType(resources.GetObject("btnDeleteOneUser4Copy.TabIndex"), Integer)
        Me.btnDeleteOneUser4Copy.Text = resources.GetString("btnDeleteOneUser4Copy.Text")
        Me.btnDeleteOneUser4Copy.TextAlign = CType(resources.GetObject("btnDeleteOneUser4Copy.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneUser4Copy.Visible = CType(resources.GetObject("btnDeleteOneUser4Copy.Visible"), Boolean)
        '
        'cbof_Group
        '
        Me.cbof_Group.AccessibleDescription = resources.GetString("cbof_Group.AccessibleDescription")
        Me.cbof_Group.AccessibleName = resources.GetString("cbof_Group.AccessibleName")
        Me.cbof_Group.Anchor = CType(resources.GetObject("cbof_Group.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_Group.BackgroundImage = CType(resources.GetObject("cbof_Group.BackgroundImage"), System.Drawing.Image)
        Me.cbof_Group.DisplayMember = "f_GroupName"
        Me.cbof_Group.Dock = CType(resources.GetObject("cbof_Group.Dock"), System.Windows.Forms.DockStyle)
        Me.cbof_Group.Enabled = CType(resources.GetObject("cbof_Group.Enabled"), Boolean)
        Me.cbof_Group.Font = CType(resources.GetObject("cbof_Group.Font"), System.Drawing.Font)
        Me.cbof_Group.ImeMode = CType(resources.GetObject("cbof_Group.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbof_Group.IntegralHeight = CType(resources.GetObject("cbof_Group.IntegralHeight"), Boolean)
        Me.cbof_Group.ItemHeight = CType(resources.GetObject("cbof_Group.ItemHeight"), Integer)
        Me.cbof_Group.Location = CType(resources.GetObject("cbof_Group.Location"), System.Drawing.Point)
        Me.cbof_Group.MaxDropDownItems = CType(resources.GetObject("cbof_Group.MaxDropDownItems"), Integer)
        Me.cbof_Group.MaxLength = CType(resources.GetObject("cbof_Group.MaxLength"), Integer)
        Me.cbof_Group.Name = "cbof_Group"
        Me.cbof_Group.RightToLeft = CType(resources.GetObject("cbof_Group.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cbof_Group.Size = CType(resources.GetObject("cbof_Group.Size"), System.Drawing.Size)
        Me.cbof_Group.TabIndex = CType(resources.GetObject("cbof_Group.TabIndex"), Integer)
        Me.cbof_Group.Text = resources.GetString("cbof_Group.Text")
        Me.cbof_Group.ValueMember = "f_GroupID"
        Me.cbof_Group.Visible = CType(resources.GetObject("cbof_Group.Visible"), Boolean)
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
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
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
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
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
        'Label3
        '
        Me.Label3.AccessibleDescription = resources.GetString("Label3.AccessibleDescription")
        Me.Label3.AccessibleName = resources.GetString("Label3.AccessibleName")
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'btnCopyPass
        '
        Me.btnCopyPass.AccessibleDescription = resources.GetString("btnCopyPass.AccessibleDescription")
        Me.btnCopyPass.AccessibleName = resources.GetString("btnCopyPass.AccessibleName")
        Me.btnCopyPass.Anchor = CType(resources.GetObject("btnCopyPass.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCopyPass.BackgroundImage = CType(resources.GetObject("btnCopyPass.BackgroundImage"), System.Drawing.Image)
        Me.btnCopyPass.Dock = CType(resources.GetObject("btnCopyPass.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCopyPass.Enabled = CType(resources.GetObject("btnCopyPass.Enabled"), Boolean)
        Me.btnCopyPass.FlatStyle = CType(resources.GetObject("btnCopyPass.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCopyPass.Font = CType(resources.GetObject("btnCopyPass.Font"), System.Drawing.Font)
        Me.btnCopyPass.Image = CType(resources.GetObject("btnCopyPass.Image"), System.Drawing.Image)
        Me.btnCopyPass.ImageAlign = CType(resources.GetObject("btnCopyPass.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCopyPass.ImageIndex = CType(resources.GetObject("btnCopyPass.ImageIndex"), Integer)
        Me.btnCopyPass.ImageList = Me.imgTool
        Me.btnCopyPass.ImeMode = CType(resources.GetObject("btnCopyPass.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCopyPass.Location = CType(resources.GetObject("btnCopyPass.Location"), System.Drawing.Point)
        Me.btnCopyPass.Name = "btnCopyPass"
        Me.btnCopyPass.RightToLeft = CType(resources.GetObject("btnCopyPass.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCopyPass.Size = CType(resources.GetObject("btnCopyPass.Size"), System.Drawing.Size)
        Me.btnCopyPass.TabIndex = CType(resources.GetObject("btnCopyPass.TabIndex"), Integer)
        Me.btnCopyPass.Text = resources.GetString("btnCopyPass.Text")
        Me.btnCopyPass.TextAlign = CType(resources.GetObject("btnCopyPass.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCopyPass.Visible = CType(resources.GetObject("btnCopyPass.Visible"), Boolean)
        '
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleDescription = resources.GetString("cmdExit.AccessibleDescription")
        Me.cmdExit.AccessibleName = resources.GetString("cmdExit.AccessibleName")
        Me.cmdExit.Anchor = CType(resources.GetObject("cmdExit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Dock = CType(resources.GetObject("cmdExit.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdExit.Enabled = CType(resources.GetObject("cmdExit.Enabled"), Boolean)
        Me.cmdExit.FlatStyle = CType(resources.GetObject("cmdExit.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdExit.Font = CType(resources.GetObject("cmdExit.Font"), System.Drawing.Font)
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.ImageAlign = CType(resources.GetObject("cmdExit.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdExit.ImageIndex = CType(resources.GetObject("cmdExit.ImageIndex"), Integer)
        Me.cmdExit.ImeMode = CType(resources.GetObject("cmdExit.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdExit.Location = CType(resources.GetObject("cmdExit.Location"), System.Drawing.Point)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = CType(resources.GetObject("cmdExit.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmdExit.Size = CType(resources.GetObject("cmdExit.Size"), System.Drawing.Size)
        Me.cmdExit.TabIndex = CType(resources.GetObject("cmdExit.TabIndex"), Integer)
        Me.cmdExit.Text = resources.GetString("cmdExit.Text")
        Me.cmdExit.TextAlign = CType(resources.GetObject("cmdExit.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdExit.Visible = CType(resources.GetObject("cmdExit.Visible"), Boolean)
        '
        'btnCopyPassAndUpload
        '
        Me.btnCopyPassAndUpload.AccessibleDescription = resources.GetString("btnCopyPassAndUpload.AccessibleDescription")
        Me.btnCopyPassAndUpload.AccessibleName = resources.GetString("btnCopyPassAndUpload.AccessibleName")
        Me.btnCopyPassAndUpload.Anchor = CType(resources.GetObject("btnCopyPassAndUpload.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCopyPassAndUpload.BackgroundImage = CType(resources.GetObject("btnCopyPassAndUpload.BackgroundImage"), System.Drawing.Image)
        Me.btnCopyPassAndUpload.Dock = CType(resources.GetObject("btnCopyPassAndUpload.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCopyPassAndUpload.Enabled = CType(resources.GetObject("btnCopyPassAndUpload.Enabled"), Boolean)
        Me.btnCopyPassAndUpload.FlatStyle = CType(resources.GetObject("btnCopyPassAndUpload.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCopyPassAndUpload.Font = CType(resources.GetObject("btnCopyPassAndUpload.Font"), System.Drawing.Font)
        Me.btnCopyPassAndUpload.Image = CType(resources.GetObject("btnCopyPassAndUpload.Image"), System.Drawing.Image)
        Me.btnCopyPassAndUpload.ImageAlign = CType(resources.GetObject("btnCopyPassAndUpload.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCopyPassAndUpload.ImageIndex = CType(resources.GetObject("btnCopyPassAndUpload.ImageIndex"), Integer)
        Me.btnCopyPassAndUpload.ImageList = Me.imgTool
        Me.btnCopyPassAndUpload.ImeMode = CType(resources.GetObject("btnCopyPassAndUpload.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCopyPassAndUpload.Location = CType(resources.GetObject("btnCopyPassAndUpload.Location"), System.Drawing.Point)
        Me.btnCopyPassAndUpload.Name = "btnCopyPassAndUpload"
        Me.btnCopyPassAndUpload.RightToLeft = CType(resources.GetObject("btnCopyPassAndUpload.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCopyPassAndUpload.Size = CType(resources.GetObject("btnCopyPassAndUpload.Size"), System.Drawing.Size)
        Me.btnCopyPassAndUpload.TabIndex = CType(resources.GetObject("btnCopyPassAndUpload.TabIndex"), Integer)
        Me.btnCopyPassAndUpload.Text = resources.GetString("btnCopyPassAndUpload.Text")
        Me.btnCopyPassAndUpload.TextAlign = CType(resources.GetObject("btnCopyPassAndUpload.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCopyPassAndUpload.Visible = CType(resources.GetObject("btnCopyPassAndUpload.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Dock = CType(resources.GetObject("GroupBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox2.Enabled = CType(resources.GetObject("GroupBox2.Enabled"), Boolean)
        Me.GroupBox2.Font = CType(resources.GetObject("GroupBox2.Font"), System.Drawing.Font)
        Me.GroupBox2.ImeMode = CType(resources.GetObject("GroupBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox2.Location = CType(resources.GetObject("GroupBox2.Location"), System.Drawing.Point)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = CType(resources.GetObject("GroupBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox2.Size = CType(resources.GetObject("GroupBox2.Size"), System.Drawing.Size)
        Me.GroupBox2.TabIndex = CType(resources.GetObject("GroupBox2.TabIndex"), Integer)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = resources.GetString("GroupBox2.Text")
        Me.GroupBox2.Visible = CType(resources.GetObject("GroupBox2.Visible"), Boolean)
        '
        'lstSelectedUsers4Copy
        '
        Me.lstSelectedUsers4Copy.AccessibleDescription = resources.GetString("lstSelectedUsers4Copy.AccessibleDescription")
        Me.lstSelectedUsers4Copy.AccessibleName = resources.GetString("lstSelectedUsers4Copy.AccessibleName")
        Me.lstSelectedUsers4Copy.Anchor = CType(resources.GetObject("lstSelectedUsers4Copy.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstSelectedUsers4Copy.BackgroundImage = CType(resources.GetObject("lstSelectedUsers4Copy.BackgroundImage"), System.Drawing.Image)
        Me.lstSelectedUsers4Copy.ColumnWidth = CType(resources.GetObject("lstSelectedUsers4Copy.ColumnWidth"), Integer)
        Me.lstSelectedUsers4Copy.Dock = CType(resources.GetObject("lstSelectedUsers4Copy.Dock"), System.Windows.Forms.DockStyle)
        Me.lstSelectedUsers4Copy.Enabled = CType(resources.GetObject("lstSelectedUsers4Copy.Enabled"), Boolean)
        Me.lstSelectedUsers4Copy.Font = CType(resources.GetObject("lstSelectedUsers4Copy.Font"), System.Drawing.Font)
        Me.lstSelectedUsers4Copy.HorizontalExtent = CType(resources.GetObject("lstSelectedUsers4Copy.HorizontalExtent"), Integer)
        Me.lstSelectedUsers4Copy.HorizontalScrollbar = CType(resources.GetObject("lstSelectedUsers4Copy.HorizontalScrollbar"), Boolean)
        Me.lstSelectedUsers4Copy.ImeMode = CType(resources.GetObject("lstSelectedUsers4Copy.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstSelectedUsers4Copy.IntegralHeight = CType(resources.GetObject("lstSelectedUsers4Copy.IntegralHeight"), Boolean)
        Me.lstSelectedUsers4Copy.ItemHeight = CType(resources.GetObject("lstSelectedUsers4Copy.ItemHeight"), Integer)
        Me.lstSelectedUsers4Copy.Location = CType(resources.GetObject("lstSelectedUsers4Copy.Location"), System.Drawing.Point)
        Me.lstSelectedUsers4Copy.Name = "lstSelectedUsers4Copy"
        Me.lstSelectedUsers4Copy.RightToLeft = CType(resources.GetObject("lstSelectedUsers4Copy.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstSelectedUsers4Copy.ScrollAlwaysVisible = CType(resources.GetObject("lstSelectedUsers4Copy.ScrollAlwaysVisible"), Boolean)
        Me.lstSelectedUsers4Copy.Size = CType(resources.GetObject("lstSelectedUsers4Copy.Size"), System.Drawing.Size)
        Me.lstSelectedUsers4Copy.TabIndex = CType(resources.GetObject("lstSelectedUsers4Copy.TabIndex"), Integer)
        Me.lstSelectedUsers4Copy.Visible = CType(resources.GetObject("lstSelectedUsers4Copy.Visible"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'TimerStartSlow
        '
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        '
        'dfrmPrivilegeCopy
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.btnCopyPass)
        Me.Controls.Add(Me.btnAddOneUser4Copy)
        Me.Controls.Add(Me.btnDeleteOneUser4Copy)
        Me.Controls.Add(Me.cbof_Group)
        Me.Controls.Add(Me.lstOptionalUsers)
        Me.Controls.Add(Me.lstSelectedUsers)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnAddAllUsers)
        Me.Controls.Add(Me.btnAddOneUser)
        Me.Controls.Add(Me.btnDeleteOneUser)
        Me.Controls.Add(Me.btnDeleteAllUsers)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCopyPassAndUpload)
        Me.Controls.Add(Me.lstSelectedUsers4Copy)
        Me.Controls.Add(Me.Label4)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmPrivilegeCopy"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
