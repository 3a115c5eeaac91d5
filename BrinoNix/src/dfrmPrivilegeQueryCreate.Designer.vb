Partial Class dfrmPrivilegeQueryCreate
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbof_ConsumerName As System.Windows.Forms.ComboBox
    Friend WithEvents btnQuery As System.Windows.Forms.Button

    Friend WithEvents cboDoor As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmPrivilegeQueryCreate))
        Me.btnQuery = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cbof_ConsumerName = New System.Windows.Forms.ComboBox
        Me.cboDoor = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'btnQuery
        '
        Me.btnQuery.AccessibleDescription = resources.GetString("btnQuery.AccessibleDescription")
        Me.btnQuery.AccessibleName = resources.GetString("btnQuery.AccessibleName")
        Me.btnQuery.Anchor = CType(resources.GetObject("btnQuery.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnQuery.BackgroundImage = CType(resources.GetObject("btnQuery.BackgroundImage"), System.Drawing.Image)
        Me.btnQuery.Dock = CType(resources.GetObject("btnQuery.Dock"), System.Windows.Forms.DockStyle)
        Me.btnQuery.Enabled = CType(resources.GetObject("btnQuery.Enabled"), Boolean)
        Me.btnQuery.FlatStyle = CType(resources.GetObject("btnQuery.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnQuery.Font = CType(resources.GetObject("btnQuery.Font"), System.Drawing.Font)
        Me.btnQuery.Image = CType(resources.GetObject("btnQuery.Image"), System.Drawing.Image)
        Me.btnQuery.ImageAlign = CType(resources.GetObject("btnQuery.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnQuery.ImageIndex = CType(resources.GetObject("btnQuery.ImageIndex"), Integer)
        Me.btnQuery.ImeMode = CType(resources.GetObject("btnQuery.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnQuery.Location = CType(resources.GetObject("btnQuery.Location"), System.Drawing.Point)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.RightToLeft = CType(resources.GetObject("btnQuery.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnQuery.Size = CType(resources.GetObject("btnQuery.Size"), System.Drawing.Size)
        Me.btnQuery.TabIndex = CType(resources.GetObject("btnQuery.TabIndex"), Integer)
        Me.btnQuery.Text = resources.GetString("btnQuery.Text")
        Me.btnQuery.TextAlign = CType(resources.GetObject("btnQuery.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnQuery.Visible = CType(resources.GetObject("btnQuery.Visible"), Boolean)
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
        Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
        Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = CType(resources.GetObject("btnClose.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClose.Enabled = CType(resources.GetObject("btnClose.Enabled"), Boolean)
        Me.btnClose.FlatStyle = CType(resources.GetObject("btnClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClose.Font = CType(resources.GetObject("btnClose.Font"), System.Drawing.Font)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = CType(resources.GetObject("btnClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.ImageIndex = CType(resources.GetObject("btnClose.ImageIndex"), Integer)
        Me.btnClose.ImeMode = CType(resources.GetObject("btnClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClose.Location = CType(resources.GetObject("btnClose.Location"), System.Drawing.Point)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = CType(resources.GetObject("btnClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClose.Size = CType(resources.GetObject("btnClose.Size"), System.Drawing.Size)
        Me.btnClose.TabIndex = CType(resources.GetObject("btnClose.TabIndex"), Integer)
        Me.btnClose.Text = resources.GetString("btnClose.Text")
        Me.btnClose.TextAlign = CType(resources.GetObject("btnClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.Visible = CType(resources.GetObject("btnClose.Visible"), Boolean)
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
        'cbof_Group
        '
        Me.cbof_Group.AccessibleDescription = resources.GetString("cbof_Group.AccessibleDescription")
        Me.cbof_Group.AccessibleName = resources.GetString("cbof_Group.AccessibleName")
        Me.cbof_Group.Anchor = CType(resources.GetObject("cbof_Group.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_Group.BackgroundImage = CType(resources.GetObject("cbof_Group.BackgroundImage"), System.Drawing.Image)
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
        Me.cbof_Group.Visible = CType(resources.GetObject("cbof_Group.Visible"), Boolean)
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
        'cbof_ConsumerName
        '
        Me.cbof_ConsumerName.AccessibleDescription = resources.GetString("cbof_ConsumerName.AccessibleDescription")
        Me.cbof_ConsumerName.AccessibleName = resources.GetString("cbof_ConsumerName.AccessibleName")
        Me.cbof_ConsumerName.Anchor = CType(resources.GetObject("cbof_ConsumerName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_ConsumerName.BackgroundImage = CType(resources.GetObject("cbof_ConsumerName.BackgroundImage"), System.Drawing.Image)
        Me.cbof_ConsumerName.Dock = CType(resources.GetObject("cbof_ConsumerName.Dock"), System.Windows.Forms.DockStyle)
        Me.cbof_ConsumerName.Enabled = CType(resources.GetObject("cbof_ConsumerName.Enabled"), Boolean)
        Me.cbof_ConsumerName.Font = CType(resources.GetObject("cbof_ConsumerName.Font"), System.Drawing.Font)
        Me.cbof_ConsumerName.ImeMode = CType(resources.GetObject("cbof_ConsumerName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbof_ConsumerName.IntegralHeight = CType(resources.GetObject("cbof_ConsumerName.IntegralHeight"), Boolean)
        Me.cbof_ConsumerName.ItemHeight = CType(resources.GetObject("cbof_ConsumerName.ItemHeight"), Integer)
        Me.cbof_ConsumerName.Location = CType(resources.GetObject("cbof_ConsumerName.Location"), System.Drawing.Point)
        Me.cbof_ConsumerName.MaxDropDownItems = CType(resources.GetObject("cbof_ConsumerName.MaxDropDownItems"), Integer)
        Me.cbof_ConsumerName.MaxLength = CType(resources.GetObject("cbof_ConsumerName.MaxLength"), Integer)
        Me.cbof_ConsumerName.Name = "cbof_ConsumerName"
        Me.cbof_ConsumerName.RightToLeft = CType(resources.GetObject("cbof_ConsumerName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cbof_ConsumerName.Size = CType(resources.GetObject("cbof_ConsumerName.Size"), System.Drawing.Size)
        Me.cbof_ConsumerName.TabIndex = CType(resources.GetObject("cbof_ConsumerName.TabIndex"), Integer)
        Me.cbof_ConsumerName.Text = resources.GetString("cbof_ConsumerName.Text")
        Me.cbof_ConsumerName.Visible = CType(resources.GetObject("cbof_ConsumerName.Visible"), Boolean)
        '
        'cboDoor
        '
        Me.cboDoor.AccessibleDescription = resources.GetString("cboDoor.AccessibleDescription")
        Me.cboDoor.AccessibleName = resources.GetString("cboDoor.AccessibleName")
        Me.cboDoor.Anchor = CType(resources.GetObject("cboDoor.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboDoor.BackgroundImage = CType(resources.GetObject("cboDoor.BackgroundImage"), System.Drawing.Image)
        Me.cboDoor.Dock = CType(resources.GetObject("cboDoor.Dock"), System.Windows.Forms.DockStyle)
        Me.cboDoor.Enabled = CType(resources.GetObject("cboDoor.Enabled"), Boolean)
        Me.cboDoor.Font = CType(resources.GetObject("cboDoor.Font"), System.Drawing.Font)
        Me.cboDoor.ImeMode = CType(resources.GetObject("cboDoor.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboDoor.IntegralHeight = CType(resources.GetObject("cboDoor.IntegralHeight"), Boolean)
        Me.cboDoor.ItemHeight = CType(resources.GetObject("cboDoor.ItemHeight"), Integer)
        Me.cboDoor.Location = CType(resources.GetObject("cboDoor.Location"), System.Drawing.Point)
        Me.cboDoor.MaxDropDownItems = CType(resources.GetObject("cboDoor.MaxDropDownItems"), Integer)
        Me.cboDoor.MaxLength = CType(resources.GetObject("cboDoor.MaxLength"), Integer)
        Me.cboDoor.Name = "cboDoor"
        Me.cboDoor.RightToLeft = CType(resources.GetObject("cboDoor.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboDoor.Size = CType(resources.GetObject("cboDoor.Size"), System.Drawing.Size)
        Me.cboDoor.TabIndex = CType(resources.GetObject("cboDoor.TabIndex"), Integer)
        Me.cboDoor.Text = resources.GetString("cboDoor.Text")
        Me.cboDoor.Visible = CType(resources.GetObject("cboDoor.Visible"), Boolean)
        '
        'dfrmPrivilegeQueryCreate
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.cboDoor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbof_Group)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbof_ConsumerName)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.btnClose)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmPrivilegeQueryCreate"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
