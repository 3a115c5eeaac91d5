<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmMeetingAdrSet
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnAddAllReaders As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lstSelectedReaders As System.Windows.Forms.ListBox
    Friend WithEvents lstOptionalReaders As System.Windows.Forms.ListBox
    Friend WithEvents btnAddOneReader As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneReader As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllReaders As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMeetingAdr As System.Windows.Forms.TextBox
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmMeetingAdrSet))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnAddAllReaders = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lstSelectedReaders = New System.Windows.Forms.ListBox()
        Me.lstOptionalReaders = New System.Windows.Forms.ListBox()
        Me.btnAddOneReader = New System.Windows.Forms.Button()
        Me.btnDeleteOneReader = New System.Windows.Forms.Button()
        Me.btnDeleteAllReaders = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMeetingAdr = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = resources.GetString("btnCancel.AccessibleDescription")
        Me.btnCancel.AccessibleName = resources.GetString("btnCancel.AccessibleName")
        Me.btnCancel.Anchor = CType(resources.GetObject("btnCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.btnAddAllReaders)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lstSelectedReaders)
        Me.GroupBox1.Controls.Add(Me.lstOptionalReaders)
        Me.GroupBox1.Controls.Add(Me.btnAddOneReader)
        Me.GroupBox1.Controls.Add(Me.btnDeleteOneReader)
        Me.GroupBox1.Controls.Add(Me.btnDeleteAllReaders)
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
        'btnAddAllReaders
        '
        Me.btnAddAllReaders.AccessibleDescription = resources.GetString("btnAddAllReaders.AccessibleDescription")
        Me.btnAddAllReaders.AccessibleName = resources.GetString("btnAddAllReaders.AccessibleName")
        Me.btnAddAllReaders.Anchor = CType(resources.GetObject("btnAddAllReaders.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddAllReaders.BackgroundImage = CType(resources.GetObject("btnAddAllReaders.BackgroundImage"), System.Drawing.Image)
        Me.btnAddAllReaders.Dock = CType(resources.GetObject("btnAddAllReaders.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddAllReaders.Enabled = CType(resources.GetObject("btnAddAllReaders.Enabled"), Boolean)
        Me.btnAddAllReaders.FlatStyle = CType(resources.GetObject("btnAddAllReaders.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddAllReaders.Font = CType(resources.GetObject("btnAddAllReaders.Font"), System.Drawing.Font)
        Me.btnAddAllReaders.Image = CType(resources.GetObject("btnAddAllReaders.Image"), System.Drawing.Image)
        Me.btnAddAllReaders.ImageAlign = CType(resources.GetObject("btnAddAllReaders.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllReaders.ImageIndex = CType(resources.GetObject("btnAddAllReaders.ImageIndex"), Integer)
        Me.btnAddAllReaders.ImeMode = CType(resources.GetObject("btnAddAllReaders.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddAllReaders.Location = CType(resources.GetObject("btnAddAllReaders.Location"), System.Drawing.Point)
        Me.btnAddAllReaders.Name = "btnAddAllReaders"
        Me.btnAddAllReaders.RightToLeft = CType(resources.GetObject("btnAddAllReaders.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddAllReaders.Size = CType(resources.GetObject("btnAddAllReaders.Size"), System.Drawing.Size)
        Me.btnAddAllReaders.TabIndex = CType(resources.GetObject("btnAddAllReaders.TabIndex"), Integer)
        Me.btnAddAllReaders.Text = resources.GetString("btnAddAllReaders.Text")
        Me.btnAddAllReaders.TextAlign = CType(resources.GetObject("btnAddAllReaders.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllReaders.Visible = CType(resources.GetObject("btnAddAllReaders.Visible"), Boolean)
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
        'lstSelectedReaders
        '
        Me.lstSelectedReaders.AccessibleDescription = resources.GetString("lstSelectedReaders.AccessibleDescription")
        Me.lstSelectedReaders.AccessibleName = resources.GetString("lstSelectedReaders.AccessibleName")
        Me.lstSelectedReaders.Anchor = CType(resources.GetObject("lstSelectedReaders.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstSelectedReaders.BackgroundImage = CType(resources.GetObject("lstSelectedReaders.BackgroundImage"), System.Drawing.Image)
        Me.lstSelectedReaders.ColumnWidth = CType(resources.GetObject("lstSelectedReaders.ColumnWidth"), Integer)
        Me.lstSelectedReaders.Dock = CType(resources.GetObject("lstSelectedReaders.Dock"), System.Windows.Forms.DockStyle)
        Me.lstSelectedReaders.Enabled = CType(resources.GetObject("lstSelectedReaders.Enabled"), Boolean)
        Me.lstSelectedReaders.Font = CType(resources.GetObject("lstSelectedReaders.Font"), System.Drawing.Font)
        Me.lstSelectedReaders.HorizontalExtent = CType(resources.GetObject("lstSelectedReaders.HorizontalExtent"), Integer)
        Me.lstSelectedReaders.HorizontalScrollbar = CType(resources.GetObject("lstSelectedReaders.HorizontalScrollbar"), Boolean)
        Me.lstSelectedReaders.ImeMode = CType(resources.GetObject("lstSelectedReaders.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstSelectedReaders.IntegralHeight = CType(resources.GetObject("lstSelectedReaders.IntegralHeight"), Boolean)
        Me.lstSelectedReaders.ItemHeight = CType(resources.GetObject("lstSelectedReaders.ItemHeight"), Integer)
        Me.lstSelectedReaders.Location = CType(resources.GetObject("lstSelectedReaders.Location"), System.Drawing.Point)
        Me.lstSelectedReaders.Name = "lstSelectedReaders"
        Me.lstSelectedReaders.RightToLeft = CType(resources.GetObject("lstSelectedReaders.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstSelectedReaders.ScrollAlwaysVisible = CType(resources.GetObject("lstSelectedReaders.ScrollAlwaysVisible"), Boolean)
        Me.lstSelectedReaders.Size = CType(resources.GetObject("lstSelectedReaders.Size"), System.Drawing.Size)
        Me.lstSelectedReaders.TabIndex = CType(resources.GetObject("lstSelectedReaders.TabIndex"), Integer)
        Me.lstSelectedReaders.Visible = CType(resources.GetObject("lstSelectedReaders.Visible"), Boolean)
        '
        'lstOptionalReaders
        '
        Me.lstOptionalReaders.AccessibleDescription = resources.GetString("lstOptionalReaders.AccessibleDescription")
        Me.lstOptionalReaders.AccessibleName = resources.GetString("lstOptionalReaders.AccessibleName")
        Me.lstOptionalReaders.Anchor = CType(resources.GetObject("lstOptionalReaders.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstOptionalReaders.BackgroundImage = CType(resources.GetObject("lstOptionalReaders.BackgroundImage"), System.Drawing.Image)
        Me.lstOptionalReaders.ColumnWidth = CType(resources.GetObject("lstOptionalReaders.ColumnWidth"), Integer)
        Me.lstOptionalReaders.Dock = CType(resources.GetObject("lstOptionalReaders.Dock"), System.Windows.Forms.DockStyle)
        Me.lstOptionalReaders.Enabled = CType(resources.GetObject("lstOptionalReaders.Enabled"), Boolean)
        Me.lstOptionalReaders.Font = CType(resources.GetObject("lstOptionalReaders.Font"), System.Drawing.Font)
        Me.lstOptionalReaders.HorizontalExtent = CType(resources.GetObject("lstOptionalReaders.HorizontalExtent"), Integer)
        Me.lstOptionalReaders.HorizontalScrollbar = CType(resources.GetObject("lstOptionalReaders.HorizontalScrollbar"), Boolean)
        Me.lstOptionalReaders.ImeMode = CType(resources.GetObject("lstOptionalReaders.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstOptionalReaders.IntegralHeight = CType(resources.GetObject("lstOptionalReaders.IntegralHeight"), Boolean)
        Me.lstOptionalReaders.ItemHeight = CType(resources.GetObject("lstOptionalReaders.ItemHeight"), Integer)
        Me.lstOptionalReaders.Location = CType(resources.GetObject("lstOptionalReaders.Location"), System.Drawing.Point)
        Me.lstOptionalReaders.Name = "lstOptionalReaders"
        Me.lstOptionalReaders.RightToLeft = CType(resources.GetObject("lstOptionalReaders.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstOptionalReaders.ScrollAlwaysVisible = CType(resources.GetObject("lstOptionalReaders.ScrollAlwaysVisible"), Boolean)
        Me.lstOptionalReaders.Size = CType(resources.GetObject("lstOptionalReaders.Size"), System.Drawing.Size)
        Me.lstOptionalReaders.TabIndex = CType(resources.GetObject("lstOptionalReaders.TabIndex"), Integer)
        Me.lstOptionalReaders.Visible = CType(resources.GetObject("lstOptionalReaders.Visible"), Boolean)
        '
        'btnAddOneReader
        '
        Me.btnAddOneReader.AccessibleDescription = resources.GetString("btnAddOneReader.AccessibleDescription")
        Me.btnAddOneReader.AccessibleName = resources.GetString("btnAddOneReader.AccessibleName")
        Me.btnAddOneReader.Anchor = CType(resources.GetObject("btnAddOneReader.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddOneReader.BackgroundImage = CType(resources.GetObject("btnAddOneReader.BackgroundImage"), System.Drawing.Image)
        Me.btnAddOneReader.Dock = CType(resources.GetObject("btnAddOneReader.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddOneReader.Enabled = CType(resources.GetObject("btnAddOneReader.Enabled"), Boolean)
        Me.btnAddOneReader.FlatStyle = CType(resources.GetObject("btnAddOneReader.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddOneReader.Font = CType(resources.GetObject("btnAddOneReader.Font"), System.Drawing.Font)
        Me.btnAddOneReader.Image = CType(resources.GetObject("btnAddOneReader.Image"), System.Drawing.Image)
        Me.btnAddOneReader.ImageAlign = CType(resources.GetObject("btnAddOneReader.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneReader.ImageIndex = CType(resources.GetObject("btnAddOneReader.ImageIndex"), Integer)
        Me.btnAddOneReader.ImeMode = CType(resources.GetObject("btnAddOneReader.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddOneReader.Location = CType(resources.GetObject("btnAddOneReader.Location"), System.Drawing.Point)
        Me.btnAddOneReader.Name = "btnAddOneReader"
        Me.btnAddOneReader.RightToLeft = CType(resources.GetObject("btnAddOneReader.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddOneReader.Size = CType(resources.GetObject("btnAddOneReader.Size"), System.Drawing.Size)
        Me.btnAddOneReader.TabIndex = CType(resources.GetObject("btnAddOneReader.TabIndex"), Integer)
        Me.btnAddOneReader.Text = resources.GetString("btnAddOneReader.Text")
        Me.btnAddOneReader.TextAlign = CType(resources.GetObject("btnAddOneReader.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneReader.Visible = CType(resources.GetObject("btnAddOneReader.Visible"), Boolean)
        '
        'btnDeleteOneReader
        '
        Me.btnDeleteOneReader.AccessibleDescription = resources.GetString("btnDeleteOneReader.AccessibleDescription")
        Me.btnDeleteOneReader.AccessibleName = resources.GetString("btnDeleteOneReader.AccessibleName")
        Me.btnDeleteOneReader.Anchor = CType(resources.GetObject("btnDeleteOneReader.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteOneReader.BackgroundImage = CType(resources.GetObject("btnDeleteOneReader.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteOneReader.Dock = CType(resources.GetObject("btnDeleteOneReader.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteOneReader.Enabled = CType(resources.GetObject("btnDeleteOneReader.Enabled"), Boolean)
        Me.btnDeleteOneReader.FlatStyle = CType(resources.GetObject("btnDeleteOneReader.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteOneReader.Font = CType(resources.GetObject("btnDeleteOneReader.Font"), System.Drawing.Font)
        Me.btnDeleteOneReader.Image = CType(resources.GetObject("btnDeleteOneReader.Image"), System.Drawing.Image)
        Me.btnDeleteOneReader.ImageAlign = CType(resources.GetObject("btnDeleteOneReader.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneReader.ImageIndex = CType(resources.GetObject("btnDeleteOneReader.ImageIndex"), Integer)
        Me.btnDeleteOneReader.ImeMode = CType(resources.GetObject("btnDeleteOneReader.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteOneReader.Location = CType(resources.GetObject("btnDeleteOneReader.Location"), System.Drawing.Point)
        Me.btnDeleteOneReader.Name = "btnDeleteOneReader"
        Me.btnDeleteOneReader.RightToLeft = CType(resources.GetObject("btnDeleteOneReader.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteOneReader.Size = CType(resources.GetObject("btnDeleteOneReader.Size"), System.Drawing.Size)
        Me.btnDeleteOneReader.TabIndex = CType(resources.GetObject("btnDeleteOneReader.TabIndex"), Integer)
        Me.btnDeleteOneReader.Text = resources.GetString("btnDeleteOneReader.Text")
        Me.btnDeleteOneReader.TextAlign = CType(resources.GetObject("btnDeleteOneReader.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneReader.Visible = CType(resources.GetObject("btnDeleteOneReader.Visible"), Boolean)
        '
        'btnDeleteAllReaders
        '
        Me.btnDeleteAllReaders.AccessibleDescription = resources.GetString("btnDeleteAllReaders.AccessibleDescription")
        Me.btnDeleteAllReaders.AccessibleName = resources.GetString("btnDeleteAllReaders.AccessibleName")
        Me.btnDeleteAllReaders.Anchor = CType(resources.GetObject("btnDeleteAllReaders.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAllReaders.BackgroundImage = CType(resources.GetObject("btnDeleteAllReaders.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteAllReaders.Dock = CType(resources.GetObject("btnDeleteAllReaders.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteAllReaders.Enabled = CType(resources.GetObject("btnDeleteAllReaders.Enabled"), Boolean)
        Me.btnDeleteAllReaders.FlatStyle = CType(resources.GetObject("btnDeleteAllReaders.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteAllReaders.Font = CType(resources.GetObject("btnDeleteAllReaders.Font"), System.Drawing.Font)
        Me.btnDeleteAllReaders.Image = CType(resources.GetObject("btnDeleteAllReaders.Image"), System.Drawing.Image)
        Me.btnDeleteAllReaders.ImageAlign = CType(resources.GetObject("btnDeleteAllReaders.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllReaders.ImageIndex = CType(resources.GetObject("btnDeleteAllReaders.ImageIndex"), Integer)
        Me.btnDeleteAllReaders.ImeMode = CType(resources.GetObject("btnDeleteAllReaders.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteAllReaders.Location = CType(resources.GetObject("btnDeleteAllReaders.Location"), System.Drawing.Point)
        Me.btnDeleteAllReaders.Name = "btnDeleteAllReaders"
        Me.btnDeleteAllReaders.RightToLeft = CType(resources.GetObject("btnDeleteAllReaders.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteAllReaders.Size = CType(resources.GetObject("btnDeleteAllReaders.Size"), System.Drawing.Size)
        Me.btnDeleteAllReaders.TabIndex = CType(resources.GetObject("btnDeleteAllReaders.TabIndex"), Integer)
        Me.btnDeleteAllReaders.Text = resources.GetString("btnDeleteAllReaders.Text")
        Me.btnDeleteAllReaders.TextAlign = CType(resources.GetObject("btnDeleteAllReaders.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllReaders.Visible = CType(resources.GetObject("btnDeleteAllReaders.Visible"), Boolean)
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
        'txtMeetingAdr
        '
        Me.txtMeetingAdr.AccessibleDescription = resources.GetString("txtMeetingAdr.AccessibleDescription")
        Me.txtMeetingAdr.AccessibleName = resources.GetString("txtMeetingAdr.AccessibleName")
        Me.txtMeetingAdr.Anchor = CType(resources.GetObject("txtMeetingAdr.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtMeetingAdr.AutoSize = CType(resources.GetObject("txtMeetingAdr.AutoSize"), Boolean)
        Me.txtMeetingAdr.BackgroundImage = CType(resources.GetObject("txtMeetingAdr.BackgroundImage"), System.Drawing.Image)
        Me.txtMeetingAdr.Dock = CType(resources.GetObject("txtMeetingAdr.Dock"), System.Windows.Forms.DockStyle)
        Me.txtMeetingAdr.Enabled = CType(resources.GetObject("txtMeetingAdr.Enabled"), Boolean)
        Me.txtMeetingAdr.Font = CType(resources.GetObject("txtMeetingAdr.Font"), System.Drawing.Font)
        Me.txtMeetingAdr.ImeMode = CType(resources.GetObject("txtMeetingAdr.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtMeetingAdr.Location = CType(resources.GetObject("txtMeetingAdr.Location"), System.Drawing.Point)
        Me.txtMeetingAdr.MaxLength = CType(resources.GetObject("txtMeetingAdr.MaxLength"), Integer)
        Me.txtMeetingAdr.Multiline = CType(resources.GetObject("txtMeetingAdr.Multiline"), Boolean)
        Me.txtMeetingAdr.Name = "txtMeetingAdr"
        Me.txtMeetingAdr.PasswordChar = CType(resources.GetObject("txtMeetingAdr.PasswordChar"), Char)
        Me.txtMeetingAdr.RightToLeft = CType(resources.GetObject("txtMeetingAdr.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtMeetingAdr.ScrollBars = CType(resources.GetObject("txtMeetingAdr.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtMeetingAdr.Size = CType(resources.GetObject("txtMeetingAdr.Size"), System.Drawing.Size)
        Me.txtMeetingAdr.TabIndex = CType(resources.GetObject("txtMeetingAdr.TabIndex"), Integer)
        Me.txtMeetingAdr.Text = resources.GetString("txtMeetingAdr.Text")
        Me.txtMeetingAdr.TextAlign = CType(resources.GetObject("txtMeetingAdr.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtMeetingAdr.Visible = CType(resources.GetObject("txtMeetingAdr.Visible"), Boolean)
        Me.txtMeetingAdr.WordWrap = CType(resources.GetObject("txtMeetingAdr.WordWrap"), Boolean)
        '
        'dfrmMeetingAdrSet
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.txtMeetingAdr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmMeetingAdrSet"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
