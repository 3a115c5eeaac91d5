<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmAutoShift
    Inherits System.Windows.Forms.Form

    Dim resStr As System.Resources.ResourceManager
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbof_ConsumerName As System.Windows.Forms.ComboBox
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStartWeekday As System.Windows.Forms.Label
    Friend WithEvents lblEndWeekday As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstOptionalShifts As System.Windows.Forms.ListBox
    Friend WithEvents lstSelectedShifts As System.Windows.Forms.ListBox
    Friend WithEvents btnAddOne As System.Windows.Forms.Button
    Friend WithEvents btnDeleteOne As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAll As System.Windows.Forms.Button
    Friend WithEvents lblShiftWeekday As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lstShiftWeekday As System.Windows.Forms.ListBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmAutoShift))
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbof_ConsumerName = New System.Windows.Forms.ComboBox
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.lblStartWeekday = New System.Windows.Forms.Label
        Me.lblEndWeekday = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAddOne = New System.Windows.Forms.Button
        Me.btnDeleteOne = New System.Windows.Forms.Button
        Me.btnDeleteAll = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lstOptionalShifts = New System.Windows.Forms.ListBox
        Me.lstSelectedShifts = New System.Windows.Forms.ListBox
        Me.lblShiftWeekday = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lstShiftWeekday = New System.Windows.Forms.ListBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox1.SuspendLayout()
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
        'lblStartWeekday
        '
        Me.lblStartWeekday.AccessibleDescription = resources.GetString("lblStartWeekday.AccessibleDescription")
        Me.lblStartWeekday.AccessibleName = resources.GetString("lblStartWeekday.AccessibleName")
        Me.lblStartWeekday.Anchor = CType(resources.GetObject("lblStartWeekday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStartWeekday.AutoSize = CType(resources.GetObject("lblStartWeekday.AutoSize"), Boolean)
        Me.lblStartWeekday.Dock = CType(resources.GetObject("lblStartWeekday.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStartWeekday.Enabled = CType(resources.GetObject("lblStartWeekday.Enabled"), Boolean)
        Me.lblStartWeekday.Font = CType(resources.GetObject("lblStartWeekday.Font"), System.Drawing.Font)
        Me.lblStartWeekday.Image = CType(resources.GetObject("lblStartWeekday.Image"), System.Drawing.Image)
        Me.lblStartWeekday.ImageAlign = CType(resources.GetObject("lblStartWeekday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStartWeekday.ImageIndex = CType(resources.GetObject("lblStartWeekday.ImageIndex"), Integer)
        Me.lblStartWeekday.ImeMode = CType(resources.GetObject("lblStartWeekday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStartWeekday.Location = CType(resources.GetObject("lblStartWeekday.Location"), System.Drawing.Point)
        Me.lblStartWeekday.Name = "lblStartWeekday"
        Me.lblStartWeekday.RightToLeft = CType(resources.GetObject("lblStartWeekday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblStartWeekday.Size = CType(resources.GetObject("lblStartWeekday.Size"), System.Drawing.Size)
        Me.lblStartWeekday.TabIndex = CType(resources.GetObject("lblStartWeekday.TabIndex"), Integer)
        Me.lblStartWeekday.Text = resources.GetString("lblStartWeekday.Text")
        Me.lblStartWeekday.TextAlign = CType(resources.GetObject("lblStartWeekday.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStartWeekday.Visible = CType(resources.GetObject("lblStartWeekday.Visible"), Boolean)
        '
        'lblEndWeekday
        '
        Me.lblEndWeekday.AccessibleDescription = resources.GetString("lblEndWeekday.AccessibleDescription")
        Me.lblEndWeekday.AccessibleName = resources.GetString("lblEndWeekday.AccessibleName")
        Me.lblEndWeekday.Anchor = CType(resources.GetObject("lblEndWeekday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblEndWeekday.AutoSize = CType(resources.GetObject("lblEndWeekday.AutoSize"), Boolean)
        Me.lblEndWeekday.Dock = CType(resources.GetObject("lblEndWeekday.Dock"), System.Windows.Forms.DockStyle)
        Me.lblEndWeekday.Enabled = CType(resources.GetObject("lblEndWeekday.Enabled"), Boolean)
        Me.lblEndWeekday.Font = CType(resources.GetObject("lblEndWeekday.Font"), System.Drawing.Font)
        Me.lblEndWeekday.Image = CType(resources.GetObject("lblEndWeekday.Image"), System.Drawing.Image)
        Me.lblEndWeekday.ImageAlign = CType(resources.GetObject("lblEndWeekday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblEndWeekday.ImageIndex = CType(resources.GetObject("lblEndWeekday.ImageIndex"), Integer)
        Me.lblEndWeekday.ImeMode = CType(resources.GetObject("lblEndWeekday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblEndWeekday.Location = CType(resources.GetObject("lblEndWeekday.Location"), System.Drawing.Point)
        Me.lblEndWeekday.Name = "lblEndWeekday"
        Me.lblEndWeekday.RightToLeft = CType(resources.GetObject("lblEndWeekday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblEndWeekday.Size = CType(resources.GetObject("lblEndWeekday.Size"), System.Drawing.Size)
        Me.lblEndWeekday.TabIndex = CType(resources.GetObject("lblEndWeekday.TabIndex"), Integer)
        Me.lblEndWeekday.Text = resources.GetString("lblEndWeekday.Text")
        Me.lblEndWeekday.TextAlign = CType(resources.GetObject("lblEndWeekday.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblEndWeekday.Visible = CType(resources.GetObject("lblEndWeekday.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.cbof_Group)
        Me.GroupBox1.Controls.Add(Me.lblEndWeekday)
        Me.GroupBox1.Controls.Add(Me.lblStartWeekday)
        Me.GroupBox1.Controls.Add(Me.dtpEndDate)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.dtpStartDate)
        Me.GroupBox1.Controls.Add(Me.cbof_ConsumerName)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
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
        'btnAddOne
        '
        Me.btnAddOne.AccessibleDescription = resources.GetString("btnAddOne.AccessibleDescription")
        Me.btnAddOne.AccessibleName = resources.GetString("btnAddOne.AccessibleName")
        Me.btnAddOne.Anchor = CType(resources.GetObject("btnAddOne.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddOne.BackgroundImage = CType(resources.GetObject("btnAddOne.BackgroundImage"), System.Drawing.Image)
        Me.btnAddOne.Dock = CType(resources.GetObject("btnAddOne.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddOne.Enabled = CType(resources.GetObject("btnAddOne.Enabled"), Boolean)
        Me.btnAddOne.FlatStyle = CType(resources.GetObject("btnAddOne.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddOne.Font = CType(resources.GetObject("btnAddOne.Font"), System.Drawing.Font)
        Me.btnAddOne.Image = CType(resources.GetObject("btnAddOne.Image"), System.Drawing.Image)
        Me.btnAddOne.ImageAlign = CType(resources.GetObject("btnAddOne.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOne.ImageIndex = CType(resources.GetObject("btnAddOne.ImageIndex"), Integer)
        Me.btnAddOne.ImeMode = CType(resources.GetObject("btnAddOne.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddOne.Location = CType(resources.GetObject("btnAddOne.Location"), System.Drawing.Point)
        Me.btnAddOne.Name = "btnAddOne"
        Me.btnAddOne.RightToLeft = CType(resources.GetObject("btnAddOne.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddOne.Size = CType(resources.GetObject("btnAddOne.Size"), System.Drawing.Size)
        Me.btnAddOne.TabIndex = CType(resources.GetObject("btnAddOne.TabIndex"), Integer)
        Me.btnAddOne.Text = resources.GetString("btnAddOne.Text")
        Me.btnAddOne.TextAlign = CType(resources.GetObject("btnAddOne.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOne.Visible = CType(resources.GetObject("btnAddOne.Visible"), Boolean)
        '
        'btnDeleteOne
        '
        Me.btnDeleteOne.AccessibleDescription = resources.GetString("btnDeleteOne.AccessibleDescription")
        Me.btnDeleteOne.AccessibleName = resources.GetString("btnDeleteOne.AccessibleName")
        Me.btnDeleteOne.Anchor = CType(resources.GetObject("btnDeleteOne.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteOne.BackgroundImage = CType(resources.GetObject("btnDeleteOne.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteOne.Dock = CType(resources.GetObject("btnDeleteOne.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteOne.Enabled = CType(resources.GetObject("btnDeleteOne.Enabled"), Boolean)
        Me.btnDeleteOne.FlatStyle = CType(resources.GetObject("btnDeleteOne.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteOne.Font = CType(resources.GetObject("btnDeleteOne.Font"), System.Drawing.Font)
        Me.btnDeleteOne.Image = CType(resources.GetObject("btnDeleteOne.Image"), System.Drawing.Image)
        Me.btnDeleteOne.ImageAlign = CType(resources.GetObject("btnDeleteOne.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOne.ImageIndex = CType(resources.GetObject("btnDeleteOne.ImageIndex"), Integer)
        Me.btnDeleteOne.ImeMode = CType(resources.GetObject("btnDeleteOne.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteOne.Location = CType(resources.GetObject("btnDeleteOne.Location"), System.Drawing.Point)
        Me.btnDeleteOne.Name = "btnDeleteOne"
        Me.btnDeleteOne.RightToLeft = CType(resources.GetObject("btnDeleteOne.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteOne.Size = CType(resources.GetObject("btnDeleteOne.Size"), System.Drawing.Size)
        Me.btnDeleteOne.TabIndex = CType(resources.GetObject("btnDeleteOne.TabIndex"), Integer)
        Me.btnDeleteOne.Text = resources.GetString("btnDeleteOne.Text")
        Me.btnDeleteOne.TextAlign = CType(resources.GetObject("btnDeleteOne.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOne.Visible = CType(resources.GetObject("btnDeleteOne.Visible"), Boolean)
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.AccessibleDescription = resources.GetString("btnDeleteAll.AccessibleDescription")
        Me.btnDeleteAll.AccessibleName = resources.GetString("btnDeleteAll.AccessibleName")
        Me.btnDeleteAll.Anchor = CType(resources.GetObject("btnDeleteAll.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAll.BackgroundImage = CType(resources.GetObject("btnDeleteAll.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteAll.Dock = CType(resources.GetObject("btnDeleteAll.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteAll.Enabled = CType(resources.GetObject("btnDeleteAll.Enabled"), Boolean)
        Me.btnDeleteAll.FlatStyle = CType(resources.GetObject("btnDeleteAll.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteAll.Font = CType(resources.GetObject("btnDeleteAll.Font"), System.Drawing.Font)
        Me.btnDeleteAll.Image = CType(resources.GetObject("btnDeleteAll.Image"), System.Drawing.Image)
        Me.btnDeleteAll.ImageAlign = CType(resources.GetObject("btnDeleteAll.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAll.ImageIndex = CType(resources.GetObject("btnDeleteAll.ImageIndex"), Integer)
        Me.btnDeleteAll.ImeMode = CType(resources.GetObject("btnDeleteAll.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteAll.Location = CType(resources.GetObject("btnDeleteAll.Location"), System.Drawing.Point)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.RightToLeft = CType(resources.GetObject("btnDeleteAll.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteAll.Size = CType(resources.GetObject("btnDeleteAll.Size"), System.Drawing.Size)
        Me.btnDeleteAll.TabIndex = CType(resources.GetObject("btnDeleteAll.TabIndex"), Integer)
        Me.btnDeleteAll.Text = resources.GetString("btnDeleteAll.Text")
        Me.btnDeleteAll.TextAlign = CType(resources.GetObject("btnDeleteAll.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAll.Visible = CType(resources.GetObject("btnDeleteAll.Visible"), Boolean)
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
        'lstOptionalShifts
        '
        Me.lstOptionalShifts.AccessibleDescription = resources.GetString("lstOptionalShifts.AccessibleDescription")
        Me.lstOptionalShifts.AccessibleName = resources.GetString("lstOptionalShifts.AccessibleName")
        Me.lstOptionalShifts.Anchor = CType(resources.GetObject("lstOptionalShifts.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstOptionalShifts.BackgroundImage = CType(resources.GetObject("lstOptionalShifts.BackgroundImage"), System.Drawing.Image)
        Me.lstOptionalShifts.ColumnWidth = CType(resources.GetObject("lstOptionalShifts.ColumnWidth"), Integer)
        Me.lstOptionalShifts.Dock = CType(resources.GetObject("lstOptionalShifts.Dock"), System.Windows.Forms.DockStyle)
        Me.lstOptionalShifts.Enabled = CType(resources.GetObject("lstOptionalShifts.Enabled"), Boolean)
        Me.lstOptionalShifts.Font = CType(resources.GetObject("lstOptionalShifts.Font"), System.Drawing.Font)
        Me.lstOptionalShifts.HorizontalExtent = CType(resources.GetObject("lstOptionalShifts.HorizontalExtent"), Integer)
        Me.lstOptionalShifts.HorizontalScrollbar = CType(resources.GetObject("lstOptionalShifts.HorizontalScrollbar"), Boolean)
        Me.lstOptionalShifts.ImeMode = CType(resources.GetObject("lstOptionalShifts.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstOptionalShifts.IntegralHeight = CType(resources.GetObject("lstOptionalShifts.IntegralHeight"), Boolean)
        Me.lstOptionalShifts.ItemHeight = CType(resources.GetObject("lstOptionalShifts.ItemHeight"), Integer)
        Me.lstOptionalShifts.Location = CType(resources.GetObject("lstOptionalShifts.Location"), System.Drawing.Point)
        Me.lstOptionalShifts.Name = "lstOptionalShifts"
        Me.lstOptionalShifts.RightToLeft = CType(resources.GetObject("lstOptionalShifts.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstOptionalShifts.ScrollAlwaysVisible = CType(resources.GetObject("lstOptionalShifts.ScrollAlwaysVisible"), Boolean)
        Me.lstOptionalShifts.Size = CType(resources.GetObject("lstOptionalShifts.Size"), System.Drawing.Size)
        Me.lstOptionalShifts.TabIndex = CType(resources.GetObject("lstOptionalShifts.TabIndex"), Integer)
        Me.lstOptionalShifts.Visible = CType(resources.GetObject("lstOptionalShifts.Visible"), Boolean)
        '
        'lstSelectedShifts
        '
        Me.lstSelectedShifts.AccessibleDescription = resources.GetString("lstSelectedShifts.AccessibleDescription")
        Me.lstSelectedShifts.AccessibleName = resources.GetString("lstSelectedShifts.AccessibleName")
        Me.lstSelectedShifts.Anchor = CType(resources.GetObject("lstSelectedShifts.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstSelectedShifts.BackgroundImage = CType(resources.GetObject("lstSelectedShifts.BackgroundImage"), System.Drawing.Image)
        Me.lstSelectedShifts.ColumnWidth = CType(resources.GetObject("lstSelectedShifts.ColumnWidth"), Integer)
        Me.lstSelectedShifts.Dock = CType(resources.GetObject("lstSelectedShifts.Dock"), System.Windows.Forms.DockStyle)
        Me.lstSelectedShifts.Enabled = CType(resources.GetObject("lstSelectedShifts.Enabled"), Boolean)
        Me.lstSelectedShifts.Font = CType(resources.GetObject("lstSelectedShifts.Font"), System.Drawing.Font)
        Me.lstSelectedShifts.HorizontalExtent = CType(resources.GetObject("lstSelectedShifts.HorizontalExtent"), Integer)
        Me.lstSelectedShifts.HorizontalScrollbar = CType(resources.GetObject("lstSelectedShifts.HorizontalScrollbar"), Boolean)
        Me.lstSelectedShifts.ImeMode = CType(resources.GetObject("lstSelectedShifts.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstSelectedShifts.IntegralHeight = CType(resources.GetObject("lstSelectedShifts.IntegralHeight"), Boolean)
        Me.lstSelectedShifts.ItemHeight = CType(resources.GetObject("lstSelectedShifts.ItemHeight"), Integer)
        Me.lstSelectedShifts.Location = CType(resources.GetObject("lstSelectedShifts.Location"), System.Drawing.Point)
        Me.lstSelectedShifts.Name = "lstSelectedShifts"
        Me.lstSelectedShifts.RightToLeft = CType(resources.GetObject("lstSelectedShifts.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstSelectedShifts.ScrollAlwaysVisible = CType(resources.GetObject("lstSelectedShifts.ScrollAlwaysVisible"), Boolean)
        Me.lstSelectedShifts.Size = CType(resources.GetObject("lstSelectedShifts.Size"), System.Drawing.Size)
        Me.lstSelectedShifts.TabIndex = CType(resources.GetObject("lstSelectedShifts.TabIndex"), Integer)
        Me.lstSelectedShifts.Visible = CType(resources.GetObject("lstSelectedShifts.Visible"), Boolean)
        '
        'lblShiftWeekday
        '
        Me.lblShiftWeekday.AccessibleDescription = resources.GetString("lblShiftWeekday.AccessibleDescription")
        Me.lblShiftWeekday.AccessibleName = resources.GetString("lblShiftWeekday.AccessibleName")
        Me.lblShiftWeekday.Anchor = CType(resources.GetObject("lblShiftWeekday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblShiftWeekday.AutoSize = CType(resources.GetObject("lblShiftWeekday.AutoSize"), Boolean)
        Me.lblShiftWeekday.Dock = CType(resources.GetObject("lblShiftWeekday.Dock"), System.Windows.Forms.DockStyle)
        Me.lblShiftWeekday.Enabled = CType(resources.GetObject("lblShiftWeekday.Enabled"), Boolean)
        Me.lblShiftWeekday.Font = CType(resources.GetObject("lblShiftWeekday.Font"), System.Drawing.Font)
        Me.lblShiftWeekday.Image = CType(resources.GetObject("lblShiftWeekday.Image"), System.Drawing.Image)
        Me.lblShiftWeekday.ImageAlign = CType(resources.GetObject("lblShiftWeekday.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblShiftWeekday.ImageIndex = CType(resources.GetObject("lblShiftWeekday.ImageIndex"), Integer)
        Me.lblShiftWeekday.ImeMode = CType(resources.GetObject("lblShiftWeekday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblShiftWeekday.Location = CType(resources.GetObject("lblShiftWeekday.Location"), System.Drawing.Point)
        Me.lblShiftWeekday.Name = "lblShiftWeekday"
        Me.lblShiftWeekday.RightToLeft = CType(resources.GetObject("lblShiftWeekday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblShiftWeekday.Size = CType(resources.GetObject("lblShiftWeekday.Size"), System.Drawing.Size)
        Me.lblShiftWeekday.TabIndex = CType(resources.GetObject("lblShiftWeekday.TabIndex"), Integer)
        Me.lblShiftWeekday.Text = resources.GetString("lblShiftWeekday.Text")
        Me.lblShiftWeekday.TextAlign = CType(resources.GetObject("lblShiftWeekday.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblShiftWeekday.Visible = CType(resources.GetObject("lblShiftWeekday.Visible"), Boolean)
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
        'lstShiftWeekday
        '
        Me.lstShiftWeekday.AccessibleDescription = resources.GetString("lstShiftWeekday.AccessibleDescription")
        Me.lstShiftWeekday.AccessibleName = resources.GetString("lstShiftWeekday.AccessibleName")
        Me.lstShiftWeekday.Anchor = CType(resources.GetObject("lstShiftWeekday.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstShiftWeekday.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lstShiftWeekday.BackgroundImage = CType(resources.GetObject("lstShiftWeekday.BackgroundImage"), System.Drawing.Image)
        Me.lstShiftWeekday.ColumnWidth = CType(resources.GetObject("lstShiftWeekday.ColumnWidth"), Integer)
        Me.lstShiftWeekday.Dock = CType(resources.GetObject("lstShiftWeekday.Dock"), System.Windows.Forms.DockStyle)
        Me.lstShiftWeekday.Enabled = CType(resources.GetObject("lstShiftWeekday.Enabled"), Boolean)
        Me.lstShiftWeekday.Font = CType(resources.GetObject("lstShiftWeekday.Font"), System.Drawing.Font)
        Me.lstShiftWeekday.HorizontalExtent = CType(resources.GetObject("lstShiftWeekday.HorizontalExtent"), Integer)
        Me.lstShiftWeekday.HorizontalScrollbar = CType(resources.GetObject("lstShiftWeekday.HorizontalScrollbar"), Boolean)
        Me.lstShiftWeekday.ImeMode = CType(resources.GetObject("lstShiftWeekday.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstShiftWeekday.IntegralHeight = CType(resources.GetObject("lstShiftWeekday.IntegralHeight"), Boolean)
        Me.lstShiftWeekday.ItemHeight = CType(resources.GetObject("lstShiftWeekday.ItemHeight"), Integer)
        Me.lstShiftWeekday.Location = CType(resources.GetObject("lstShiftWeekday.Location"), System.Drawing.Point)
        Me.lstShiftWeekday.Name = "lstShiftWeekday"
        Me.lstShiftWeekday.RightToLeft = CType(resources.GetObject("lstShiftWeekday.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstShiftWeekday.ScrollAlwaysVisible = CType(resources.GetObject("lstShiftWeekday.ScrollAlwaysVisible"), Boolean)
        Me.lstShiftWeekday.Size = CType(resources.GetObject("lstShiftWeekday.Size"), System.Drawing.Size)
        Me.lstShiftWeekday.TabIndex = CType(resources.GetObject("lstShiftWeekday.TabIndex"), Integer)
        Me.lstShiftWeekday.TabStop = False
        Me.lstShiftWeekday.Visible = CType(resources.GetObject("lstShiftWeekday.Visible"), Boolean)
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
        'dfrmAutoShift
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lstSelectedShifts)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lstOptionalShifts)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAddOne)
        Me.Controls.Add(Me.btnDeleteOne)
        Me.Controls.Add(Me.btnDeleteAll)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblShiftWeekday)
        Me.Controls.Add(Me.lstShiftWeekday)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmAutoShift"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
