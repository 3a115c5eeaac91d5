<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmDoorControlSet
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboControlStatus As System.Windows.Forms.ComboBox
    Friend WithEvents nudDoorDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmDoorControlSet))
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.nudDoorDelay = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboControlStatus = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.nudDoorDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = resources.GetString("btnExit.AccessibleDescription")
        Me.btnExit.AccessibleName = resources.GetString("btnExit.AccessibleName")
        Me.btnExit.Anchor = CType(resources.GetObject("btnExit.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Dock = CType(resources.GetObject("btnExit.Dock"), System.Windows.Forms.DockStyle)
        Me.btnExit.Enabled = CType(resources.GetObject("btnExit.Enabled"), Boolean)
        Me.btnExit.FlatStyle = CType(resources.GetObject("btnExit.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnExit.Font = CType(resources.GetObject("btnExit.Font"), System.Drawing.Font)
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = CType(resources.GetObject("btnExit.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnExit.ImageIndex = CType(resources.GetObject("btnExit.ImageIndex"), Integer)
        Me.btnExit.ImeMode = CType(resources.GetObject("btnExit.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnExit.Location = CType(resources.GetObject("btnExit.Location"), System.Drawing.Point)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.RightToLeft = CType(resources.GetObject("btnExit.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnExit.Size = CType(resources.GetObject("btnExit.Size"), System.Drawing.Size)
        Me.btnExit.TabIndex = CType(resources.GetObject("btnExit.TabIndex"), Integer)
        Me.btnExit.Text = resources.GetString("btnExit.Text")
        Me.btnExit.TextAlign = CType(resources.GetObject("btnExit.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnExit.Visible = CType(resources.GetObject("btnExit.Visible"), Boolean)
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
        'nudDoorDelay
        '
        Me.nudDoorDelay.AccessibleDescription = resources.GetString("nudDoorDelay.AccessibleDescription")
        Me.nudDoorDelay.AccessibleName = resources.GetString("nudDoorDelay.AccessibleName")
        Me.nudDoorDelay.Anchor = CType(resources.GetObject("nudDoorDelay.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudDoorDelay.Dock = CType(resources.GetObject("nudDoorDelay.Dock"), System.Windows.Forms.DockStyle)
        Me.nudDoorDelay.Enabled = CType(resources.GetObject("nudDoorDelay.Enabled"), Boolean)
        Me.nudDoorDelay.Font = CType(resources.GetObject("nudDoorDelay.Font"), System.Drawing.Font)
        Me.nudDoorDelay.ImeMode = CType(resources.GetObject("nudDoorDelay.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudDoorDelay.Location = CType(resources.GetObject("nudDoorDelay.Location"), System.Drawing.Point)
        Me.nudDoorDelay.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudDoorDelay.Name = "nudDoorDelay"
        Me.nudDoorDelay.RightToLeft = CType(resources.GetObject("nudDoorDelay.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudDoorDelay.Size = CType(resources.GetObject("nudDoorDelay.Size"), System.Drawing.Size)
        Me.nudDoorDelay.TabIndex = CType(resources.GetObject("nudDoorDelay.TabIndex"), Integer)
        Me.nudDoorDelay.TextAlign = CType(resources.GetObject("nudDoorDelay.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudDoorDelay.ThousandsSeparator = CType(resources.GetObject("nudDoorDelay.ThousandsSeparator"), Boolean)
        Me.nudDoorDelay.UpDownAlign = CType(resources.GetObject("nudDoorDelay.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudDoorDelay.Visible = CType(resources.GetObject("nudDoorDelay.Visible"), Boolean)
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
        'cboControlStatus
        '
        Me.cboControlStatus.AccessibleDescription = resources.GetString("cboControlStatus.AccessibleDescription")
        Me.cboControlStatus.AccessibleName = resources.GetString("cboControlStatus.AccessibleName")
        Me.cboControlStatus.Anchor = CType(resources.GetObject("cboControlStatus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboControlStatus.BackgroundImage = CType(resources.GetObject("cboControlStatus.BackgroundImage"), System.Drawing.Image)
        Me.cboControlStatus.Dock = CType(resources.GetObject("cboControlStatus.Dock"), System.Windows.Forms.DockStyle)
        Me.cboControlStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboControlStatus.Enabled = CType(resources.GetObject("cboControlStatus.Enabled"), Boolean)
        Me.cboControlStatus.Font = CType(resources.GetObject("cboControlStatus.Font"), System.Drawing.Font)
        Me.cboControlStatus.ImeMode = CType(resources.GetObject("cboControlStatus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboControlStatus.IntegralHeight = CType(resources.GetObject("cboControlStatus.IntegralHeight"), Boolean)
        Me.cboControlStatus.ItemHeight = CType(resources.GetObject("cboControlStatus.ItemHeight"), Integer)
        Me.cboControlStatus.Items.AddRange(New Object() {resources.GetString("cboControlStatus.Items"), resources.GetString("cboControlStatus.Items1"), resources.GetString("cboControlStatus.Items2")})
        Me.cboControlStatus.Location = CType(resources.GetObject("cboControlStatus.Location"), System.Drawing.Point)
        Me.cboControlStatus.MaxDropDownItems = CType(resources.GetObject("cboControlStatus.MaxDropDownItems"), Integer)
        Me.cboControlStatus.MaxLength = CType(resources.GetObject("cboControlStatus.MaxLength"), Integer)
        Me.cboControlStatus.Name = "cboControlStatus"
        Me.cboControlStatus.RightToLeft = CType(resources.GetObject("cboControlStatus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboControlStatus.Size = CType(resources.GetObject("cboControlStatus.Size"), System.Drawing.Size)
        Me.cboControlStatus.TabIndex = CType(resources.GetObject("cboControlStatus.TabIndex"), Integer)
        Me.cboControlStatus.Text = resources.GetString("cboControlStatus.Text")
        Me.cboControlStatus.Visible = CType(resources.GetObject("cboControlStatus.Visible"), Boolean)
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
        Me.Label3.ForeColor = System.Drawing.Color.Red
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
        'dfrmDoorControlSet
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
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboControlStatus)
        Me.Controls.Add(Me.nudDoorDelay)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmDoorControlSet"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.nudDoorDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
