<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmMeetingAdr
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
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lstSelectedReaders As System.Windows.Forms.ListBox
    Friend WithEvents lstMeetingAdr As System.Windows.Forms.ListBox
    Friend WithEvents btnAddMeetingAdr As System.Windows.Forms.Button
    Friend WithEvents btnDeleteMeetingAdr As System.Windows.Forms.Button
    Friend WithEvents btnSelectReader As System.Windows.Forms.Button

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmMeetingAdr))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSelectReader = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.lstSelectedReaders = New System.Windows.Forms.ListBox
        Me.lstMeetingAdr = New System.Windows.Forms.ListBox
        Me.btnAddMeetingAdr = New System.Windows.Forms.Button
        Me.btnDeleteMeetingAdr = New System.Windows.Forms.Button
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
        Me.GroupBox1.Controls.Add(Me.btnSelectReader)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lstSelectedReaders)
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
        'btnSelectReader
        '
        Me.btnSelectReader.AccessibleDescription = resources.GetString("btnSelectReader.AccessibleDescription")
        Me.btnSelectReader.AccessibleName = resources.GetString("btnSelectReader.AccessibleName")
        Me.btnSelectReader.Anchor = CType(resources.GetObject("btnSelectReader.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSelectReader.BackgroundImage = CType(resources.GetObject("btnSelectReader.BackgroundImage"), System.Drawing.Image)
        Me.btnSelectReader.Dock = CType(resources.GetObject("btnSelectReader.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSelectReader.Enabled = CType(resources.GetObject("btnSelectReader.Enabled"), Boolean)
        Me.btnSelectReader.FlatStyle = CType(resources.GetObject("btnSelectReader.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSelectReader.Font = CType(resources.GetObject("btnSelectReader.Font"), System.Drawing.Font)
        Me.btnSelectReader.Image = CType(resources.GetObject("btnSelectReader.Image"), System.Drawing.Image)
        Me.btnSelectReader.ImageAlign = CType(resources.GetObject("btnSelectReader.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSelectReader.ImageIndex = CType(resources.GetObject("btnSelectReader.ImageIndex"), Integer)
        Me.btnSelectReader.ImeMode = CType(resources.GetObject("btnSelectReader.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSelectReader.Location = CType(resources.GetObject("btnSelectReader.Location"), System.Drawing.Point)
        Me.btnSelectReader.Name = "btnSelectReader"
        Me.btnSelectReader.RightToLeft = CType(resources.GetObject("btnSelectReader.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSelectReader.Size = CType(resources.GetObject("btnSelectReader.Size"), System.Drawing.Size)
        Me.btnSelectReader.TabIndex = CType(resources.GetObject("btnSelectReader.TabIndex"), Integer)
        Me.btnSelectReader.Text = resources.GetString("btnSelectReader.Text")
        Me.btnSelectReader.TextAlign = CType(resources.GetObject("btnSelectReader.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSelectReader.Visible = CType(resources.GetObject("btnSelectReader.Visible"), Boolean)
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
        'lstMeetingAdr
        '
        Me.lstMeetingAdr.AccessibleDescription = resources.GetString("lstMeetingAdr.AccessibleDescription")
        Me.lstMeetingAdr.AccessibleName = resources.GetString("lstMeetingAdr.AccessibleName")
        Me.lstMeetingAdr.Anchor = CType(resources.GetObject("lstMeetingAdr.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstMeetingAdr.BackgroundImage = CType(resources.GetObject("lstMeetingAdr.BackgroundImage"), System.Drawing.Image)
        Me.lstMeetingAdr.ColumnWidth = CType(resources.GetObject("lstMeetingAdr.ColumnWidth"), Integer)
        Me.lstMeetingAdr.Dock = CType(resources.GetObject("lstMeetingAdr.Dock"), System.Windows.Forms.DockStyle)
        Me.lstMeetingAdr.Enabled = CType(resources.GetObject("lstMeetingAdr.Enabled"), Boolean)
        Me.lstMeetingAdr.Font = CType(resources.GetObject("lstMeetingAdr.Font"), System.Drawing.Font)
        Me.lstMeetingAdr.HorizontalExtent = CType(resources.GetObject("lstMeetingAdr.HorizontalExtent"), Integer)
        Me.lstMeetingAdr.HorizontalScrollbar = CType(resources.GetObject("lstMeetingAdr.HorizontalScrollbar"), Boolean)
        Me.lstMeetingAdr.ImeMode = CType(resources.GetObject("lstMeetingAdr.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstMeetingAdr.IntegralHeight = CType(resources.GetObject("lstMeetingAdr.IntegralHeight"), Boolean)
        Me.lstMeetingAdr.ItemHeight = CType(resources.GetObject("lstMeetingAdr.ItemHeight"), Integer)
        Me.lstMeetingAdr.Location = CType(resources.GetObject("lstMeetingAdr.Location"), System.Drawing.Point)
        Me.lstMeetingAdr.Name = "lstMeetingAdr"
        Me.lstMeetingAdr.RightToLeft = CType(resources.GetObject("lstMeetingAdr.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstMeetingAdr.ScrollAlwaysVisible = CType(resources.GetObject("lstMeetingAdr.ScrollAlwaysVisible"), Boolean)
        Me.lstMeetingAdr.Size = CType(resources.GetObject("lstMeetingAdr.Size"), System.Drawing.Size)
        Me.lstMeetingAdr.TabIndex = CType(resources.GetObject("lstMeetingAdr.TabIndex"), Integer)
        Me.lstMeetingAdr.Visible = CType(resources.GetObject("lstMeetingAdr.Visible"), Boolean)
        '
        'btnAddMeetingAdr
        '
        Me.btnAddMeetingAdr.AccessibleDescription = resources.GetString("btnAddMeetingAdr.AccessibleDescription")
        Me.btnAddMeetingAdr.AccessibleName = resources.GetString("btnAddMeetingAdr.AccessibleName")
        Me.btnAddMeetingAdr.Anchor = CType(resources.GetObject("btnAddMeetingAdr.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddMeetingAdr.BackgroundImage = CType(resources.GetObject("btnAddMeetingAdr.BackgroundImage"), System.Drawing.Image)
        Me.btnAddMeetingAdr.Dock = CType(resources.GetObject("btnAddMeetingAdr.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddMeetingAdr.Enabled = CType(resources.GetObject("btnAddMeetingAdr.Enabled"), Boolean)
        Me.btnAddMeetingAdr.FlatStyle = CType(resources.GetObject("btnAddMeetingAdr.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddMeetingAdr.Font = CType(resources.GetObject("btnAddMeetingAdr.Font"), System.Drawing.Font)
        Me.btnAddMeetingAdr.Image = CType(resources.GetObject("btnAddMeetingAdr.Image"), System.Drawing.Image)
        Me.btnAddMeetingAdr.ImageAlign = CType(resources.GetObject("btnAddMeetingAdr.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddMeetingAdr.ImageIndex = CType(resources.GetObject("btnAddMeetingAdr.ImageIndex"), Integer)
        Me.btnAddMeetingAdr.ImeMode = CType(resources.GetObject("btnAddMeetingAdr.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddMeetingAdr.Location = CType(resources.GetObject("btnAddMeetingAdr.Location"), System.Drawing.Point)
        Me.btnAddMeetingAdr.Name = "btnAddMeetingAdr"
        Me.btnAddMeetingAdr.RightToLeft = CType(resources.GetObject("btnAddMeetingAdr.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddMeetingAdr.Size = CType(resources.GetObject("btnAddMeetingAdr.Size"), System.Drawing.Size)
        Me.btnAddMeetingAdr.TabIndex = CType(resources.GetObject("btnAddMeetingAdr.TabIndex"), Integer)
        Me.btnAddMeetingAdr.Text = resources.GetString("btnAddMeetingAdr.Text")
        Me.btnAddMeetingAdr.TextAlign = CType(resources.GetObject("btnAddMeetingAdr.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddMeetingAdr.Visible = CType(resources.GetObject("btnAddMeetingAdr.Visible"), Boolean)
        '
        'btnDeleteMeetingAdr
        '
        Me.btnDeleteMeetingAdr.AccessibleDescription = resources.GetString("btnDeleteMeetingAdr.AccessibleDescription")
        Me.btnDeleteMeetingAdr.AccessibleName = resources.GetString("btnDeleteMeetingAdr.AccessibleName")
        Me.btnDeleteMeetingAdr.Anchor = CType(resources.GetObject("btnDeleteMeetingAdr.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteMeetingAdr.BackgroundImage = CType(resources.GetObject("btnDeleteMeetingAdr.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteMeetingAdr.Dock = CType(resources.GetObject("btnDeleteMeetingAdr.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteMeetingAdr.Enabled = CType(resources.GetObject("btnDeleteMeetingAdr.Enabled"), Boolean)
        Me.btnDeleteMeetingAdr.FlatStyle = CType(resources.GetObject("btnDeleteMeetingAdr.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteMeetingAdr.Font = CType(resources.GetObject("btnDeleteMeetingAdr.Font"), System.Drawing.Font)
        Me.btnDeleteMeetingAdr.Image = CType(resources.GetObject("btnDeleteMeetingAdr.Image"), System.Drawing.Image)
        Me.btnDeleteMeetingAdr.ImageAlign = CType(resources.GetObject("btnDeleteMeetingAdr.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteMeetingAdr.ImageIndex = CType(resources.GetObject("btnDeleteMeetingAdr.ImageIndex"), Integer)
        Me.btnDeleteMeetingAdr.ImeMode = CType(resources.GetObject("btnDeleteMeetingAdr.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteMeetingAdr.Location = CType(resources.GetObject("btnDeleteMeetingAdr.Location"), System.Drawing.Point)
        Me.btnDeleteMeetingAdr.Name = "btnDeleteMeetingAdr"
        Me.btnDeleteMeetingAdr.RightToLeft = CType(resources.GetObject("btnDeleteMeetingAdr.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteMeetingAdr.Size = CType(resources.GetObject("btnDeleteMeetingAdr.Size"), System.Drawing.Size)
        Me.btnDeleteMeetingAdr.TabIndex = CType(resources.GetObject("btnDeleteMeetingAdr.TabIndex"), Integer)
        Me.btnDeleteMeetingAdr.Text = resources.GetString("btnDeleteMeetingAdr.Text")
        Me.btnDeleteMeetingAdr.TextAlign = CType(resources.GetObject("btnDeleteMeetingAdr.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteMeetingAdr.Visible = CType(resources.GetObject("btnDeleteMeetingAdr.Visible"), Boolean)
        '
        'dfrmMeetingAdr
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.btnDeleteMeetingAdr)
        Me.Controls.Add(Me.btnAddMeetingAdr)
        Me.Controls.Add(Me.lstMeetingAdr)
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
        Me.Name = "dfrmMeetingAdr"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
