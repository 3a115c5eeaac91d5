Option Strict Off
Option Explicit On
Partial Class dfrmCreatePatrolData
#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmCreatePatrolData))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbof_Group = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbof_ConsumerName = New System.Windows.Forms.ComboBox()
        Me.cmdCreateAttendenceData = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.cbof_Group)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.dtpStartDate)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.dtpEndDate)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cbof_ConsumerName)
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
        Me.dtpStartDate.Value = New Date(2003, 3, 10, 0, 0, 0, 0)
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
        'cmdCreateAttendenceData
        '
        Me.cmdCreateAttendenceData.AccessibleDescription = resources.GetString("cmdCreateAttendenceData.AccessibleDescription")
        Me.cmdCreateAttendenceData.AccessibleName = resources.GetString("cmdCreateAttendenceData.AccessibleName")
        Me.cmdCreateAttendenceData.Anchor = CType(resources.GetObject("cmdCreateAttendenceData.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdCreateAttendenceData.BackgroundImage = CType(resources.GetObject("cmdCreateAttendenceData.BackgroundImage"), System.Drawing.Image)
        Me.cmdCreateAttendenceData.Dock = CType(resources.GetObject("cmdCreateAttendenceData.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdCreateAttendenceData.Enabled = CType(resources.GetObject("cmdCreateAttendenceData.Enabled"), Boolean)
        Me.cmdCreateAttendenceData.FlatStyle = CType(resources.GetObject("cmdCreateAttendenceData.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdCreateAttendenceData.Font = CType(resources.GetObject("cmdCreateAttendenceData.Font"), System.Drawing.Font)
        Me.cmdCreateAttendenceData.Image = CType(resources.GetObject("cmdCreateAttendenceData.Image"), System.Drawing.Image)
        Me.cmdCreateAttendenceData.ImageAlign = CType(resources.GetObject("cmdCreateAttendenceData.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdCreateAttendenceData.ImageIndex = CType(resources.GetObject("cmdCreateAttendenceData.ImageIndex"), Integer)
        Me.cmdCreateAttendenceData.ImeMode = CType(resources.GetObject("cmdCreateAttendenceData.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdCreateAttendenceData.Location = CType(resources.GetObject("cmdCreateAttendenceData.Location"), System.Drawing.Point)
        Me.cmdCreateAttendenceData.Name = "cmdCreateAttendenceData"
        Me.cmdCreateAttendenceData.RightToLeft = CType(resources.GetObject("cmdCreateAttendenceData.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmdCreateAttendenceData.Size = CType(resources.GetObject("cmdCreateAttendenceData.Size"), System.Drawing.Size)
        Me.cmdCreateAttendenceData.TabIndex = CType(resources.GetObject("cmdCreateAttendenceData.TabIndex"), Integer)
        Me.cmdCreateAttendenceData.Text = resources.GetString("cmdCreateAttendenceData.Text")
        Me.cmdCreateAttendenceData.TextAlign = CType(resources.GetObject("cmdCreateAttendenceData.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdCreateAttendenceData.Visible = CType(resources.GetObject("cmdCreateAttendenceData.Visible"), Boolean)
        '
        'cmdClose
        '
        Me.cmdClose.AccessibleDescription = resources.GetString("cmdClose.AccessibleDescription")
        Me.cmdClose.AccessibleName = resources.GetString("cmdClose.AccessibleName")
        Me.cmdClose.Anchor = CType(resources.GetObject("cmdClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.BackgroundImage = CType(resources.GetObject("cmdClose.BackgroundImage"), System.Drawing.Image)
        Me.cmdClose.Dock = CType(resources.GetObject("cmdClose.Dock"), System.Windows.Forms.DockStyle)
        Me.cmdClose.Enabled = CType(resources.GetObject("cmdClose.Enabled"), Boolean)
        Me.cmdClose.FlatStyle = CType(resources.GetObject("cmdClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.cmdClose.Font = CType(resources.GetObject("cmdClose.Font"), System.Drawing.Font)
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.ImageAlign = CType(resources.GetObject("cmdClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.cmdClose.ImageIndex = CType(resources.GetObject("cmdClose.ImageIndex"), Integer)
        Me.cmdClose.ImeMode = CType(resources.GetObject("cmdClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmdClose.Location = CType(resources.GetObject("cmdClose.Location"), System.Drawing.Point)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = CType(resources.GetObject("cmdClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmdClose.Size = CType(resources.GetObject("cmdClose.Size"), System.Drawing.Size)
        Me.cmdClose.TabIndex = CType(resources.GetObject("cmdClose.TabIndex"), Integer)
        Me.cmdClose.Text = resources.GetString("cmdClose.Text")
        Me.cmdClose.TextAlign = CType(resources.GetObject("cmdClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.cmdClose.Visible = CType(resources.GetObject("cmdClose.Visible"), Boolean)
        '
        'dfrmCreatePatrolData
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
        Me.Controls.Add(Me.cmdCreateAttendenceData)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdClose)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmCreatePatrolData"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbof_ConsumerName As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCreateAttendenceData As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
