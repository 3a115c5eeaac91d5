Partial Class dfrmHolidayAdd
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。

    Friend WithEvents imgTool As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmHolidayAdd))
        Me.imgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.cboStart = New System.Windows.Forms.ComboBox
        Me.cboEnd = New System.Windows.Forms.ComboBox
        Me.txtf_Notes = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtHolidayName = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'imgTool
        '
        Me.imgTool.ImageSize = CType(resources.GetObject("imgTool.ImageSize"), System.Drawing.Size)
        Me.imgTool.ImageStream = CType(resources.GetObject("imgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTool.TransparentColor = System.Drawing.Color.Transparent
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
        'dtpStartDate
        '
        Me.dtpStartDate.AccessibleDescription = resources.GetString("dtpStartDate.AccessibleDescription")
        Me.dtpStartDate.AccessibleName = resources.GetString("dtpStartDate.AccessibleName")
        Me.dtpStartDate.Anchor = CType(resources.GetObject("dtpStartDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpStartDate.BackgroundImage = CType(resources.GetObject("dtpStartDate.BackgroundImage"), System.Drawing.Image)
        Me.dtpStartDate.CalendarFont = CType(resources.GetObject("dtpStartDate.CalendarFont"), System.Drawing.Font)
        Me.dtpStartDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpStartDate.Dock = CType(resources.GetObject("dtpStartDate.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpStartDate.DropDownAlign = CType(resources.GetObject("dtpStartDate.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpStartDate.Enabled = CType(resources.GetObject("dtpStartDate.Enabled"), Boolean)
        Me.dtpStartDate.Font = CType(resources.GetObject("dtpStartDate.Font"), System.Drawing.Font)
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.ImeMode = CType(resources.GetObject("dtpStartDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpStartDate.Location = CType(resources.GetObject("dtpStartDate.Location"), System.Drawing.Point)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.RightToLeft = CType(resources.GetObject("dtpStartDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpStartDate.Size = CType(resources.GetObject("dtpStartDate.Size"), System.Drawing.Size)
        Me.dtpStartDate.TabIndex = CType(resources.GetObject("dtpStartDate.TabIndex"), Integer)
        Me.dtpStartDate.Value = New Date(2004, 7, 19, 0, 0, 0, 0)
        Me.dtpStartDate.Visible = CType(resources.GetObject("dtpStartDate.Visible"), Boolean)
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
        'dtpEndDate
        '
        Me.dtpEndDate.AccessibleDescription = resources.GetString("dtpEndDate.AccessibleDescription")
        Me.dtpEndDate.AccessibleName = resources.GetString("dtpEndDate.AccessibleName")
        Me.dtpEndDate.Anchor = CType(resources.GetObject("dtpEndDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpEndDate.BackgroundImage = CType(resources.GetObject("dtpEndDate.BackgroundImage"), System.Drawing.Image)
        Me.dtpEndDate.CalendarFont = CType(resources.GetObject("dtpEndDate.CalendarFont"), System.Drawing.Font)
        Me.dtpEndDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpEndDate.Dock = CType(resources.GetObject("dtpEndDate.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpEndDate.DropDownAlign = CType(resources.GetObject("dtpEndDate.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpEndDate.Enabled = CType(resources.GetObject("dtpEndDate.Enabled"), Boolean)
        Me.dtpEndDate.Font = CType(resources.GetObject("dtpEndDate.Font"), System.Drawing.Font)
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndDate.ImeMode = CType(resources.GetObject("dtpEndDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpEndDate.Location = CType(resources.GetObject("dtpEndDate.Location"), System.Drawing.Point)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.RightToLeft = CType(resources.GetObject("dtpEndDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpEndDate.Size = CType(resources.GetObject("dtpEndDate.Size"), System.Drawing.Size)
        Me.dtpEndDate.TabIndex = CType(resources.GetObject("dtpEndDate.TabIndex"), Integer)
        Me.dtpEndDate.Value = New Date(2004, 7, 19, 0, 0, 0, 0)
        Me.dtpEndDate.Visible = CType(resources.GetObject("dtpEndDate.Visible"), Boolean)
        '
        'cboStart
        '
        Me.cboStart.AccessibleDescription = resources.GetString("cboStart.AccessibleDescription")
        Me.cboStart.AccessibleName = resources.GetString("cboStart.AccessibleName")
        Me.cboStart.Anchor = CType(resources.GetObject("cboStart.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboStart.BackgroundImage = CType(resources.GetObject("cboStart.BackgroundImage"), System.Drawing.Image)
        Me.cboStart.Dock = CType(resources.GetObject("cboStart.Dock"), System.Windows.Forms.DockStyle)
        Me.cboStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStart.Enabled = CType(resources.GetObject("cboStart.Enabled"), Boolean)
        Me.cboStart.Font = CType(resources.GetObject("cboStart.Font"), System.Drawing.Font)
        Me.cboStart.ImeMode = CType(resources.GetObject("cboStart.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboStart.IntegralHeight = CType(resources.GetObject("cboStart.IntegralHeight"), Boolean)
        Me.cboStart.ItemHeight = CType(resources.GetObject("cboStart.ItemHeight"), Integer)
        Me.cboStart.Items.AddRange(New Object() {resources.GetString("cboStart.Items"), resources.GetString("cboStart.Items1")})
        Me.cboStart.Location = CType(resources.GetObject("cboStart.Location"), System.Drawing.Point)
        Me.cboStart.MaxDropDownItems = CType(resources.GetObject("cboStart.MaxDropDownItems"), Integer)
        Me.cboStart.MaxLength = CType(resources.GetObject("cboStart.MaxLength"), Integer)
        Me.cboStart.Name = "cboStart"
        Me.cboStart.RightToLeft = CType(resources.GetObject("cboStart.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboStart.Size = CType(resources.GetObject("cboStart.Size"), System.Drawing.Size)
        Me.cboStart.TabIndex = CType(resources.GetObject("cboStart.TabIndex"), Integer)
        Me.cboStart.Text = resources.GetString("cboStart.Text")
        Me.cboStart.Visible = CType(resources.GetObject("cboStart.Visible"), Boolean)
        '
        'cboEnd
        '
        Me.cboEnd.AccessibleDescription = resources.GetString("cboEnd.AccessibleDescription")
        Me.cboEnd.AccessibleName = resources.GetString("cboEnd.AccessibleName")
        Me.cboEnd.Anchor = CType(resources.GetObject("cboEnd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboEnd.BackgroundImage = CType(resources.GetObject("cboEnd.BackgroundImage"), System.Drawing.Image)
        Me.cboEnd.DisplayMember = "f_GroupName"
        Me.cboEnd.Dock = CType(resources.GetObject("cboEnd.Dock"), System.Windows.Forms.DockStyle)
        Me.cboEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEnd.Enabled = CType(resources.GetObject("cboEnd.Enabled"), Boolean)
        Me.cboEnd.Font = CType(resources.GetObject("cboEnd.Font"), System.Drawing.Font)
        Me.cboEnd.ImeMode = CType(resources.GetObject("cboEnd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboEnd.IntegralHeight = CType(resources.GetObject("cboEnd.IntegralHeight"), Boolean)
        Me.cboEnd.ItemHeight = CType(resources.GetObject("cboEnd.ItemHeight"), Integer)
        Me.cboEnd.Items.AddRange(New Object() {resources.GetString("cboEnd.Items"), resources.GetString("cboEnd.Items1")})
        Me.cboEnd.Location = CType(resources.GetObject("cboEnd.Location"), System.Drawing.Point)
        Me.cboEnd.MaxDropDownItems = CType(resources.GetObject("cboEnd.MaxDropDownItems"), Integer)
        Me.cboEnd.MaxLength = CType(resources.GetObject("cboEnd.MaxLength"), Integer)
        Me.cboEnd.Name = "cboEnd"
        Me.cboEnd.RightToLeft = CType(resources.GetObject("cboEnd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboEnd.Size = CType(resources.GetObject("cboEnd.Size"), System.Drawing.Size)
        Me.cboEnd.TabIndex = CType(resources.GetObject("cboEnd.TabIndex"), Integer)
        Me.cboEnd.Text = resources.GetString("cboEnd.Text")
        Me.cboEnd.ValueMember = "f_GroupID"
        Me.cboEnd.Visible = CType(resources.GetObject("cboEnd.Visible"), Boolean)
        '
        'txtf_Notes
        '
        Me.txtf_Notes.AccessibleDescription = resources.GetString("txtf_Notes.AccessibleDescription")
        Me.txtf_Notes.AccessibleName = resources.GetString("txtf_Notes.AccessibleName")
        Me.txtf_Notes.Anchor = CType(resources.GetObject("txtf_Notes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_Notes.AutoSize = CType(resources.GetObject("txtf_Notes.AutoSize"), Boolean)
        Me.txtf_Notes.BackgroundImage = CType(resources.GetObject("txtf_Notes.BackgroundImage"), System.Drawing.Image)
        Me.txtf_Notes.Dock = CType(resources.GetObject("txtf_Notes.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_Notes.Enabled = CType(resources.GetObject("txtf_Notes.Enabled"), Boolean)
        Me.txtf_Notes.Font = CType(resources.GetObject("txtf_Notes.Font"), System.Drawing.Font)
        Me.txtf_Notes.ImeMode = CType(resources.GetObject("txtf_Notes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_Notes.Location = CType(resources.GetObject("txtf_Notes.Location"), System.Drawing.Point)
        Me.txtf_Notes.MaxLength = CType(resources.GetObject("txtf_Notes.MaxLength"), Integer)
        Me.txtf_Notes.Multiline = CType(resources.GetObject("txtf_Notes.Multiline"), Boolean)
        Me.txtf_Notes.Name = "txtf_Notes"
        Me.txtf_Notes.PasswordChar = CType(resources.GetObject("txtf_Notes.PasswordChar"), Char)
        Me.txtf_Notes.RightToLeft = CType(resources.GetObject("txtf_Notes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_Notes.ScrollBars = CType(resources.GetObject("txtf_Notes.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_Notes.Size = CType(resources.GetObject("txtf_Notes.Size"), System.Drawing.Size)
        Me.txtf_Notes.TabIndex = CType(resources.GetObject("txtf_Notes.TabIndex"), Integer)
        Me.txtf_Notes.Text = resources.GetString("txtf_Notes.Text")
        Me.txtf_Notes.TextAlign = CType(resources.GetObject("txtf_Notes.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_Notes.Visible = CType(resources.GetObject("txtf_Notes.Visible"), Boolean)
        Me.txtf_Notes.WordWrap = CType(resources.GetObject("txtf_Notes.WordWrap"), Boolean)
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = resources.GetString("Label7.AccessibleDescription")
        Me.Label7.AccessibleName = resources.GetString("Label7.AccessibleName")
        Me.Label7.Anchor = CType(resources.GetObject("Label7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = CType(resources.GetObject("Label7.AutoSize"), Boolean)
        Me.Label7.Dock = CType(resources.GetObject("Label7.Dock"), System.Windows.Forms.DockStyle)
        Me.Label7.Enabled = CType(resources.GetObject("Label7.Enabled"), Boolean)
        Me.Label7.Font = CType(resources.GetObject("Label7.Font"), System.Drawing.Font)
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = CType(resources.GetObject("Label7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label7.ImageIndex = CType(resources.GetObject("Label7.ImageIndex"), Integer)
        Me.Label7.ImeMode = CType(resources.GetObject("Label7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.Point)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = CType(resources.GetObject("Label7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label7.Size = CType(resources.GetObject("Label7.Size"), System.Drawing.Size)
        Me.Label7.TabIndex = CType(resources.GetObject("Label7.TabIndex"), Integer)
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = CType(resources.GetObject("Label7.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label7.Visible = CType(resources.GetObject("Label7.Visible"), Boolean)
        '
        'txtHolidayName
        '
        Me.txtHolidayName.AccessibleDescription = resources.GetString("txtHolidayName.AccessibleDescription")
        Me.txtHolidayName.AccessibleName = resources.GetString("txtHolidayName.AccessibleName")
        Me.txtHolidayName.Anchor = CType(resources.GetObject("txtHolidayName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHolidayName.AutoSize = CType(resources.GetObject("txtHolidayName.AutoSize"), Boolean)
        Me.txtHolidayName.BackgroundImage = CType(resources.GetObject("txtHolidayName.BackgroundImage"), System.Drawing.Image)
        Me.txtHolidayName.Dock = CType(resources.GetObject("txtHolidayName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHolidayName.Enabled = CType(resources.GetObject("txtHolidayName.Enabled"), Boolean)
        Me.txtHolidayName.Font = CType(resources.GetObject("txtHolidayName.Font"), System.Drawing.Font)
        Me.txtHolidayName.ImeMode = CType(resources.GetObject("txtHolidayName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHolidayName.Location = CType(resources.GetObject("txtHolidayName.Location"), System.Drawing.Point)
        Me.txtHolidayName.MaxLength = CType(resources.GetObject("txtHolidayName.MaxLength"), Integer)
        Me.txtHolidayName.Multiline = CType(resources.GetObject("txtHolidayName.Multiline"), Boolean)
        Me.txtHolidayName.Name = "txtHolidayName"
        Me.txtHolidayName.PasswordChar = CType(resources.GetObject("txtHolidayName.PasswordChar"), Char)
        Me.txtHolidayName.RightToLeft = CType(resources.GetObject("txtHolidayName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHolidayName.ScrollBars = CType(resources.GetObject("txtHolidayName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHolidayName.Size = CType(resources.GetObject("txtHolidayName.Size"), System.Drawing.Size)
        Me.txtHolidayName.TabIndex = CType(resources.GetObject("txtHolidayName.TabIndex"), Integer)
        Me.txtHolidayName.Text = resources.GetString("txtHolidayName.Text")
        Me.txtHolidayName.TextAlign = CType(resources.GetObject("txtHolidayName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHolidayName.Visible = CType(resources.GetObject("txtHolidayName.Visible"), Boolean)
        Me.txtHolidayName.WordWrap = CType(resources.GetObject("txtHolidayName.WordWrap"), Boolean)
        '
        'dfrmHolidayAdd
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.txtHolidayName)
        Me.Controls.Add(Me.txtf_Notes)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboStart)
        Me.Controls.Add(Me.cboEnd)
        Me.Controls.Add(Me.Label7)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmHolidayAdd"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtf_Notes As System.Windows.Forms.TextBox
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboStart As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboEnd As System.Windows.Forms.ComboBox
    Friend WithEvents txtHolidayName As System.Windows.Forms.TextBox

End Class
