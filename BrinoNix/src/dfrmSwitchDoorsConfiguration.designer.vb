Partial Class dfrmSwitchDoorsConfiguration
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnAddAllDoors As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lstSelectedDoors As System.Windows.Forms.ListBox
    Friend WithEvents lstOptionalDoors As System.Windows.Forms.ListBox
    Friend WithEvents btnAddOneDoor As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOneDoor As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllDoors As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    'Windows 窗体设计器所必需的
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmSwitchDoorsConfiguration))
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnAddAllDoors = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.lstSelectedDoors = New System.Windows.Forms.ListBox
        Me.lstOptionalDoors = New System.Windows.Forms.ListBox
        Me.btnAddOneDoor = New System.Windows.Forms.Button
        Me.btnDeleteOneDoor = New System.Windows.Forms.Button
        Me.btnDeleteAllDoors = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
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
        'dfrmSwitchDoorsConfiguration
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
        Me.Controls.Add(Me.btnAddAllDoors)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lstSelectedDoors)
        Me.Controls.Add(Me.lstOptionalDoors)
        Me.Controls.Add(Me.btnAddOneDoor)
        Me.Controls.Add(Me.btnDeleteOneDoor)
        Me.Controls.Add(Me.btnDeleteAllDoors)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmSwitchDoorsConfiguration"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
