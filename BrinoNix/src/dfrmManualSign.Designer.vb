<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmManualSign
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstSelectedUsers As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpMeetingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMeetingTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmManualSign))
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lstSelectedUsers = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpMeetingDate = New System.Windows.Forms.DateTimePicker
        Me.dtpMeetingTime = New System.Windows.Forms.DateTimePicker
        Me.btnDelete = New System.Windows.Forms.Button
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
        'lstSelectedUsers
        '
        Me.lstSelectedUsers.AccessibleDescription = resources.GetString("lstSelectedUsers.AccessibleDescription")
        Me.lstSelectedUsers.AccessibleName = resources.GetString("lstSelectedUsers.AccessibleName")
        Me.lstSelectedUsers.Anchor = CType(resources.GetObject("lstSelectedUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstSelectedUsers.BackgroundImage = CType(resources.GetObject("lstSelectedUsers.BackgroundImage"), System.Drawing.Image)
        Me.lstSelectedUsers.ColumnWidth = CType(resources.GetObject("lstSelectedUsers.ColumnWidth"), Integer)
        Me.lstSelectedUsers.Dock = CType(resources.GetObject("lstSelectedUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.lstSelectedUsers.Enabled = CType(resources.GetObject("lstSelectedUsers.Enabled"), Boolean)
        Me.lstSelectedUsers.Font = CType(resources.GetObject("lstSelectedUsers.Font"), System.Drawing.Font)
        Me.lstSelectedUsers.HorizontalExtent = CType(resources.GetObject("lstSelectedUsers.HorizontalExtent"), Integer)
        Me.lstSelectedUsers.HorizontalScrollbar = CType(resources.GetObject("lstSelectedUsers.HorizontalScrollbar"), Boolean)
        Me.lstSelectedUsers.ImeMode = CType(resources.GetObject("lstSelectedUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstSelectedUsers.IntegralHeight = CType(resources.GetObject("lstSelectedUsers.IntegralHeight"), Boolean)
        Me.lstSelectedUsers.ItemHeight = CType(resources.GetObject("lstSelectedUsers.ItemHeight"), Integer)
        Me.lstSelectedUsers.Location = CType(resources.GetObject("lstSelectedUsers.Location"), System.Drawing.Point)
        Me.lstSelectedUsers.Name = "lstSelectedUsers"
        Me.lstSelectedUsers.RightToLeft = CType(resources.GetObject("lstSelectedUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstSelectedUsers.ScrollAlwaysVisible = CType(resources.GetObject("lstSelectedUsers.ScrollAlwaysVisible"), Boolean)
        Me.lstSelectedUsers.Size = CType(resources.GetObject("lstSelectedUsers.Size"), System.Drawing.Size)
        Me.lstSelectedUsers.TabIndex = CType(resources.GetObject("lstSelectedUsers.TabIndex"), Integer)
        Me.lstSelectedUsers.Visible = CType(resources.GetObject("lstSelectedUsers.Visible"), Boolean)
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
        'dtpMeetingDate
        '
        Me.dtpMeetingDate.AccessibleDescription = resources.GetString("dtpMeetingDate.AccessibleDescription")
        Me.dtpMeetingDate.AccessibleName = resources.GetString("dtpMeetingDate.AccessibleName")
        Me.dtpMeetingDate.Anchor = CType(resources.GetObject("dtpMeetingDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpMeetingDate.BackgroundImage = CType(resources.GetObject("dtpMeetingDate.BackgroundImage"), System.Drawing.Image)
        Me.dtpMeetingDate.CalendarFont = CType(resources.GetObject("dtpMeetingDate.CalendarFont"), System.Drawing.Font)
        Me.dtpMeetingDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpMeetingDate.Dock = CType(resources.GetObject("dtpMeetingDate.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpMeetingDate.DropDownAlign = CType(resources.GetObject("dtpMeetingDate.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpMeetingDate.Enabled = CType(resources.GetObject("dtpMeetingDate.Enabled"), Boolean)
        Me.dtpMeetingDate.Font = CType(resources.GetObject("dtpMeetingDate.Font"), System.Drawing.Font)
        Me.dtpMeetingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMeetingDate.ImeMode = CType(resources.GetObject("dtpMeetingDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpMeetingDate.Location = CType(resources.GetObject("dtpMeetingDate.Location"), System.Drawing.Point)
        Me.dtpMeetingDate.Name = "dtpMeetingDate"
        Me.dtpMeetingDate.RightToLeft = CType(resources.GetObject("dtpMeetingDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpMeetingDate.Size = CType(resources.GetObject("dtpMeetingDate.Size"), System.Drawing.Size)
        Me.dtpMeetingDate.TabIndex = CType(resources.GetObject("dtpMeetingDate.TabIndex"), Integer)
        Me.dtpMeetingDate.Value = New Date(2008, 2, 21, 0, 0, 0, 0)
        Me.dtpMeetingDate.Visible = CType(resources.GetObject("dtpMeetingDate.Visible"), Boolean)
        '
        'dtpMeetingTime
        '
        Me.dtpMeetingTime.AccessibleDescription = resources.GetString("dtpMeetingTime.AccessibleDescription")
        Me.dtpMeetingTime.AccessibleName = resources.GetString("dtpMeetingTime.AccessibleName")
        Me.dtpMeetingTime.Anchor = CType(resources.GetObject("dtpMeetingTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dtpMeetingTime.BackgroundImage = CType(resources.GetObject("dtpMeetingTime.BackgroundImage"), System.Drawing.Image)
        Me.dtpMeetingTime.CalendarFont = CType(resources.GetObject("dtpMeetingTime.CalendarFont"), System.Drawing.Font)
        Me.dtpMeetingTime.CustomFormat = "yyyy-MM-dd"
        Me.dtpMeetingTime.Dock = CType(resources.GetObject("dtpMeetingTime.Dock"), System.Windows.Forms.DockStyle)
        Me.dtpMeetingTime.DropDownAlign = CType(resources.GetObject("dtpMeetingTime.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.dtpMeetingTime.Enabled = CType(resources.GetObject("dtpMeetingTime.Enabled"), Boolean)
        Me.dtpMeetingTime.Font = CType(resources.GetObject("dtpMeetingTime.Font"), System.Drawing.Font)
        Me.dtpMeetingTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpMeetingTime.ImeMode = CType(resources.GetObject("dtpMeetingTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dtpMeetingTime.Location = CType(resources.GetObject("dtpMeetingTime.Location"), System.Drawing.Point)
        Me.dtpMeetingTime.Name = "dtpMeetingTime"
        Me.dtpMeetingTime.RightToLeft = CType(resources.GetObject("dtpMeetingTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dtpMeetingTime.ShowUpDown = True
        Me.dtpMeetingTime.Size = CType(resources.GetObject("dtpMeetingTime.Size"), System.Drawing.Size)
        Me.dtpMeetingTime.TabIndex = CType(resources.GetObject("dtpMeetingTime.TabIndex"), Integer)
        Me.dtpMeetingTime.Value = New Date(2008, 2, 21, 0, 0, 0, 0)
        Me.dtpMeetingTime.Visible = CType(resources.GetObject("dtpMeetingTime.Visible"), Boolean)
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleDescription = resources.GetString("btnDelete.AccessibleDescription")
        Me.btnDelete.AccessibleName = resources.GetString("btnDelete.AccessibleName")
        Me.btnDelete.Anchor = CType(resources.GetObject("btnDelete.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.Dock = CType(resources.GetObject("btnDelete.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDelete.Enabled = CType(resources.GetObject("btnDelete.Enabled"), Boolean)
        Me.btnDelete.FlatStyle = CType(resources.GetObject("btnDelete.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDelete.Font = CType(resources.GetObject("btnDelete.Font"), System.Drawing.Font)
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = CType(resources.GetObject("btnDelete.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.ImageIndex = CType(resources.GetObject("btnDelete.ImageIndex"), Integer)
        Me.btnDelete.ImeMode = CType(resources.GetObject("btnDelete.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDelete.Location = CType(resources.GetObject("btnDelete.Location"), System.Drawing.Point)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeft = CType(resources.GetObject("btnDelete.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDelete.Size = CType(resources.GetObject("btnDelete.Size"), System.Drawing.Size)
        Me.btnDelete.TabIndex = CType(resources.GetObject("btnDelete.TabIndex"), Integer)
        Me.btnDelete.Text = resources.GetString("btnDelete.Text")
        Me.btnDelete.TextAlign = CType(resources.GetObject("btnDelete.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.Visible = CType(resources.GetObject("btnDelete.Visible"), Boolean)
        '
        'dfrmManualSign
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpMeetingDate)
        Me.Controls.Add(Me.dtpMeetingTime)
        Me.Controls.Add(Me.lstSelectedUsers)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDelete)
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
        Me.Name = "dfrmManualSign"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
