Partial Public Class dfrmMorecards
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmMorecards))
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpOptInOut = New System.Windows.Forms.GroupBox
        Me.chkReaderIn = New System.Windows.Forms.CheckBox
        Me.chkReaderOut = New System.Windows.Forms.CheckBox
        Me.grpInOut2 = New System.Windows.Forms.GroupBox
        Me.grpNeeded = New System.Windows.Forms.GroupBox
        Me.nudGrp3 = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.nudGrp8 = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.nudGrp6 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.nudGrp5 = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.nudGrp4 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.nudGrp2 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudGrp1 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudGrp7 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudTotal = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpUsers = New System.Windows.Forms.GroupBox
        Me.lstSelectedUsers = New System.Windows.Forms.ListBox
        Me.nudGroupToAdd = New System.Windows.Forms.NumericUpDown
        Me.lblControlTimeSeg = New System.Windows.Forms.Label
        Me.lstOptionalUsers = New System.Windows.Forms.ListBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnAddAllUsers = New System.Windows.Forms.Button
        Me.btnAddOneUser = New System.Windows.Forms.Button
        Me.btnDeleteOneUser = New System.Windows.Forms.Button
        Me.btnDeleteAllUsers = New System.Windows.Forms.Button
        Me.lblHide = New System.Windows.Forms.Label
        Me.chkReadByOrder = New System.Windows.Forms.CheckBox
        Me.nudGrpStartOfSingle = New System.Windows.Forms.NumericUpDown
        Me.grpOption = New System.Windows.Forms.GroupBox
        Me.chkSingleGroup = New System.Windows.Forms.CheckBox
        Me.TimerStartSlow = New System.Windows.Forms.Timer(Me.components)
        Me.grpOptInOut.SuspendLayout()
        Me.grpInOut2.SuspendLayout()
        Me.grpNeeded.SuspendLayout()
        CType(Me.nudGrp3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGrp8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGrp6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGrp5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGrp4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGrp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGrp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGrp7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUsers.SuspendLayout()
        CType(Me.nudGroupToAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGrpStartOfSingle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOption.SuspendLayout()
        Me.SuspendLayout()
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
        'grpOptInOut
        '
        Me.grpOptInOut.AccessibleDescription = resources.GetString("grpOptInOut.AccessibleDescription")
        Me.grpOptInOut.AccessibleName = resources.GetString("grpOptInOut.AccessibleName")
        Me.grpOptInOut.Anchor = CType(resources.GetObject("grpOptInOut.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpOptInOut.BackgroundImage = CType(resources.GetObject("grpOptInOut.BackgroundImage"), System.Drawing.Image)
        Me.grpOptInOut.Controls.Add(Me.chkReaderIn)
        Me.grpOptInOut.Controls.Add(Me.chkReaderOut)
        Me.grpOptInOut.Dock = CType(resources.GetObject("grpOptInOut.Dock"), System.Windows.Forms.DockStyle)
        Me.grpOptInOut.Enabled = CType(resources.GetObject("grpOptInOut.Enabled"), Boolean)
        Me.grpOptInOut.Font = CType(resources.GetObject("grpOptInOut.Font"), System.Drawing.Font)
        Me.grpOptInOut.ImeMode = CType(resources.GetObject("grpOptInOut.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpOptInOut.Location = CType(resources.GetObject("grpOptInOut.Location"), System.Drawing.Point)
        Me.grpOptInOut.Name = "grpOptInOut"
        Me.grpOptInOut.RightToLeft = CType(resources.GetObject("grpOptInOut.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpOptInOut.Size = CType(resources.GetObject("grpOptInOut.Size"), System.Drawing.Size)
        Me.grpOptInOut.TabIndex = CType(resources.GetObject("grpOptInOut.TabIndex"), Integer)
        Me.grpOptInOut.TabStop = False
        Me.grpOptInOut.Text = resources.GetString("grpOptInOut.Text")
        Me.grpOptInOut.Visible = CType(resources.GetObject("grpOptInOut.Visible"), Boolean)
        '
        'chkReaderIn
        '
        Me.chkReaderIn.AccessibleDescription = resources.GetString("chkReaderIn.AccessibleDescription")
        Me.chkReaderIn.AccessibleName = resources.GetString("chkReaderIn.AccessibleName")
        Me.chkReaderIn.Anchor = CType(resources.GetObject("chkReaderIn.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkReaderIn.Appearance = CType(resources.GetObject("chkReaderIn.Appearance"), System.Windows.Forms.Appearance)
        Me.chkReaderIn.BackgroundImage = CType(resources.GetObject("chkReaderIn.BackgroundImage"), System.Drawing.Image)
        Me.chkReaderIn.CheckAlign = CType(resources.GetObject("chkReaderIn.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkReaderIn.Checked = True
        Me.chkReaderIn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReaderIn.Dock = CType(resources.GetObject("chkReaderIn.Dock"), System.Windows.Forms.DockStyle)
        Me.chkReaderIn.Enabled = CType(resources.GetObject("chkReaderIn.Enabled"), Boolean)
        Me.chkReaderIn.FlatStyle = CType(resources.GetObject("chkReaderIn.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkReaderIn.Font = CType(resources.GetObject("chkReaderIn.Font"), System.Drawing.Font)
        Me.chkReaderIn.Image = CType(resources.GetObject("chkReaderIn.Image"), System.Drawing.Image)
        Me.chkReaderIn.ImageAlign = CType(resources.GetObject("chkReaderIn.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkReaderIn.ImageIndex = CType(resources.GetObject("chkReaderIn.ImageIndex"), Integer)
        Me.chkReaderIn.ImeMode = CType(resources.GetObject("chkReaderIn.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkReaderIn.Location = CType(resources.GetObject("chkReaderIn.Location"), System.Drawing.Point)
        Me.chkReaderIn.Name = "chkReaderIn"
        Me.chkReaderIn.RightToLeft = CType(resources.GetObject("chkReaderIn.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkReaderIn.Size = CType(resources.GetObject("chkReaderIn.Size"), System.Drawing.Size)
        Me.chkReaderIn.TabIndex = CType(resources.GetObject("chkReaderIn.TabIndex"), Integer)
        Me.chkReaderIn.Text = resources.GetString("chkReaderIn.Text")
        Me.chkReaderIn.TextAlign = CType(resources.GetObject("chkReaderIn.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkReaderIn.Visible = CType(resources.GetObject("chkReaderIn.Visible"), Boolean)
        '
        'chkReaderOut
        '
        Me.chkReaderOut.AccessibleDescription = resources.GetString("chkReaderOut.AccessibleDescription")
        Me.chkReaderOut.AccessibleName = resources.GetString("chkReaderOut.AccessibleName")
        Me.chkReaderOut.Anchor = CType(resources.GetObject("chkReaderOut.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkReaderOut.Appearance = CType(resources.GetObject("chkReaderOut.Appearance"), System.Windows.Forms.Appearance)
        Me.chkReaderOut.BackgroundImage = CType(resources.GetObject("chkReaderOut.BackgroundImage"), System.Drawing.Image)
        Me.chkReaderOut.CheckAlign = CType(resources.GetObject("chkReaderOut.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkReaderOut.Dock = CType(resources.GetObject("chkReaderOut.Dock"), System.Windows.Forms.DockStyle)
        Me.chkReaderOut.Enabled = CType(resources.GetObject("chkReaderOut.Enabled"), Boolean)
        Me.chkReaderOut.FlatStyle = CType(resources.GetObject("chkReaderOut.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkReaderOut.Font = CType(resources.GetObject("chkReaderOut.Font"), System.Drawing.Font)
        Me.chkReaderOut.Image = CType(resources.GetObject("chkReaderOut.Image"), System.Drawing.Image)
        Me.chkReaderOut.ImageAlign = CType(resources.GetObject("chkReaderOut.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkReaderOut.ImageIndex = CType(resources.GetObject("chkReaderOut.ImageIndex"), Integer)
        Me.chkReaderOut.ImeMode = CType(resources.GetObject("chkReaderOut.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkReaderOut.Location = CType(resources.GetObject("chkReaderOut.Location"), System.Drawing.Point)
        Me.chkReaderOut.Name = "chkReaderOut"
        Me.chkReaderOut.RightToLeft = CType(resources.GetObject("chkReaderOut.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkReaderOut.Size = CType(resources.GetObject("chkReaderOut.Size"), System.Drawing.Size)
        Me.chkReaderOut.TabIndex = CType(resources.GetObject("chkReaderOut.TabIndex"), Integer)
        Me.chkReaderOut.Text = resources.GetString("chkReaderOut.Text")
        Me.chkReaderOut.TextAlign = CType(resources.GetObject("chkReaderOut.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkReaderOut.Visible = CType(resources.GetObject("chkReaderOut.Visible"), Boolean)
        '
        'grpInOut2
        '
        Me.grpInOut2.AccessibleDescription = resources.GetString("grpInOut2.AccessibleDescription")
        Me.grpInOut2.AccessibleName = resources.GetString("grpInOut2.AccessibleName")
        Me.grpInOut2.Anchor = CType(resources.GetObject("grpInOut2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpInOut2.BackgroundImage = CType(resources.GetObject("grpInOut2.BackgroundImage"), System.Drawing.Image)
        Me.grpInOut2.Controls.Add(Me.grpOptInOut)
        Me.grpInOut2.Dock = CType(resources.GetObject("grpInOut2.Dock"), System.Windows.Forms.DockStyle)
        Me.grpInOut2.Enabled = CType(resources.GetObject("grpInOut2.Enabled"), Boolean)
        Me.grpInOut2.Font = CType(resources.GetObject("grpInOut2.Font"), System.Drawing.Font)
        Me.grpInOut2.ImeMode = CType(resources.GetObject("grpInOut2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpInOut2.Location = CType(resources.GetObject("grpInOut2.Location"), System.Drawing.Point)
        Me.grpInOut2.Name = "grpInOut2"
        Me.grpInOut2.RightToLeft = CType(resources.GetObject("grpInOut2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpInOut2.Size = CType(resources.GetObject("grpInOut2.Size"), System.Drawing.Size)
        Me.grpInOut2.TabIndex = CType(resources.GetObject("grpInOut2.TabIndex"), Integer)
        Me.grpInOut2.TabStop = False
        Me.grpInOut2.Text = resources.GetString("grpInOut2.Text")
        Me.grpInOut2.Visible = CType(resources.GetObject("grpInOut2.Visible"), Boolean)
        '
        'grpNeeded
        '
        Me.grpNeeded.AccessibleDescription = resources.GetString("grpNeeded.AccessibleDescription")
        Me.grpNeeded.AccessibleName = resources.GetString("grpNeeded.AccessibleName")
        Me.grpNeeded.Anchor = CType(resources.GetObject("grpNeeded.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpNeeded.BackgroundImage = CType(resources.GetObject("grpNeeded.BackgroundImage"), System.Drawing.Image)
        Me.grpNeeded.Controls.Add(Me.nudGrp3)
        Me.grpNeeded.Controls.Add(Me.Label10)
        Me.grpNeeded.Controls.Add(Me.nudGrp8)
        Me.grpNeeded.Controls.Add(Me.Label9)
        Me.grpNeeded.Controls.Add(Me.nudGrp6)
        Me.grpNeeded.Controls.Add(Me.Label8)
        Me.grpNeeded.Controls.Add(Me.nudGrp5)
        Me.grpNeeded.Controls.Add(Me.Label7)
        Me.grpNeeded.Controls.Add(Me.nudGrp4)
        Me.grpNeeded.Controls.Add(Me.Label6)
        Me.grpNeeded.Controls.Add(Me.nudGrp2)
        Me.grpNeeded.Controls.Add(Me.Label5)
        Me.grpNeeded.Controls.Add(Me.nudGrp1)
        Me.grpNeeded.Controls.Add(Me.Label4)
        Me.grpNeeded.Controls.Add(Me.Label2)
        Me.grpNeeded.Controls.Add(Me.nudGrp7)
        Me.grpNeeded.Controls.Add(Me.Label1)
        Me.grpNeeded.Controls.Add(Me.nudTotal)
        Me.grpNeeded.Controls.Add(Me.Label3)
        Me.grpNeeded.Dock = CType(resources.GetObject("grpNeeded.Dock"), System.Windows.Forms.DockStyle)
        Me.grpNeeded.Enabled = CType(resources.GetObject("grpNeeded.Enabled"), Boolean)
        Me.grpNeeded.Font = CType(resources.GetObject("grpNeeded.Font"), System.Drawing.Font)
        Me.grpNeeded.ImeMode = CType(resources.GetObject("grpNeeded.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpNeeded.Location = CType(resources.GetObject("grpNeeded.Location"), System.Drawing.Point)
        Me.grpNeeded.Name = "grpNeeded"
        Me.grpNeeded.RightToLeft = CType(resources.GetObject("grpNeeded.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpNeeded.Size = CType(resources.GetObject("grpNeeded.Size"), System.Drawing.Size)
        Me.grpNeeded.TabIndex = CType(resources.GetObject("grpNeeded.TabIndex"), Integer)
        Me.grpNeeded.TabStop = False
        Me.grpNeeded.Text = resources.GetString("grpNeeded.Text")
        Me.grpNeeded.Visible = CType(resources.GetObject("grpNeeded.Visible"), Boolean)
        '
        'nudGrp3
        '
        Me.nudGrp3.AccessibleDescription = resources.GetString("nudGrp3.AccessibleDescription")
        Me.nudGrp3.AccessibleName = resources.GetString("nudGrp3.AccessibleName")
        Me.nudGrp3.Anchor = CType(resources.GetObject("nudGrp3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGrp3.Dock = CType(resources.GetObject("nudGrp3.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGrp3.Enabled = CType(resources.GetObject("nudGrp3.Enabled"), Boolean)
        Me.nudGrp3.Font = CType(resources.GetObject("nudGrp3.Font"), System.Drawing.Font)
        Me.nudGrp3.ImeMode = CType(resources.GetObject("nudGrp3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGrp3.Location = CType(resources.GetObject("nudGrp3.Location"), System.Drawing.Point)
        Me.nudGrp3.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudGrp3.Name = "nudGrp3"
        Me.nudGrp3.RightToLeft = CType(resources.GetObject("nudGrp3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGrp3.Size = CType(resources.GetObject("nudGrp3.Size"), System.Drawing.Size)
        Me.nudGrp3.TabIndex = CType(resources.GetObject("nudGrp3.TabIndex"), Integer)
        Me.nudGrp3.TextAlign = CType(resources.GetObject("nudGrp3.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGrp3.ThousandsSeparator = CType(resources.GetObject("nudGrp3.ThousandsSeparator"), Boolean)
        Me.nudGrp3.UpDownAlign = CType(resources.GetObject("nudGrp3.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGrp3.Visible = CType(resources.GetObject("nudGrp3.Visible"), Boolean)
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = resources.GetString("Label10.AccessibleDescription")
        Me.Label10.AccessibleName = resources.GetString("Label10.AccessibleName")
        Me.Label10.Anchor = CType(resources.GetObject("Label10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = CType(resources.GetObject("Label10.AutoSize"), Boolean)
        Me.Label10.Dock = CType(resources.GetObject("Label10.Dock"), System.Windows.Forms.DockStyle)
        Me.Label10.Enabled = CType(resources.GetObject("Label10.Enabled"), Boolean)
        Me.Label10.Font = CType(resources.GetObject("Label10.Font"), System.Drawing.Font)
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.ImageAlign = CType(resources.GetObject("Label10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label10.ImageIndex = CType(resources.GetObject("Label10.ImageIndex"), Integer)
        Me.Label10.ImeMode = CType(resources.GetObject("Label10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.Point)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = CType(resources.GetObject("Label10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label10.Size = CType(resources.GetObject("Label10.Size"), System.Drawing.Size)
        Me.Label10.TabIndex = CType(resources.GetObject("Label10.TabIndex"), Integer)
        Me.Label10.Text = resources.GetString("Label10.Text")
        Me.Label10.TextAlign = CType(resources.GetObject("Label10.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label10.Visible = CType(resources.GetObject("Label10.Visible"), Boolean)
        '
        'nudGrp8
        '
        Me.nudGrp8.AccessibleDescription = resources.GetString("nudGrp8.AccessibleDescription")
        Me.nudGrp8.AccessibleName = resources.GetString("nudGrp8.AccessibleName")
        Me.nudGrp8.Anchor = CType(resources.GetObject("nudGrp8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGrp8.Dock = CType(resources.GetObject("nudGrp8.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGrp8.Enabled = CType(resources.GetObject("nudGrp8.Enabled"), Boolean)
        Me.nudGrp8.Font = CType(resources.GetObject("nudGrp8.Font"), System.Drawing.Font)
        Me.nudGrp8.ImeMode = CType(resources.GetObject("nudGrp8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGrp8.Location = CType(resources.GetObject("nudGrp8.Location"), System.Drawing.Point)
        Me.nudGrp8.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudGrp8.Name = "nudGrp8"
        Me.nudGrp8.RightToLeft = CType(resources.GetObject("nudGrp8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGrp8.Size = CType(resources.GetObject("nudGrp8.Size"), System.Drawing.Size)
        Me.nudGrp8.TabIndex = CType(resources.GetObject("nudGrp8.TabIndex"), Integer)
        Me.nudGrp8.TextAlign = CType(resources.GetObject("nudGrp8.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGrp8.ThousandsSeparator = CType(resources.GetObject("nudGrp8.ThousandsSeparator"), Boolean)
        Me.nudGrp8.UpDownAlign = CType(resources.GetObject("nudGrp8.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGrp8.Visible = CType(resources.GetObject("nudGrp8.Visible"), Boolean)
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = resources.GetString("Label9.AccessibleDescription")
        Me.Label9.AccessibleName = resources.GetString("Label9.AccessibleName")
        Me.Label9.Anchor = CType(resources.GetObject("Label9.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = CType(resources.GetObject("Label9.AutoSize"), Boolean)
        Me.Label9.Dock = CType(resources.GetObject("Label9.Dock"), System.Windows.Forms.DockStyle)
        Me.Label9.Enabled = CType(resources.GetObject("Label9.Enabled"), Boolean)
        Me.Label9.Font = CType(resources.GetObject("Label9.Font"), System.Drawing.Font)
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.ImageAlign = CType(resources.GetObject("Label9.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label9.ImageIndex = CType(resources.GetObject("Label9.ImageIndex"), Integer)
        Me.Label9.ImeMode = CType(resources.GetObject("Label9.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label9.Location = CType(resources.GetObject("Label9.Location"), System.Drawing.Point)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = CType(resources.GetObject("Label9.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label9.Size = CType(resources.GetObject("Label9.Size"), System.Drawing.Size)
        Me.Label9.TabIndex = CType(resources.GetObject("Label9.TabIndex"), Integer)
        Me.Label9.Text = resources.GetString("Label9.Text")
        Me.Label9.TextAlign = CType(resources.GetObject("Label9.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label9.Visible = CType(resources.GetObject("Label9.Visible"), Boolean)
        '
        'nudGrp6
        '
        Me.nudGrp6.AccessibleDescription = resources.GetString("nudGrp6.AccessibleDescription")
        Me.nudGrp6.AccessibleName = resources.GetString("nudGrp6.AccessibleName")
        Me.nudGrp6.Anchor = CType(resources.GetObject("nudGrp6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGrp6.Dock = CType(resources.GetObject("nudGrp6.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGrp6.Enabled = CType(resources.GetObject("nudGrp6.Enabled"), Boolean)
        Me.nudGrp6.Font = CType(resources.GetObject("nudGrp6.Font"), System.Drawing.Font)
        Me.nudGrp6.ImeMode = CType(resources.GetObject("nudGrp6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGrp6.Location = CType(resources.GetObject("nudGrp6.Location"), System.Drawing.Point)
        Me.nudGrp6.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudGrp6.Name = "nudGrp6"
        Me.nudGrp6.RightToLeft = CType(resources.GetObject("nudGrp6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGrp6.Size = CType(resources.GetObject("nudGrp6.Size"), System.Drawing.Size)
        Me.nudGrp6.TabIndex = CType(resources.GetObject("nudGrp6.TabIndex"), Integer)
        Me.nudGrp6.TextAlign = CType(resources.GetObject("nudGrp6.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGrp6.ThousandsSeparator = CType(resources.GetObject("nudGrp6.ThousandsSeparator"), Boolean)
        Me.nudGrp6.UpDownAlign = CType(resources.GetObject("nudGrp6.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGrp6.Visible = CType(resources.GetObject("nudGrp6.Visible"), Boolean)
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = resources.GetString("Label8.AccessibleDescription")
        Me.Label8.AccessibleName = resources.GetString("Label8.AccessibleName")
        Me.Label8.Anchor = CType(resources.GetObject("Label8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = CType(resources.GetObject("Label8.AutoSize"), Boolean)
        Me.Label8.Dock = CType(resources.GetObject("Label8.Dock"), System.Windows.Forms.DockStyle)
        Me.Label8.Enabled = CType(resources.GetObject("Label8.Enabled"), Boolean)
        Me.Label8.Font = CType(resources.GetObject("Label8.Font"), System.Drawing.Font)
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.ImageAlign = CType(resources.GetObject("Label8.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label8.ImageIndex = CType(resources.GetObject("Label8.ImageIndex"), Integer)
        Me.Label8.ImeMode = CType(resources.GetObject("Label8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.Point)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = CType(resources.GetObject("Label8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label8.Size = CType(resources.GetObject("Label8.Size"), System.Drawing.Size)
        Me.Label8.TabIndex = CType(resources.GetObject("Label8.TabIndex"), Integer)
        Me.Label8.Text = resources.GetString("Label8.Text")
        Me.Label8.TextAlign = CType(resources.GetObject("Label8.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label8.Visible = CType(resources.GetObject("Label8.Visible"), Boolean)
        '
        'nudGrp5
        '
        Me.nudGrp5.AccessibleDescription = resources.GetString("nudGrp5.AccessibleDescription")
        Me.nudGrp5.AccessibleName = resources.GetString("nudGrp5.AccessibleName")
        Me.nudGrp5.Anchor = CType(resources.GetObject("nudGrp5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGrp5.Dock = CType(resources.GetObject("nudGrp5.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGrp5.Enabled = CType(resources.GetObject("nudGrp5.Enabled"), Boolean)
        Me.nudGrp5.Font = CType(resources.GetObject("nudGrp5.Font"), System.Drawing.Font)
        Me.nudGrp5.ImeMode = CType(resources.GetObject("nudGrp5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGrp5.Location = CType(resources.GetObject("nudGrp5.Location"), System.Drawing.Point)
        Me.nudGrp5.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudGrp5.Name = "nudGrp5"
        Me.nudGrp5.RightToLeft = CType(resources.GetObject("nudGrp5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGrp5.Size = CType(resources.GetObject("nudGrp5.Size"), System.Drawing.Size)
        Me.nudGrp5.TabIndex = CType(resources.GetObject("nudGrp5.TabIndex"), Integer)
        Me.nudGrp5.TextAlign = CType(resources.GetObject("nudGrp5.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGrp5.ThousandsSeparator = CType(resources.GetObject("nudGrp5.ThousandsSeparator"), Boolean)
        Me.nudGrp5.UpDownAlign = CType(resources.GetObject("nudGrp5.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGrp5.Visible = CType(resources.GetObject("nudGrp5.Visible"), Boolean)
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
        'nudGrp4
        '
        Me.nudGrp4.AccessibleDescription = resources.GetString("nudGrp4.AccessibleDescription")
        Me.nudGrp4.AccessibleName = resources.GetString("nudGrp4.AccessibleName")
        Me.nudGrp4.Anchor = CType(resources.GetObject("nudGrp4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGrp4.Dock = CType(resources.GetObject("nudGrp4.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGrp4.Enabled = CType(resources.GetObject("nudGrp4.Enabled"), Boolean)
        Me.nudGrp4.Font = CType(resources.GetObject("nudGrp4.Font"), System.Drawing.Font)
        Me.nudGrp4.ImeMode = CType(resources.GetObject("nudGrp4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGrp4.Location = CType(resources.GetObject("nudGrp4.Location"), System.Drawing.Point)
        Me.nudGrp4.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudGrp4.Name = "nudGrp4"
        Me.nudGrp4.RightToLeft = CType(resources.GetObject("nudGrp4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGrp4.Size = CType(resources.GetObject("nudGrp4.Size"), System.Drawing.Size)
        Me.nudGrp4.TabIndex = CType(resources.GetObject("nudGrp4.TabIndex"), Integer)
        Me.nudGrp4.TextAlign = CType(resources.GetObject("nudGrp4.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGrp4.ThousandsSeparator = CType(resources.GetObject("nudGrp4.ThousandsSeparator"), Boolean)
        Me.nudGrp4.UpDownAlign = CType(resources.GetObject("nudGrp4.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGrp4.Visible = CType(resources.GetObject("nudGrp4.Visible"), Boolean)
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
        'nudGrp2
        '
        Me.nudGrp2.AccessibleDescription = resources.GetString("nudGrp2.AccessibleDescription")
        Me.nudGrp2.AccessibleName = resources.GetString("nudGrp2.AccessibleName")
        Me.nudGrp2.Anchor = CType(resources.GetObject("nudGrp2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGrp2.Dock = CType(resources.GetObject("nudGrp2.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGrp2.Enabled = CType(resources.GetObject("nudGrp2.Enabled"), Boolean)
        Me.nudGrp2.Font = CType(resources.GetObject("nudGrp2.Font"), System.Drawing.Font)
        Me.nudGrp2.ImeMode = CType(resources.GetObject("nudGrp2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGrp2.Location = CType(resources.GetObject("nudGrp2.Location"), System.Drawing.Point)
        Me.nudGrp2.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudGrp2.Name = "nudGrp2"
        Me.nudGrp2.RightToLeft = CType(resources.GetObject("nudGrp2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGrp2.Size = CType(resources.GetObject("nudGrp2.Size"), System.Drawing.Size)
        Me.nudGrp2.TabIndex = CType(resources.GetObject("nudGrp2.TabIndex"), Integer)
        Me.nudGrp2.TextAlign = CType(resources.GetObject("nudGrp2.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGrp2.ThousandsSeparator = CType(resources.GetObject("nudGrp2.ThousandsSeparator"), Boolean)
        Me.nudGrp2.UpDownAlign = CType(resources.GetObject("nudGrp2.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGrp2.Visible = CType(resources.GetObject("nudGrp2.Visible"), Boolean)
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
        'nudGrp1
        '
        Me.nudGrp1.AccessibleDescription = resources.GetString("nudGrp1.AccessibleDescription")
        Me.nudGrp1.AccessibleName = resources.GetString("nudGrp1.AccessibleName")
        Me.nudGrp1.Anchor = CType(resources.GetObject("nudGrp1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGrp1.Dock = CType(resources.GetObject("nudGrp1.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGrp1.Enabled = CType(resources.GetObject("nudGrp1.Enabled"), Boolean)
        Me.nudGrp1.Font = CType(resources.GetObject("nudGrp1.Font"), System.Drawing.Font)
        Me.nudGrp1.ImeMode = CType(resources.GetObject("nudGrp1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGrp1.Location = CType(resources.GetObject("nudGrp1.Location"), System.Drawing.Point)
        Me.nudGrp1.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudGrp1.Name = "nudGrp1"
        Me.nudGrp1.RightToLeft = CType(resources.GetObject("nudGrp1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGrp1.Size = CType(resources.GetObject("nudGrp1.Size"), System.Drawing.Size)
        Me.nudGrp1.TabIndex = CType(resources.GetObject("nudGrp1.TabIndex"), Integer)
        Me.nudGrp1.TextAlign = CType(resources.GetObject("nudGrp1.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGrp1.ThousandsSeparator = CType(resources.GetObject("nudGrp1.ThousandsSeparator"), Boolean)
        Me.nudGrp1.UpDownAlign = CType(resources.GetObject("nudGrp1.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGrp1.Visible = CType(resources.GetObject("nudGrp1.Visible"), Boolean)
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
        'nudGrp7
        '
        Me.nudGrp7.AccessibleDescription = resources.GetString("nudGrp7.AccessibleDescription")
        Me.nudGrp7.AccessibleName = resources.GetString("nudGrp7.AccessibleName")
        Me.nudGrp7.Anchor = CType(resources.GetObject("nudGrp7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGrp7.Dock = CType(resources.GetObject("nudGrp7.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGrp7.Enabled = CType(resources.GetObject("nudGrp7.Enabled"), Boolean)
        Me.nudGrp7.Font = CType(resources.GetObject("nudGrp7.Font"), System.Drawing.Font)
        Me.nudGrp7.ImeMode = CType(resources.GetObject("nudGrp7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGrp7.Location = CType(resources.GetObject("nudGrp7.Location"), System.Drawing.Point)
        Me.nudGrp7.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudGrp7.Name = "nudGrp7"
        Me.nudGrp7.RightToLeft = CType(resources.GetObject("nudGrp7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGrp7.Size = CType(resources.GetObject("nudGrp7.Size"), System.Drawing.Size)
        Me.nudGrp7.TabIndex = CType(resources.GetObject("nudGrp7.TabIndex"), Integer)
        Me.nudGrp7.TextAlign = CType(resources.GetObject("nudGrp7.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGrp7.ThousandsSeparator = CType(resources.GetObject("nudGrp7.ThousandsSeparator"), Boolean)
        Me.nudGrp7.UpDownAlign = CType(resources.GetObject("nudGrp7.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGrp7.Visible = CType(resources.GetObject("nudGrp7.Visible"), Boolean)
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
        'nudTotal
        '
        Me.nudTotal.AccessibleDescription = resources.GetString("nudTotal.AccessibleDescription")
        Me.nudTotal.AccessibleName = resources.GetString("nudTotal.AccessibleName")
        Me.nudTotal.Anchor = CType(resources.GetObject("nudTotal.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudTotal.Dock = CType(resources.GetObject("nudTotal.Dock"), System.Windows.Forms.DockStyle)
        Me.nudTotal.Enabled = CType(resources.GetObject("nudTotal.Enabled"), Boolean)
        Me.nudTotal.Font = CType(resources.GetObject("nudTotal.Font"), System.Drawing.Font)
        Me.nudTotal.ImeMode = CType(resources.GetObject("nudTotal.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudTotal.Location = CType(resources.GetObject("nudTotal.Location"), System.Drawing.Point)
        Me.nudTotal.Name = "nudTotal"
        Me.nudTotal.RightToLeft = CType(resources.GetObject("nudTotal.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudTotal.Size = CType(resources.GetObject("nudTotal.Size"), System.Drawing.Size)
        Me.nudTotal.TabIndex = CType(resources.GetObject("nudTotal.TabIndex"), Integer)
        Me.nudTotal.TextAlign = CType(resources.GetObject("nudTotal.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudTotal.ThousandsSeparator = CType(resources.GetObject("nudTotal.ThousandsSeparator"), Boolean)
        Me.nudTotal.UpDownAlign = CType(resources.GetObject("nudTotal.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudTotal.Visible = CType(resources.GetObject("nudTotal.Visible"), Boolean)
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
        'grpUsers
        '
        Me.grpUsers.AccessibleDescription = resources.GetString("grpUsers.AccessibleDescription")
        Me.grpUsers.AccessibleName = resources.GetString("grpUsers.AccessibleName")
        Me.grpUsers.Anchor = CType(resources.GetObject("grpUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpUsers.BackgroundImage = CType(resources.GetObject("grpUsers.BackgroundImage"), System.Drawing.Image)
        Me.grpUsers.Controls.Add(Me.lstSelectedUsers)
        Me.grpUsers.Controls.Add(Me.nudGroupToAdd)
        Me.grpUsers.Controls.Add(Me.lblControlTimeSeg)
        Me.grpUsers.Controls.Add(Me.lstOptionalUsers)
        Me.grpUsers.Controls.Add(Me.Label11)
        Me.grpUsers.Controls.Add(Me.Label12)
        Me.grpUsers.Controls.Add(Me.btnAddAllUsers)
        Me.grpUsers.Controls.Add(Me.btnAddOneUser)
        Me.grpUsers.Controls.Add(Me.btnDeleteOneUser)
        Me.grpUsers.Controls.Add(Me.btnDeleteAllUsers)
        Me.grpUsers.Dock = CType(resources.GetObject("grpUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.grpUsers.Enabled = CType(resources.GetObject("grpUsers.Enabled"), Boolean)
        Me.grpUsers.Font = CType(resources.GetObject("grpUsers.Font"), System.Drawing.Font)
        Me.grpUsers.ImeMode = CType(resources.GetObject("grpUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpUsers.Location = CType(resources.GetObject("grpUsers.Location"), System.Drawing.Point)
        Me.grpUsers.Name = "grpUsers"
        Me.grpUsers.RightToLeft = CType(resources.GetObject("grpUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpUsers.Size = CType(resources.GetObject("grpUsers.Size"), System.Drawing.Size)
        Me.grpUsers.TabIndex = CType(resources.GetObject("grpUsers.TabIndex"), Integer)
        Me.grpUsers.TabStop = False
        Me.grpUsers.Text = resources.GetString("grpUsers.Text")
        Me.grpUsers.Visible = CType(resources.GetObject("grpUsers.Visible"), Boolean)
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
        'nudGroupToAdd
        '
        Me.nudGroupToAdd.AccessibleDescription = resources.GetString("nudGroupToAdd.AccessibleDescription")
        Me.nudGroupToAdd.AccessibleName = resources.GetString("nudGroupToAdd.AccessibleName")
        Me.nudGroupToAdd.Anchor = CType(resources.GetObject("nudGroupToAdd.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGroupToAdd.Dock = CType(resources.GetObject("nudGroupToAdd.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGroupToAdd.Enabled = CType(resources.GetObject("nudGroupToAdd.Enabled"), Boolean)
        Me.nudGroupToAdd.Font = CType(resources.GetObject("nudGroupToAdd.Font"), System.Drawing.Font)
        Me.nudGroupToAdd.ImeMode = CType(resources.GetObject("nudGroupToAdd.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGroupToAdd.Location = CType(resources.GetObject("nudGroupToAdd.Location"), System.Drawing.Point)
        Me.nudGroupToAdd.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudGroupToAdd.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudGroupToAdd.Name = "nudGroupToAdd"
        Me.nudGroupToAdd.RightToLeft = CType(resources.GetObject("nudGroupToAdd.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGroupToAdd.Size = CType(resources.GetObject("nudGroupToAdd.Size"), System.Drawing.Size)
        Me.nudGroupToAdd.TabIndex = CType(resources.GetObject("nudGroupToAdd.TabIndex"), Integer)
        Me.nudGroupToAdd.TextAlign = CType(resources.GetObject("nudGroupToAdd.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGroupToAdd.ThousandsSeparator = CType(resources.GetObject("nudGroupToAdd.ThousandsSeparator"), Boolean)
        Me.nudGroupToAdd.UpDownAlign = CType(resources.GetObject("nudGroupToAdd.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGroupToAdd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudGroupToAdd.Visible = CType(resources.GetObject("nudGroupToAdd.Visible"), Boolean)
        '
        'lblControlTimeSeg
        '
        Me.lblControlTimeSeg.AccessibleDescription = resources.GetString("lblControlTimeSeg.AccessibleDescription")
        Me.lblControlTimeSeg.AccessibleName = resources.GetString("lblControlTimeSeg.AccessibleName")
        Me.lblControlTimeSeg.Anchor = CType(resources.GetObject("lblControlTimeSeg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblControlTimeSeg.AutoSize = CType(resources.GetObject("lblControlTimeSeg.AutoSize"), Boolean)
        Me.lblControlTimeSeg.Dock = CType(resources.GetObject("lblControlTimeSeg.Dock"), System.Windows.Forms.DockStyle)
        Me.lblControlTimeSeg.Enabled = CType(resources.GetObject("lblControlTimeSeg.Enabled"), Boolean)
        Me.lblControlTimeSeg.Font = CType(resources.GetObject("lblControlTimeSeg.Font"), System.Drawing.Font)
        Me.lblControlTimeSeg.Image = CType(resources.GetObject("lblControlTimeSeg.Image"), System.Drawing.Image)
        Me.lblControlTimeSeg.ImageAlign = CType(resources.GetObject("lblControlTimeSeg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblControlTimeSeg.ImageIndex = CType(resources.GetObject("lblControlTimeSeg.ImageIndex"), Integer)
        Me.lblControlTimeSeg.ImeMode = CType(resources.GetObject("lblControlTimeSeg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblControlTimeSeg.Location = CType(resources.GetObject("lblControlTimeSeg.Location"), System.Drawing.Point)
        Me.lblControlTimeSeg.Name = "lblControlTimeSeg"
        Me.lblControlTimeSeg.RightToLeft = CType(resources.GetObject("lblControlTimeSeg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblControlTimeSeg.Size = CType(resources.GetObject("lblControlTimeSeg.Size"), System.Drawing.Size)
        Me.lblControlTimeSeg.TabIndex = CType(resources.GetObject("lblControlTimeSeg.TabIndex"), Integer)
        Me.lblControlTimeSeg.Text = resources.GetString("lblControlTimeSeg.Text")
        Me.lblControlTimeSeg.TextAlign = CType(resources.GetObject("lblControlTimeSeg.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblControlTimeSeg.Visible = CType(resources.GetObject("lblControlTimeSeg.Visible"), Boolean)
        '
        'lstOptionalUsers
        '
        Me.lstOptionalUsers.AccessibleDescription = resources.GetString("lstOptionalUsers.AccessibleDescription")
        Me.lstOptionalUsers.AccessibleName = resources.GetString("lstOptionalUsers.AccessibleName")
        Me.lstOptionalUsers.Anchor = CType(resources.GetObject("lstOptionalUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstOptionalUsers.BackgroundImage = CType(resources.GetObject("lstOptionalUsers.BackgroundImage"), System.Drawing.Image)
        Me.lstOptionalUsers.ColumnWidth = CType(resources.GetObject("lstOptionalUsers.ColumnWidth"), Integer)
        Me.lstOptionalUsers.Dock = CType(resources.GetObject("lstOptionalUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.lstOptionalUsers.Enabled = CType(resources.GetObject("lstOptionalUsers.Enabled"), Boolean)
        Me.lstOptionalUsers.Font = CType(resources.GetObject("lstOptionalUsers.Font"), System.Drawing.Font)
        Me.lstOptionalUsers.HorizontalExtent = CType(resources.GetObject("lstOptionalUsers.HorizontalExtent"), Integer)
        Me.lstOptionalUsers.HorizontalScrollbar = CType(resources.GetObject("lstOptionalUsers.HorizontalScrollbar"), Boolean)
        Me.lstOptionalUsers.ImeMode = CType(resources.GetObject("lstOptionalUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lstOptionalUsers.IntegralHeight = CType(resources.GetObject("lstOptionalUsers.IntegralHeight"), Boolean)
        Me.lstOptionalUsers.ItemHeight = CType(resources.GetObject("lstOptionalUsers.ItemHeight"), Integer)
        Me.lstOptionalUsers.Location = CType(resources.GetObject("lstOptionalUsers.Location"), System.Drawing.Point)
        Me.lstOptionalUsers.Name = "lstOptionalUsers"
        Me.lstOptionalUsers.RightToLeft = CType(resources.GetObject("lstOptionalUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstOptionalUsers.ScrollAlwaysVisible = CType(resources.GetObject("lstOptionalUsers.ScrollAlwaysVisible"), Boolean)
        Me.lstOptionalUsers.Size = CType(resources.GetObject("lstOptionalUsers.Size"), System.Drawing.Size)
        Me.lstOptionalUsers.TabIndex = CType(resources.GetObject("lstOptionalUsers.TabIndex"), Integer)
        Me.lstOptionalUsers.Visible = CType(resources.GetObject("lstOptionalUsers.Visible"), Boolean)
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = resources.GetString("Label11.AccessibleDescription")
        Me.Label11.AccessibleName = resources.GetString("Label11.AccessibleName")
        Me.Label11.Anchor = CType(resources.GetObject("Label11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = CType(resources.GetObject("Label11.AutoSize"), Boolean)
        Me.Label11.Dock = CType(resources.GetObject("Label11.Dock"), System.Windows.Forms.DockStyle)
        Me.Label11.Enabled = CType(resources.GetObject("Label11.Enabled"), Boolean)
        Me.Label11.Font = CType(resources.GetObject("Label11.Font"), System.Drawing.Font)
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = CType(resources.GetObject("Label11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label11.ImageIndex = CType(resources.GetObject("Label11.ImageIndex"), Integer)
        Me.Label11.ImeMode = CType(resources.GetObject("Label11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.Point)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = CType(resources.GetObject("Label11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label11.Size = CType(resources.GetObject("Label11.Size"), System.Drawing.Size)
        Me.Label11.TabIndex = CType(resources.GetObject("Label11.TabIndex"), Integer)
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.TextAlign = CType(resources.GetObject("Label11.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label11.Visible = CType(resources.GetObject("Label11.Visible"), Boolean)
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
        'btnAddAllUsers
        '
        Me.btnAddAllUsers.AccessibleDescription = resources.GetString("btnAddAllUsers.AccessibleDescription")
        Me.btnAddAllUsers.AccessibleName = resources.GetString("btnAddAllUsers.AccessibleName")
        Me.btnAddAllUsers.Anchor = CType(resources.GetObject("btnAddAllUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddAllUsers.BackgroundImage = CType(resources.GetObject("btnAddAllUsers.BackgroundImage"), System.Drawing.Image)
        Me.btnAddAllUsers.Dock = CType(resources.GetObject("btnAddAllUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddAllUsers.Enabled = CType(resources.GetObject("btnAddAllUsers.Enabled"), Boolean)
        Me.btnAddAllUsers.FlatStyle = CType(resources.GetObject("btnAddAllUsers.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddAllUsers.Font = CType(resources.GetObject("btnAddAllUsers.Font"), System.Drawing.Font)
        Me.btnAddAllUsers.Image = CType(resources.GetObject("btnAddAllUsers.Image"), System.Drawing.Image)
        Me.btnAddAllUsers.ImageAlign = CType(resources.GetObject("btnAddAllUsers.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllUsers.ImageIndex = CType(resources.GetObject("btnAddAllUsers.ImageIndex"), Integer)
        Me.btnAddAllUsers.ImeMode = CType(resources.GetObject("btnAddAllUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddAllUsers.Location = CType(resources.GetObject("btnAddAllUsers.Location"), System.Drawing.Point)
        Me.btnAddAllUsers.Name = "btnAddAllUsers"
        Me.btnAddAllUsers.RightToLeft = CType(resources.GetObject("btnAddAllUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddAllUsers.Size = CType(resources.GetObject("btnAddAllUsers.Size"), System.Drawing.Size)
        Me.btnAddAllUsers.TabIndex = CType(resources.GetObject("btnAddAllUsers.TabIndex"), Integer)
        Me.btnAddAllUsers.Text = resources.GetString("btnAddAllUsers.Text")
        Me.btnAddAllUsers.TextAlign = CType(resources.GetObject("btnAddAllUsers.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddAllUsers.Visible = CType(resources.GetObject("btnAddAllUsers.Visible"), Boolean)
        '
        'btnAddOneUser
        '
        Me.btnAddOneUser.AccessibleDescription = resources.GetString("btnAddOneUser.AccessibleDescription")
        Me.btnAddOneUser.AccessibleName = resources.GetString("btnAddOneUser.AccessibleName")
        Me.btnAddOneUser.Anchor = CType(resources.GetObject("btnAddOneUser.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAddOneUser.BackgroundImage = CType(resources.GetObject("btnAddOneUser.BackgroundImage"), System.Drawing.Image)
        Me.btnAddOneUser.Dock = CType(resources.GetObject("btnAddOneUser.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAddOneUser.Enabled = CType(resources.GetObject("btnAddOneUser.Enabled"), Boolean)
        Me.btnAddOneUser.FlatStyle = CType(resources.GetObject("btnAddOneUser.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAddOneUser.Font = CType(resources.GetObject("btnAddOneUser.Font"), System.Drawing.Font)
        Me.btnAddOneUser.Image = CType(resources.GetObject("btnAddOneUser.Image"), System.Drawing.Image)
        Me.btnAddOneUser.ImageAlign = CType(resources.GetObject("btnAddOneUser.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneUser.ImageIndex = CType(resources.GetObject("btnAddOneUser.ImageIndex"), Integer)
        Me.btnAddOneUser.ImeMode = CType(resources.GetObject("btnAddOneUser.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAddOneUser.Location = CType(resources.GetObject("btnAddOneUser.Location"), System.Drawing.Point)
        Me.btnAddOneUser.Name = "btnAddOneUser"
        Me.btnAddOneUser.RightToLeft = CType(resources.GetObject("btnAddOneUser.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAddOneUser.Size = CType(resources.GetObject("btnAddOneUser.Size"), System.Drawing.Size)
        Me.btnAddOneUser.TabIndex = CType(resources.GetObject("btnAddOneUser.TabIndex"), Integer)
        Me.btnAddOneUser.Text = resources.GetString("btnAddOneUser.Text")
        Me.btnAddOneUser.TextAlign = CType(resources.GetObject("btnAddOneUser.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAddOneUser.Visible = CType(resources.GetObject("btnAddOneUser.Visible"), Boolean)
        '
        'btnDeleteOneUser
        '
        Me.btnDeleteOneUser.AccessibleDescription = resources.GetString("btnDeleteOneUser.AccessibleDescription")
        Me.btnDeleteOneUser.AccessibleName = resources.GetString("btnDeleteOneUser.AccessibleName")
        Me.btnDeleteOneUser.Anchor = CType(resources.GetObject("btnDeleteOneUser.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteOneUser.BackgroundImage = CType(resources.GetObject("btnDeleteOneUser.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteOneUser.Dock = CType(resources.GetObject("btnDeleteOneUser.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteOneUser.Enabled = CType(resources.GetObject("btnDeleteOneUser.Enabled"), Boolean)
        Me.btnDeleteOneUser.FlatStyle = CType(resources.GetObject("btnDeleteOneUser.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteOneUser.Font = CType(resources.GetObject("btnDeleteOneUser.Font"), System.Drawing.Font)
        Me.btnDeleteOneUser.Image = CType(resources.GetObject("btnDeleteOneUser.Image"), System.Drawing.Image)
        Me.btnDeleteOneUser.ImageAlign = CType(resources.GetObject("btnDeleteOneUser.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneUser.ImageIndex = CType(resources.GetObject("btnDeleteOneUser.ImageIndex"), Integer)
        Me.btnDeleteOneUser.ImeMode = CType(resources.GetObject("btnDeleteOneUser.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteOneUser.Location = CType(resources.GetObject("btnDeleteOneUser.Location"), System.Drawing.Point)
        Me.btnDeleteOneUser.Name = "btnDeleteOneUser"
        Me.btnDeleteOneUser.RightToLeft = CType(resources.GetObject("btnDeleteOneUser.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteOneUser.Size = CType(resources.GetObject("btnDeleteOneUser.Size"), System.Drawing.Size)
        Me.btnDeleteOneUser.TabIndex = CType(resources.GetObject("btnDeleteOneUser.TabIndex"), Integer)
        Me.btnDeleteOneUser.Text = resources.GetString("btnDeleteOneUser.Text")
        Me.btnDeleteOneUser.TextAlign = CType(resources.GetObject("btnDeleteOneUser.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteOneUser.Visible = CType(resources.GetObject("btnDeleteOneUser.Visible"), Boolean)
        '
        'btnDeleteAllUsers
        '
        Me.btnDeleteAllUsers.AccessibleDescription = resources.GetString("btnDeleteAllUsers.AccessibleDescription")
        Me.btnDeleteAllUsers.AccessibleName = resources.GetString("btnDeleteAllUsers.AccessibleName")
        Me.btnDeleteAllUsers.Anchor = CType(resources.GetObject("btnDeleteAllUsers.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAllUsers.BackgroundImage = CType(resources.GetObject("btnDeleteAllUsers.BackgroundImage"), System.Drawing.Image)
        Me.btnDeleteAllUsers.Dock = CType(resources.GetObject("btnDeleteAllUsers.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDeleteAllUsers.Enabled = CType(resources.GetObject("btnDeleteAllUsers.Enabled"), Boolean)
        Me.btnDeleteAllUsers.FlatStyle = CType(resources.GetObject("btnDeleteAllUsers.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDeleteAllUsers.Font = CType(resources.GetObject("btnDeleteAllUsers.Font"), System.Drawing.Font)
        Me.btnDeleteAllUsers.Image = CType(resources.GetObject("btnDeleteAllUsers.Image"), System.Drawing.Image)
        Me.btnDeleteAllUsers.ImageAlign = CType(resources.GetObject("btnDeleteAllUsers.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllUsers.ImageIndex = CType(resources.GetObject("btnDeleteAllUsers.ImageIndex"), Integer)
        Me.btnDeleteAllUsers.ImeMode = CType(resources.GetObject("btnDeleteAllUsers.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDeleteAllUsers.Location = CType(resources.GetObject("btnDeleteAllUsers.Location"), System.Drawing.Point)
        Me.btnDeleteAllUsers.Name = "btnDeleteAllUsers"
        Me.btnDeleteAllUsers.RightToLeft = CType(resources.GetObject("btnDeleteAllUsers.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDeleteAllUsers.Size = CType(resources.GetObject("btnDeleteAllUsers.Size"), System.Drawing.Size)
        Me.btnDeleteAllUsers.TabIndex = CType(resources.GetObject("btnDeleteAllUsers.TabIndex"), Integer)
        Me.btnDeleteAllUsers.Text = resources.GetString("btnDeleteAllUsers.Text")
        Me.btnDeleteAllUsers.TextAlign = CType(resources.GetObject("btnDeleteAllUsers.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDeleteAllUsers.Visible = CType(resources.GetObject("btnDeleteAllUsers.Visible"), Boolean)
        '
        'lblHide
        '
        Me.lblHide.AccessibleDescription = resources.GetString("lblHide.AccessibleDescription")
        Me.lblHide.AccessibleName = resources.GetString("lblHide.AccessibleName")
        Me.lblHide.Anchor = CType(resources.GetObject("lblHide.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblHide.AutoSize = CType(resources.GetObject("lblHide.AutoSize"), Boolean)
        Me.lblHide.Dock = CType(resources.GetObject("lblHide.Dock"), System.Windows.Forms.DockStyle)
        Me.lblHide.Enabled = CType(resources.GetObject("lblHide.Enabled"), Boolean)
        Me.lblHide.Font = CType(resources.GetObject("lblHide.Font"), System.Drawing.Font)
        Me.lblHide.Image = CType(resources.GetObject("lblHide.Image"), System.Drawing.Image)
        Me.lblHide.ImageAlign = CType(resources.GetObject("lblHide.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblHide.ImageIndex = CType(resources.GetObject("lblHide.ImageIndex"), Integer)
        Me.lblHide.ImeMode = CType(resources.GetObject("lblHide.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblHide.Location = CType(resources.GetObject("lblHide.Location"), System.Drawing.Point)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.RightToLeft = CType(resources.GetObject("lblHide.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblHide.Size = CType(resources.GetObject("lblHide.Size"), System.Drawing.Size)
        Me.lblHide.TabIndex = CType(resources.GetObject("lblHide.TabIndex"), Integer)
        Me.lblHide.Text = resources.GetString("lblHide.Text")
        Me.lblHide.TextAlign = CType(resources.GetObject("lblHide.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblHide.Visible = CType(resources.GetObject("lblHide.Visible"), Boolean)
        '
        'chkReadByOrder
        '
        Me.chkReadByOrder.AccessibleDescription = resources.GetString("chkReadByOrder.AccessibleDescription")
        Me.chkReadByOrder.AccessibleName = resources.GetString("chkReadByOrder.AccessibleName")
        Me.chkReadByOrder.Anchor = CType(resources.GetObject("chkReadByOrder.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkReadByOrder.Appearance = CType(resources.GetObject("chkReadByOrder.Appearance"), System.Windows.Forms.Appearance)
        Me.chkReadByOrder.BackgroundImage = CType(resources.GetObject("chkReadByOrder.BackgroundImage"), System.Drawing.Image)
        Me.chkReadByOrder.CheckAlign = CType(resources.GetObject("chkReadByOrder.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkReadByOrder.Dock = CType(resources.GetObject("chkReadByOrder.Dock"), System.Windows.Forms.DockStyle)
        Me.chkReadByOrder.Enabled = CType(resources.GetObject("chkReadByOrder.Enabled"), Boolean)
        Me.chkReadByOrder.FlatStyle = CType(resources.GetObject("chkReadByOrder.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkReadByOrder.Font = CType(resources.GetObject("chkReadByOrder.Font"), System.Drawing.Font)
        Me.chkReadByOrder.Image = CType(resources.GetObject("chkReadByOrder.Image"), System.Drawing.Image)
        Me.chkReadByOrder.ImageAlign = CType(resources.GetObject("chkReadByOrder.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkReadByOrder.ImageIndex = CType(resources.GetObject("chkReadByOrder.ImageIndex"), Integer)
        Me.chkReadByOrder.ImeMode = CType(resources.GetObject("chkReadByOrder.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkReadByOrder.Location = CType(resources.GetObject("chkReadByOrder.Location"), System.Drawing.Point)
        Me.chkReadByOrder.Name = "chkReadByOrder"
        Me.chkReadByOrder.RightToLeft = CType(resources.GetObject("chkReadByOrder.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkReadByOrder.Size = CType(resources.GetObject("chkReadByOrder.Size"), System.Drawing.Size)
        Me.chkReadByOrder.TabIndex = CType(resources.GetObject("chkReadByOrder.TabIndex"), Integer)
        Me.chkReadByOrder.Text = resources.GetString("chkReadByOrder.Text")
        Me.chkReadByOrder.TextAlign = CType(resources.GetObject("chkReadByOrder.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkReadByOrder.Visible = CType(resources.GetObject("chkReadByOrder.Visible"), Boolean)
        '
        'nudGrpStartOfSingle
        '
        Me.nudGrpStartOfSingle.AccessibleDescription = resources.GetString("nudGrpStartOfSingle.AccessibleDescription")
        Me.nudGrpStartOfSingle.AccessibleName = resources.GetString("nudGrpStartOfSingle.AccessibleName")
        Me.nudGrpStartOfSingle.Anchor = CType(resources.GetObject("nudGrpStartOfSingle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.nudGrpStartOfSingle.Dock = CType(resources.GetObject("nudGrpStartOfSingle.Dock"), System.Windows.Forms.DockStyle)
        Me.nudGrpStartOfSingle.Enabled = CType(resources.GetObject("nudGrpStartOfSingle.Enabled"), Boolean)
        Me.nudGrpStartOfSingle.Font = CType(resources.GetObject("nudGrpStartOfSingle.Font"), System.Drawing.Font)
        Me.nudGrpStartOfSingle.ImeMode = CType(resources.GetObject("nudGrpStartOfSingle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.nudGrpStartOfSingle.Location = CType(resources.GetObject("nudGrpStartOfSingle.Location"), System.Drawing.Point)
        Me.nudGrpStartOfSingle.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudGrpStartOfSingle.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudGrpStartOfSingle.Name = "nudGrpStartOfSingle"
        Me.nudGrpStartOfSingle.RightToLeft = CType(resources.GetObject("nudGrpStartOfSingle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.nudGrpStartOfSingle.Size = CType(resources.GetObject("nudGrpStartOfSingle.Size"), System.Drawing.Size)
        Me.nudGrpStartOfSingle.TabIndex = CType(resources.GetObject("nudGrpStartOfSingle.TabIndex"), Integer)
        Me.nudGrpStartOfSingle.TextAlign = CType(resources.GetObject("nudGrpStartOfSingle.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.nudGrpStartOfSingle.ThousandsSeparator = CType(resources.GetObject("nudGrpStartOfSingle.ThousandsSeparator"), Boolean)
        Me.nudGrpStartOfSingle.UpDownAlign = CType(resources.GetObject("nudGrpStartOfSingle.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.nudGrpStartOfSingle.Value = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudGrpStartOfSingle.Visible = CType(resources.GetObject("nudGrpStartOfSingle.Visible"), Boolean)
        '
        'grpOption
        '
        Me.grpOption.AccessibleDescription = resources.GetString("grpOption.AccessibleDescription")
        Me.grpOption.AccessibleName = resources.GetString("grpOption.AccessibleName")
        Me.grpOption.Anchor = CType(resources.GetObject("grpOption.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpOption.BackgroundImage = CType(resources.GetObject("grpOption.BackgroundImage"), System.Drawing.Image)
        Me.grpOption.Controls.Add(Me.nudGrpStartOfSingle)
        Me.grpOption.Controls.Add(Me.chkReadByOrder)
        Me.grpOption.Controls.Add(Me.chkSingleGroup)
        Me.grpOption.Dock = CType(resources.GetObject("grpOption.Dock"), System.Windows.Forms.DockStyle)
        Me.grpOption.Enabled = CType(resources.GetObject("grpOption.Enabled"), Boolean)
        Me.grpOption.Font = CType(resources.GetObject("grpOption.Font"), System.Drawing.Font)
        Me.grpOption.ImeMode = CType(resources.GetObject("grpOption.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpOption.Location = CType(resources.GetObject("grpOption.Location"), System.Drawing.Point)
        Me.grpOption.Name = "grpOption"
        Me.grpOption.RightToLeft = CType(resources.GetObject("grpOption.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpOption.Size = CType(resources.GetObject("grpOption.Size"), System.Drawing.Size)
        Me.grpOption.TabIndex = CType(resources.GetObject("grpOption.TabIndex"), Integer)
        Me.grpOption.TabStop = False
        Me.grpOption.Text = resources.GetString("grpOption.Text")
        Me.grpOption.Visible = CType(resources.GetObject("grpOption.Visible"), Boolean)
        '
        'chkSingleGroup
        '
        Me.chkSingleGroup.AccessibleDescription = resources.GetString("chkSingleGroup.AccessibleDescription")
        Me.chkSingleGroup.AccessibleName = resources.GetString("chkSingleGroup.AccessibleName")
        Me.chkSingleGroup.Anchor = CType(resources.GetObject("chkSingleGroup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkSingleGroup.Appearance = CType(resources.GetObject("chkSingleGroup.Appearance"), System.Windows.Forms.Appearance)
        Me.chkSingleGroup.BackgroundImage = CType(resources.GetObject("chkSingleGroup.BackgroundImage"), System.Drawing.Image)
        Me.chkSingleGroup.CheckAlign = CType(resources.GetObject("chkSingleGroup.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkSingleGroup.Dock = CType(resources.GetObject("chkSingleGroup.Dock"), System.Windows.Forms.DockStyle)
        Me.chkSingleGroup.Enabled = CType(resources.GetObject("chkSingleGroup.Enabled"), Boolean)
        Me.chkSingleGroup.FlatStyle = CType(resources.GetObject("chkSingleGroup.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkSingleGroup.Font = CType(resources.GetObject("chkSingleGroup.Font"), System.Drawing.Font)
        Me.chkSingleGroup.Image = CType(resources.GetObject("chkSingleGroup.Image"), System.Drawing.Image)
        Me.chkSingleGroup.ImageAlign = CType(resources.GetObject("chkSingleGroup.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkSingleGroup.ImageIndex = CType(resources.GetObject("chkSingleGroup.ImageIndex"), Integer)
        Me.chkSingleGroup.ImeMode = CType(resources.GetObject("chkSingleGroup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkSingleGroup.Location = CType(resources.GetObject("chkSingleGroup.Location"), System.Drawing.Point)
        Me.chkSingleGroup.Name = "chkSingleGroup"
        Me.chkSingleGroup.RightToLeft = CType(resources.GetObject("chkSingleGroup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkSingleGroup.Size = CType(resources.GetObject("chkSingleGroup.Size"), System.Drawing.Size)
        Me.chkSingleGroup.TabIndex = CType(resources.GetObject("chkSingleGroup.TabIndex"), Integer)
        Me.chkSingleGroup.Text = resources.GetString("chkSingleGroup.Text")
        Me.chkSingleGroup.TextAlign = CType(resources.GetObject("chkSingleGroup.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkSingleGroup.Visible = CType(resources.GetObject("chkSingleGroup.Visible"), Boolean)
        '
        'TimerStartSlow
        '
        Me.TimerStartSlow.Enabled = True
        Me.TimerStartSlow.Interval = 300
        '
        'dfrmMorecards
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
        Me.Controls.Add(Me.lblHide)
        Me.Controls.Add(Me.grpInOut2)
        Me.Controls.Add(Me.grpOption)
        Me.Controls.Add(Me.grpUsers)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpNeeded)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmMorecards"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.grpOptInOut.ResumeLayout(False)
        Me.grpInOut2.ResumeLayout(False)
        Me.grpNeeded.ResumeLayout(False)
        CType(Me.nudGrp3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGrp8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGrp6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGrp5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGrp4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGrp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGrp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGrp7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUsers.ResumeLayout(False)
        CType(Me.nudGroupToAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGrpStartOfSingle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOption.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
