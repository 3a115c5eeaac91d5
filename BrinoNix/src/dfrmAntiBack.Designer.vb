Partial Class dfrmAntiBack
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkSingle1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTwo1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTwo2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTwo3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFour1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFour3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFour4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFour5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkFour2 As System.Windows.Forms.CheckBox

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmAntiBack))
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage
        Me.chkSingle1 = New System.Windows.Forms.CheckBox
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage
        Me.chkTwo1 = New System.Windows.Forms.CheckBox
        Me.chkTwo2 = New System.Windows.Forms.CheckBox
        Me.chkTwo3 = New System.Windows.Forms.CheckBox
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage
        Me.chkFour1 = New System.Windows.Forms.CheckBox
        Me.chkFour2 = New System.Windows.Forms.CheckBox
        Me.chkFour3 = New System.Windows.Forms.CheckBox
        Me.chkFour4 = New System.Windows.Forms.CheckBox
        Me.chkFour5 = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.C1DockingTabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.AccessibleDescription = resources.GetString("C1DockingTab1.AccessibleDescription")
        Me.C1DockingTab1.AccessibleName = resources.GetString("C1DockingTab1.AccessibleName")
        Me.C1DockingTab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.C1DockingTab1.Anchor = CType(resources.GetObject("C1DockingTab1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTab1.BackgroundImage = CType(resources.GetObject("C1DockingTab1.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage3)
        Me.C1DockingTab1.Dock = CType(resources.GetObject("C1DockingTab1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTab1.Enabled = CType(resources.GetObject("C1DockingTab1.Enabled"), Boolean)
        Me.C1DockingTab1.Font = CType(resources.GetObject("C1DockingTab1.Font"), System.Drawing.Font)
        Me.C1DockingTab1.ImeMode = CType(resources.GetObject("C1DockingTab1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTab1.Location = CType(resources.GetObject("C1DockingTab1.Location"), System.Drawing.Point)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.RightToLeft = CType(resources.GetObject("C1DockingTab1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTab1.SelectedIndex = 0
        Me.C1DockingTab1.Size = CType(resources.GetObject("C1DockingTab1.Size"), System.Drawing.Size)
        Me.C1DockingTab1.TabIndex = CType(resources.GetObject("C1DockingTab1.TabIndex"), Integer)
        Me.C1DockingTab1.UIStrings.Content = CType(resources.GetObject("C1DockingTab1.UIStrings.Content"), String())
        Me.C1DockingTab1.Visible = CType(resources.GetObject("C1DockingTab1.Visible"), Boolean)
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.AccessibleDescription = resources.GetString("C1DockingTabPage1.AccessibleDescription")
        Me.C1DockingTabPage1.AccessibleName = resources.GetString("C1DockingTabPage1.AccessibleName")
        Me.C1DockingTabPage1.Anchor = CType(resources.GetObject("C1DockingTabPage1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage1.BackgroundImage = CType(resources.GetObject("C1DockingTabPage1.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTabPage1.CaptionText = resources.GetString("C1DockingTabPage1.CaptionText")
        Me.C1DockingTabPage1.Controls.Add(Me.chkSingle1)
        Me.C1DockingTabPage1.Dock = CType(resources.GetObject("C1DockingTabPage1.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTabPage1.Enabled = CType(resources.GetObject("C1DockingTabPage1.Enabled"), Boolean)
        Me.C1DockingTabPage1.Font = CType(resources.GetObject("C1DockingTabPage1.Font"), System.Drawing.Font)
        Me.C1DockingTabPage1.ImageIndex = -1
        Me.C1DockingTabPage1.ImeMode = CType(resources.GetObject("C1DockingTabPage1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTabPage1.Location = CType(resources.GetObject("C1DockingTabPage1.Location"), System.Drawing.Point)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.RightToLeft = CType(resources.GetObject("C1DockingTabPage1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTabPage1.Size = CType(resources.GetObject("C1DockingTabPage1.Size"), System.Drawing.Size)
        Me.C1DockingTabPage1.TabIndex = CType(resources.GetObject("C1DockingTabPage1.TabIndex"), Integer)
        Me.C1DockingTabPage1.Text = resources.GetString("C1DockingTabPage1.Text")
        Me.C1DockingTabPage1.ToolTipText = resources.GetString("C1DockingTabPage1.ToolTipText")
        Me.C1DockingTabPage1.Visible = CType(resources.GetObject("C1DockingTabPage1.Visible"), Boolean)
        '
        'chkSingle1
        '
        Me.chkSingle1.AccessibleDescription = resources.GetString("chkSingle1.AccessibleDescription")
        Me.chkSingle1.AccessibleName = resources.GetString("chkSingle1.AccessibleName")
        Me.chkSingle1.Anchor = CType(resources.GetObject("chkSingle1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkSingle1.Appearance = CType(resources.GetObject("chkSingle1.Appearance"), System.Windows.Forms.Appearance)
        Me.chkSingle1.BackgroundImage = CType(resources.GetObject("chkSingle1.BackgroundImage"), System.Drawing.Image)
        Me.chkSingle1.CheckAlign = CType(resources.GetObject("chkSingle1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkSingle1.Dock = CType(resources.GetObject("chkSingle1.Dock"), System.Windows.Forms.DockStyle)
        Me.chkSingle1.Enabled = CType(resources.GetObject("chkSingle1.Enabled"), Boolean)
        Me.chkSingle1.FlatStyle = CType(resources.GetObject("chkSingle1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkSingle1.Font = CType(resources.GetObject("chkSingle1.Font"), System.Drawing.Font)
        Me.chkSingle1.Image = CType(resources.GetObject("chkSingle1.Image"), System.Drawing.Image)
        Me.chkSingle1.ImageAlign = CType(resources.GetObject("chkSingle1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkSingle1.ImageIndex = CType(resources.GetObject("chkSingle1.ImageIndex"), Integer)
        Me.chkSingle1.ImeMode = CType(resources.GetObject("chkSingle1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkSingle1.Location = CType(resources.GetObject("chkSingle1.Location"), System.Drawing.Point)
        Me.chkSingle1.Name = "chkSingle1"
        Me.chkSingle1.RightToLeft = CType(resources.GetObject("chkSingle1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkSingle1.Size = CType(resources.GetObject("chkSingle1.Size"), System.Drawing.Size)
        Me.chkSingle1.TabIndex = CType(resources.GetObject("chkSingle1.TabIndex"), Integer)
        Me.chkSingle1.Text = resources.GetString("chkSingle1.Text")
        Me.chkSingle1.TextAlign = CType(resources.GetObject("chkSingle1.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkSingle1.Visible = CType(resources.GetObject("chkSingle1.Visible"), Boolean)
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.AccessibleDescription = resources.GetString("C1DockingTabPage2.AccessibleDescription")
        Me.C1DockingTabPage2.AccessibleName = resources.GetString("C1DockingTabPage2.AccessibleName")
        Me.C1DockingTabPage2.Anchor = CType(resources.GetObject("C1DockingTabPage2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage2.BackgroundImage = CType(resources.GetObject("C1DockingTabPage2.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTabPage2.CaptionText = resources.GetString("C1DockingTabPage2.CaptionText")
        Me.C1DockingTabPage2.Controls.Add(Me.chkTwo1)
        Me.C1DockingTabPage2.Controls.Add(Me.chkTwo2)
        Me.C1DockingTabPage2.Controls.Add(Me.chkTwo3)
        Me.C1DockingTabPage2.Dock = CType(resources.GetObject("C1DockingTabPage2.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTabPage2.Enabled = CType(resources.GetObject("C1DockingTabPage2.Enabled"), Boolean)
        Me.C1DockingTabPage2.Font = CType(resources.GetObject("C1DockingTabPage2.Font"), System.Drawing.Font)
        Me.C1DockingTabPage2.ImageIndex = -1
        Me.C1DockingTabPage2.ImeMode = CType(resources.GetObject("C1DockingTabPage2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTabPage2.Location = CType(resources.GetObject("C1DockingTabPage2.Location"), System.Drawing.Point)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.RightToLeft = CType(resources.GetObject("C1DockingTabPage2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTabPage2.Size = CType(resources.GetObject("C1DockingTabPage2.Size"), System.Drawing.Size)
        Me.C1DockingTabPage2.TabIndex = CType(resources.GetObject("C1DockingTabPage2.TabIndex"), Integer)
        Me.C1DockingTabPage2.Text = resources.GetString("C1DockingTabPage2.Text")
        Me.C1DockingTabPage2.ToolTipText = resources.GetString("C1DockingTabPage2.ToolTipText")
        Me.C1DockingTabPage2.Visible = CType(resources.GetObject("C1DockingTabPage2.Visible"), Boolean)
        '
        'chkTwo1
        '
        Me.chkTwo1.AccessibleDescription = resources.GetString("chkTwo1.AccessibleDescription")
        Me.chkTwo1.AccessibleName = resources.GetString("chkTwo1.AccessibleName")
        Me.chkTwo1.Anchor = CType(resources.GetObject("chkTwo1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkTwo1.Appearance = CType(resources.GetObject("chkTwo1.Appearance"), System.Windows.Forms.Appearance)
        Me.chkTwo1.BackgroundImage = CType(resources.GetObject("chkTwo1.BackgroundImage"), System.Drawing.Image)
        Me.chkTwo1.CheckAlign = CType(resources.GetObject("chkTwo1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkTwo1.Dock = CType(resources.GetObject("chkTwo1.Dock"), System.Windows.Forms.DockStyle)
        Me.chkTwo1.Enabled = CType(resources.GetObject("chkTwo1.Enabled"), Boolean)
        Me.chkTwo1.FlatStyle = CType(resources.GetObject("chkTwo1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkTwo1.Font = CType(resources.GetObject("chkTwo1.Font"), System.Drawing.Font)
        Me.chkTwo1.Image = CType(resources.GetObject("chkTwo1.Image"), System.Drawing.Image)
        Me.chkTwo1.ImageAlign = CType(resources.GetObject("chkTwo1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkTwo1.ImageIndex = CType(resources.GetObject("chkTwo1.ImageIndex"), Integer)
        Me.chkTwo1.ImeMode = CType(resources.GetObject("chkTwo1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkTwo1.Location = CType(resources.GetObject("chkTwo1.Location"), System.Drawing.Point)
        Me.chkTwo1.Name = "chkTwo1"
        Me.chkTwo1.RightToLeft = CType(resources.GetObject("chkTwo1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkTwo1.Size = CType(resources.GetObject("chkTwo1.Size"), System.Drawing.Size)
        Me.chkTwo1.TabIndex = CType(resources.GetObject("chkTwo1.TabIndex"), Integer)
        Me.chkTwo1.Text = resources.GetString("chkTwo1.Text")
        Me.chkTwo1.TextAlign = CType(resources.GetObject("chkTwo1.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkTwo1.Visible = CType(resources.GetObject("chkTwo1.Visible"), Boolean)
        '
        'chkTwo2
        '
        Me.chkTwo2.AccessibleDescription = resources.GetString("chkTwo2.AccessibleDescription")
        Me.chkTwo2.AccessibleName = resources.GetString("chkTwo2.AccessibleName")
        Me.chkTwo2.Anchor = CType(resources.GetObject("chkTwo2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkTwo2.Appearance = CType(resources.GetObject("chkTwo2.Appearance"), System.Windows.Forms.Appearance)
        Me.chkTwo2.BackgroundImage = CType(resources.GetObject("chkTwo2.BackgroundImage"), System.Drawing.Image)
        Me.chkTwo2.CheckAlign = CType(resources.GetObject("chkTwo2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkTwo2.Dock = CType(resources.GetObject("chkTwo2.Dock"), System.Windows.Forms.DockStyle)
        Me.chkTwo2.Enabled = CType(resources.GetObject("chkTwo2.Enabled"), Boolean)
        Me.chkTwo2.FlatStyle = CType(resources.GetObject("chkTwo2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkTwo2.Font = CType(resources.GetObject("chkTwo2.Font"), System.Drawing.Font)
        Me.chkTwo2.Image = CType(resources.GetObject("chkTwo2.Image"), System.Drawing.Image)
        Me.chkTwo2.ImageAlign = CType(resources.GetObject("chkTwo2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkTwo2.ImageIndex = CType(resources.GetObject("chkTwo2.ImageIndex"), Integer)
        Me.chkTwo2.ImeMode = CType(resources.GetObject("chkTwo2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkTwo2.Location = CType(resources.GetObject("chkTwo2.Location"), System.Drawing.Point)
        Me.chkTwo2.Name = "chkTwo2"
        Me.chkTwo2.RightToLeft = CType(resources.GetObject("chkTwo2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkTwo2.Size = CType(resources.GetObject("chkTwo2.Size"), System.Drawing.Size)
        Me.chkTwo2.TabIndex = CType(resources.GetObject("chkTwo2.TabIndex"), Integer)
        Me.chkTwo2.Text = resources.GetString("chkTwo2.Text")
        Me.chkTwo2.TextAlign = CType(resources.GetObject("chkTwo2.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkTwo2.Visible = CType(resources.GetObject("chkTwo2.Visible"), Boolean)
        '
        'chkTwo3
        '
        Me.chkTwo3.AccessibleDescription = resources.GetString("chkTwo3.AccessibleDescription")
        Me.chkTwo3.AccessibleName = resources.GetString("chkTwo3.AccessibleName")
        Me.chkTwo3.Anchor = CType(resources.GetObject("chkTwo3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkTwo3.Appearance = CType(resources.GetObject("chkTwo3.Appearance"), System.Windows.Forms.Appearance)
        Me.chkTwo3.BackgroundImage = CType(resources.GetObject("chkTwo3.BackgroundImage"), System.Drawing.Image)
        Me.chkTwo3.CheckAlign = CType(resources.GetObject("chkTwo3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkTwo3.Dock = CType(resources.GetObject("chkTwo3.Dock"), System.Windows.Forms.DockStyle)
        Me.chkTwo3.Enabled = CType(resources.GetObject("chkTwo3.Enabled"), Boolean)
        Me.chkTwo3.FlatStyle = CType(resources.GetObject("chkTwo3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkTwo3.Font = CType(resources.GetObject("chkTwo3.Font"), System.Drawing.Font)
        Me.chkTwo3.Image = CType(resources.GetObject("chkTwo3.Image"), System.Drawing.Image)
        Me.chkTwo3.ImageAlign = CType(resources.GetObject("chkTwo3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkTwo3.ImageIndex = CType(resources.GetObject("chkTwo3.ImageIndex"), Integer)
        Me.chkTwo3.ImeMode = CType(resources.GetObject("chkTwo3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkTwo3.Location = CType(resources.GetObject("chkTwo3.Location"), System.Drawing.Point)
        Me.chkTwo3.Name = "chkTwo3"
        Me.chkTwo3.RightToLeft = CType(resources.GetObject("chkTwo3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkTwo3.Size = CType(resources.GetObject("chkTwo3.Size"), System.Drawing.Size)
        Me.chkTwo3.TabIndex = CType(resources.GetObject("chkTwo3.TabIndex"), Integer)
        Me.chkTwo3.Text = resources.GetString("chkTwo3.Text")
        Me.chkTwo3.TextAlign = CType(resources.GetObject("chkTwo3.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkTwo3.Visible = CType(resources.GetObject("chkTwo3.Visible"), Boolean)
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.AccessibleDescription = resources.GetString("C1DockingTabPage3.AccessibleDescription")
        Me.C1DockingTabPage3.AccessibleName = resources.GetString("C1DockingTabPage3.AccessibleName")
        Me.C1DockingTabPage3.Anchor = CType(resources.GetObject("C1DockingTabPage3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage3.BackgroundImage = CType(resources.GetObject("C1DockingTabPage3.BackgroundImage"), System.Drawing.Image)
        Me.C1DockingTabPage3.CaptionText = resources.GetString("C1DockingTabPage3.CaptionText")
        Me.C1DockingTabPage3.Controls.Add(Me.chkFour1)
        Me.C1DockingTabPage3.Controls.Add(Me.chkFour2)
        Me.C1DockingTabPage3.Controls.Add(Me.chkFour3)
        Me.C1DockingTabPage3.Controls.Add(Me.chkFour4)
        Me.C1DockingTabPage3.Controls.Add(Me.chkFour5)
        Me.C1DockingTabPage3.Dock = CType(resources.GetObject("C1DockingTabPage3.Dock"), System.Windows.Forms.DockStyle)
        Me.C1DockingTabPage3.Enabled = CType(resources.GetObject("C1DockingTabPage3.Enabled"), Boolean)
        Me.C1DockingTabPage3.Font = CType(resources.GetObject("C1DockingTabPage3.Font"), System.Drawing.Font)
        Me.C1DockingTabPage3.ImageIndex = -1
        Me.C1DockingTabPage3.ImeMode = CType(resources.GetObject("C1DockingTabPage3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DockingTabPage3.Location = CType(resources.GetObject("C1DockingTabPage3.Location"), System.Drawing.Point)
        Me.C1DockingTabPage3.Name = "C1DockingTabPage3"
        Me.C1DockingTabPage3.RightToLeft = CType(resources.GetObject("C1DockingTabPage3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DockingTabPage3.Size = CType(resources.GetObject("C1DockingTabPage3.Size"), System.Drawing.Size)
        Me.C1DockingTabPage3.TabIndex = CType(resources.GetObject("C1DockingTabPage3.TabIndex"), Integer)
        Me.C1DockingTabPage3.Text = resources.GetString("C1DockingTabPage3.Text")
        Me.C1DockingTabPage3.ToolTipText = resources.GetString("C1DockingTabPage3.ToolTipText")
        Me.C1DockingTabPage3.Visible = CType(resources.GetObject("C1DockingTabPage3.Visible"), Boolean)
        '
        'chkFour1
        '
        Me.chkFour1.AccessibleDescription = resources.GetString("chkFour1.AccessibleDescription")
        Me.chkFour1.AccessibleName = resources.GetString("chkFour1.AccessibleName")
        Me.chkFour1.Anchor = CType(resources.GetObject("chkFour1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkFour1.Appearance = CType(resources.GetObject("chkFour1.Appearance"), System.Windows.Forms.Appearance)
        Me.chkFour1.BackgroundImage = CType(resources.GetObject("chkFour1.BackgroundImage"), System.Drawing.Image)
        Me.chkFour1.CheckAlign = CType(resources.GetObject("chkFour1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkFour1.Dock = CType(resources.GetObject("chkFour1.Dock"), System.Windows.Forms.DockStyle)
        Me.chkFour1.Enabled = CType(resources.GetObject("chkFour1.Enabled"), Boolean)
        Me.chkFour1.FlatStyle = CType(resources.GetObject("chkFour1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkFour1.Font = CType(resources.GetObject("chkFour1.Font"), System.Drawing.Font)
        Me.chkFour1.Image = CType(resources.GetObject("chkFour1.Image"), System.Drawing.Image)
        Me.chkFour1.ImageAlign = CType(resources.GetObject("chkFour1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkFour1.ImageIndex = CType(resources.GetObject("chkFour1.ImageIndex"), Integer)
        Me.chkFour1.ImeMode = CType(resources.GetObject("chkFour1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkFour1.Location = CType(resources.GetObject("chkFour1.Location"), System.Drawing.Point)
        Me.chkFour1.Name = "chkFour1"
        Me.chkFour1.RightToLeft = CType(resources.GetObject("chkFour1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkFour1.Size = CType(resources.GetObject("chkFour1.Size"), System.Drawing.Size)
        Me.chkFour1.TabIndex = CType(resources.GetObject("chkFour1.TabIndex"), Integer)
        Me.chkFour1.Text = resources.GetString("chkFour1.Text")
        Me.chkFour1.TextAlign = CType(resources.GetObject("chkFour1.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkFour1.Visible = CType(resources.GetObject("chkFour1.Visible"), Boolean)
        '
        'chkFour2
        '
        Me.chkFour2.AccessibleDescription = resources.GetString("chkFour2.AccessibleDescription")
        Me.chkFour2.AccessibleName = resources.GetString("chkFour2.AccessibleName")
        Me.chkFour2.Anchor = CType(resources.GetObject("chkFour2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkFour2.Appearance = CType(resources.GetObject("chkFour2.Appearance"), System.Windows.Forms.Appearance)
        Me.chkFour2.BackgroundImage = CType(resources.GetObject("chkFour2.BackgroundImage"), System.Drawing.Image)
        Me.chkFour2.CheckAlign = CType(resources.GetObject("chkFour2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkFour2.Dock = CType(resources.GetObject("chkFour2.Dock"), System.Windows.Forms.DockStyle)
        Me.chkFour2.Enabled = CType(resources.GetObject("chkFour2.Enabled"), Boolean)
        Me.chkFour2.FlatStyle = CType(resources.GetObject("chkFour2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkFour2.Font = CType(resources.GetObject("chkFour2.Font"), System.Drawing.Font)
        Me.chkFour2.Image = CType(resources.GetObject("chkFour2.Image"), System.Drawing.Image)
        Me.chkFour2.ImageAlign = CType(resources.GetObject("chkFour2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkFour2.ImageIndex = CType(resources.GetObject("chkFour2.ImageIndex"), Integer)
        Me.chkFour2.ImeMode = CType(resources.GetObject("chkFour2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkFour2.Location = CType(resources.GetObject("chkFour2.Location"), System.Drawing.Point)
        Me.chkFour2.Name = "chkFour2"
        Me.chkFour2.RightToLeft = CType(resources.GetObject("chkFour2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkFour2.Size = CType(resources.GetObject("chkFour2.Size"), System.Drawing.Size)
        Me.chkFour2.TabIndex = CType(resources.GetObject("chkFour2.TabIndex"), Integer)
        Me.chkFour2.Text = resources.GetString("chkFour2.Text")
        Me.chkFour2.TextAlign = CType(resources.GetObject("chkFour2.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkFour2.Visible = CType(resources.GetObject("chkFour2.Visible"), Boolean)
        '
        'chkFour3
        '
        Me.chkFour3.AccessibleDescription = resources.GetString("chkFour3.AccessibleDescription")
        Me.chkFour3.AccessibleName = resources.GetString("chkFour3.AccessibleName")
        Me.chkFour3.Anchor = CType(resources.GetObject("chkFour3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkFour3.Appearance = CType(resources.GetObject("chkFour3.Appearance"), System.Windows.Forms.Appearance)
        Me.chkFour3.BackgroundImage = CType(resources.GetObject("chkFour3.BackgroundImage"), System.Drawing.Image)
        Me.chkFour3.CheckAlign = CType(resources.GetObject("chkFour3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkFour3.Dock = CType(resources.GetObject("chkFour3.Dock"), System.Windows.Forms.DockStyle)
        Me.chkFour3.Enabled = CType(resources.GetObject("chkFour3.Enabled"), Boolean)
        Me.chkFour3.FlatStyle = CType(resources.GetObject("chkFour3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkFour3.Font = CType(resources.GetObject("chkFour3.Font"), System.Drawing.Font)
        Me.chkFour3.Image = CType(resources.GetObject("chkFour3.Image"), System.Drawing.Image)
        Me.chkFour3.ImageAlign = CType(resources.GetObject("chkFour3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkFour3.ImageIndex = CType(resources.GetObject("chkFour3.ImageIndex"), Integer)
        Me.chkFour3.ImeMode = CType(resources.GetObject("chkFour3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkFour3.Location = CType(resources.GetObject("chkFour3.Location"), System.Drawing.Point)
        Me.chkFour3.Name = "chkFour3"
        Me.chkFour3.RightToLeft = CType(resources.GetObject("chkFour3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkFour3.Size = CType(resources.GetObject("chkFour3.Size"), System.Drawing.Size)
        Me.chkFour3.TabIndex = CType(resources.GetObject("chkFour3.TabIndex"), Integer)
        Me.chkFour3.Text = resources.GetString("chkFour3.Text")
        Me.chkFour3.TextAlign = CType(resources.GetObject("chkFour3.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkFour3.Visible = CType(resources.GetObject("chkFour3.Visible"), Boolean)
        '
        'chkFour4
        '
        Me.chkFour4.AccessibleDescription = resources.GetString("chkFour4.AccessibleDescription")
        Me.chkFour4.AccessibleName = resources.GetString("chkFour4.AccessibleName")
        Me.chkFour4.Anchor = CType(resources.GetObject("chkFour4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkFour4.Appearance = CType(resources.GetObject("chkFour4.Appearance"), System.Windows.Forms.Appearance)
        Me.chkFour4.BackgroundImage = CType(resources.GetObject("chkFour4.BackgroundImage"), System.Drawing.Image)
        Me.chkFour4.CheckAlign = CType(resources.GetObject("chkFour4.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkFour4.Dock = CType(resources.GetObject("chkFour4.Dock"), System.Windows.Forms.DockStyle)
        Me.chkFour4.Enabled = CType(resources.GetObject("chkFour4.Enabled"), Boolean)
        Me.chkFour4.FlatStyle = CType(resources.GetObject("chkFour4.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkFour4.Font = CType(resources.GetObject("chkFour4.Font"), System.Drawing.Font)
        Me.chkFour4.Image = CType(resources.GetObject("chkFour4.Image"), System.Drawing.Image)
        Me.chkFour4.ImageAlign = CType(resources.GetObject("chkFour4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkFour4.ImageIndex = CType(resources.GetObject("chkFour4.ImageIndex"), Integer)
        Me.chkFour4.ImeMode = CType(resources.GetObject("chkFour4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkFour4.Location = CType(resources.GetObject("chkFour4.Location"), System.Drawing.Point)
        Me.chkFour4.Name = "chkFour4"
        Me.chkFour4.RightToLeft = CType(resources.GetObject("chkFour4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkFour4.Size = CType(resources.GetObject("chkFour4.Size"), System.Drawing.Size)
        Me.chkFour4.TabIndex = CType(resources.GetObject("chkFour4.TabIndex"), Integer)
        Me.chkFour4.Text = resources.GetString("chkFour4.Text")
        Me.chkFour4.TextAlign = CType(resources.GetObject("chkFour4.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkFour4.Visible = CType(resources.GetObject("chkFour4.Visible"), Boolean)
        '
        'chkFour5
        '
        Me.chkFour5.AccessibleDescription = resources.GetString("chkFour5.AccessibleDescription")
        Me.chkFour5.AccessibleName = resources.GetString("chkFour5.AccessibleName")
        Me.chkFour5.Anchor = CType(resources.GetObject("chkFour5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkFour5.Appearance = CType(resources.GetObject("chkFour5.Appearance"), System.Windows.Forms.Appearance)
        Me.chkFour5.BackgroundImage = CType(resources.GetObject("chkFour5.BackgroundImage"), System.Drawing.Image)
        Me.chkFour5.CheckAlign = CType(resources.GetObject("chkFour5.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkFour5.Dock = CType(resources.GetObject("chkFour5.Dock"), System.Windows.Forms.DockStyle)
        Me.chkFour5.Enabled = CType(resources.GetObject("chkFour5.Enabled"), Boolean)
        Me.chkFour5.FlatStyle = CType(resources.GetObject("chkFour5.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkFour5.Font = CType(resources.GetObject("chkFour5.Font"), System.Drawing.Font)
        Me.chkFour5.Image = CType(resources.GetObject("chkFour5.Image"), System.Drawing.Image)
        Me.chkFour5.ImageAlign = CType(resources.GetObject("chkFour5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkFour5.ImageIndex = CType(resources.GetObject("chkFour5.ImageIndex"), Integer)
        Me.chkFour5.ImeMode = CType(resources.GetObject("chkFour5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkFour5.Location = CType(resources.GetObject("chkFour5.Location"), System.Drawing.Point)
        Me.chkFour5.Name = "chkFour5"
        Me.chkFour5.RightToLeft = CType(resources.GetObject("chkFour5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkFour5.Size = CType(resources.GetObject("chkFour5.Size"), System.Drawing.Size)
        Me.chkFour5.TabIndex = CType(resources.GetObject("chkFour5.TabIndex"), Integer)
        Me.chkFour5.Text = resources.GetString("chkFour5.Text")
        Me.chkFour5.TextAlign = CType(resources.GetObject("chkFour5.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkFour5.Visible = CType(resources.GetObject("chkFour5.Visible"), Boolean)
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
        'dfrmAntiBack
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
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.C1DockingTab1)
        Me.Controls.Add(Me.btnCancel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmAntiBack"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.C1DockingTabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
