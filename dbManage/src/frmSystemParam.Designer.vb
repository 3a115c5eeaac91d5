<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSystemParam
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

    Friend WithEvents cbof_ComPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents nudCycle As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSystemParam))
        Me.cbof_ComPort = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.nudCycle = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDataFileName = New System.Windows.Forms.TextBox
        CType(Me.nudCycle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbof_ComPort
        '
        Me.cbof_ComPort.AccessibleDescription = resources.GetString("cbof_ComPort.AccessibleDescription")
        Me.cbof_ComPort.AccessibleName = resources.GetString("cbof_ComPort.AccessibleName")
        Me.cbof_ComPort.Anchor = CType(resources.GetObject("cbof_ComPort.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cbof_ComPort.BackgroundImage = CType(resources.GetObject("cbof_ComPort.BackgroundImage"), System.Drawing.Image)
        Me.cbof_ComPort.Dock = CType(resources.GetObject("cbof_ComPort.Dock"), System.Windows.Forms.DockStyle)
        Me.cbof_ComPort.Enabled = CType(resources.GetObject("cbof_ComPort.Enabled"), Boolean)
        Me.cbof_ComPort.Font = CType(resources.GetObject("cbof_ComPort.Font"), System.Drawing.Font)
        Me.cbof_ComPort.ImeMode = CType(resources.GetObject("cbof_ComPort.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cbof_ComPort.IntegralHeight = CType(resources.GetObject("cbof_ComPort.IntegralHeight"), Boolean)
        Me.cbof_ComPort.ItemHeight = CType(resources.GetObject("cbof_ComPort.ItemHeight"), Integer)
        Me.cbof_ComPort.Location = CType(resources.GetObject("cbof_ComPort.Location"), System.Drawing.Point)
        Me.cbof_ComPort.MaxDropDownItems = CType(resources.GetObject("cbof_ComPort.MaxDropDownItems"), Integer)
        Me.cbof_ComPort.MaxLength = CType(resources.GetObject("cbof_ComPort.MaxLength"), Integer)
        Me.cbof_ComPort.Name = "cbof_ComPort"
        Me.cbof_ComPort.RightToLeft = CType(resources.GetObject("cbof_ComPort.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cbof_ComPort.Size = CType(resources.GetObject("cbof_ComPort.Size"), System.Drawing.Size)
        Me.cbof_ComPort.TabIndex = CType(resources.GetObject("cbof_ComPort.TabIndex"), Integer)
        Me.cbof_ComPort.Text = resources.GetString("cbof_ComPort.Text")
        Me.cbof_ComPort.Visible = CType(resources.GetObject("cbof_ComPort.Visible"), Boolean)
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = resources.GetString("Label12.AccessibleDescription")
        Me.Label12.AccessibleName = resources.GetString("Label12.AccessibleName")
        Me.Label12.Anchor = CType(resources.GetObject("Label12.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = CType(resources.GetObject("Label12.AutoSize"), Boolean)
        Me.Label12.Dock = CType(resources.GetObject("Label12.Dock"), System.Windows.Forms.DockStyle)
        Me.Label12.Enabled = CType(resources.GetObject("Label12.Enabled"), Boolean)
        Me.Label12.Font = CType(resources.GetObject("Label12.Font"), System.Drawing.Font)
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.ImageAlign = CType(resources.GetObject("Label12.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label12.ImageIndex = CType(resources.GetObject("Label12.ImageIndex"), Integer)
        Me.Label12.ImeMode = CType(resources.GetObject("Label12.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label12.Location = CType(resources.GetObject("Label12.Location"), System.Drawing.Point)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = CType(resources.GetObject("Label12.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label12.Size = CType(resources.GetObject("Label12.Size"), System.Drawing.Size)
        Me.Label12.TabIndex = CType(resources.GetObject("Label12.TabIndex"), Integer)
        Me.Label12.Text = resources.GetString("Label12.Text")
        Me.Label12.TextAlign = CType(resources.GetObject("Label12.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label12.Visible = CType(resources.GetObject("Label12.Visible"), Boolean)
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
        'nudCycle
        '
        Me.nudCycle.AccessibleDescription = resources.GetString("nudCycle.AccessibleDescription")
        Me.nudCycle.AccessibleName = resources.GetString("nudCycle.AccessibleName")
        Me.nudCycle.Anchor = CType(resources.GetObject("nudCycle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudCycle.Dock = CType(resources.GetObject("nudCycle.Dock"), System.Windows.Forms.DockStyle)
        Me.nudCycle.Enabled = CType(resources.GetObject("nudCycle.Enabled"), Boolean)
        Me.nudCycle.Font = CType(resources.GetObject("nudCycle.Font"), System.Drawing.Font)
        Me.nudCycle.ImeMode = CType(resources.GetObject("nudCycle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudCycle.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudCycle.Location = CType(resources.GetObject("nudCycle.Location"), System.Drawing.Point)
        Me.nudCycle.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudCycle.Name = "nudCycle"
        Me.nudCycle.RightToLeft = CType(resources.GetObject("nudCycle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudCycle.Size = CType(resources.GetObject("nudCycle.Size"), System.Drawing.Size)
        Me.nudCycle.TabIndex = CType(resources.GetObject("nudCycle.TabIndex"), Integer)
        Me.nudCycle.TextAlign = CType(resources.GetObject("nudCycle.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudCycle.ThousandsSeparator = CType(resources.GetObject("nudCycle.ThousandsSeparator"), Boolean)
        Me.nudCycle.UpDownAlign = CType(resources.GetObject("nudCycle.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudCycle.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudCycle.Visible = CType(resources.GetObject("nudCycle.Visible"), Boolean)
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
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = resources.GetString("OpenFileDialog1.Filter")
        Me.OpenFileDialog1.Title = resources.GetString("OpenFileDialog1.Title")
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = resources.GetString("btnBrowse.AccessibleDescription")
        Me.btnBrowse.AccessibleName = resources.GetString("btnBrowse.AccessibleName")
        Me.btnBrowse.Anchor = CType(resources.GetObject("btnBrowse.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.BackgroundImage = CType(resources.GetObject("btnBrowse.BackgroundImage"), System.Drawing.Image)
        Me.btnBrowse.Dock = CType(resources.GetObject("btnBrowse.Dock"), System.Windows.Forms.DockStyle)
        Me.btnBrowse.Enabled = CType(resources.GetObject("btnBrowse.Enabled"), Boolean)
        Me.btnBrowse.FlatStyle = CType(resources.GetObject("btnBrowse.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnBrowse.Font = CType(resources.GetObject("btnBrowse.Font"), System.Drawing.Font)
        Me.btnBrowse.Image = CType(resources.GetObject("btnBrowse.Image"), System.Drawing.Image)
        Me.btnBrowse.ImageAlign = CType(resources.GetObject("btnBrowse.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnBrowse.ImageIndex = CType(resources.GetObject("btnBrowse.ImageIndex"), Integer)
        Me.btnBrowse.ImeMode = CType(resources.GetObject("btnBrowse.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnBrowse.Location = CType(resources.GetObject("btnBrowse.Location"), System.Drawing.Point)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.RightToLeft = CType(resources.GetObject("btnBrowse.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnBrowse.Size = CType(resources.GetObject("btnBrowse.Size"), System.Drawing.Size)
        Me.btnBrowse.TabIndex = CType(resources.GetObject("btnBrowse.TabIndex"), Integer)
        Me.btnBrowse.Text = resources.GetString("btnBrowse.Text")
        Me.btnBrowse.TextAlign = CType(resources.GetObject("btnBrowse.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnBrowse.Visible = CType(resources.GetObject("btnBrowse.Visible"), Boolean)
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
        'txtDataFileName
        '
        Me.txtDataFileName.AccessibleDescription = resources.GetString("txtDataFileName.AccessibleDescription")
        Me.txtDataFileName.AccessibleName = resources.GetString("txtDataFileName.AccessibleName")
        Me.txtDataFileName.Anchor = CType(resources.GetObject("txtDataFileName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDataFileName.AutoSize = CType(resources.GetObject("txtDataFileName.AutoSize"), Boolean)
        Me.txtDataFileName.BackgroundImage = CType(resources.GetObject("txtDataFileName.BackgroundImage"), System.Drawing.Image)
        Me.txtDataFileName.Dock = CType(resources.GetObject("txtDataFileName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDataFileName.Enabled = CType(resources.GetObject("txtDataFileName.Enabled"), Boolean)
        Me.txtDataFileName.Font = CType(resources.GetObject("txtDataFileName.Font"), System.Drawing.Font)
        Me.txtDataFileName.ImeMode = CType(resources.GetObject("txtDataFileName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDataFileName.Location = CType(resources.GetObject("txtDataFileName.Location"), System.Drawing.Point)
        Me.txtDataFileName.MaxLength = CType(resources.GetObject("txtDataFileName.MaxLength"), Integer)
        Me.txtDataFileName.Multiline = CType(resources.GetObject("txtDataFileName.Multiline"), Boolean)
        Me.txtDataFileName.Name = "txtDataFileName"
        Me.txtDataFileName.PasswordChar = CType(resources.GetObject("txtDataFileName.PasswordChar"), Char)
        Me.txtDataFileName.RightToLeft = CType(resources.GetObject("txtDataFileName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDataFileName.ScrollBars = CType(resources.GetObject("txtDataFileName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtDataFileName.Size = CType(resources.GetObject("txtDataFileName.Size"), System.Drawing.Size)
        Me.txtDataFileName.TabIndex = CType(resources.GetObject("txtDataFileName.TabIndex"), Integer)
        Me.txtDataFileName.Text = resources.GetString("txtDataFileName.Text")
        Me.txtDataFileName.TextAlign = CType(resources.GetObject("txtDataFileName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtDataFileName.Visible = CType(resources.GetObject("txtDataFileName.Visible"), Boolean)
        Me.txtDataFileName.WordWrap = CType(resources.GetObject("txtDataFileName.WordWrap"), Boolean)
        '
        'frmSystemParam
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
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDataFileName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudCycle)
        Me.Controls.Add(Me.cbof_ComPort)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnBrowse)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmSystemParam"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.nudCycle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDataFileName As System.Windows.Forms.TextBox
End Class
