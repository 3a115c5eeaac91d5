Partial Class dfrmLocate
    Inherits System.Windows.Forms.Form
#Region " Windows 窗体设计器生成的代码 "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器要求  
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的 
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。 
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbof_ConsumerName As System.Windows.Forms.ComboBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents txtLocate As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents TimerStartSlow As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmLocate))
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbof_ConsumerName = New System.Windows.Forms.ComboBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnQuery = New System.Windows.Forms.Button
        Me.txtLocate = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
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
        'ProgressBar1
        '
        Me.ProgressBar1.AccessibleDescription = resources.GetString("ProgressBar1.AccessibleDescription")
        Me.ProgressBar1.AccessibleName = resources.GetString("ProgressBar1.AccessibleName")
        Me.ProgressBar1.Anchor = CType(resources.GetObject("ProgressBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.BackgroundImage = CType(resources.GetObject("ProgressBar1.BackgroundImage"), System.Drawing.Image)
        Me.ProgressBar1.Dock = CType(resources.GetObject("ProgressBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.ProgressBar1.Enabled = CType(resources.GetObject("ProgressBar1.Enabled"), Boolean)
        Me.ProgressBar1.Font = CType(resources.GetObject("ProgressBar1.Font"), System.Drawing.Font)
        Me.ProgressBar1.ImeMode = CType(resources.GetObject("ProgressBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ProgressBar1.Location = CType(resources.GetObject("ProgressBar1.Location"), System.Drawing.Point)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.RightToLeft = CType(resources.GetObject("ProgressBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ProgressBar1.Size = CType(resources.GetObject("ProgressBar1.Size"), System.Drawing.Size)
        Me.ProgressBar1.TabIndex = CType(resources.GetObject("ProgressBar1.TabIndex"), Integer)
        Me.ProgressBar1.Text = resources.GetString("ProgressBar1.Text")
        Me.ProgressBar1.Visible = CType(resources.GetObject("ProgressBar1.Visible"), Boolean)
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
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
        'txtLocate
        '
        Me.txtLocate.AccessibleDescription = resources.GetString("txtLocate.AccessibleDescription")
        Me.txtLocate.AccessibleName = resources.GetString("txtLocate.AccessibleName")
        Me.txtLocate.Anchor = CType(resources.GetObject("txtLocate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtLocate.AutoSize = CType(resources.GetObject("txtLocate.AutoSize"), Boolean)
        Me.txtLocate.BackgroundImage = CType(resources.GetObject("txtLocate.BackgroundImage"), System.Drawing.Image)
        Me.txtLocate.Dock = CType(resources.GetObject("txtLocate.Dock"), System.Windows.Forms.DockStyle)
        Me.txtLocate.Enabled = CType(resources.GetObject("txtLocate.Enabled"), Boolean)
        Me.txtLocate.Font = CType(resources.GetObject("txtLocate.Font"), System.Drawing.Font)
        Me.txtLocate.ImeMode = CType(resources.GetObject("txtLocate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtLocate.Location = CType(resources.GetObject("txtLocate.Location"), System.Drawing.Point)
        Me.txtLocate.MaxLength = CType(resources.GetObject("txtLocate.MaxLength"), Integer)
        Me.txtLocate.Multiline = CType(resources.GetObject("txtLocate.Multiline"), Boolean)
        Me.txtLocate.Name = "txtLocate"
        Me.txtLocate.PasswordChar = CType(resources.GetObject("txtLocate.PasswordChar"), Char)
        Me.txtLocate.RightToLeft = CType(resources.GetObject("txtLocate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtLocate.ScrollBars = CType(resources.GetObject("txtLocate.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtLocate.Size = CType(resources.GetObject("txtLocate.Size"), System.Drawing.Size)
        Me.txtLocate.TabIndex = CType(resources.GetObject("txtLocate.TabIndex"), Integer)
        Me.txtLocate.Text = resources.GetString("txtLocate.Text")
        Me.txtLocate.TextAlign = CType(resources.GetObject("txtLocate.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtLocate.Visible = CType(resources.GetObject("txtLocate.Visible"), Boolean)
        Me.txtLocate.WordWrap = CType(resources.GetObject("txtLocate.WordWrap"), Boolean)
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
        'TimerStartSlow
        '
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        '
        'dfrmLocate
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.txtLocate)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cbof_ConsumerName)
        Me.Controls.Add(Me.cbof_Group)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnClose)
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
        Me.Name = "dfrmLocate"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
