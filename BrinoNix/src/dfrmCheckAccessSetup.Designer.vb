<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class dfrmCheckAccessSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGroupName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents nudMoreCards As System.Windows.Forms.NumericUpDown

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmCheckAccessSetup))
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGroupName = New System.Windows.Forms.TextBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.nudMoreCards = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudMoreCards, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'txtGroupName
        '
        Me.txtGroupName.AccessibleDescription = resources.GetString("txtGroupName.AccessibleDescription")
        Me.txtGroupName.AccessibleName = resources.GetString("txtGroupName.AccessibleName")
        Me.txtGroupName.Anchor = CType(resources.GetObject("txtGroupName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtGroupName.AutoSize = CType(resources.GetObject("txtGroupName.AutoSize"), Boolean)
        Me.txtGroupName.BackgroundImage = CType(resources.GetObject("txtGroupName.BackgroundImage"), System.Drawing.Image)
        Me.txtGroupName.Dock = CType(resources.GetObject("txtGroupName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtGroupName.Enabled = CType(resources.GetObject("txtGroupName.Enabled"), Boolean)
        Me.txtGroupName.Font = CType(resources.GetObject("txtGroupName.Font"), System.Drawing.Font)
        Me.txtGroupName.ImeMode = CType(resources.GetObject("txtGroupName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtGroupName.Location = CType(resources.GetObject("txtGroupName.Location"), System.Drawing.Point)
        Me.txtGroupName.MaxLength = CType(resources.GetObject("txtGroupName.MaxLength"), Integer)
        Me.txtGroupName.Multiline = CType(resources.GetObject("txtGroupName.Multiline"), Boolean)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.PasswordChar = CType(resources.GetObject("txtGroupName.PasswordChar"), Char)
        Me.txtGroupName.ReadOnly = True
        Me.txtGroupName.RightToLeft = CType(resources.GetObject("txtGroupName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtGroupName.ScrollBars = CType(resources.GetObject("txtGroupName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtGroupName.Size = CType(resources.GetObject("txtGroupName.Size"), System.Drawing.Size)
        Me.txtGroupName.TabIndex = CType(resources.GetObject("txtGroupName.TabIndex"), Integer)
        Me.txtGroupName.Text = resources.GetString("txtGroupName.Text")
        Me.txtGroupName.TextAlign = CType(resources.GetObject("txtGroupName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtGroupName.Visible = CType(resources.GetObject("txtGroupName.Visible"), Boolean)
        Me.txtGroupName.WordWrap = CType(resources.GetObject("txtGroupName.WordWrap"), Boolean)
        '
        'chkActive
        '
        Me.chkActive.AccessibleDescription = resources.GetString("chkActive.AccessibleDescription")
        Me.chkActive.AccessibleName = resources.GetString("chkActive.AccessibleName")
        Me.chkActive.Anchor = CType(resources.GetObject("chkActive.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkActive.Appearance = CType(resources.GetObject("chkActive.Appearance"), System.Windows.Forms.Appearance)
        Me.chkActive.BackgroundImage = CType(resources.GetObject("chkActive.BackgroundImage"), System.Drawing.Image)
        Me.chkActive.CheckAlign = CType(resources.GetObject("chkActive.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkActive.Dock = CType(resources.GetObject("chkActive.Dock"), System.Windows.Forms.DockStyle)
        Me.chkActive.Enabled = CType(resources.GetObject("chkActive.Enabled"), Boolean)
        Me.chkActive.FlatStyle = CType(resources.GetObject("chkActive.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkActive.Font = CType(resources.GetObject("chkActive.Font"), System.Drawing.Font)
        Me.chkActive.Image = CType(resources.GetObject("chkActive.Image"), System.Drawing.Image)
        Me.chkActive.ImageAlign = CType(resources.GetObject("chkActive.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkActive.ImageIndex = CType(resources.GetObject("chkActive.ImageIndex"), Integer)
        Me.chkActive.ImeMode = CType(resources.GetObject("chkActive.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkActive.Location = CType(resources.GetObject("chkActive.Location"), System.Drawing.Point)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.RightToLeft = CType(resources.GetObject("chkActive.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkActive.Size = CType(resources.GetObject("chkActive.Size"), System.Drawing.Size)
        Me.chkActive.TabIndex = CType(resources.GetObject("chkActive.TabIndex"), Integer)
        Me.chkActive.Text = resources.GetString("chkActive.Text")
        Me.chkActive.TextAlign = CType(resources.GetObject("chkActive.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkActive.Visible = CType(resources.GetObject("chkActive.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.btnSelect)
        Me.GroupBox1.Controls.Add(Me.nudMoreCards)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtFileName)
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
        'btnSelect
        '
        Me.btnSelect.AccessibleDescription = resources.GetString("btnSelect.AccessibleDescription")
        Me.btnSelect.AccessibleName = resources.GetString("btnSelect.AccessibleName")
        Me.btnSelect.Anchor = CType(resources.GetObject("btnSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.BackgroundImage = CType(resources.GetObject("btnSelect.BackgroundImage"), System.Drawing.Image)
        Me.btnSelect.Dock = CType(resources.GetObject("btnSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSelect.Enabled = CType(resources.GetObject("btnSelect.Enabled"), Boolean)
        Me.btnSelect.FlatStyle = CType(resources.GetObject("btnSelect.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSelect.Font = CType(resources.GetObject("btnSelect.Font"), System.Drawing.Font)
        Me.btnSelect.Image = CType(resources.GetObject("btnSelect.Image"), System.Drawing.Image)
        Me.btnSelect.ImageAlign = CType(resources.GetObject("btnSelect.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSelect.ImageIndex = CType(resources.GetObject("btnSelect.ImageIndex"), Integer)
        Me.btnSelect.ImeMode = CType(resources.GetObject("btnSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSelect.Location = CType(resources.GetObject("btnSelect.Location"), System.Drawing.Point)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.RightToLeft = CType(resources.GetObject("btnSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSelect.Size = CType(resources.GetObject("btnSelect.Size"), System.Drawing.Size)
        Me.btnSelect.TabIndex = CType(resources.GetObject("btnSelect.TabIndex"), Integer)
        Me.btnSelect.Text = resources.GetString("btnSelect.Text")
        Me.btnSelect.TextAlign = CType(resources.GetObject("btnSelect.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSelect.Visible = CType(resources.GetObject("btnSelect.Visible"), Boolean)
        '
        'nudMoreCards
        '
        Me.nudMoreCards.AccessibleDescription = resources.GetString("nudMoreCards.AccessibleDescription")
        Me.nudMoreCards.AccessibleName = resources.GetString("nudMoreCards.AccessibleName")
        Me.nudMoreCards.Anchor = CType(resources.GetObject("nudMoreCards.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudMoreCards.Dock = CType(resources.GetObject("nudMoreCards.Dock"), System.Windows.Forms.DockStyle)
        Me.nudMoreCards.Enabled = CType(resources.GetObject("nudMoreCards.Enabled"), Boolean)
        Me.nudMoreCards.Font = CType(resources.GetObject("nudMoreCards.Font"), System.Drawing.Font)
        Me.nudMoreCards.ImeMode = CType(resources.GetObject("nudMoreCards.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudMoreCards.Location = CType(resources.GetObject("nudMoreCards.Location"), System.Drawing.Point)
        Me.nudMoreCards.Name = "nudMoreCards"
        Me.nudMoreCards.RightToLeft = CType(resources.GetObject("nudMoreCards.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudMoreCards.Size = CType(resources.GetObject("nudMoreCards.Size"), System.Drawing.Size)
        Me.nudMoreCards.TabIndex = CType(resources.GetObject("nudMoreCards.TabIndex"), Integer)
        Me.nudMoreCards.TextAlign = CType(resources.GetObject("nudMoreCards.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudMoreCards.ThousandsSeparator = CType(resources.GetObject("nudMoreCards.ThousandsSeparator"), Boolean)
        Me.nudMoreCards.UpDownAlign = CType(resources.GetObject("nudMoreCards.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudMoreCards.Visible = CType(resources.GetObject("nudMoreCards.Visible"), Boolean)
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
        'txtFileName
        '
        Me.txtFileName.AccessibleDescription = resources.GetString("txtFileName.AccessibleDescription")
        Me.txtFileName.AccessibleName = resources.GetString("txtFileName.AccessibleName")
        Me.txtFileName.Anchor = CType(resources.GetObject("txtFileName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtFileName.AutoSize = CType(resources.GetObject("txtFileName.AutoSize"), Boolean)
        Me.txtFileName.BackgroundImage = CType(resources.GetObject("txtFileName.BackgroundImage"), System.Drawing.Image)
        Me.txtFileName.Dock = CType(resources.GetObject("txtFileName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtFileName.Enabled = CType(resources.GetObject("txtFileName.Enabled"), Boolean)
        Me.txtFileName.Font = CType(resources.GetObject("txtFileName.Font"), System.Drawing.Font)
        Me.txtFileName.ImeMode = CType(resources.GetObject("txtFileName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtFileName.Location = CType(resources.GetObject("txtFileName.Location"), System.Drawing.Point)
        Me.txtFileName.MaxLength = CType(resources.GetObject("txtFileName.MaxLength"), Integer)
        Me.txtFileName.Multiline = CType(resources.GetObject("txtFileName.Multiline"), Boolean)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.PasswordChar = CType(resources.GetObject("txtFileName.PasswordChar"), Char)
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.RightToLeft = CType(resources.GetObject("txtFileName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtFileName.ScrollBars = CType(resources.GetObject("txtFileName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtFileName.Size = CType(resources.GetObject("txtFileName.Size"), System.Drawing.Size)
        Me.txtFileName.TabIndex = CType(resources.GetObject("txtFileName.TabIndex"), Integer)
        Me.txtFileName.Text = resources.GetString("txtFileName.Text")
        Me.txtFileName.TextAlign = CType(resources.GetObject("txtFileName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtFileName.Visible = CType(resources.GetObject("txtFileName.Visible"), Boolean)
        Me.txtFileName.WordWrap = CType(resources.GetObject("txtFileName.WordWrap"), Boolean)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = resources.GetString("OpenFileDialog1.Filter")
        Me.OpenFileDialog1.Title = resources.GetString("OpenFileDialog1.Title")
        '
        'dfrmCheckAccessSetup
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.txtGroupName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnOk)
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
        Me.Name = "dfrmCheckAccessSetup"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudMoreCards, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
