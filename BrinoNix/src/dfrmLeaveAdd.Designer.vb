Partial Class dfrmLeaveAdd
    Inherits System.Windows.Forms.Form

    'Form 重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents lstOptionalUsers As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    Friend WithEvents btnAddOneUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllUsers As System.Windows.Forms.Button

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    Friend WithEvents lstSelectedUsers As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAddAllUsers As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboStart As System.Windows.Forms.ComboBox
    Friend WithEvents cboHolidayType As System.Windows.Forms.ComboBox
    Friend WithEvents txtf_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboEnd As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmLeaveAdd))
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.lstOptionalUsers = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAddOneUser = New System.Windows.Forms.Button
        Me.btnDeleteOneUser = New System.Windows.Forms.Button
        Me.btnDeleteAllUsers = New System.Windows.Forms.Button
        Me.lstSelectedUsers = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAddAllUsers = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboHolidayType = New System.Windows.Forms.ComboBox
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.cboStart = New System.Windows.Forms.ComboBox
        Me.cboEnd = New System.Windows.Forms.ComboBox
        Me.txtf_Notes = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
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
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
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
        'cboHolidayType
        '
        Me.cboHolidayType.AccessibleDescription = resources.GetString("cboHolidayType.AccessibleDescription")
        Me.cboHolidayType.AccessibleName = resources.GetString("cboHolidayType.AccessibleName")
        Me.cboHolidayType.Anchor = CType(resources.GetObject("cboHolidayType.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboHolidayType.BackgroundImage = CType(resources.GetObject("cboHolidayType.BackgroundImage"), System.Drawing.Image)
        Me.cboHolidayType.DisplayMember = "f_GroupName"
        Me.cboHolidayType.Dock = CType(resources.GetObject("cboHolidayType.Dock"), System.Windows.Forms.DockStyle)
        Me.cboHolidayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHolidayType.Enabled = CType(resources.GetObject("cboHolidayType.Enabled"), Boolean)
        Me.cboHolidayType.Font = CType(resources.GetObject("cboHolidayType.Font"), System.Drawing.Font)
        Me.cboHolidayType.ImeMode = CType(resources.GetObject("cboHolidayType.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboHolidayType.IntegralHeight = CType(resources.GetObject("cboHolidayType.IntegralHeight"), Boolean)
        Me.cboHolidayType.ItemHeight = CType(resources.GetObject("cboHolidayType.ItemHeight"), Integer)
        Me.cboHolidayType.Location = CType(resources.GetObject("cboHolidayType.Location"), System.Drawing.Point)
        Me.cboHolidayType.MaxDropDownItems = CType(resources.GetObject("cboHolidayType.MaxDropDownItems"), Integer)
        Me.cboHolidayType.MaxLength = CType(resources.GetObject("cboHolidayType.MaxLength"), Integer)
        Me.cboHolidayType.Name = "cboHolidayType"
        Me.cboHolidayType.RightToLeft = CType(resources.GetObject("cboHolidayType.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboHolidayType.Size = CType(resources.GetObject("cboHolidayType.Size"), System.Drawing.Size)
        Me.cboHolidayType.TabIndex = CType(resources.GetObject("cboHolidayType.TabIndex"), Integer)
        Me.cboHolidayType.Text = resources.GetString("cboHolidayType.Text")
        Me.cboHolidayType.ValueMember = "f_GroupID"
        Me.cboHolidayType.Visible = CType(resources.GetObject("cboHolidayType.Visible"), Boolean)
        '
        'dtpStartDate
        '
        Me.dtpStartDate.AccessibleDescription = resources.GetString("dtpStartDate.AccessibleDescription")
        Me.dtpStartDate.AccessibleName = resources.GetString("dtpStartDate.AccessibleName")
        Me.dtpStartDate.Anchor = CType(resources.GetObject("dtpStartDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpStartDate.BackgroundImage = CType(resources.GetObject("dtpStartDate.BackgroundImage"), System.Drawing.Image)
        Me.dtpStartDate.CalendarFont = CType(resources.GetObject("dtpStartDate.CalendarFont"), System.Drawing.Font)
        Me.dtpStartDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpStartDate.Dock = CType(resources.GetObject("dtpStartDate.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpStartDate.DropDownAlign = CType(resources.GetObject("dtpStartDate.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpStartDate.Enabled = CType(resources.GetObject("dtpStartDate.Enabled"), Boolean)
        Me.dtpStartDate.Font = CType(resources.GetObject("dtpStartDate.Font"), System.Drawing.Font)
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.ImeMode = CType(resources.GetObject("dtpStartDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpStartDate.Location = CType(resources.GetObject("dtpStartDate.Location"), System.Drawing.Point)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.RightToLeft = CType(resources.GetObject("dtpStartDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpStartDate.Size = CType(resources.GetObject("dtpStartDate.Size"), System.Drawing.Size)
        Me.dtpStartDate.TabIndex = CType(resources.GetObject("dtpStartDate.TabIndex"), Integer)
        Me.dtpStartDate.Value = New Date(2004, 7, 19, 0, 0, 0, 0)
        Me.dtpStartDate.Visible = CType(resources.GetObject("dtpStartDate.Visible"), Boolean)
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
        'Label6
        '
        Me.Label6.AccessibleDescription = resources.GetString("Label6.AccessibleDescription")
        Me.Label6.AccessibleName = resources.GetString("Label6.AccessibleName")
        Me.Label6.Anchor = CType(resources.GetObject("Label6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = CType(resources.GetObject("Label6.AutoSize"), Boolean)
        Me.Label6.Dock = CType(resources.GetObject("Label6.Dock"), System.Windows.Forms.DockStyle)
        Me.Label6.Enabled = CType(resources.GetObject("Label6.Enabled"), Boolean)
        Me.Label6.Font = CType(resources.GetObject("Label6.Font"), System.Drawing.Font)
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = CType(resources.GetObject("Label6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label6.ImageIndex = CType(resources.GetObject("Label6.ImageIndex"), Integer)
        Me.Label6.ImeMode = CType(resources.GetObject("Label6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.Point)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = CType(resources.GetObject("Label6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label6.Size = CType(resources.GetObject("Label6.Size"), System.Drawing.Size)
        Me.Label6.TabIndex = CType(resources.GetObject("Label6.TabIndex"), Integer)
        Me.Label6.Text = resources.GetString("Label6.Text")
        Me.Label6.TextAlign = CType(resources.GetObject("Label6.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label6.Visible = CType(resources.GetObject("Label6.Visible"), Boolean)
        '
        'dtpEndDate
        '
        Me.dtpEndDate.AccessibleDescription = resources.GetString("dtpEndDate.AccessibleDescription")
        Me.dtpEndDate.AccessibleName = resources.GetString("dtpEndDate.AccessibleName")
        Me.dtpEndDate.Anchor = CType(resources.GetObject("dtpEndDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpEndDate.BackgroundImage = CType(resources.GetObject("dtpEndDate.BackgroundImage"), System.Drawing.Image)
        Me.dtpEndDate.CalendarFont = CType(resources.GetObject("dtpEndDate.CalendarFont"), System.Drawing.Font)
        Me.dtpEndDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpEndDate.Dock = CType(resources.GetObject("dtpEndDate.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpEndDate.DropDownAlign = CType(resources.GetObject("dtpEndDate.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpEndDate.Enabled = CType(resources.GetObject("dtpEndDate.Enabled"), Boolean)
        Me.dtpEndDate.Font = CType(resources.GetObject("dtpEndDate.Font"), System.Drawing.Font)
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndDate.ImeMode = CType(resources.GetObject("dtpEndDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpEndDate.Location = CType(resources.GetObject("dtpEndDate.Location"), System.Drawing.Point)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.RightToLeft = CType(resources.GetObject("dtpEndDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpEndDate.Size = CType(resources.GetObject("dtpEndDate.Size"), System.Drawing.Size)
        Me.dtpEndDate.TabIndex = CType(resources.GetObject("dtpEndDate.TabIndex"), Integer)
        Me.dtpEndDate.Value = New Date(2004, 7, 19, 0, 0, 0, 0)
        Me.dtpEndDate.Visible = CType(resources.GetObject("dtpEndDate.Visible"), Boolean)
        '
        'cboStart
        '
        Me.cboStart.AccessibleDescription = resources.GetString("cboStart.AccessibleDescription")
        Me.cboStart.AccessibleName = resources.GetString("cboStart.AccessibleName")
        Me.cboStart.Anchor = CType(resources.GetObject("cboStart.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboStart.BackgroundImage = CType(resources.GetObject("cboStart.BackgroundImage"), System.Drawing.Image)
        Me.cboStart.Dock = CType(resources.GetObject("cboStart.Dock"), System.Windows.Forms.DockStyle)
        Me.cboStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStart.Enabled = CType(resources.GetObject("cboStart.Enabled"), Boolean)
        Me.cboStart.Font = CType(resources.GetObject("cboStart.Font"), System.Drawing.Font)
        Me.cboStart.ImeMode = CType(resources.GetObject("cboStart.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboStart.IntegralHeight = CType(resources.GetObject("cboStart.IntegralHeight"), Boolean)
        Me.cboStart.ItemHeight = CType(resources.GetObject("cboStart.ItemHeight"), Integer)
        Me.cboStart.Items.AddRange(New Object() {resources.GetString("cboStart.Items"), resources.GetString("cboStart.Items1")})
        Me.cboStart.Location = CType(resources.GetObject("cboStart.Location"), System.Drawing.Point)
        Me.cboStart.MaxDropDownItems = CType(resources.GetObject("cboStart.MaxDropDownItems"), Integer)
        Me.cboStart.MaxLength = CType(resources.GetObject("cboStart.MaxLength"), Integer)
        Me.cboStart.Name = "cboStart"
        Me.cboStart.RightToLeft = CType(resources.GetObject("cboStart.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboStart.Size = CType(resources.GetObject("cboStart.Size"), System.Drawing.Size)
        Me.cboStart.TabIndex = CType(resources.GetObject("cboStart.TabIndex"), Integer)
        Me.cboStart.Text = resources.GetString("cboStart.Text")
        Me.cboStart.Visible = CType(resources.GetObject("cboStart.Visible"), Boolean)
        '
        'cboEnd
        '
        Me.cboEnd.AccessibleDescription = resources.GetString("cboEnd.AccessibleDescription")
        Me.cboEnd.AccessibleName = resources.GetString("cboEnd.AccessibleName")
        Me.cboEnd.Anchor = CType(resources.GetObject("cboEnd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboEnd.BackgroundImage = CType(resources.GetObject("cboEnd.BackgroundImage"), System.Drawing.Image)
        Me.cboEnd.DisplayMember = "f_GroupName"
        Me.cboEnd.Dock = CType(resources.GetObject("cboEnd.Dock"), System.Windows.Forms.DockStyle)
        Me.cboEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEnd.Enabled = CType(resources.GetObject("cboEnd.Enabled"), Boolean)
        Me.cboEnd.Font = CType(resources.GetObject("cboEnd.Font"), System.Drawing.Font)
        Me.cboEnd.ImeMode = CType(resources.GetObject("cboEnd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboEnd.IntegralHeight = CType(resources.GetObject("cboEnd.IntegralHeight"), Boolean)
        Me.cboEnd.ItemHeight = CType(resources.GetObject("cboEnd.ItemHeight"), Integer)
        Me.cboEnd.Items.AddRange(New Object() {resources.GetString("cboEnd.Items"), resources.GetString("cboEnd.Items1")})
        Me.cboEnd.Location = CType(resources.GetObject("cboEnd.Location"), System.Drawing.Point)
        Me.cboEnd.MaxDropDownItems = CType(resources.GetObject("cboEnd.MaxDropDownItems"), Integer)
        Me.cboEnd.MaxLength = CType(resources.GetObject("cboEnd.MaxLength"), Integer)
        Me.cboEnd.Name = "cboEnd"
        Me.cboEnd.RightToLeft = CType(resources.GetObject("cboEnd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboEnd.Size = CType(resources.GetObject("cboEnd.Size"), System.Drawing.Size)
        Me.cboEnd.TabIndex = CType(resources.GetObject("cboEnd.TabIndex"), Integer)
        Me.cboEnd.Text = resources.GetString("cboEnd.Text")
        Me.cboEnd.ValueMember = "f_GroupID"
        Me.cboEnd.Visible = CType(resources.GetObject("cboEnd.Visible"), Boolean)
        '
        'txtf_Notes
        '
        Me.txtf_Notes.AccessibleDescription = resources.GetString("txtf_Notes.AccessibleDescription")
        Me.txtf_Notes.AccessibleName = resources.GetString("txtf_Notes.AccessibleName")
        Me.txtf_Notes.Anchor = CType(resources.GetObject("txtf_Notes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_Notes.AutoSize = CType(resources.GetObject("txtf_Notes.AutoSize"), Boolean)
        Me.txtf_Notes.BackgroundImage = CType(resources.GetObject("txtf_Notes.BackgroundImage"), System.Drawing.Image)
        Me.txtf_Notes.Dock = CType(resources.GetObject("txtf_Notes.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_Notes.Enabled = CType(resources.GetObject("txtf_Notes.Enabled"), Boolean)
        Me.txtf_Notes.Font = CType(resources.GetObject("txtf_Notes.Font"), System.Drawing.Font)
        Me.txtf_Notes.ImeMode = CType(resources.GetObject("txtf_Notes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_Notes.Location = CType(resources.GetObject("txtf_Notes.Location"), System.Drawing.Point)
        Me.txtf_Notes.MaxLength = CType(resources.GetObject("txtf_Notes.MaxLength"), Integer)
        Me.txtf_Notes.Multiline = CType(resources.GetObject("txtf_Notes.Multiline"), Boolean)
        Me.txtf_Notes.Name = "txtf_Notes"
        Me.txtf_Notes.PasswordChar = CType(resources.GetObject("txtf_Notes.PasswordChar"), Char)
        Me.txtf_Notes.RightToLeft = CType(resources.GetObject("txtf_Notes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_Notes.ScrollBars = CType(resources.GetObject("txtf_Notes.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_Notes.Size = CType(resources.GetObject("txtf_Notes.Size"), System.Drawing.Size)
        Me.txtf_Notes.TabIndex = CType(resources.GetObject("txtf_Notes.TabIndex"), Integer)
        Me.txtf_Notes.Text = resources.GetString("txtf_Notes.Text")
        Me.txtf_Notes.TextAlign = CType(resources.GetObject("txtf_Notes.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_Notes.Visible = CType(resources.GetObject("txtf_Notes.Visible"), Boolean)
        Me.txtf_Notes.WordWrap = CType(resources.GetObject("txtf_Notes.WordWrap"), Boolean)
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = resources.GetString("Label7.AccessibleDescription")
        Me.Label7.AccessibleName = resources.GetString("Label7.AccessibleName")
        Me.Label7.Anchor = CType(resources.GetObject("Label7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = CType(resources.GetObject("Label7.AutoSize"), Boolean)
        Me.Label7.Dock = CType(resources.GetObject("Label7.Dock"), System.Windows.Forms.DockStyle)
        Me.Label7.Enabled = CType(resources.GetObject("Label7.Enabled"), Boolean)
        Me.Label7.Font = CType(resources.GetObject("Label7.Font"), System.Drawing.Font)
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = CType(resources.GetObject("Label7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label7.ImageIndex = CType(resources.GetObject("Label7.ImageIndex"), Integer)
        Me.Label7.ImeMode = CType(resources.GetObject("Label7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.Point)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = CType(resources.GetObject("Label7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label7.Size = CType(resources.GetObject("Label7.Size"), System.Drawing.Size)
        Me.Label7.TabIndex = CType(resources.GetObject("Label7.TabIndex"), Integer)
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = CType(resources.GetObject("Label7.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label7.Visible = CType(resources.GetObject("Label7.Visible"), Boolean)
        '
        'TimerStartSlow
        '
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        '
        'dfrmLeaveAdd
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.txtf_Notes)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.btnOK)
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
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboHolidayType)
        Me.Controls.Add(Me.cboStart)
        Me.Controls.Add(Me.cboEnd)
        Me.Controls.Add(Me.Label7)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmLeaveAdd"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
