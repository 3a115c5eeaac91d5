Partial Class dfrmDbDelCardRecord
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    '覆写 Dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '必需的设计器变量。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmDbDelCardRecord))
		Me.cmdCompactDatabase = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.cboStart = New System.Windows.Forms.ComboBox
		Me.cboEnd = New System.Windows.Forms.ComboBox
		Me.dtpStartTime = New System.Windows.Forms.DateTimePicker
		Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
		Me.dtpEndTime = New System.Windows.Forms.DateTimePicker
		Me.GroupBox2.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdCompactDatabase
		'
		Me.cmdCompactDatabase.AccessibleDescription = resources.GetString("cmdCompactDatabase.AccessibleDescription")
		Me.cmdCompactDatabase.AccessibleName = resources.GetString("cmdCompactDatabase.AccessibleName")
		Me.cmdCompactDatabase.Anchor = CType(resources.GetObject("cmdCompactDatabase.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.cmdCompactDatabase.BackgroundImage = CType(resources.GetObject("cmdCompactDatabase.BackgroundImage"), System.Drawing.Image)
		Me.cmdCompactDatabase.Dock = CType(resources.GetObject("cmdCompactDatabase.Dock"), System.Windows.Forms.DockStyle)
		Me.cmdCompactDatabase.Enabled = CType(resources.GetObject("cmdCompactDatabase.Enabled"), Boolean)
		Me.cmdCompactDatabase.FlatStyle = CType(resources.GetObject("cmdCompactDatabase.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.cmdCompactDatabase.Font = CType(resources.GetObject("cmdCompactDatabase.Font"), System.Drawing.Font)
		Me.cmdCompactDatabase.Image = CType(resources.GetObject("cmdCompactDatabase.Image"), System.Drawing.Image)
		Me.cmdCompactDatabase.ImageAlign = CType(resources.GetObject("cmdCompactDatabase.ImageAlign"), System.Drawing.ContentAlignment)
		Me.cmdCompactDatabase.ImageIndex = CType(resources.GetObject("cmdCompactDatabase.ImageIndex"), Integer)
		Me.cmdCompactDatabase.ImeMode = CType(resources.GetObject("cmdCompactDatabase.ImeMode"), System.Windows.Forms.ImeMode)
		Me.cmdCompactDatabase.Location = CType(resources.GetObject("cmdCompactDatabase.Location"), System.Drawing.Point)
		Me.cmdCompactDatabase.Name = "cmdCompactDatabase"
		Me.cmdCompactDatabase.RightToLeft = CType(resources.GetObject("cmdCompactDatabase.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.cmdCompactDatabase.Size = CType(resources.GetObject("cmdCompactDatabase.Size"), System.Drawing.Size)
		Me.cmdCompactDatabase.TabIndex = CType(resources.GetObject("cmdCompactDatabase.TabIndex"), Integer)
		Me.cmdCompactDatabase.Text = resources.GetString("cmdCompactDatabase.Text")
		Me.cmdCompactDatabase.TextAlign = CType(resources.GetObject("cmdCompactDatabase.TextAlign"), System.Drawing.ContentAlignment)
		Me.cmdCompactDatabase.Visible = CType(resources.GetObject("cmdCompactDatabase.Visible"), Boolean)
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
		'GroupBox2
		'
		Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
		Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
		Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
		Me.GroupBox2.Controls.Add(Me.dtpStartDate)
		Me.GroupBox2.Controls.Add(Me.Label2)
		Me.GroupBox2.Controls.Add(Me.Label3)
		Me.GroupBox2.Controls.Add(Me.cboStart)
		Me.GroupBox2.Controls.Add(Me.cboEnd)
		Me.GroupBox2.Controls.Add(Me.dtpStartTime)
		Me.GroupBox2.Controls.Add(Me.dtpEndDate)
		Me.GroupBox2.Controls.Add(Me.dtpEndTime)
		Me.GroupBox2.Dock = CType(resources.GetObject("GroupBox2.Dock"), System.Windows.Forms.DockStyle)
		Me.GroupBox2.Enabled = CType(resources.GetObject("GroupBox2.Enabled"), Boolean)
		Me.GroupBox2.Font = CType(resources.GetObject("GroupBox2.Font"), System.Drawing.Font)
		Me.GroupBox2.ImeMode = CType(resources.GetObject("GroupBox2.ImeMode"), System.Windows.Forms.ImeMode)
		Me.GroupBox2.Location = CType(resources.GetObject("GroupBox2.Location"), System.Drawing.Point)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.RightToLeft = CType(resources.GetObject("GroupBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.GroupBox2.Size = CType(resources.GetObject("GroupBox2.Size"), System.Drawing.Size)
		Me.GroupBox2.TabIndex = CType(resources.GetObject("GroupBox2.TabIndex"), Integer)
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = resources.GetString("GroupBox2.Text")
		Me.GroupBox2.Visible = CType(resources.GetObject("GroupBox2.Visible"), Boolean)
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
		Me.dtpStartDate.Value = New Date(2003, 3, 10, 11, 33, 7, 914)
		Me.dtpStartDate.Visible = CType(resources.GetObject("dtpStartDate.Visible"), Boolean)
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
		Me.cboEnd.Dock = CType(resources.GetObject("cboEnd.Dock"), System.Windows.Forms.DockStyle)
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
		Me.cboEnd.Visible = CType(resources.GetObject("cboEnd.Visible"), Boolean)
		'
		'dtpStartTime
		'
		Me.dtpStartTime.AccessibleDescription = resources.GetString("dtpStartTime.AccessibleDescription")
		Me.dtpStartTime.AccessibleName = resources.GetString("dtpStartTime.AccessibleName")
		Me.dtpStartTime.Anchor = CType(resources.GetObject("dtpStartTime.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.dtpStartTime.BackgroundImage = CType(resources.GetObject("dtpStartTime.BackgroundImage"), System.Drawing.Image)
		Me.dtpStartTime.CalendarFont = CType(resources.GetObject("dtpStartTime.CalendarFont"), System.Drawing.Font)
		Me.dtpStartTime.CustomFormat = "yyyy-MM-dd"
		Me.dtpStartTime.Dock = CType(resources.GetObject("dtpStartTime.Dock"), System.Windows.Forms.DockStyle)
		Me.dtpStartTime.DropDownAlign = CType(resources.GetObject("dtpStartTime.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
		Me.dtpStartTime.Enabled = CType(resources.GetObject("dtpStartTime.Enabled"), Boolean)
		Me.dtpStartTime.Font = CType(resources.GetObject("dtpStartTime.Font"), System.Drawing.Font)
		Me.dtpStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.dtpStartTime.ImeMode = CType(resources.GetObject("dtpStartTime.ImeMode"), System.Windows.Forms.ImeMode)
		Me.dtpStartTime.Location = CType(resources.GetObject("dtpStartTime.Location"), System.Drawing.Point)
		Me.dtpStartTime.Name = "dtpStartTime"
		Me.dtpStartTime.RightToLeft = CType(resources.GetObject("dtpStartTime.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.dtpStartTime.ShowUpDown = True
		Me.dtpStartTime.Size = CType(resources.GetObject("dtpStartTime.Size"), System.Drawing.Size)
		Me.dtpStartTime.TabIndex = CType(resources.GetObject("dtpStartTime.TabIndex"), Integer)
		Me.dtpStartTime.Value = New Date(2003, 3, 10, 0, 0, 0, 0)
		Me.dtpStartTime.Visible = CType(resources.GetObject("dtpStartTime.Visible"), Boolean)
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
		Me.dtpEndDate.Value = New Date(2003, 3, 10, 11, 33, 7, 914)
		Me.dtpEndDate.Visible = CType(resources.GetObject("dtpEndDate.Visible"), Boolean)
		'
		'dtpEndTime
		'
		Me.dtpEndTime.AccessibleDescription = resources.GetString("dtpEndTime.AccessibleDescription")
		Me.dtpEndTime.AccessibleName = resources.GetString("dtpEndTime.AccessibleName")
		Me.dtpEndTime.Anchor = CType(resources.GetObject("dtpEndTime.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.dtpEndTime.BackgroundImage = CType(resources.GetObject("dtpEndTime.BackgroundImage"), System.Drawing.Image)
		Me.dtpEndTime.CalendarFont = CType(resources.GetObject("dtpEndTime.CalendarFont"), System.Drawing.Font)
		Me.dtpEndTime.CustomFormat = "yyyy-MM-dd"
		Me.dtpEndTime.Dock = CType(resources.GetObject("dtpEndTime.Dock"), System.Windows.Forms.DockStyle)
		Me.dtpEndTime.DropDownAlign = CType(resources.GetObject("dtpEndTime.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
		Me.dtpEndTime.Enabled = CType(resources.GetObject("dtpEndTime.Enabled"), Boolean)
		Me.dtpEndTime.Font = CType(resources.GetObject("dtpEndTime.Font"), System.Drawing.Font)
		Me.dtpEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.dtpEndTime.ImeMode = CType(resources.GetObject("dtpEndTime.ImeMode"), System.Windows.Forms.ImeMode)
		Me.dtpEndTime.Location = CType(resources.GetObject("dtpEndTime.Location"), System.Drawing.Point)
		Me.dtpEndTime.Name = "dtpEndTime"
		Me.dtpEndTime.RightToLeft = CType(resources.GetObject("dtpEndTime.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.dtpEndTime.ShowUpDown = True
		Me.dtpEndTime.Size = CType(resources.GetObject("dtpEndTime.Size"), System.Drawing.Size)
		Me.dtpEndTime.TabIndex = CType(resources.GetObject("dtpEndTime.TabIndex"), Integer)
		Me.dtpEndTime.Value = New Date(2003, 3, 10, 23, 59, 59, 0)
		Me.dtpEndTime.Visible = CType(resources.GetObject("dtpEndTime.Visible"), Boolean)
		'
		'dfrmDbDelCardRecord
		'
		Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
		Me.AccessibleName = resources.GetString("$this.AccessibleName")
		Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
		Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
		Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
		Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.cmdCompactDatabase)
		Me.Controls.Add(Me.btnCancel)
		Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
		Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
		Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
		Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
		Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
		Me.Name = "dfrmDbDelCardRecord"
		Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
		Me.Text = resources.GetString("$this.Text")
		Me.GroupBox2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

#End Region

    Friend WithEvents cmdCompactDatabase As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents cboStart As System.Windows.Forms.ComboBox
	Friend WithEvents cboEnd As System.Windows.Forms.ComboBox
	Friend WithEvents dtpStartTime As System.Windows.Forms.DateTimePicker
	Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents dtpEndTime As System.Windows.Forms.DateTimePicker
End Class
