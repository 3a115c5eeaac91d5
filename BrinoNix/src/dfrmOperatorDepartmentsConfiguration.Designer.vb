<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmOperatorDepartmentsConfiguration
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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


    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAddAllGroups As System.Windows.Forms.Button
    Friend WithEvents lstSelectedGroups As System.Windows.Forms.ListBox
    Friend WithEvents lstOptionalGroups As System.Windows.Forms.ListBox
    Friend WithEvents btnAddOneGroup As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneGroup As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllGroups As System.Windows.Forms.Button

    'Windows Form 设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows Form 设计器所必需的
    '可以使用 Windows Form 设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmOperatorDepartmentsConfiguration))
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnAddAllGroups = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lstSelectedGroups = New System.Windows.Forms.ListBox()
        Me.lstOptionalGroups = New System.Windows.Forms.ListBox()
        Me.btnAddOneGroup = New System.Windows.Forms.Button()
        Me.btnDeleteOneGroup = New System.Windows.Forms.Button()
        Me.btnDeleteAllGroups = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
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
        'btnAddAllGroups
        '
        Me.btnAddAllGroups.AccessibleDescription = resources.GetString("btnAddAllGroups.AccessibleDescription")
        Me.btnAddAllGroups.AccessibleName = resources.GetString("btnAddAllGroups.AccessibleName")
        Me.btnAddAllGroups.Anchor = CType(resources.GetObject("btnAddAllGroups.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddAllGroups.BackgroundImage = CType(resources.GetObject("btnAddAllGroups.BackgroundImage"), System.Drawing.Image)
        Me.btnAddAllGroups.Dock = CType(resources.GetObject("btnAddAllGroups.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddAllGroups.Enabled = CType(resources.GetObject("btnAddAllGroups.Enabled"), Boolean)
        Me.btnAddAllGroups.FlatStyle = CType(resources.GetObject("btnAddAllGroups.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddAllGroups.Font = CType(resources.GetObject("btnAddAllGroups.Font"), System.Drawing.Font)
        Me.btnAddAllGroups.Image = CType(resources.GetObject("btnAddAllGroups.Image"), System.Drawing.Image)
        Me.btnAddAllGroups.ImageAlign = CType(resources.GetObject("btnAddAllGroups.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllGroups.ImageIndex = CType(resources.GetObject("btnAddAllGroups.ImageIndex"), Integer)
        Me.btnAddAllGroups.ImeMode = CType(resources.GetObject("btnAddAllGroups.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddAllGroups.Location = CType(resources.GetObject("btnAddAllGroups.Location"), System.Drawing.Point)
        Me.btnAddAllGroups.Name = "btnAddAllGroups"
        Me.btnAddAllGroups.RightToLeft = CType(resources.GetObject("btnAddAllGroups.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddAllGroups.Size = CType(resources.GetObject("btnAddAllGroups.Size"), System.Drawing.Size)
        Me.btnAddAllGroups.TabIndex = CType(resources.GetObject("btnAddAllGroups.TabIndex"), Integer)
        Me.btnAddAllGroups.Text = resources.GetString("btnAddAllGroups.Text")
        Me.btnAddAllGroups.TextAlign = CType(resources.GetObject("btnAddAllGroups.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllGroups.Visible = CType(resources.GetObject("btnAddAllGroups.Visible"), Boolean)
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
        'lstSelectedGroups
        '
        Me.lstSelectedGroups.AccessibleDescription = resources.GetString("lstSelectedGroups.AccessibleDescription")
        Me.lstSelectedGroups.AccessibleName = resources.GetString("lstSelectedGroups.AccessibleName")
        Me.lstSelectedGroups.Anchor = CType(resources.GetObject("lstSelectedGroups.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstSelectedGroups.BackgroundImage = CType(resources.GetObject("lstSelectedGroups.BackgroundImage"), System.Drawing.Image)
        Me.lstSelectedGroups.ColumnWidth = CType(resources.GetObject("lstSelectedGroups.ColumnWidth"), Integer)
        Me.lstSelectedGroups.Dock = CType(resources.GetObject("lstSelectedGroups.Dock"), System.Windows.Forms.DockStyle)
        Me.lstSelectedGroups.Enabled = CType(resources.GetObject("lstSelectedGroups.Enabled"), Boolean)
        Me.lstSelectedGroups.Font = CType(resources.GetObject("lstSelectedGroups.Font"), System.Drawing.Font)
        Me.lstSelectedGroups.HorizontalExtent = CType(resources.GetObject("lstSelectedGroups.HorizontalExtent"), Integer)
        Me.lstSelectedGroups.HorizontalScrollbar = CType(resources.GetObject("lstSelectedGroups.HorizontalScrollbar"), Boolean)
        Me.lstSelectedGroups.ImeMode = CType(resources.GetObject("lstSelectedGroups.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstSelectedGroups.IntegralHeight = CType(resources.GetObject("lstSelectedGroups.IntegralHeight"), Boolean)
        Me.lstSelectedGroups.ItemHeight = CType(resources.GetObject("lstSelectedGroups.ItemHeight"), Integer)
        Me.lstSelectedGroups.Location = CType(resources.GetObject("lstSelectedGroups.Location"), System.Drawing.Point)
        Me.lstSelectedGroups.Name = "lstSelectedGroups"
        Me.lstSelectedGroups.RightToLeft = CType(resources.GetObject("lstSelectedGroups.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstSelectedGroups.ScrollAlwaysVisible = CType(resources.GetObject("lstSelectedGroups.ScrollAlwaysVisible"), Boolean)
        Me.lstSelectedGroups.Size = CType(resources.GetObject("lstSelectedGroups.Size"), System.Drawing.Size)
        Me.lstSelectedGroups.TabIndex = CType(resources.GetObject("lstSelectedGroups.TabIndex"), Integer)
        Me.lstSelectedGroups.Visible = CType(resources.GetObject("lstSelectedGroups.Visible"), Boolean)
        '
        'lstOptionalGroups
        '
        Me.lstOptionalGroups.AccessibleDescription = resources.GetString("lstOptionalGroups.AccessibleDescription")
        Me.lstOptionalGroups.AccessibleName = resources.GetString("lstOptionalGroups.AccessibleName")
        Me.lstOptionalGroups.Anchor = CType(resources.GetObject("lstOptionalGroups.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstOptionalGroups.BackgroundImage = CType(resources.GetObject("lstOptionalGroups.BackgroundImage"), System.Drawing.Image)
        Me.lstOptionalGroups.ColumnWidth = CType(resources.GetObject("lstOptionalGroups.ColumnWidth"), Integer)
        Me.lstOptionalGroups.Dock = CType(resources.GetObject("lstOptionalGroups.Dock"), System.Windows.Forms.DockStyle)
        Me.lstOptionalGroups.Enabled = CType(resources.GetObject("lstOptionalGroups.Enabled"), Boolean)
        Me.lstOptionalGroups.Font = CType(resources.GetObject("lstOptionalGroups.Font"), System.Drawing.Font)
        Me.lstOptionalGroups.HorizontalExtent = CType(resources.GetObject("lstOptionalGroups.HorizontalExtent"), Integer)
        Me.lstOptionalGroups.HorizontalScrollbar = CType(resources.GetObject("lstOptionalGroups.HorizontalScrollbar"), Boolean)
        Me.lstOptionalGroups.ImeMode = CType(resources.GetObject("lstOptionalGroups.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstOptionalGroups.IntegralHeight = CType(resources.GetObject("lstOptionalGroups.IntegralHeight"), Boolean)
        Me.lstOptionalGroups.ItemHeight = CType(resources.GetObject("lstOptionalGroups.ItemHeight"), Integer)
        Me.lstOptionalGroups.Location = CType(resources.GetObject("lstOptionalGroups.Location"), System.Drawing.Point)
        Me.lstOptionalGroups.Name = "lstOptionalGroups"
        Me.lstOptionalGroups.RightToLeft = CType(resources.GetObject("lstOptionalGroups.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstOptionalGroups.ScrollAlwaysVisible = CType(resources.GetObject("lstOptionalGroups.ScrollAlwaysVisible"), Boolean)
        Me.lstOptionalGroups.Size = CType(resources.GetObject("lstOptionalGroups.Size"), System.Drawing.Size)
        Me.lstOptionalGroups.TabIndex = CType(resources.GetObject("lstOptionalGroups.TabIndex"), Integer)
        Me.lstOptionalGroups.Visible = CType(resources.GetObject("lstOptionalGroups.Visible"), Boolean)
        '
        'btnAddOneGroup
        '
        Me.btnAddOneGroup.AccessibleDescription = resources.GetString("btnAddOneGroup.AccessibleDescription")
        Me.btnAddOneGroup.AccessibleName = resources.GetString("btnAddOneGroup.AccessibleName")
        Me.btnAddOneGroup.Anchor = CType(resources.GetObject("btnAddOneGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddOneGroup.BackgroundImage = CType(resources.GetObject("btnAddOneGroup.BackgroundImage"), System.Drawing.Image)
        Me.btnAddOneGroup.Dock = CType(resources.GetObject("btnAddOneGroup.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddOneGroup.Enabled = CType(resources.GetObject("btnAddOneGroup.Enabled"), Boolean)
        Me.btnAddOneGroup.FlatStyle = CType(resources.GetObject("btnAddOneGroup.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddOneGroup.Font = CType(resources.GetObject("btnAddOneGroup.Font"), System.Drawing.Font)
        Me.btnAddOneGroup.Image = CType(resources.GetObject("btnAddOneGroup.Image"), System.Drawing.Image)
        Me.btnAddOneGroup.ImageAlign = CType(resources.GetObject("btnAddOneGroup.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneGroup.ImageIndex = CType(resources.GetObject("btnAddOneGroup.ImageIndex"), Integer)
        Me.btnAddOneGroup.ImeMode = CType(resources.GetObject("btnAddOneGroup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddOneGroup.Location = CType(resources.GetObject("btnAddOneGroup.Location"), System.Drawing.Point)
        Me.btnAddOneGroup.Name = "btnAddOneGroup"
        Me.btnAddOneGroup.RightToLeft = CType(resources.GetObject("btnAddOneGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddOneGroup.Size = CType(resources.GetObject("btnAddOneGroup.Size"), System.Drawing.Size)
        Me.btnAddOneGroup.TabIndex = CType(resources.GetObject("btnAddOneGroup.TabIndex"), Integer)
        Me.btnAddOneGroup.Text = resources.GetString("btnAddOneGroup.Text")
        Me.btnAddOneGroup.TextAlign = CType(resources.GetObject("btnAddOneGroup.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneGroup.Visible = CType(resources.GetObject("btnAddOneGroup.Visible"), Boolean)
        '
        'btnDeleteOneGroup
        '
        Me.btnDeleteOneGroup.AccessibleDescription = resources.GetString("btnDeleteOneGroup.AccessibleDescription")
        Me.btnDeleteOneGroup.AccessibleName = resources.GetString("btnDeleteOneGroup.AccessibleName")
        Me.btnDeleteOneGroup.Anchor = CType(resources.GetObject("btnDeleteOneGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteOneGroup.BackgroundImage = CType(resources.GetObject("btnDeleteOneGroup.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteOneGroup.Dock = CType(resources.GetObject("btnDeleteOneGroup.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteOneGroup.Enabled = CType(resources.GetObject("btnDeleteOneGroup.Enabled"), Boolean)
        Me.btnDeleteOneGroup.FlatStyle = CType(resources.GetObject("btnDeleteOneGroup.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteOneGroup.Font = CType(resources.GetObject("btnDeleteOneGroup.Font"), System.Drawing.Font)
        Me.btnDeleteOneGroup.Image = CType(resources.GetObject("btnDeleteOneGroup.Image"), System.Drawing.Image)
        Me.btnDeleteOneGroup.ImageAlign = CType(resources.GetObject("btnDeleteOneGroup.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneGroup.ImageIndex = CType(resources.GetObject("btnDeleteOneGroup.ImageIndex"), Integer)
        Me.btnDeleteOneGroup.ImeMode = CType(resources.GetObject("btnDeleteOneGroup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteOneGroup.Location = CType(resources.GetObject("btnDeleteOneGroup.Location"), System.Drawing.Point)
        Me.btnDeleteOneGroup.Name = "btnDeleteOneGroup"
        Me.btnDeleteOneGroup.RightToLeft = CType(resources.GetObject("btnDeleteOneGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteOneGroup.Size = CType(resources.GetObject("btnDeleteOneGroup.Size"), System.Drawing.Size)
        Me.btnDeleteOneGroup.TabIndex = CType(resources.GetObject("btnDeleteOneGroup.TabIndex"), Integer)
        Me.btnDeleteOneGroup.Text = resources.GetString("btnDeleteOneGroup.Text")
        Me.btnDeleteOneGroup.TextAlign = CType(resources.GetObject("btnDeleteOneGroup.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneGroup.Visible = CType(resources.GetObject("btnDeleteOneGroup.Visible"), Boolean)
        '
        'btnDeleteAllGroups
        '
        Me.btnDeleteAllGroups.AccessibleDescription = resources.GetString("btnDeleteAllGroups.AccessibleDescription")
        Me.btnDeleteAllGroups.AccessibleName = resources.GetString("btnDeleteAllGroups.AccessibleName")
        Me.btnDeleteAllGroups.Anchor = CType(resources.GetObject("btnDeleteAllGroups.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAllGroups.BackgroundImage = CType(resources.GetObject("btnDeleteAllGroups.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteAllGroups.Dock = CType(resources.GetObject("btnDeleteAllGroups.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteAllGroups.Enabled = CType(resources.GetObject("btnDeleteAllGroups.Enabled"), Boolean)
        Me.btnDeleteAllGroups.FlatStyle = CType(resources.GetObject("btnDeleteAllGroups.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteAllGroups.Font = CType(resources.GetObject("btnDeleteAllGroups.Font"), System.Drawing.Font)
        Me.btnDeleteAllGroups.Image = CType(resources.GetObject("btnDeleteAllGroups.Image"), System.Drawing.Image)
        Me.btnDeleteAllGroups.ImageAlign = CType(resources.GetObject("btnDeleteAllGroups.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllGroups.ImageIndex = CType(resources.GetObject("btnDeleteAllGroups.ImageIndex"), Integer)
        Me.btnDeleteAllGroups.ImeMode = CType(resources.GetObject("btnDeleteAllGroups.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteAllGroups.Location = CType(resources.GetObject("btnDeleteAllGroups.Location"), System.Drawing.Point)
        Me.btnDeleteAllGroups.Name = "btnDeleteAllGroups"
        Me.btnDeleteAllGroups.RightToLeft = CType(resources.GetObject("btnDeleteAllGroups.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteAllGroups.Size = CType(resources.GetObject("btnDeleteAllGroups.Size"), System.Drawing.Size)
        Me.btnDeleteAllGroups.TabIndex = CType(resources.GetObject("btnDeleteAllGroups.TabIndex"), Integer)
        Me.btnDeleteAllGroups.Text = resources.GetString("btnDeleteAllGroups.Text")
        Me.btnDeleteAllGroups.TextAlign = CType(resources.GetObject("btnDeleteAllGroups.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllGroups.Visible = CType(resources.GetObject("btnDeleteAllGroups.Visible"), Boolean)
        '
        'btnOk
        '
        Me.btnOk.AccessibleDescription = resources.GetString("btnOk.AccessibleDescription")
        Me.btnOk.AccessibleName = resources.GetString("btnOk.AccessibleName")
        Me.btnOk.Anchor = CType(resources.GetObject("btnOk.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOk.BackgroundImage = CType(resources.GetObject("btnOk.BackgroundImage"), System.Drawing.Image)
        Me.btnOk.Dock = CType(resources.GetObject("btnOk.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOk.Enabled = CType(resources.GetObject("btnOk.Enabled"), Boolean)
        Me.btnOk.FlatStyle = CType(resources.GetObject("btnOk.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOk.Font = CType(resources.GetObject("btnOk.Font"), System.Drawing.Font)
        Me.btnOk.Image = CType(resources.GetObject("btnOk.Image"), System.Drawing.Image)
        Me.btnOk.ImageAlign = CType(resources.GetObject("btnOk.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOk.ImageIndex = CType(resources.GetObject("btnOk.ImageIndex"), Integer)
        Me.btnOk.ImeMode = CType(resources.GetObject("btnOk.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOk.Location = CType(resources.GetObject("btnOk.Location"), System.Drawing.Point)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RightToLeft = CType(resources.GetObject("btnOk.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOk.Size = CType(resources.GetObject("btnOk.Size"), System.Drawing.Size)
        Me.btnOk.TabIndex = CType(resources.GetObject("btnOk.TabIndex"), Integer)
        Me.btnOk.Text = resources.GetString("btnOk.Text")
        Me.btnOk.TextAlign = CType(resources.GetObject("btnOk.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOk.Visible = CType(resources.GetObject("btnOk.Visible"), Boolean)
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
        'dfrmOperatorDepartmentsConfiguration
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
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnAddAllGroups)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lstSelectedGroups)
        Me.Controls.Add(Me.lstOptionalGroups)
        Me.Controls.Add(Me.btnAddOneGroup)
        Me.Controls.Add(Me.btnDeleteOneGroup)
        Me.Controls.Add(Me.btnDeleteAllGroups)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmOperatorDepartmentsConfiguration"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
