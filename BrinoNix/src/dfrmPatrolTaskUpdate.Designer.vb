Partial Class dfrmPatrolTaskUpdate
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents lstOptionalUsers As System.Windows.Forms.ListBox
    Friend WithEvents lstSelectedUsers As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAddAllUsers As System.Windows.Forms.Button
    Friend WithEvents btnAddOneUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllUsers As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnAddPass As System.Windows.Forms.Button
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents btnDeletePass As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dateBeginMD1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents dateBeginHMS1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents cboRoute As System.Windows.Forms.ComboBox

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmPatrolTaskUpdate))
        Me.Label11 = New System.Windows.Forms.Label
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
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dateBeginMD1 = New C1.Win.C1Input.C1DateEdit
        Me.dateBeginHMS1 = New C1.Win.C1Input.C1DateEdit
        Me.cboRoute = New System.Windows.Forms.ComboBox
        CType(Me.dateBeginMD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateBeginHMS1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label5
        '
        Me.Label5.AccessibleDescription = resources.GetString("Label5.AccessibleDescription")
        Me.Label5.AccessibleName = resources.GetString("Label5.AccessibleName")
        Me.Label5.Anchor = CType(resources.GetObject("Label5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = CType(resources.GetObject("Label5.AutoSize"), Boolean)
        Me.Label5.Dock = CType(resources.GetObject("Label5.Dock"), System.Windows.Forms.DockStyle)
        Me.Label5.Enabled = CType(resources.GetObject("Label5.Enabled"), Boolean)
        Me.Label5.Font = CType(resources.GetObject("Label5.Font"), System.Drawing.Font)
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = CType(resources.GetObject("Label5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label5.ImageIndex = CType(resources.GetObject("Label5.ImageIndex"), Integer)
        Me.Label5.ImeMode = CType(resources.GetObject("Label5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.Point)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = CType(resources.GetObject("Label5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label5.Size = CType(resources.GetObject("Label5.Size"), System.Drawing.Size)
        Me.Label5.TabIndex = CType(resources.GetObject("Label5.TabIndex"), Integer)
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = CType(resources.GetObject("Label5.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label5.Visible = CType(resources.GetObject("Label5.Visible"), Boolean)
        '
        'dateBeginMD1
        '
        Me.dateBeginMD1.AcceptsEscape = CType(resources.GetObject("dateBeginMD1.AcceptsEscape"), Boolean)
        Me.dateBeginMD1.AccessibleDescription = resources.GetString("dateBeginMD1.AccessibleDescription")
        Me.dateBeginMD1.AccessibleName = resources.GetString("dateBeginMD1.AccessibleName")
        Me.dateBeginMD1.Anchor = CType(resources.GetObject("dateBeginMD1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dateBeginMD1.AutoSize = CType(resources.GetObject("dateBeginMD1.AutoSize"), Boolean)
        Me.dateBeginMD1.BackgroundImage = CType(resources.GetObject("dateBeginMD1.BackgroundImage"), System.Drawing.Image)
        Me.dateBeginMD1.BorderStyle = CType(resources.GetObject("dateBeginMD1.BorderStyle"), System.Windows.Forms.BorderStyle)
        '
        'dateBeginMD1.Calendar
        '
        Me.dateBeginMD1.Calendar.AccessibleDescription = resources.GetString("dateBeginMD1.Calendar.AccessibleDescription")
        Me.dateBeginMD1.Calendar.AccessibleName = resources.GetString("dateBeginMD1.Calendar.AccessibleName")
        Me.dateBeginMD1.Calendar.AnnuallyBoldedDates = CType(resources.GetObject("dateBeginMD1.Calendar.AnnuallyBoldedDates"), Date())
        Me.dateBeginMD1.Calendar.BackgroundImage = CType(resources.GetObject("dateBeginMD1.Calendar.BackgroundImage"), System.Drawing.Image)
        Me.dateBeginMD1.Calendar.BoldedDates = CType(resources.GetObject("dateBeginMD1.Calendar.BoldedDates"), Date())
        Me.dateBeginMD1.Calendar.CalendarDimensions = CType(resources.GetObject("dateBeginMD1.Calendar.CalendarDimensions"), System.Drawing.Size)
        Me.dateBeginMD1.Calendar.Enabled = CType(resources.GetObject("dateBeginMD1.Calendar.Enabled"), Boolean)
        Me.dateBeginMD1.Calendar.FirstDayOfWeek = CType(resources.GetObject("dateBeginMD1.Calendar.FirstDayOfWeek"), System.Windows.Forms.Day)
        Me.dateBeginMD1.Calendar.Font = CType(resources.GetObject("dateBeginMD1.Calendar.Font"), System.Drawing.Font)
        Me.dateBeginMD1.Calendar.ImeMode = CType(resources.GetObject("dateBeginMD1.Calendar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dateBeginMD1.Calendar.MonthlyBoldedDates = CType(resources.GetObject("dateBeginMD1.Calendar.MonthlyBoldedDates"), Date())
        Me.dateBeginMD1.Calendar.RightToLeft = CType(resources.GetObject("dateBeginMD1.Calendar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dateBeginMD1.Calendar.ShowClearButton = CType(resources.GetObject("dateBeginMD1.Calendar.ShowClearButton"), Boolean)
        Me.dateBeginMD1.Calendar.ShowTodayButton = CType(resources.GetObject("dateBeginMD1.Calendar.ShowTodayButton"), Boolean)
        Me.dateBeginMD1.Calendar.ShowWeekNumbers = CType(resources.GetObject("dateBeginMD1.Calendar.ShowWeekNumbers"), Boolean)
        Me.dateBeginMD1.Calendar.UIStrings.Content = CType(resources.GetObject("dateBeginMD1.Calendar.UIStrings.Content"), String())
        Me.dateBeginMD1.CaseSensitive = CType(resources.GetObject("dateBeginMD1.CaseSensitive"), Boolean)
        Me.dateBeginMD1.CopyWithLiterals = CType(resources.GetObject("dateBeginMD1.CopyWithLiterals"), Boolean)
        Me.dateBeginMD1.Culture = CType(resources.GetObject("dateBeginMD1.Culture"), Integer)
        Me.dateBeginMD1.CurrentTimeZone = CType(resources.GetObject("dateBeginMD1.CurrentTimeZone"), Boolean)
        Me.dateBeginMD1.CustomFormat = resources.GetString("dateBeginMD1.CustomFormat")
        Me.dateBeginMD1.DaylightTimeAdjustment = CType(resources.GetObject("dateBeginMD1.DaylightTimeAdjustment"), C1.Win.C1Input.DaylightTimeAdjustmentEnum)
        Me.dateBeginMD1.DisplayFormat.CustomFormat = resources.GetString("dateBeginMD1.DisplayFormat.CustomFormat")
        Me.dateBeginMD1.DisplayFormat.FormatType = CType(resources.GetObject("dateBeginMD1.DisplayFormat.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginMD1.DisplayFormat.Inherit = CType(resources.GetObject("dateBeginMD1.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.dateBeginMD1.DisplayFormat.NullText = resources.GetString("dateBeginMD1.DisplayFormat.NullText")
        Me.dateBeginMD1.DisplayFormat.TrimEnd = CType(resources.GetObject("dateBeginMD1.DisplayFormat.TrimEnd"), Boolean)
        Me.dateBeginMD1.DisplayFormat.TrimStart = CType(resources.GetObject("dateBeginMD1.DisplayFormat.TrimStart"), Boolean)
        Me.dateBeginMD1.Dock = CType(resources.GetObject("dateBeginMD1.Dock"), System.Windows.Forms.DockStyle)
        Me.dateBeginMD1.DropDownFormAlign = CType(resources.GetObject("dateBeginMD1.DropDownFormAlign"), C1.Win.C1Input.DropDownFormAlignmentEnum)
        Me.dateBeginMD1.EditFormat.CustomFormat = resources.GetString("dateBeginMD1.EditFormat.CustomFormat")
        Me.dateBeginMD1.EditFormat.FormatType = CType(resources.GetObject("dateBeginMD1.EditFormat.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginMD1.EditFormat.Inherit = CType(resources.GetObject("dateBeginMD1.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.dateBeginMD1.EditFormat.NullText = resources.GetString("dateBeginMD1.EditFormat.NullText")
        Me.dateBeginMD1.EditFormat.TrimEnd = CType(resources.GetObject("dateBeginMD1.EditFormat.TrimEnd"), Boolean)
        Me.dateBeginMD1.EditFormat.TrimStart = CType(resources.GetObject("dateBeginMD1.EditFormat.TrimStart"), Boolean)
        Me.dateBeginMD1.EditMask = resources.GetString("dateBeginMD1.EditMask")
        Me.dateBeginMD1.EmptyAsNull = CType(resources.GetObject("dateBeginMD1.EmptyAsNull"), Boolean)
        Me.dateBeginMD1.Enabled = CType(resources.GetObject("dateBeginMD1.Enabled"), Boolean)
        Me.dateBeginMD1.ErrorInfo.BeepOnError = CType(resources.GetObject("dateBeginMD1.ErrorInfo.BeepOnError"), Boolean)
        Me.dateBeginMD1.ErrorInfo.ErrorMessage = resources.GetString("dateBeginMD1.ErrorInfo.ErrorMessage")
        Me.dateBeginMD1.ErrorInfo.ErrorMessageCaption = resources.GetString("dateBeginMD1.ErrorInfo.ErrorMessageCaption")
        Me.dateBeginMD1.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("dateBeginMD1.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.dateBeginMD1.ErrorInfo.ValueOnError = resources.GetObject("dateBeginMD1.ErrorInfo.ValueOnError")
        Me.dateBeginMD1.Font = CType(resources.GetObject("dateBeginMD1.Font"), System.Drawing.Font)
        Me.dateBeginMD1.FormatType = CType(resources.GetObject("dateBeginMD1.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginMD1.GapHeight = CType(resources.GetObject("dateBeginMD1.GapHeight"), Integer)
        Me.dateBeginMD1.GMTOffset = CType(resources.GetObject("dateBeginMD1.GMTOffset"), System.TimeSpan)
        Me.dateBeginMD1.ImeMode = CType(resources.GetObject("dateBeginMD1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dateBeginMD1.InitialSelection = CType(resources.GetObject("dateBeginMD1.InitialSelection"), C1.Win.C1Input.InitialSelectionEnum)
        Me.dateBeginMD1.Location = CType(resources.GetObject("dateBeginMD1.Location"), System.Drawing.Point)
        Me.dateBeginMD1.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("dateBeginMD1.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.dateBeginMD1.MaskInfo.CaseSensitive = CType(resources.GetObject("dateBeginMD1.MaskInfo.CaseSensitive"), Boolean)
        Me.dateBeginMD1.MaskInfo.CopyWithLiterals = CType(resources.GetObject("dateBeginMD1.MaskInfo.CopyWithLiterals"), Boolean)
        Me.dateBeginMD1.MaskInfo.EditMask = resources.GetString("dateBeginMD1.MaskInfo.EditMask")
        Me.dateBeginMD1.MaskInfo.EmptyAsNull = CType(resources.GetObject("dateBeginMD1.MaskInfo.EmptyAsNull"), Boolean)
        Me.dateBeginMD1.MaskInfo.ErrorMessage = resources.GetString("dateBeginMD1.MaskInfo.ErrorMessage")
        Me.dateBeginMD1.MaskInfo.Inherit = CType(resources.GetObject("dateBeginMD1.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.dateBeginMD1.MaskInfo.PromptChar = CType(resources.GetObject("dateBeginMD1.MaskInfo.PromptChar"), Char)
        Me.dateBeginMD1.MaskInfo.ShowLiterals = CType(resources.GetObject("dateBeginMD1.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.dateBeginMD1.MaskInfo.StoredEmptyChar = CType(resources.GetObject("dateBeginMD1.MaskInfo.StoredEmptyChar"), Char)
        Me.dateBeginMD1.MaxLength = CType(resources.GetObject("dateBeginMD1.MaxLength"), Integer)
        Me.dateBeginMD1.Name = "dateBeginMD1"
        Me.dateBeginMD1.NullText = resources.GetString("dateBeginMD1.NullText")
        Me.dateBeginMD1.ParseInfo.CaseSensitive = CType(resources.GetObject("dateBeginMD1.ParseInfo.CaseSensitive"), Boolean)
        Me.dateBeginMD1.ParseInfo.CustomFormat = resources.GetString("dateBeginMD1.ParseInfo.CustomFormat")
        Me.dateBeginMD1.ParseInfo.DateTimeStyle = CType(resources.GetObject("dateBeginMD1.ParseInfo.DateTimeStyle"), C1.Win.C1Input.DateTimeStyleFlags)
        Me.dateBeginMD1.ParseInfo.EmptyAsNull = CType(resources.GetObject("dateBeginMD1.ParseInfo.EmptyAsNull"), Boolean)
        Me.dateBeginMD1.ParseInfo.ErrorMessage = resources.GetString("dateBeginMD1.ParseInfo.ErrorMessage")
        Me.dateBeginMD1.ParseInfo.FormatType = CType(resources.GetObject("dateBeginMD1.ParseInfo.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginMD1.ParseInfo.Inherit = CType(resources.GetObject("dateBeginMD1.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.dateBeginMD1.ParseInfo.NullText = resources.GetString("dateBeginMD1.ParseInfo.NullText")
        Me.dateBeginMD1.ParseInfo.TrimEnd = CType(resources.GetObject("dateBeginMD1.ParseInfo.TrimEnd"), Boolean)
        Me.dateBeginMD1.ParseInfo.TrimStart = CType(resources.GetObject("dateBeginMD1.ParseInfo.TrimStart"), Boolean)
        Me.dateBeginMD1.PasswordChar = CType(resources.GetObject("dateBeginMD1.PasswordChar"), Char)
        Me.dateBeginMD1.PostValidation.CaseSensitive = CType(resources.GetObject("dateBeginMD1.PostValidation.CaseSensitive"), Boolean)
        Me.dateBeginMD1.PostValidation.ErrorMessage = resources.GetString("dateBeginMD1.PostValidation.ErrorMessage")
        Me.dateBeginMD1.PostValidation.Inherit = CType(resources.GetObject("dateBeginMD1.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.dateBeginMD1.PostValidation.Validation = CType(resources.GetObject("dateBeginMD1.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.dateBeginMD1.PostValidation.Values = CType(resources.GetObject("dateBeginMD1.PostValidation.Values"), System.Array)
        Me.dateBeginMD1.PostValidation.ValuesExcluded = CType(resources.GetObject("dateBeginMD1.PostValidation.ValuesExcluded"), System.Array)
        Me.dateBeginMD1.PreValidation.CaseSensitive = CType(resources.GetObject("dateBeginMD1.PreValidation.CaseSensitive"), Boolean)
        Me.dateBeginMD1.PreValidation.ErrorMessage = resources.GetString("dateBeginMD1.PreValidation.ErrorMessage")
        Me.dateBeginMD1.PreValidation.Inherit = CType(resources.GetObject("dateBeginMD1.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.dateBeginMD1.PreValidation.ItemSeparator = resources.GetString("dateBeginMD1.PreValidation.ItemSeparator")
        Me.dateBeginMD1.PreValidation.PatternString = resources.GetString("dateBeginMD1.PreValidation.PatternString")
        Me.dateBeginMD1.PreValidation.RegexOptions = CType(resources.GetObject("dateBeginMD1.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.dateBeginMD1.PreValidation.TrimEnd = CType(resources.GetObject("dateBeginMD1.PreValidation.TrimEnd"), Boolean)
        Me.dateBeginMD1.PreValidation.TrimStart = CType(resources.GetObject("dateBeginMD1.PreValidation.TrimStart"), Boolean)
        Me.dateBeginMD1.PreValidation.Validation = CType(resources.GetObject("dateBeginMD1.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        Me.dateBeginMD1.RightToLeft = CType(resources.GetObject("dateBeginMD1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dateBeginMD1.ShowFocusRectangle = CType(resources.GetObject("dateBeginMD1.ShowFocusRectangle"), Boolean)
        Me.dateBeginMD1.Size = CType(resources.GetObject("dateBeginMD1.Size"), System.Drawing.Size)
        Me.dateBeginMD1.TabIndex = CType(resources.GetObject("dateBeginMD1.TabIndex"), Integer)
        Me.dateBeginMD1.Tag = resources.GetObject("dateBeginMD1.Tag")
        Me.dateBeginMD1.TextAlign = CType(resources.GetObject("dateBeginMD1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.dateBeginMD1.TrimEnd = CType(resources.GetObject("dateBeginMD1.TrimEnd"), Boolean)
        Me.dateBeginMD1.TrimStart = CType(resources.GetObject("dateBeginMD1.TrimStart"), Boolean)
        Me.dateBeginMD1.UserCultureOverride = CType(resources.GetObject("dateBeginMD1.UserCultureOverride"), Boolean)
        Me.dateBeginMD1.Value = resources.GetObject("dateBeginMD1.Value")
        Me.dateBeginMD1.VerticalAlign = CType(resources.GetObject("dateBeginMD1.VerticalAlign"), C1.Win.C1Input.VerticalAlignEnum)
        Me.dateBeginMD1.Visible = CType(resources.GetObject("dateBeginMD1.Visible"), Boolean)
        Me.dateBeginMD1.VisibleButtons = CType(resources.GetObject("dateBeginMD1.VisibleButtons"), C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'dateBeginHMS1
        '
        Me.dateBeginHMS1.AcceptsEscape = CType(resources.GetObject("dateBeginHMS1.AcceptsEscape"), Boolean)
        Me.dateBeginHMS1.AccessibleDescription = resources.GetString("dateBeginHMS1.AccessibleDescription")
        Me.dateBeginHMS1.AccessibleName = resources.GetString("dateBeginHMS1.AccessibleName")
        Me.dateBeginHMS1.Anchor = CType(resources.GetObject("dateBeginHMS1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dateBeginHMS1.AutoSize = CType(resources.GetObject("dateBeginHMS1.AutoSize"), Boolean)
        Me.dateBeginHMS1.BackgroundImage = CType(resources.GetObject("dateBeginHMS1.BackgroundImage"), System.Drawing.Image)
        Me.dateBeginHMS1.BorderStyle = CType(resources.GetObject("dateBeginHMS1.BorderStyle"), System.Windows.Forms.BorderStyle)
        '
        'dateBeginHMS1.Calendar
        '
        Me.dateBeginHMS1.Calendar.AccessibleDescription = resources.GetString("dateBeginHMS1.Calendar.AccessibleDescription")
        Me.dateBeginHMS1.Calendar.AccessibleName = resources.GetString("dateBeginHMS1.Calendar.AccessibleName")
        Me.dateBeginHMS1.Calendar.AnnuallyBoldedDates = CType(resources.GetObject("dateBeginHMS1.Calendar.AnnuallyBoldedDates"), Date())
        Me.dateBeginHMS1.Calendar.BackgroundImage = CType(resources.GetObject("dateBeginHMS1.Calendar.BackgroundImage"), System.Drawing.Image)
        Me.dateBeginHMS1.Calendar.BoldedDates = CType(resources.GetObject("dateBeginHMS1.Calendar.BoldedDates"), Date())
        Me.dateBeginHMS1.Calendar.CalendarDimensions = CType(resources.GetObject("dateBeginHMS1.Calendar.CalendarDimensions"), System.Drawing.Size)
        Me.dateBeginHMS1.Calendar.Enabled = CType(resources.GetObject("dateBeginHMS1.Calendar.Enabled"), Boolean)
        Me.dateBeginHMS1.Calendar.FirstDayOfWeek = CType(resources.GetObject("dateBeginHMS1.Calendar.FirstDayOfWeek"), System.Windows.Forms.Day)
        Me.dateBeginHMS1.Calendar.Font = CType(resources.GetObject("dateBeginHMS1.Calendar.Font"), System.Drawing.Font)
        Me.dateBeginHMS1.Calendar.ImeMode = CType(resources.GetObject("dateBeginHMS1.Calendar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dateBeginHMS1.Calendar.MonthlyBoldedDates = CType(resources.GetObject("dateBeginHMS1.Calendar.MonthlyBoldedDates"), Date())
        Me.dateBeginHMS1.Calendar.RightToLeft = CType(resources.GetObject("dateBeginHMS1.Calendar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dateBeginHMS1.Calendar.ShowClearButton = CType(resources.GetObject("dateBeginHMS1.Calendar.ShowClearButton"), Boolean)
        Me.dateBeginHMS1.Calendar.ShowTodayButton = CType(resources.GetObject("dateBeginHMS1.Calendar.ShowTodayButton"), Boolean)
        Me.dateBeginHMS1.Calendar.ShowWeekNumbers = CType(resources.GetObject("dateBeginHMS1.Calendar.ShowWeekNumbers"), Boolean)
        Me.dateBeginHMS1.Calendar.UIStrings.Content = CType(resources.GetObject("dateBeginHMS1.Calendar.UIStrings.Content"), String())
        Me.dateBeginHMS1.CaseSensitive = CType(resources.GetObject("dateBeginHMS1.CaseSensitive"), Boolean)
        Me.dateBeginHMS1.CopyWithLiterals = CType(resources.GetObject("dateBeginHMS1.CopyWithLiterals"), Boolean)
        Me.dateBeginHMS1.Culture = CType(resources.GetObject("dateBeginHMS1.Culture"), Integer)
        Me.dateBeginHMS1.CurrentTimeZone = CType(resources.GetObject("dateBeginHMS1.CurrentTimeZone"), Boolean)
        Me.dateBeginHMS1.CustomFormat = resources.GetString("dateBeginHMS1.CustomFormat")
        Me.dateBeginHMS1.DaylightTimeAdjustment = CType(resources.GetObject("dateBeginHMS1.DaylightTimeAdjustment"), C1.Win.C1Input.DaylightTimeAdjustmentEnum)
        Me.dateBeginHMS1.DisplayFormat.CustomFormat = resources.GetString("dateBeginHMS1.DisplayFormat.CustomFormat")
        Me.dateBeginHMS1.DisplayFormat.FormatType = CType(resources.GetObject("dateBeginHMS1.DisplayFormat.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginHMS1.DisplayFormat.Inherit = CType(resources.GetObject("dateBeginHMS1.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.dateBeginHMS1.DisplayFormat.NullText = resources.GetString("dateBeginHMS1.DisplayFormat.NullText")
        Me.dateBeginHMS1.DisplayFormat.TrimEnd = CType(resources.GetObject("dateBeginHMS1.DisplayFormat.TrimEnd"), Boolean)
        Me.dateBeginHMS1.DisplayFormat.TrimStart = CType(resources.GetObject("dateBeginHMS1.DisplayFormat.TrimStart"), Boolean)
        Me.dateBeginHMS1.Dock = CType(resources.GetObject("dateBeginHMS1.Dock"), System.Windows.Forms.DockStyle)
        Me.dateBeginHMS1.DropDownFormAlign = CType(resources.GetObject("dateBeginHMS1.DropDownFormAlign"), C1.Win.C1Input.DropDownFormAlignmentEnum)
        Me.dateBeginHMS1.EditFormat.CustomFormat = resources.GetString("dateBeginHMS1.EditFormat.CustomFormat")
        Me.dateBeginHMS1.EditFormat.FormatType = CType(resources.GetObject("dateBeginHMS1.EditFormat.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginHMS1.EditFormat.Inherit = CType(resources.GetObject("dateBeginHMS1.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.dateBeginHMS1.EditFormat.NullText = resources.GetString("dateBeginHMS1.EditFormat.NullText")
        Me.dateBeginHMS1.EditFormat.TrimEnd = CType(resources.GetObject("dateBeginHMS1.EditFormat.TrimEnd"), Boolean)
        Me.dateBeginHMS1.EditFormat.TrimStart = CType(resources.GetObject("dateBeginHMS1.EditFormat.TrimStart"), Boolean)
        Me.dateBeginHMS1.EditMask = resources.GetString("dateBeginHMS1.EditMask")
        Me.dateBeginHMS1.EmptyAsNull = CType(resources.GetObject("dateBeginHMS1.EmptyAsNull"), Boolean)
        Me.dateBeginHMS1.Enabled = CType(resources.GetObject("dateBeginHMS1.Enabled"), Boolean)
        Me.dateBeginHMS1.ErrorInfo.BeepOnError = CType(resources.GetObject("dateBeginHMS1.ErrorInfo.BeepOnError"), Boolean)
        Me.dateBeginHMS1.ErrorInfo.ErrorMessage = resources.GetString("dateBeginHMS1.ErrorInfo.ErrorMessage")
        Me.dateBeginHMS1.ErrorInfo.ErrorMessageCaption = resources.GetString("dateBeginHMS1.ErrorInfo.ErrorMessageCaption")
        Me.dateBeginHMS1.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("dateBeginHMS1.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.dateBeginHMS1.ErrorInfo.ValueOnError = resources.GetObject("dateBeginHMS1.ErrorInfo.ValueOnError")
        Me.dateBeginHMS1.Font = CType(resources.GetObject("dateBeginHMS1.Font"), System.Drawing.Font)
        Me.dateBeginHMS1.FormatType = CType(resources.GetObject("dateBeginHMS1.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginHMS1.GapHeight = CType(resources.GetObject("dateBeginHMS1.GapHeight"), Integer)
        Me.dateBeginHMS1.GMTOffset = CType(resources.GetObject("dateBeginHMS1.GMTOffset"), System.TimeSpan)
        Me.dateBeginHMS1.ImeMode = CType(resources.GetObject("dateBeginHMS1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dateBeginHMS1.InitialSelection = CType(resources.GetObject("dateBeginHMS1.InitialSelection"), C1.Win.C1Input.InitialSelectionEnum)
        Me.dateBeginHMS1.Location = CType(resources.GetObject("dateBeginHMS1.Location"), System.Drawing.Point)
        Me.dateBeginHMS1.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("dateBeginHMS1.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.dateBeginHMS1.MaskInfo.CaseSensitive = CType(resources.GetObject("dateBeginHMS1.MaskInfo.CaseSensitive"), Boolean)
        Me.dateBeginHMS1.MaskInfo.CopyWithLiterals = CType(resources.GetObject("dateBeginHMS1.MaskInfo.CopyWithLiterals"), Boolean)
        Me.dateBeginHMS1.MaskInfo.EditMask = resources.GetString("dateBeginHMS1.MaskInfo.EditMask")
        Me.dateBeginHMS1.MaskInfo.EmptyAsNull = CType(resources.GetObject("dateBeginHMS1.MaskInfo.EmptyAsNull"), Boolean)
        Me.dateBeginHMS1.MaskInfo.ErrorMessage = resources.GetString("dateBeginHMS1.MaskInfo.ErrorMessage")
        Me.dateBeginHMS1.MaskInfo.Inherit = CType(resources.GetObject("dateBeginHMS1.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.dateBeginHMS1.MaskInfo.PromptChar = CType(resources.GetObject("dateBeginHMS1.MaskInfo.PromptChar"), Char)
        Me.dateBeginHMS1.MaskInfo.ShowLiterals = CType(resources.GetObject("dateBeginHMS1.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.dateBeginHMS1.MaskInfo.StoredEmptyChar = CType(resources.GetObject("dateBeginHMS1.MaskInfo.StoredEmptyChar"), Char)
        Me.dateBeginHMS1.MaxLength = CType(resources.GetObject("dateBeginHMS1.MaxLength"), Integer)
        Me.dateBeginHMS1.Name = "dateBeginHMS1"
        Me.dateBeginHMS1.NullText = resources.GetString("dateBeginHMS1.NullText")
        Me.dateBeginHMS1.ParseInfo.CaseSensitive = CType(resources.GetObject("dateBeginHMS1.ParseInfo.CaseSensitive"), Boolean)
        Me.dateBeginHMS1.ParseInfo.CustomFormat = resources.GetString("dateBeginHMS1.ParseInfo.CustomFormat")
        Me.dateBeginHMS1.ParseInfo.DateTimeStyle = CType(resources.GetObject("dateBeginHMS1.ParseInfo.DateTimeStyle"), C1.Win.C1Input.DateTimeStyleFlags)
        Me.dateBeginHMS1.ParseInfo.EmptyAsNull = CType(resources.GetObject("dateBeginHMS1.ParseInfo.EmptyAsNull"), Boolean)
        Me.dateBeginHMS1.ParseInfo.ErrorMessage = resources.GetString("dateBeginHMS1.ParseInfo.ErrorMessage")
        Me.dateBeginHMS1.ParseInfo.FormatType = CType(resources.GetObject("dateBeginHMS1.ParseInfo.FormatType"), C1.Win.C1Input.FormatTypeEnum)
        Me.dateBeginHMS1.ParseInfo.Inherit = CType(resources.GetObject("dateBeginHMS1.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.dateBeginHMS1.ParseInfo.NullText = resources.GetString("dateBeginHMS1.ParseInfo.NullText")
        Me.dateBeginHMS1.ParseInfo.TrimEnd = CType(resources.GetObject("dateBeginHMS1.ParseInfo.TrimEnd"), Boolean)
        Me.dateBeginHMS1.ParseInfo.TrimStart = CType(resources.GetObject("dateBeginHMS1.ParseInfo.TrimStart"), Boolean)
        Me.dateBeginHMS1.PasswordChar = CType(resources.GetObject("dateBeginHMS1.PasswordChar"), Char)
        Me.dateBeginHMS1.PostValidation.CaseSensitive = CType(resources.GetObject("dateBeginHMS1.PostValidation.CaseSensitive"), Boolean)
        Me.dateBeginHMS1.PostValidation.ErrorMessage = resources.GetString("dateBeginHMS1.PostValidation.ErrorMessage")
        Me.dateBeginHMS1.PostValidation.Inherit = CType(resources.GetObject("dateBeginHMS1.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.dateBeginHMS1.PostValidation.Validation = CType(resources.GetObject("dateBeginHMS1.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.dateBeginHMS1.PostValidation.Values = CType(resources.GetObject("dateBeginHMS1.PostValidation.Values"), System.Array)
        Me.dateBeginHMS1.PostValidation.ValuesExcluded = CType(resources.GetObject("dateBeginHMS1.PostValidation.ValuesExcluded"), System.Array)
        Me.dateBeginHMS1.PreValidation.CaseSensitive = CType(resources.GetObject("dateBeginHMS1.PreValidation.CaseSensitive"), Boolean)
        Me.dateBeginHMS1.PreValidation.ErrorMessage = resources.GetString("dateBeginHMS1.PreValidation.ErrorMessage")
        Me.dateBeginHMS1.PreValidation.Inherit = CType(resources.GetObject("dateBeginHMS1.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.dateBeginHMS1.PreValidation.ItemSeparator = resources.GetString("dateBeginHMS1.PreValidation.ItemSeparator")
        Me.dateBeginHMS1.PreValidation.PatternString = resources.GetString("dateBeginHMS1.PreValidation.PatternString")
        Me.dateBeginHMS1.PreValidation.RegexOptions = CType(resources.GetObject("dateBeginHMS1.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.dateBeginHMS1.PreValidation.TrimEnd = CType(resources.GetObject("dateBeginHMS1.PreValidation.TrimEnd"), Boolean)
        Me.dateBeginHMS1.PreValidation.TrimStart = CType(resources.GetObject("dateBeginHMS1.PreValidation.TrimStart"), Boolean)
        Me.dateBeginHMS1.PreValidation.Validation = CType(resources.GetObject("dateBeginHMS1.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        Me.dateBeginHMS1.RightToLeft = CType(resources.GetObject("dateBeginHMS1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dateBeginHMS1.ShowFocusRectangle = CType(resources.GetObject("dateBeginHMS1.ShowFocusRectangle"), Boolean)
        Me.dateBeginHMS1.Size = CType(resources.GetObject("dateBeginHMS1.Size"), System.Drawing.Size)
        Me.dateBeginHMS1.TabIndex = CType(resources.GetObject("dateBeginHMS1.TabIndex"), Integer)
        Me.dateBeginHMS1.Tag = resources.GetObject("dateBeginHMS1.Tag")
        Me.dateBeginHMS1.TextAlign = CType(resources.GetObject("dateBeginHMS1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.dateBeginHMS1.TrimEnd = CType(resources.GetObject("dateBeginHMS1.TrimEnd"), Boolean)
        Me.dateBeginHMS1.TrimStart = CType(resources.GetObject("dateBeginHMS1.TrimStart"), Boolean)
        Me.dateBeginHMS1.UserCultureOverride = CType(resources.GetObject("dateBeginHMS1.UserCultureOverride"), Boolean)
        Me.dateBeginHMS1.Value = resources.GetObject("dateBeginHMS1.Value")
        Me.dateBeginHMS1.VerticalAlign = CType(resources.GetObject("dateBeginHMS1.VerticalAlign"), C1.Win.C1Input.VerticalAlignEnum)
        Me.dateBeginHMS1.Visible = CType(resources.GetObject("dateBeginHMS1.Visible"), Boolean)
        Me.dateBeginHMS1.VisibleButtons = CType(resources.GetObject("dateBeginHMS1.VisibleButtons"), C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'cboRoute
        '
        Me.cboRoute.AccessibleDescription = resources.GetString("cboRoute.AccessibleDescription")
        Me.cboRoute.AccessibleName = resources.GetString("cboRoute.AccessibleName")
        Me.cboRoute.Anchor = CType(resources.GetObject("cboRoute.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboRoute.BackgroundImage = CType(resources.GetObject("cboRoute.BackgroundImage"), System.Drawing.Image)
        Me.cboRoute.Dock = CType(resources.GetObject("cboRoute.Dock"), System.Windows.Forms.DockStyle)
        Me.cboRoute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRoute.Enabled = CType(resources.GetObject("cboRoute.Enabled"), Boolean)
        Me.cboRoute.Font = CType(resources.GetObject("cboRoute.Font"), System.Drawing.Font)
        Me.cboRoute.ImeMode = CType(resources.GetObject("cboRoute.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboRoute.IntegralHeight = CType(resources.GetObject("cboRoute.IntegralHeight"), Boolean)
        Me.cboRoute.ItemHeight = CType(resources.GetObject("cboRoute.ItemHeight"), Integer)
        Me.cboRoute.Location = CType(resources.GetObject("cboRoute.Location"), System.Drawing.Point)
        Me.cboRoute.MaxDropDownItems = CType(resources.GetObject("cboRoute.MaxDropDownItems"), Integer)
        Me.cboRoute.MaxLength = CType(resources.GetObject("cboRoute.MaxLength"), Integer)
        Me.cboRoute.Name = "cboRoute"
        Me.cboRoute.RightToLeft = CType(resources.GetObject("cboRoute.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboRoute.Size = CType(resources.GetObject("cboRoute.Size"), System.Drawing.Size)
        Me.cboRoute.TabIndex = CType(resources.GetObject("cboRoute.TabIndex"), Integer)
        Me.cboRoute.Text = resources.GetString("cboRoute.Text")
        Me.cboRoute.Visible = CType(resources.GetObject("cboRoute.Visible"), Boolean)
        '
        'dfrmPatrolTaskUpdate
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.cboRoute)
        Me.Controls.Add(Me.dateBeginMD1)
        Me.Controls.Add(Me.dateBeginHMS1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.btnAddPass)
        Me.Controls.Add(Me.Label11)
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
        Me.Controls.Add(Me.Label5)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmPatrolTaskUpdate"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.[Show]
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.dateBeginMD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateBeginHMS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
