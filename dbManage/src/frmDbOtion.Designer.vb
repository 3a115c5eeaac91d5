Partial Class frmDbOtion
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows Form 设计器所必需的
    '可以使用 Windows Form 设计器修改它。  
    '不要使用代码编辑器修改它。
    Friend WithEvents btnOptionReadDBVersion As System.Windows.Forms.Button
    Friend WithEvents btnOptionCreateUpgrade As System.Windows.Forms.Button
    Friend WithEvents btnOptionBackupRestore As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSystemParam As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents btnNext As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDbOtion))
        Me.btnOptionReadDBVersion = New System.Windows.Forms.Button
        Me.btnOptionCreateUpgrade = New System.Windows.Forms.Button
        Me.btnOptionBackupRestore = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnSystemParam = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.btnNext = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOptionReadDBVersion
        '
        Me.btnOptionReadDBVersion.AccessibleDescription = resources.GetString("btnOptionReadDBVersion.AccessibleDescription")
        Me.btnOptionReadDBVersion.AccessibleName = resources.GetString("btnOptionReadDBVersion.AccessibleName")
        Me.btnOptionReadDBVersion.Anchor = CType(resources.GetObject("btnOptionReadDBVersion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOptionReadDBVersion.BackgroundImage = CType(resources.GetObject("btnOptionReadDBVersion.BackgroundImage"), System.Drawing.Image)
        Me.btnOptionReadDBVersion.Dock = CType(resources.GetObject("btnOptionReadDBVersion.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOptionReadDBVersion.Enabled = CType(resources.GetObject("btnOptionReadDBVersion.Enabled"), Boolean)
        Me.btnOptionReadDBVersion.FlatStyle = CType(resources.GetObject("btnOptionReadDBVersion.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOptionReadDBVersion.Font = CType(resources.GetObject("btnOptionReadDBVersion.Font"), System.Drawing.Font)
        Me.btnOptionReadDBVersion.Image = CType(resources.GetObject("btnOptionReadDBVersion.Image"), System.Drawing.Image)
        Me.btnOptionReadDBVersion.ImageAlign = CType(resources.GetObject("btnOptionReadDBVersion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOptionReadDBVersion.ImageIndex = CType(resources.GetObject("btnOptionReadDBVersion.ImageIndex"), Integer)
        Me.btnOptionReadDBVersion.ImeMode = CType(resources.GetObject("btnOptionReadDBVersion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOptionReadDBVersion.Location = CType(resources.GetObject("btnOptionReadDBVersion.Location"), System.Drawing.Point)
        Me.btnOptionReadDBVersion.Name = "btnOptionReadDBVersion"
        Me.btnOptionReadDBVersion.RightToLeft = CType(resources.GetObject("btnOptionReadDBVersion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOptionReadDBVersion.Size = CType(resources.GetObject("btnOptionReadDBVersion.Size"), System.Drawing.Size)
        Me.btnOptionReadDBVersion.TabIndex = CType(resources.GetObject("btnOptionReadDBVersion.TabIndex"), Integer)
        Me.btnOptionReadDBVersion.Text = resources.GetString("btnOptionReadDBVersion.Text")
        Me.btnOptionReadDBVersion.TextAlign = CType(resources.GetObject("btnOptionReadDBVersion.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOptionReadDBVersion.Visible = CType(resources.GetObject("btnOptionReadDBVersion.Visible"), Boolean)
        '
        'btnOptionCreateUpgrade
        '
        Me.btnOptionCreateUpgrade.AccessibleDescription = resources.GetString("btnOptionCreateUpgrade.AccessibleDescription")
        Me.btnOptionCreateUpgrade.AccessibleName = resources.GetString("btnOptionCreateUpgrade.AccessibleName")
        Me.btnOptionCreateUpgrade.Anchor = CType(resources.GetObject("btnOptionCreateUpgrade.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOptionCreateUpgrade.BackgroundImage = CType(resources.GetObject("btnOptionCreateUpgrade.BackgroundImage"), System.Drawing.Image)
        Me.btnOptionCreateUpgrade.Dock = CType(resources.GetObject("btnOptionCreateUpgrade.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOptionCreateUpgrade.Enabled = CType(resources.GetObject("btnOptionCreateUpgrade.Enabled"), Boolean)
        Me.btnOptionCreateUpgrade.FlatStyle = CType(resources.GetObject("btnOptionCreateUpgrade.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOptionCreateUpgrade.Font = CType(resources.GetObject("btnOptionCreateUpgrade.Font"), System.Drawing.Font)
        Me.btnOptionCreateUpgrade.Image = CType(resources.GetObject("btnOptionCreateUpgrade.Image"), System.Drawing.Image)
        Me.btnOptionCreateUpgrade.ImageAlign = CType(resources.GetObject("btnOptionCreateUpgrade.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOptionCreateUpgrade.ImageIndex = CType(resources.GetObject("btnOptionCreateUpgrade.ImageIndex"), Integer)
        Me.btnOptionCreateUpgrade.ImeMode = CType(resources.GetObject("btnOptionCreateUpgrade.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOptionCreateUpgrade.Location = CType(resources.GetObject("btnOptionCreateUpgrade.Location"), System.Drawing.Point)
        Me.btnOptionCreateUpgrade.Name = "btnOptionCreateUpgrade"
        Me.btnOptionCreateUpgrade.RightToLeft = CType(resources.GetObject("btnOptionCreateUpgrade.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOptionCreateUpgrade.Size = CType(resources.GetObject("btnOptionCreateUpgrade.Size"), System.Drawing.Size)
        Me.btnOptionCreateUpgrade.TabIndex = CType(resources.GetObject("btnOptionCreateUpgrade.TabIndex"), Integer)
        Me.btnOptionCreateUpgrade.Text = resources.GetString("btnOptionCreateUpgrade.Text")
        Me.btnOptionCreateUpgrade.TextAlign = CType(resources.GetObject("btnOptionCreateUpgrade.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOptionCreateUpgrade.Visible = CType(resources.GetObject("btnOptionCreateUpgrade.Visible"), Boolean)
        '
        'btnOptionBackupRestore
        '
        Me.btnOptionBackupRestore.AccessibleDescription = resources.GetString("btnOptionBackupRestore.AccessibleDescription")
        Me.btnOptionBackupRestore.AccessibleName = resources.GetString("btnOptionBackupRestore.AccessibleName")
        Me.btnOptionBackupRestore.Anchor = CType(resources.GetObject("btnOptionBackupRestore.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOptionBackupRestore.BackgroundImage = CType(resources.GetObject("btnOptionBackupRestore.BackgroundImage"), System.Drawing.Image)
        Me.btnOptionBackupRestore.Dock = CType(resources.GetObject("btnOptionBackupRestore.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOptionBackupRestore.Enabled = CType(resources.GetObject("btnOptionBackupRestore.Enabled"), Boolean)
        Me.btnOptionBackupRestore.FlatStyle = CType(resources.GetObject("btnOptionBackupRestore.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOptionBackupRestore.Font = CType(resources.GetObject("btnOptionBackupRestore.Font"), System.Drawing.Font)
        Me.btnOptionBackupRestore.Image = CType(resources.GetObject("btnOptionBackupRestore.Image"), System.Drawing.Image)
        Me.btnOptionBackupRestore.ImageAlign = CType(resources.GetObject("btnOptionBackupRestore.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOptionBackupRestore.ImageIndex = CType(resources.GetObject("btnOptionBackupRestore.ImageIndex"), Integer)
        Me.btnOptionBackupRestore.ImeMode = CType(resources.GetObject("btnOptionBackupRestore.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOptionBackupRestore.Location = CType(resources.GetObject("btnOptionBackupRestore.Location"), System.Drawing.Point)
        Me.btnOptionBackupRestore.Name = "btnOptionBackupRestore"
        Me.btnOptionBackupRestore.RightToLeft = CType(resources.GetObject("btnOptionBackupRestore.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOptionBackupRestore.Size = CType(resources.GetObject("btnOptionBackupRestore.Size"), System.Drawing.Size)
        Me.btnOptionBackupRestore.TabIndex = CType(resources.GetObject("btnOptionBackupRestore.TabIndex"), Integer)
        Me.btnOptionBackupRestore.Text = resources.GetString("btnOptionBackupRestore.Text")
        Me.btnOptionBackupRestore.TextAlign = CType(resources.GetObject("btnOptionBackupRestore.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOptionBackupRestore.Visible = CType(resources.GetObject("btnOptionBackupRestore.Visible"), Boolean)
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
        Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
        Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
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
        'Button1
        '
        Me.Button1.AccessibleDescription = resources.GetString("Button1.AccessibleDescription")
        Me.Button1.AccessibleName = resources.GetString("Button1.AccessibleName")
        Me.Button1.Anchor = CType(resources.GetObject("Button1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.Dock = CType(resources.GetObject("Button1.Dock"), System.Windows.Forms.DockStyle)
        Me.Button1.Enabled = CType(resources.GetObject("Button1.Enabled"), Boolean)
        Me.Button1.FlatStyle = CType(resources.GetObject("Button1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button1.Font = CType(resources.GetObject("Button1.Font"), System.Drawing.Font)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = CType(resources.GetObject("Button1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button1.ImageIndex = CType(resources.GetObject("Button1.ImageIndex"), Integer)
        Me.Button1.ImeMode = CType(resources.GetObject("Button1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button1.Location = CType(resources.GetObject("Button1.Location"), System.Drawing.Point)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = CType(resources.GetObject("Button1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button1.Size = CType(resources.GetObject("Button1.Size"), System.Drawing.Size)
        Me.Button1.TabIndex = CType(resources.GetObject("Button1.TabIndex"), Integer)
        Me.Button1.Text = resources.GetString("Button1.Text")
        Me.Button1.TextAlign = CType(resources.GetObject("Button1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Button1.Visible = CType(resources.GetObject("Button1.Visible"), Boolean)
        '
        'btnSystemParam
        '
        Me.btnSystemParam.AccessibleDescription = resources.GetString("btnSystemParam.AccessibleDescription")
        Me.btnSystemParam.AccessibleName = resources.GetString("btnSystemParam.AccessibleName")
        Me.btnSystemParam.Anchor = CType(resources.GetObject("btnSystemParam.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSystemParam.BackgroundImage = CType(resources.GetObject("btnSystemParam.BackgroundImage"), System.Drawing.Image)
        Me.btnSystemParam.Dock = CType(resources.GetObject("btnSystemParam.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSystemParam.Enabled = CType(resources.GetObject("btnSystemParam.Enabled"), Boolean)
        Me.btnSystemParam.FlatStyle = CType(resources.GetObject("btnSystemParam.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSystemParam.Font = CType(resources.GetObject("btnSystemParam.Font"), System.Drawing.Font)
        Me.btnSystemParam.Image = CType(resources.GetObject("btnSystemParam.Image"), System.Drawing.Image)
        Me.btnSystemParam.ImageAlign = CType(resources.GetObject("btnSystemParam.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSystemParam.ImageIndex = CType(resources.GetObject("btnSystemParam.ImageIndex"), Integer)
        Me.btnSystemParam.ImeMode = CType(resources.GetObject("btnSystemParam.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSystemParam.Location = CType(resources.GetObject("btnSystemParam.Location"), System.Drawing.Point)
        Me.btnSystemParam.Name = "btnSystemParam"
        Me.btnSystemParam.RightToLeft = CType(resources.GetObject("btnSystemParam.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSystemParam.Size = CType(resources.GetObject("btnSystemParam.Size"), System.Drawing.Size)
        Me.btnSystemParam.TabIndex = CType(resources.GetObject("btnSystemParam.TabIndex"), Integer)
        Me.btnSystemParam.Text = resources.GetString("btnSystemParam.Text")
        Me.btnSystemParam.TextAlign = CType(resources.GetObject("btnSystemParam.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSystemParam.Visible = CType(resources.GetObject("btnSystemParam.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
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
        'RadioButton1
        '
        Me.RadioButton1.AccessibleDescription = resources.GetString("RadioButton1.AccessibleDescription")
        Me.RadioButton1.AccessibleName = resources.GetString("RadioButton1.AccessibleName")
        Me.RadioButton1.Anchor = CType(resources.GetObject("RadioButton1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.Appearance = CType(resources.GetObject("RadioButton1.Appearance"), System.Windows.Forms.Appearance)
        Me.RadioButton1.BackgroundImage = CType(resources.GetObject("RadioButton1.BackgroundImage"), System.Drawing.Image)
        Me.RadioButton1.CheckAlign = CType(resources.GetObject("RadioButton1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Dock = CType(resources.GetObject("RadioButton1.Dock"), System.Windows.Forms.DockStyle)
        Me.RadioButton1.Enabled = CType(resources.GetObject("RadioButton1.Enabled"), Boolean)
        Me.RadioButton1.FlatStyle = CType(resources.GetObject("RadioButton1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RadioButton1.Font = CType(resources.GetObject("RadioButton1.Font"), System.Drawing.Font)
        Me.RadioButton1.Image = CType(resources.GetObject("RadioButton1.Image"), System.Drawing.Image)
        Me.RadioButton1.ImageAlign = CType(resources.GetObject("RadioButton1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton1.ImageIndex = CType(resources.GetObject("RadioButton1.ImageIndex"), Integer)
        Me.RadioButton1.ImeMode = CType(resources.GetObject("RadioButton1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RadioButton1.Location = CType(resources.GetObject("RadioButton1.Location"), System.Drawing.Point)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.RightToLeft = CType(resources.GetObject("RadioButton1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RadioButton1.Size = CType(resources.GetObject("RadioButton1.Size"), System.Drawing.Size)
        Me.RadioButton1.TabIndex = CType(resources.GetObject("RadioButton1.TabIndex"), Integer)
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = resources.GetString("RadioButton1.Text")
        Me.RadioButton1.TextAlign = CType(resources.GetObject("RadioButton1.TextAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton1.Visible = CType(resources.GetObject("RadioButton1.Visible"), Boolean)
        '
        'RadioButton2
        '
        Me.RadioButton2.AccessibleDescription = resources.GetString("RadioButton2.AccessibleDescription")
        Me.RadioButton2.AccessibleName = resources.GetString("RadioButton2.AccessibleName")
        Me.RadioButton2.Anchor = CType(resources.GetObject("RadioButton2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.Appearance = CType(resources.GetObject("RadioButton2.Appearance"), System.Windows.Forms.Appearance)
        Me.RadioButton2.BackgroundImage = CType(resources.GetObject("RadioButton2.BackgroundImage"), System.Drawing.Image)
        Me.RadioButton2.CheckAlign = CType(resources.GetObject("RadioButton2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton2.Dock = CType(resources.GetObject("RadioButton2.Dock"), System.Windows.Forms.DockStyle)
        Me.RadioButton2.Enabled = CType(resources.GetObject("RadioButton2.Enabled"), Boolean)
        Me.RadioButton2.FlatStyle = CType(resources.GetObject("RadioButton2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RadioButton2.Font = CType(resources.GetObject("RadioButton2.Font"), System.Drawing.Font)
        Me.RadioButton2.Image = CType(resources.GetObject("RadioButton2.Image"), System.Drawing.Image)
        Me.RadioButton2.ImageAlign = CType(resources.GetObject("RadioButton2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton2.ImageIndex = CType(resources.GetObject("RadioButton2.ImageIndex"), Integer)
        Me.RadioButton2.ImeMode = CType(resources.GetObject("RadioButton2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RadioButton2.Location = CType(resources.GetObject("RadioButton2.Location"), System.Drawing.Point)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.RightToLeft = CType(resources.GetObject("RadioButton2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RadioButton2.Size = CType(resources.GetObject("RadioButton2.Size"), System.Drawing.Size)
        Me.RadioButton2.TabIndex = CType(resources.GetObject("RadioButton2.TabIndex"), Integer)
        Me.RadioButton2.Text = resources.GetString("RadioButton2.Text")
        Me.RadioButton2.TextAlign = CType(resources.GetObject("RadioButton2.TextAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton2.Visible = CType(resources.GetObject("RadioButton2.Visible"), Boolean)
        '
        'RadioButton3
        '
        Me.RadioButton3.AccessibleDescription = resources.GetString("RadioButton3.AccessibleDescription")
        Me.RadioButton3.AccessibleName = resources.GetString("RadioButton3.AccessibleName")
        Me.RadioButton3.Anchor = CType(resources.GetObject("RadioButton3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3.Appearance = CType(resources.GetObject("RadioButton3.Appearance"), System.Windows.Forms.Appearance)
        Me.RadioButton3.BackgroundImage = CType(resources.GetObject("RadioButton3.BackgroundImage"), System.Drawing.Image)
        Me.RadioButton3.CheckAlign = CType(resources.GetObject("RadioButton3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton3.Dock = CType(resources.GetObject("RadioButton3.Dock"), System.Windows.Forms.DockStyle)
        Me.RadioButton3.Enabled = CType(resources.GetObject("RadioButton3.Enabled"), Boolean)
        Me.RadioButton3.FlatStyle = CType(resources.GetObject("RadioButton3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RadioButton3.Font = CType(resources.GetObject("RadioButton3.Font"), System.Drawing.Font)
        Me.RadioButton3.Image = CType(resources.GetObject("RadioButton3.Image"), System.Drawing.Image)
        Me.RadioButton3.ImageAlign = CType(resources.GetObject("RadioButton3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton3.ImageIndex = CType(resources.GetObject("RadioButton3.ImageIndex"), Integer)
        Me.RadioButton3.ImeMode = CType(resources.GetObject("RadioButton3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RadioButton3.Location = CType(resources.GetObject("RadioButton3.Location"), System.Drawing.Point)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.RightToLeft = CType(resources.GetObject("RadioButton3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RadioButton3.Size = CType(resources.GetObject("RadioButton3.Size"), System.Drawing.Size)
        Me.RadioButton3.TabIndex = CType(resources.GetObject("RadioButton3.TabIndex"), Integer)
        Me.RadioButton3.Text = resources.GetString("RadioButton3.Text")
        Me.RadioButton3.TextAlign = CType(resources.GetObject("RadioButton3.TextAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton3.Visible = CType(resources.GetObject("RadioButton3.Visible"), Boolean)
        '
        'RadioButton4
        '
        Me.RadioButton4.AccessibleDescription = resources.GetString("RadioButton4.AccessibleDescription")
        Me.RadioButton4.AccessibleName = resources.GetString("RadioButton4.AccessibleName")
        Me.RadioButton4.Anchor = CType(resources.GetObject("RadioButton4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RadioButton4.Appearance = CType(resources.GetObject("RadioButton4.Appearance"), System.Windows.Forms.Appearance)
        Me.RadioButton4.BackgroundImage = CType(resources.GetObject("RadioButton4.BackgroundImage"), System.Drawing.Image)
        Me.RadioButton4.CheckAlign = CType(resources.GetObject("RadioButton4.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton4.Dock = CType(resources.GetObject("RadioButton4.Dock"), System.Windows.Forms.DockStyle)
        Me.RadioButton4.Enabled = CType(resources.GetObject("RadioButton4.Enabled"), Boolean)
        Me.RadioButton4.FlatStyle = CType(resources.GetObject("RadioButton4.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RadioButton4.Font = CType(resources.GetObject("RadioButton4.Font"), System.Drawing.Font)
        Me.RadioButton4.Image = CType(resources.GetObject("RadioButton4.Image"), System.Drawing.Image)
        Me.RadioButton4.ImageAlign = CType(resources.GetObject("RadioButton4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton4.ImageIndex = CType(resources.GetObject("RadioButton4.ImageIndex"), Integer)
        Me.RadioButton4.ImeMode = CType(resources.GetObject("RadioButton4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RadioButton4.Location = CType(resources.GetObject("RadioButton4.Location"), System.Drawing.Point)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.RightToLeft = CType(resources.GetObject("RadioButton4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RadioButton4.Size = CType(resources.GetObject("RadioButton4.Size"), System.Drawing.Size)
        Me.RadioButton4.TabIndex = CType(resources.GetObject("RadioButton4.TabIndex"), Integer)
        Me.RadioButton4.Text = resources.GetString("RadioButton4.Text")
        Me.RadioButton4.TextAlign = CType(resources.GetObject("RadioButton4.TextAlign"), System.Drawing.ContentAlignment)
        Me.RadioButton4.Visible = CType(resources.GetObject("RadioButton4.Visible"), Boolean)
        '
        'btnNext
        '
        Me.btnNext.AccessibleDescription = resources.GetString("btnNext.AccessibleDescription")
        Me.btnNext.AccessibleName = resources.GetString("btnNext.AccessibleName")
        Me.btnNext.Anchor = CType(resources.GetObject("btnNext.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackgroundImage = CType(resources.GetObject("btnNext.BackgroundImage"), System.Drawing.Image)
        Me.btnNext.Dock = CType(resources.GetObject("btnNext.Dock"), System.Windows.Forms.DockStyle)
        Me.btnNext.Enabled = CType(resources.GetObject("btnNext.Enabled"), Boolean)
        Me.btnNext.FlatStyle = CType(resources.GetObject("btnNext.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnNext.Font = CType(resources.GetObject("btnNext.Font"), System.Drawing.Font)
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.ImageAlign = CType(resources.GetObject("btnNext.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnNext.ImageIndex = CType(resources.GetObject("btnNext.ImageIndex"), Integer)
        Me.btnNext.ImeMode = CType(resources.GetObject("btnNext.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnNext.Location = CType(resources.GetObject("btnNext.Location"), System.Drawing.Point)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.RightToLeft = CType(resources.GetObject("btnNext.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnNext.Size = CType(resources.GetObject("btnNext.Size"), System.Drawing.Size)
        Me.btnNext.TabIndex = CType(resources.GetObject("btnNext.TabIndex"), Integer)
        Me.btnNext.Text = resources.GetString("btnNext.Text")
        Me.btnNext.TextAlign = CType(resources.GetObject("btnNext.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnNext.Visible = CType(resources.GetObject("btnNext.Visible"), Boolean)
        '
        'frmDbOtion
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
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOptionBackupRestore)
        Me.Controls.Add(Me.btnOptionCreateUpgrade)
        Me.Controls.Add(Me.btnOptionReadDBVersion)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSystemParam)
        Me.Controls.Add(Me.btnNext)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmDbOtion"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
