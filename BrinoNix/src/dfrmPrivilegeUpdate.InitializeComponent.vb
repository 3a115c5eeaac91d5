Partial Public Class dfrmPrivilegeUpdate
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmPrivilegeUpdate))
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnAddAllDoors = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.lstSelectedDoors = New System.Windows.Forms.ListBox
        Me.lstOptionalDoors = New System.Windows.Forms.ListBox
        Me.btnAddOneDoor = New System.Windows.Forms.Button
        Me.btnDeleteOneDoor = New System.Windows.Forms.Button
        Me.btnDeleteAllDoors = New System.Windows.Forms.Button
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
        Me.btnAddPass = New System.Windows.Forms.Button
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDeletePass = New System.Windows.Forms.Button
        Me.cbof_ControlSegID = New System.Windows.Forms.ComboBox
        Me.lblControlTimeSeg = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.btnClearPrivilege = New System.Windows.Forms.Button
        Me.btnAddPassAndUpload = New System.Windows.Forms.Button
        Me.btnDeletePassAndUpload = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnCopyPrivilege = New System.Windows.Forms.Button
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        Me.lblFind = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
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
        'btnAddAllDoors
        '
        Me.btnAddAllDoors.AccessibleDescription = resources.GetString("btnAddAllDoors.AccessibleDescription")
        Me.btnAddAllDoors.AccessibleName = resources.GetString("btnAddAllDoors.AccessibleName")
        Me.btnAddAllDoors.Anchor = CType(resources.GetObject("btnAddAllDoors.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddAllDoors.BackgroundImage = CType(resources.GetObject("btnAddAllDoors.BackgroundImage"), System.Drawing.Image)
        Me.btnAddAllDoors.Dock = CType(resources.GetObject("btnAddAllDoors.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddAllDoors.Enabled = CType(resources.GetObject("btnAddAllDoors.Enabled"), Boolean)
        Me.btnAddAllDoors.FlatStyle = CType(resources.GetObject("btnAddAllDoors.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddAllDoors.Font = CType(resources.GetObject("btnAddAllDoors.Font"), System.Drawing.Font)
        Me.btnAddAllDoors.Image = CType(resources.GetObject("btnAddAllDoors.Image"), System.Drawing.Image)
        Me.btnAddAllDoors.ImageAlign = CType(resources.GetObject("btnAddAllDoors.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllDoors.ImageIndex = CType(resources.GetObject("btnAddAllDoors.ImageIndex"), Integer)
        Me.btnAddAllDoors.ImeMode = CType(resources.GetObject("btnAddAllDoors.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddAllDoors.Location = CType(resources.GetObject("btnAddAllDoors.Location"), System.Drawing.Point)
        Me.btnAddAllDoors.Name = "btnAddAllDoors"
        Me.btnAddAllDoors.RightToLeft = CType(resources.GetObject("btnAddAllDoors.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddAllDoors.Size = CType(resources.GetObject("btnAddAllDoors.Size"), System.Drawing.Size)
        Me.btnAddAllDoors.TabIndex = CType(resources.GetObject("btnAddAllDoors.TabIndex"), Integer)
        Me.btnAddAllDoors.Text = resources.GetString("btnAddAllDoors.Text")
        Me.btnAddAllDoors.TextAlign = CType(resources.GetObject("btnAddAllDoors.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllDoors.Visible = CType(resources.GetObject("btnAddAllDoors.Visible"), Boolean)
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = resources.GetString("Label10.AccessibleDescription")
        Me.Label10.AccessibleName = resources.GetString("Label10.AccessibleName")
        Me.Label10.Anchor = CType(resources.GetObject("Label10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = CType(resources.GetObject("Label10.AutoSize"), Boolean)
        Me.Label10.Dock = CType(resources.GetObject("Label10.Dock"), System.Windows.Forms.DockStyle)
        Me.Label10.Enabled = CType(resources.GetObject("Label10.Enabled"), Boolean)
        Me.Label10.Font = CType(resources.GetObject("Label10.Font"), System.Drawing.Font)
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.ImageAlign = CType(resources.GetObject("Label10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label10.ImageIndex = CType(resources.GetObject("Label10.ImageIndex"), Integer)
        Me.Label10.ImeMode = CType(resources.GetObject("Label10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.Point)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = CType(resources.GetObject("Label10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label10.Size = CType(resources.GetObject("Label10.Size"), System.Drawing.Size)
        Me.Label10.TabIndex = CType(resources.GetObject("Label10.TabIndex"), Integer)
        Me.Label10.Text = resources.GetString("Label10.Text")
        Me.Label10.TextAlign = CType(resources.GetObject("Label10.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label10.Visible = CType(resources.GetObject("Label10.Visible"), Boolean)
        '
        'lstSelectedDoors
        '
        Me.lstSelectedDoors.AccessibleDescription = resources.GetString("lstSelectedDoors.AccessibleDescription")
        Me.lstSelectedDoors.AccessibleName = resources.GetString("lstSelectedDoors.AccessibleName")
        Me.lstSelectedDoors.Anchor = CType(resources.GetObject("lstSelectedDoors.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstSelectedDoors.BackgroundImage = CType(resources.GetObject("lstSelectedDoors.BackgroundImage"), System.Drawing.Image)
        Me.lstSelectedDoors.ColumnWidth = CType(resources.GetObject("lstSelectedDoors.ColumnWidth"), Integer)
        Me.lstSelectedDoors.Dock = CType(resources.GetObject("lstSelectedDoors.Dock"), System.Windows.Forms.DockStyle)
        Me.lstSelectedDoors.Enabled = CType(resources.GetObject("lstSelectedDoors.Enabled"), Boolean)
        Me.lstSelectedDoors.Font = CType(resources.GetObject("lstSelectedDoors.Font"), System.Drawing.Font)
        Me.lstSelectedDoors.HorizontalExtent = CType(resources.GetObject("lstSelectedDoors.HorizontalExtent"), Integer)
        Me.lstSelectedDoors.HorizontalScrollbar = CType(resources.GetObject("lstSelectedDoors.HorizontalScrollbar"), Boolean)
        Me.lstSelectedDoors.ImeMode = CType(resources.GetObject("lstSelectedDoors.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstSelectedDoors.IntegralHeight = CType(resources.GetObject("lstSelectedDoors.IntegralHeight"), Boolean)
        Me.lstSelectedDoors.ItemHeight = CType(resources.GetObject("lstSelectedDoors.ItemHeight"), Integer)
        Me.lstSelectedDoors.Location = CType(resources.GetObject("lstSelectedDoors.Location"), System.Drawing.Point)
        Me.lstSelectedDoors.Name = "lstSelectedDoors"
        Me.lstSelectedDoors.RightToLeft = CType(resources.GetObject("lstSelectedDoors.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstSelectedDoors.ScrollAlwaysVisible = CType(resources.GetObject("lstSelectedDoors.ScrollAlwaysVisible"), Boolean)
        Me.lstSelectedDoors.Size = CType(resources.GetObject("lstSelectedDoors.Size"), System.Drawing.Size)
        Me.lstSelectedDoors.TabIndex = CType(resources.GetObject("lstSelectedDoors.TabIndex"), Integer)
        Me.lstSelectedDoors.Visible = CType(resources.GetObject("lstSelectedDoors.Visible"), Boolean)
        '
        'lstOptionalDoors
        '
        Me.lstOptionalDoors.AccessibleDescription = resources.GetString("lstOptionalDoors.AccessibleDescription")
        Me.lstOptionalDoors.AccessibleName = resources.GetString("lstOptionalDoors.AccessibleName")
        Me.lstOptionalDoors.Anchor = CType(resources.GetObject("lstOptionalDoors.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstOptionalDoors.BackgroundImage = CType(resources.GetObject("lstOptionalDoors.BackgroundImage"), System.Drawing.Image)
        Me.lstOptionalDoors.ColumnWidth = CType(resources.GetObject("lstOptionalDoors.ColumnWidth"), Integer)
        Me.lstOptionalDoors.Dock = CType(resources.GetObject("lstOptionalDoors.Dock"), System.Windows.Forms.DockStyle)
        Me.lstOptionalDoors.Enabled = CType(resources.GetObject("lstOptionalDoors.Enabled"), Boolean)
        Me.lstOptionalDoors.Font = CType(resources.GetObject("lstOptionalDoors.Font"), System.Drawing.Font)
        Me.lstOptionalDoors.HorizontalExtent = CType(resources.GetObject("lstOptionalDoors.HorizontalExtent"), Integer)
        Me.lstOptionalDoors.HorizontalScrollbar = CType(resources.GetObject("lstOptionalDoors.HorizontalScrollbar"), Boolean)
        Me.lstOptionalDoors.ImeMode = CType(resources.GetObject("lstOptionalDoors.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstOptionalDoors.IntegralHeight = CType(resources.GetObject("lstOptionalDoors.IntegralHeight"), Boolean)
        Me.lstOptionalDoors.ItemHeight = CType(resources.GetObject("lstOptionalDoors.ItemHeight"), Integer)
        Me.lstOptionalDoors.Location = CType(resources.GetObject("lstOptionalDoors.Location"), System.Drawing.Point)
        Me.lstOptionalDoors.Name = "lstOptionalDoors"
        Me.lstOptionalDoors.RightToLeft = CType(resources.GetObject("lstOptionalDoors.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstOptionalDoors.ScrollAlwaysVisible = CType(resources.GetObject("lstOptionalDoors.ScrollAlwaysVisible"), Boolean)
        Me.lstOptionalDoors.Size = CType(resources.GetObject("lstOptionalDoors.Size"), System.Drawing.Size)
        Me.lstOptionalDoors.TabIndex = CType(resources.GetObject("lstOptionalDoors.TabIndex"), Integer)
        Me.lstOptionalDoors.Visible = CType(resources.GetObject("lstOptionalDoors.Visible"), Boolean)
        '
        'btnAddOneDoor
        '
        Me.btnAddOneDoor.AccessibleDescription = resources.GetString("btnAddOneDoor.AccessibleDescription")
        Me.btnAddOneDoor.AccessibleName = resources.GetString("btnAddOneDoor.AccessibleName")
        Me.btnAddOneDoor.Anchor = CType(resources.GetObject("btnAddOneDoor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddOneDoor.BackgroundImage = CType(resources.GetObject("btnAddOneDoor.BackgroundImage"), System.Drawing.Image)
        Me.btnAddOneDoor.Dock = CType(resources.GetObject("btnAddOneDoor.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddOneDoor.Enabled = CType(resources.GetObject("btnAddOneDoor.Enabled"), Boolean)
        Me.btnAddOneDoor.FlatStyle = CType(resources.GetObject("btnAddOneDoor.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddOneDoor.Font = CType(resources.GetObject("btnAddOneDoor.Font"), System.Drawing.Font)
        Me.btnAddOneDoor.Image = CType(resources.GetObject("btnAddOneDoor.Image"), System.Drawing.Image)
        Me.btnAddOneDoor.ImageAlign = CType(resources.GetObject("btnAddOneDoor.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneDoor.ImageIndex = CType(resources.GetObject("btnAddOneDoor.ImageIndex"), Integer)
        Me.btnAddOneDoor.ImeMode = CType(resources.GetObject("btnAddOneDoor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddOneDoor.Location = CType(resources.GetObject("btnAddOneDoor.Location"), System.Drawing.Point)
        Me.btnAddOneDoor.Name = "btnAddOneDoor"
        Me.btnAddOneDoor.RightToLeft = CType(resources.GetObject("btnAddOneDoor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddOneDoor.Size = CType(resources.GetObject("btnAddOneDoor.Size"), System.Drawing.Size)
        Me.btnAddOneDoor.TabIndex = CType(resources.GetObject("btnAddOneDoor.TabIndex"), Integer)
        Me.btnAddOneDoor.Text = resources.GetString("btnAddOneDoor.Text")
        Me.btnAddOneDoor.TextAlign = CType(resources.GetObject("btnAddOneDoor.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneDoor.Visible = CType(resources.GetObject("btnAddOneDoor.Visible"), Boolean)
        '
        'btnDeleteOneDoor
        '
        Me.btnDeleteOneDoor.AccessibleDescription = resources.GetString("btnDeleteOneDoor.AccessibleDescription")
        Me.btnDeleteOneDoor.AccessibleName = resources.GetString("btnDeleteOneDoor.AccessibleName")
        Me.btnDeleteOneDoor.Anchor = CType(resources.GetObject("btnDeleteOneDoor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteOneDoor.BackgroundImage = CType(resources.GetObject("btnDeleteOneDoor.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteOneDoor.Dock = CType(resources.GetObject("btnDeleteOneDoor.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteOneDoor.Enabled = CType(resources.GetObject("btnDeleteOneDoor.Enabled"), Boolean)
        Me.btnDeleteOneDoor.FlatStyle = CType(resources.GetObject("btnDeleteOneDoor.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteOneDoor.Font = CType(resources.GetObject("btnDeleteOneDoor.Font"), System.Drawing.Font)
        Me.btnDeleteOneDoor.Image = CType(resources.GetObject("btnDeleteOneDoor.Image"), System.Drawing.Image)
        Me.btnDeleteOneDoor.ImageAlign = CType(resources.GetObject("btnDeleteOneDoor.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneDoor.ImageIndex = CType(resources.GetObject("btnDeleteOneDoor.ImageIndex"), Integer)
        Me.btnDeleteOneDoor.ImeMode = CType(resources.GetObject("btnDeleteOneDoor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteOneDoor.Location = CType(resources.GetObject("btnDeleteOneDoor.Location"), System.Drawing.Point)
        Me.btnDeleteOneDoor.Name = "btnDeleteOneDoor"
        Me.btnDeleteOneDoor.RightToLeft = CType(resources.GetObject("btnDeleteOneDoor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteOneDoor.Size = CType(resources.GetObject("btnDeleteOneDoor.Size"), System.Drawing.Size)
        Me.btnDeleteOneDoor.TabIndex = CType(resources.GetObject("btnDeleteOneDoor.TabIndex"), Integer)
        Me.btnDeleteOneDoor.Text = resources.GetString("btnDeleteOneDoor.Text")
        Me.btnDeleteOneDoor.TextAlign = CType(resources.GetObject("btnDeleteOneDoor.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneDoor.Visible = CType(resources.GetObject("btnDeleteOneDoor.Visible"), Boolean)
        '
        'btnDeleteAllDoors
        '
        Me.btnDeleteAllDoors.AccessibleDescription = resources.GetString("btnDeleteAllDoors.AccessibleDescription")
        Me.btnDeleteAllDoors.AccessibleName = resources.GetString("btnDeleteAllDoors.AccessibleName")
        Me.btnDeleteAllDoors.Anchor = CType(resources.GetObject("btnDeleteAllDoors.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAllDoors.BackgroundImage = CType(resources.GetObject("btnDeleteAllDoors.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteAllDoors.Dock = CType(resources.GetObject("btnDeleteAllDoors.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteAllDoors.Enabled = CType(resources.GetObject("btnDeleteAllDoors.Enabled"), Boolean)
        Me.btnDeleteAllDoors.FlatStyle = CType(resources.GetObject("btnDeleteAllDoors.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteAllDoors.Font = CType(resources.GetObject("btnDeleteAllDoors.Font"), System.Drawing.Font)
        Me.btnDeleteAllDoors.Image = CType(resources.GetObject("btnDeleteAllDoors.Image"), System.Drawing.Image)
        Me.btnDeleteAllDoors.ImageAlign = CType(resources.GetObject("btnDeleteAllDoors.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllDoors.ImageIndex = CType(resources.GetObject("btnDeleteAllDoors.ImageIndex"), Integer)
        Me.btnDeleteAllDoors.ImeMode = CType(resources.GetObject("btnDeleteAllDoors.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteAllDoors.Location = CType(resources.GetObject("btnDeleteAllDoors.Location"), System.Drawing.Point)
        Me.btnDeleteAllDoors.Name = "btnDeleteAllDoors"
        Me.btnDeleteAllDoors.RightToLeft = CType(resources.GetObject("btnDeleteAllDoors.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteAllDoors.Size = CType(resources.GetObject("btnDeleteAllDoors.Size"), System.Drawing.Size)
        Me.btnDeleteAllDoors.TabIndex = CType(resources.GetObject("btnDeleteAllDoors.TabIndex"), Integer)
        Me.btnDeleteAllDoors.Text = resources.GetString("btnDeleteAllDoors.Text")
        Me.btnDeleteAllDoors.TextAlign = CType(resources.GetObject("btnDeleteAllDoors.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllDoors.Visible = CType(resources.GetObject("btnDeleteAllDoors.Visible"), Boolean)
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
        'btnAddPass
        '
        Me.btnAddPass.AccessibleDescription = resources.GetString("btnAddPass.AccessibleDescription")
        Me.btnAddPass.AccessibleName = resources.GetString("btnAddPass.AccessibleName")
        Me.btnAddPass.Anchor = CType(resources.GetObject("btnAddPass.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddPass.BackgroundImage = CType(resources.GetObject("btnAddPass.BackgroundImage"), System.Drawing.Image)
        Me.btnAddPass.Dock = CType(resources.GetObject("btnAddPass.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddPass.Enabled = CType(resources.GetObject("btnAddPass.Enabled"), Boolean)
        Me.btnAddPass.FlatStyle = CType(resources.GetObject("btnAddPass.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddPass.Font = CType(resources.GetObject("btnAddPass.Font"), System.Drawing.Font)
        Me.btnAddPass.Image = CType(resources.GetObject("btnAddPass.Image"), System.Drawing.Image)
        Me.btnAddPass.ImageAlign = CType(resources.GetObject("btnAddPass.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddPass.ImageIndex = CType(resources.GetObject("btnAddPass.ImageIndex"), Integer)
        Me.btnAddPass.ImageList = Me.imgTool
        Me.btnAddPass.ImeMode = CType(resources.GetObject("btnAddPass.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddPass.Location = CType(resources.GetObject("btnAddPass.Location"), System.Drawing.Point)
        Me.btnAddPass.Name = "btnAddPass"
        Me.btnAddPass.RightToLeft = CType(resources.GetObject("btnAddPass.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddPass.Size = CType(resources.GetObject("btnAddPass.Size"), System.Drawing.Size)
        Me.btnAddPass.TabIndex = CType(resources.GetObject("btnAddPass.TabIndex"), Integer)
        Me.btnAddPass.Text = resources.GetString("btnAddPass.Text")
        Me.btnAddPass.TextAlign = CType(resources.GetObject("btnAddPass.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddPass.Visible = CType(resources.GetObject("btnAddPass.Visible"), Boolean)
        '
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnDeletePass
        '
        Me.btnDeletePass.AccessibleDescription = resources.GetString("btnDeletePass.AccessibleDescription")
        Me.btnDeletePass.AccessibleName = resources.GetString("btnDeletePass.AccessibleName")
        Me.btnDeletePass.Anchor = CType(resources.GetObject("btnDeletePass.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeletePass.BackgroundImage = CType(resources.GetObject("btnDeletePass.BackgroundImage"), System.Drawing.Image)
        Me.btnDeletePass.Dock = CType(resources.GetObject("btnDeletePass.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeletePass.Enabled = CType(resources.GetObject("btnDeletePass.Enabled"), Boolean)
        Me.btnDeletePass.FlatStyle = CType(resources.GetObject("btnDeletePass.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeletePass.Font = CType(resources.GetObject("btnDeletePass.Font"), System.Drawing.Font)
        Me.btnDeletePass.Image = CType(resources.GetObject("btnDeletePass.Image"), System.Drawing.Image)
        Me.btnDeletePass.ImageAlign = CType(resources.GetObject("btnDeletePass.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeletePass.ImageIndex = CType(resources.GetObject("btnDeletePass.ImageIndex"), Integer)
        Me.btnDeletePass.ImageList = Me.imgTool
        Me.btnDeletePass.ImeMode = CType(resources.GetObject("btnDeletePass.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeletePass.Location = CType(resources.GetObject("btnDeletePass.Location"), System.Drawing.Point)
        Me.btnDeletePass.Name = "btnDeletePass"
        Me.btnDeletePass.RightToLeft = CType(resources.GetObject("btnDeletePass.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeletePass.Size = CType(resources.GetObject("btnDeletePass.Size"), System.Drawing.Size)
        Me.btnDeletePass.TabIndex = CType(resources.GetObject("btnDeletePass.TabIndex"), Integer)
        Me.btnDeletePass.Text = resources.GetString("btnDeletePass.Text")
        Me.btnDeletePass.TextAlign = CType(resources.GetObject("btnDeletePass.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeletePass.Visible = CType(resources.GetObject("btnDeletePass.Visible"), Boolean)
        '
        'cbof_ControlSegID
        '
        Me.cbof_ControlSegID.AccessibleDescription = resources.GetString("cbof_ControlSegID.AccessibleDescription")
        Me.cbof_ControlSegID.AccessibleName = resources.GetString("cbof_ControlSegID.AccessibleName")
        Me.cbof_ControlSegID.Anchor = CType(resources.GetObject("cbof_ControlSegID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_ControlSegID.BackgroundImage = CType(resources.GetObject("cbof_ControlSegID.BackgroundImage"), System.Drawing.Image)
        Me.cbof_ControlSegID.Dock = CType(resources.GetObject("cbof_ControlSegID.Dock"), System.Windows.Forms.DockStyle)
        Me.cbof_ControlSegID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof_ControlSegID.Enabled = CType(resources.GetObject("cbof_ControlSegID.Enabled"), Boolean)
        Me.cbof_ControlSegID.Font = CType(resources.GetObject("cbof_ControlSegID.Font"), System.Drawing.Font)
        Me.cbof_ControlSegID.ImeMode = CType(resources.GetObject("cbof_ControlSegID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbof_ControlSegID.IntegralHeight = CType(resources.GetObject("cbof_ControlSegID.IntegralHeight"), Boolean)
        Me.cbof_ControlSegID.ItemHeight = CType(resources.GetObject("cbof_ControlSegID.ItemHeight"), Integer)
        Me.cbof_ControlSegID.Location = CType(resources.GetObject("cbof_ControlSegID.Location"), System.Drawing.Point)
        Me.cbof_ControlSegID.MaxDropDownItems = CType(resources.GetObject("cbof_ControlSegID.MaxDropDownItems"), Integer)
        Me.cbof_ControlSegID.MaxLength = CType(resources.GetObject("cbof_ControlSegID.MaxLength"), Integer)
        Me.cbof_ControlSegID.Name = "cbof_ControlSegID"
        Me.cbof_ControlSegID.RightToLeft = CType(resources.GetObject("cbof_ControlSegID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cbof_ControlSegID.Size = CType(resources.GetObject("cbof_ControlSegID.Size"), System.Drawing.Size)
        Me.cbof_ControlSegID.TabIndex = CType(resources.GetObject("cbof_ControlSegID.TabIndex"), Integer)
        Me.cbof_ControlSegID.Text = resources.GetString("cbof_ControlSegID.Text")
        Me.cbof_ControlSegID.Visible = CType(resources.GetObject("cbof_ControlSegID.Visible"), Boolean)
        '
        'lblControlTimeSeg
        '
        Me.lblControlTimeSeg.AccessibleDescription = resources.GetString("lblControlTimeSeg.AccessibleDescription")
        Me.lblControlTimeSeg.AccessibleName = resources.GetString("lblControlTimeSeg.AccessibleName")
        Me.lblControlTimeSeg.Anchor = CType(resources.GetObject("lblControlTimeSeg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblControlTimeSeg.AutoSize = CType(resources.GetObject("lblControlTimeSeg.AutoSize"), Boolean)
        Me.lblControlTimeSeg.Dock = CType(resources.GetObject("lblControlTimeSeg.Dock"), System.Windows.Forms.DockStyle)
        Me.lblControlTimeSeg.Enabled = CType(resources.GetObject("lblControlTimeSeg.Enabled"), Boolean)
        Me.lblControlTimeSeg.Font = CType(resources.GetObject("lblControlTimeSeg.Font"), System.Drawing.Font)
        Me.lblControlTimeSeg.Image = CType(resources.GetObject("lblControlTimeSeg.Image"), System.Drawing.Image)
        Me.lblControlTimeSeg.ImageAlign = CType(resources.GetObject("lblControlTimeSeg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblControlTimeSeg.ImageIndex = CType(resources.GetObject("lblControlTimeSeg.ImageIndex"), Integer)
        Me.lblControlTimeSeg.ImeMode = CType(resources.GetObject("lblControlTimeSeg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblControlTimeSeg.Location = CType(resources.GetObject("lblControlTimeSeg.Location"), System.Drawing.Point)
        Me.lblControlTimeSeg.Name = "lblControlTimeSeg"
        Me.lblControlTimeSeg.RightToLeft = CType(resources.GetObject("lblControlTimeSeg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblControlTimeSeg.Size = CType(resources.GetObject("lblControlTimeSeg.Size"), System.Drawing.Size)
        Me.lblControlTimeSeg.TabIndex = CType(resources.GetObject("lblControlTimeSeg.TabIndex"), Integer)
        Me.lblControlTimeSeg.Text = resources.GetString("lblControlTimeSeg.Text")
        Me.lblControlTimeSeg.TextAlign = CType(resources.GetObject("lblControlTimeSeg.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblControlTimeSeg.Visible = CType(resources.GetObject("lblControlTimeSeg.Visible"), Boolean)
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
        'btnClearPrivilege
        '
        Me.btnClearPrivilege.AccessibleDescription = resources.GetString("btnClearPrivilege.AccessibleDescription")
        Me.btnClearPrivilege.AccessibleName = resources.GetString("btnClearPrivilege.AccessibleName")
        Me.btnClearPrivilege.Anchor = CType(resources.GetObject("btnClearPrivilege.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClearPrivilege.BackgroundImage = CType(resources.GetObject("btnClearPrivilege.BackgroundImage"), System.Drawing.Image)
        Me.btnClearPrivilege.Dock = CType(resources.GetObject("btnClearPrivilege.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClearPrivilege.Enabled = CType(resources.GetObject("btnClearPrivilege.Enabled"), Boolean)
        Me.btnClearPrivilege.FlatStyle = CType(resources.GetObject("btnClearPrivilege.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClearPrivilege.Font = CType(resources.GetObject("btnClearPrivilege.Font"), System.Drawing.Font)
        Me.btnClearPrivilege.Image = CType(resources.GetObject("btnClearPrivilege.Image"), System.Drawing.Image)
        Me.btnClearPrivilege.ImageAlign = CType(resources.GetObject("btnClearPrivilege.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClearPrivilege.ImageIndex = CType(resources.GetObject("btnClearPrivilege.ImageIndex"), Integer)
        Me.btnClearPrivilege.ImageList = Me.imgTool
        Me.btnClearPrivilege.ImeMode = CType(resources.GetObject("btnClearPrivilege.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClearPrivilege.Location = CType(resources.GetObject("btnClearPrivilege.Location"), System.Drawing.Point)
        Me.btnClearPrivilege.Name = "btnClearPrivilege"
        Me.btnClearPrivilege.RightToLeft = CType(resources.GetObject("btnClearPrivilege.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClearPrivilege.Size = CType(resources.GetObject("btnClearPrivilege.Size"), System.Drawing.Size)
        Me.btnClearPrivilege.TabIndex = CType(resources.GetObject("btnClearPrivilege.TabIndex"), Integer)
        Me.btnClearPrivilege.Text = resources.GetString("btnClearPrivilege.Text")
        Me.btnClearPrivilege.TextAlign = CType(resources.GetObject("btnClearPrivilege.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClearPrivilege.Visible = CType(resources.GetObject("btnClearPrivilege.Visible"), Boolean)
        '
        'btnAddPassAndUpload
        '
        Me.btnAddPassAndUpload.AccessibleDescription = resources.GetString("btnAddPassAndUpload.AccessibleDescription")
        Me.btnAddPassAndUpload.AccessibleName = resources.GetString("btnAddPassAndUpload.AccessibleName")
        Me.btnAddPassAndUpload.Anchor = CType(resources.GetObject("btnAddPassAndUpload.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddPassAndUpload.BackgroundImage = CType(resources.GetObject("btnAddPassAndUpload.BackgroundImage"), System.Drawing.Image)
        Me.btnAddPassAndUpload.Dock = CType(resources.GetObject("btnAddPassAndUpload.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddPassAndUpload.Enabled = CType(resources.GetObject("btnAddPassAndUpload.Enabled"), Boolean)
        Me.btnAddPassAndUpload.FlatStyle = CType(resources.GetObject("btnAddPassAndUpload.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddPassAndUpload.Font = CType(resources.GetObject("btnAddPassAndUpload.Font"), System.Drawing.Font)
        Me.btnAddPassAndUpload.Image = CType(resources.GetObject("btnAddPassAndUpload.Image"), System.Drawing.Image)
        Me.btnAddPassAndUpload.ImageAlign = CType(resources.GetObject("btnAddPassAndUpload.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddPassAndUpload.ImageIndex = CType(resources.GetObject("btnAddPassAndUpload.ImageIndex"), Integer)
        Me.btnAddPassAndUpload.ImageList = Me.imgTool
        Me.btnAddPassAndUpload.ImeMode = CType(resources.GetObject("btnAddPassAndUpload.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddPassAndUpload.Location = CType(resources.GetObject("btnAddPassAndUpload.Location"), System.Drawing.Point)
        Me.btnAddPassAndUpload.Name = "btnAddPassAndUpload"
        Me.btnAddPassAndUpload.RightToLeft = CType(resources.GetObject("btnAddPassAndUpload.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddPassAndUpload.Size = CType(resources.GetObject("btnAddPassAndUpload.Size"), System.Drawing.Size)
        Me.btnAddPassAndUpload.TabIndex = CType(resources.GetObject("btnAddPassAndUpload.TabIndex"), Integer)
        Me.btnAddPassAndUpload.Text = resources.GetString("btnAddPassAndUpload.Text")
        Me.btnAddPassAndUpload.TextAlign = CType(resources.GetObject("btnAddPassAndUpload.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddPassAndUpload.Visible = CType(resources.GetObject("btnAddPassAndUpload.Visible"), Boolean)
        '
        'btnDeletePassAndUpload
        '
        Me.btnDeletePassAndUpload.AccessibleDescription = resources.GetString("btnDeletePassAndUpload.AccessibleDescription")
        Me.btnDeletePassAndUpload.AccessibleName = resources.GetString("btnDeletePassAndUpload.AccessibleName")
        Me.btnDeletePassAndUpload.Anchor = CType(resources.GetObject("btnDeletePassAndUpload.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeletePassAndUpload.BackgroundImage = CType(resources.GetObject("btnDeletePassAndUpload.BackgroundImage"), System.Drawing.Image)
        Me.btnDeletePassAndUpload.Dock = CType(resources.GetObject("btnDeletePassAndUpload.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeletePassAndUpload.Enabled = CType(resources.GetObject("btnDeletePassAndUpload.Enabled"), Boolean)
        Me.btnDeletePassAndUpload.FlatStyle = CType(resources.GetObject("btnDeletePassAndUpload.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeletePassAndUpload.Font = CType(resources.GetObject("btnDeletePassAndUpload.Font"), System.Drawing.Font)
        Me.btnDeletePassAndUpload.Image = CType(resources.GetObject("btnDeletePassAndUpload.Image"), System.Drawing.Image)
        Me.btnDeletePassAndUpload.ImageAlign = CType(resources.GetObject("btnDeletePassAndUpload.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeletePassAndUpload.ImageIndex = CType(resources.GetObject("btnDeletePassAndUpload.ImageIndex"), Integer)
        Me.btnDeletePassAndUpload.ImageList = Me.imgTool
        Me.btnDeletePassAndUpload.ImeMode = CType(resources.GetObject("btnDeletePassAndUpload.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeletePassAndUpload.Location = CType(resources.GetObject("btnDeletePassAndUpload.Location"), System.Drawing.Point)
        Me.btnDeletePassAndUpload.Name = "btnDeletePassAndUpload"
        Me.btnDeletePassAndUpload.RightToLeft = CType(resources.GetObject("btnDeletePassAndUpload.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeletePassAndUpload.Size = CType(resources.GetObject("btnDeletePassAndUpload.Size"), System.Drawing.Size)
        Me.btnDeletePassAndUpload.TabIndex = CType(resources.GetObject("btnDeletePassAndUpload.TabIndex"), Integer)
        Me.btnDeletePassAndUpload.Text = resources.GetString("btnDeletePassAndUpload.Text")
        Me.btnDeletePassAndUpload.TextAlign = CType(resources.GetObject("btnDeletePassAndUpload.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeletePassAndUpload.Visible = CType(resources.GetObject("btnDeletePassAndUpload.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.btnAddPassAndUpload)
        Me.GroupBox1.Controls.Add(Me.btnDeletePassAndUpload)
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
        'btnCopyPrivilege
        '
        Me.btnCopyPrivilege.AccessibleDescription = resources.GetString("btnCopyPrivilege.AccessibleDescription")
        Me.btnCopyPrivilege.AccessibleName = resources.GetString("btnCopyPrivilege.AccessibleName")
        Me.btnCopyPrivilege.Anchor = CType(resources.GetObject("btnCopyPrivilege.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCopyPrivilege.BackgroundImage = CType(resources.GetObject("btnCopyPrivilege.BackgroundImage"), System.Drawing.Image)
        Me.btnCopyPrivilege.Dock = CType(resources.GetObject("btnCopyPrivilege.Dock"), System.Windows.Forms.DockStyle)
        Me.btnCopyPrivilege.Enabled = CType(resources.GetObject("btnCopyPrivilege.Enabled"), Boolean)
        Me.btnCopyPrivilege.FlatStyle = CType(resources.GetObject("btnCopyPrivilege.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnCopyPrivilege.Font = CType(resources.GetObject("btnCopyPrivilege.Font"), System.Drawing.Font)
        Me.btnCopyPrivilege.Image = CType(resources.GetObject("btnCopyPrivilege.Image"), System.Drawing.Image)
        Me.btnCopyPrivilege.ImageAlign = CType(resources.GetObject("btnCopyPrivilege.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnCopyPrivilege.ImageIndex = CType(resources.GetObject("btnCopyPrivilege.ImageIndex"), Integer)
        Me.btnCopyPrivilege.ImeMode = CType(resources.GetObject("btnCopyPrivilege.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnCopyPrivilege.Location = CType(resources.GetObject("btnCopyPrivilege.Location"), System.Drawing.Point)
        Me.btnCopyPrivilege.Name = "btnCopyPrivilege"
        Me.btnCopyPrivilege.RightToLeft = CType(resources.GetObject("btnCopyPrivilege.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnCopyPrivilege.Size = CType(resources.GetObject("btnCopyPrivilege.Size"), System.Drawing.Size)
        Me.btnCopyPrivilege.TabIndex = CType(resources.GetObject("btnCopyPrivilege.TabIndex"), Integer)
        Me.btnCopyPrivilege.Text = resources.GetString("btnCopyPrivilege.Text")
        Me.btnCopyPrivilege.TextAlign = CType(resources.GetObject("btnCopyPrivilege.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnCopyPrivilege.Visible = CType(resources.GetObject("btnCopyPrivilege.Visible"), Boolean)
        '
        'TimerStartSlow
        '
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        '
        'lblFind
        '
        Me.lblFind.AccessibleDescription = resources.GetString("lblFind.AccessibleDescription")
        Me.lblFind.AccessibleName = resources.GetString("lblFind.AccessibleName")
        Me.lblFind.Anchor = CType(resources.GetObject("lblFind.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFind.AutoSize = CType(resources.GetObject("lblFind.AutoSize"), Boolean)
        Me.lblFind.BackColor = System.Drawing.Color.White
        Me.lblFind.Dock = CType(resources.GetObject("lblFind.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFind.Enabled = CType(resources.GetObject("lblFind.Enabled"), Boolean)
        Me.lblFind.Font = CType(resources.GetObject("lblFind.Font"), System.Drawing.Font)
        Me.lblFind.ForeColor = System.Drawing.Color.Black
        Me.lblFind.Image = CType(resources.GetObject("lblFind.Image"), System.Drawing.Image)
        Me.lblFind.ImageAlign = CType(resources.GetObject("lblFind.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFind.ImageIndex = CType(resources.GetObject("lblFind.ImageIndex"), Integer)
        Me.lblFind.ImeMode = CType(resources.GetObject("lblFind.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFind.Location = CType(resources.GetObject("lblFind.Location"), System.Drawing.Point)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.RightToLeft = CType(resources.GetObject("lblFind.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFind.Size = CType(resources.GetObject("lblFind.Size"), System.Drawing.Size)
        Me.lblFind.TabIndex = CType(resources.GetObject("lblFind.TabIndex"), Integer)
        Me.lblFind.Text = resources.GetString("lblFind.Text")
        Me.lblFind.TextAlign = CType(resources.GetObject("lblFind.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFind.Visible = CType(resources.GetObject("lblFind.Visible"), Boolean)
        '
        'dfrmPrivilegeUpdate
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.lblFind)
        Me.Controls.Add(Me.btnCopyPrivilege)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cbof_ControlSegID)
        Me.Controls.Add(Me.lblControlTimeSeg)
        Me.Controls.Add(Me.btnAddPass)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnAddAllDoors)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lstSelectedDoors)
        Me.Controls.Add(Me.lstOptionalDoors)
        Me.Controls.Add(Me.btnAddOneDoor)
        Me.Controls.Add(Me.btnDeleteOneDoor)
        Me.Controls.Add(Me.btnDeleteAllDoors)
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
        Me.Controls.Add(Me.btnDeletePass)
        Me.Controls.Add(Me.btnClearPrivilege)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmPrivilegeUpdate"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
