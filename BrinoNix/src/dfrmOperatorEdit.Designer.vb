<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmOperatorEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPrivilege As System.Windows.Forms.ComboBox
    Friend WithEvents txtf_OperatorName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtf_Password As System.Windows.Forms.TextBox
    Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmOperatorEdit))
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbPrivilege = New System.Windows.Forms.ComboBox
        Me.txtf_OperatorName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtf_Password = New System.Windows.Forms.TextBox
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btnNew
        '
        Me.btnNew.AccessibleDescription = resources.GetString("btnNew.AccessibleDescription")
        Me.btnNew.AccessibleName = resources.GetString("btnNew.AccessibleName")
        Me.btnNew.Anchor = CType(resources.GetObject("btnNew.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnNew.BackgroundImage = CType(resources.GetObject("btnNew.BackgroundImage"), System.Drawing.Image)
        Me.btnNew.Dock = CType(resources.GetObject("btnNew.Dock"), System.Windows.Forms.DockStyle)
        Me.btnNew.Enabled = CType(resources.GetObject("btnNew.Enabled"), Boolean)
        Me.btnNew.FlatStyle = CType(resources.GetObject("btnNew.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnNew.Font = CType(resources.GetObject("btnNew.Font"), System.Drawing.Font)
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageAlign = CType(resources.GetObject("btnNew.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnNew.ImageIndex = CType(resources.GetObject("btnNew.ImageIndex"), Integer)
        Me.btnNew.ImeMode = CType(resources.GetObject("btnNew.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnNew.Location = CType(resources.GetObject("btnNew.Location"), System.Drawing.Point)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.RightToLeft = CType(resources.GetObject("btnNew.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnNew.Size = CType(resources.GetObject("btnNew.Size"), System.Drawing.Size)
        Me.btnNew.TabIndex = CType(resources.GetObject("btnNew.TabIndex"), Integer)
        Me.btnNew.Text = resources.GetString("btnNew.Text")
        Me.btnNew.TextAlign = CType(resources.GetObject("btnNew.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnNew.Visible = CType(resources.GetObject("btnNew.Visible"), Boolean)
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
        'cmbPrivilege
        '
        Me.cmbPrivilege.AccessibleDescription = resources.GetString("cmbPrivilege.AccessibleDescription")
        Me.cmbPrivilege.AccessibleName = resources.GetString("cmbPrivilege.AccessibleName")
        Me.cmbPrivilege.Anchor = CType(resources.GetObject("cmbPrivilege.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbPrivilege.BackgroundImage = CType(resources.GetObject("cmbPrivilege.BackgroundImage"), System.Drawing.Image)
        Me.cmbPrivilege.Dock = CType(resources.GetObject("cmbPrivilege.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbPrivilege.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrivilege.Enabled = CType(resources.GetObject("cmbPrivilege.Enabled"), Boolean)
        Me.cmbPrivilege.Font = CType(resources.GetObject("cmbPrivilege.Font"), System.Drawing.Font)
        Me.cmbPrivilege.ImeMode = CType(resources.GetObject("cmbPrivilege.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbPrivilege.IntegralHeight = CType(resources.GetObject("cmbPrivilege.IntegralHeight"), Boolean)
        Me.cmbPrivilege.ItemHeight = CType(resources.GetObject("cmbPrivilege.ItemHeight"), Integer)
        Me.cmbPrivilege.Items.AddRange(New Object() {resources.GetString("cmbPrivilege.Items"), resources.GetString("cmbPrivilege.Items1"), resources.GetString("cmbPrivilege.Items2")})
        Me.cmbPrivilege.Location = CType(resources.GetObject("cmbPrivilege.Location"), System.Drawing.Point)
        Me.cmbPrivilege.MaxDropDownItems = CType(resources.GetObject("cmbPrivilege.MaxDropDownItems"), Integer)
        Me.cmbPrivilege.MaxLength = CType(resources.GetObject("cmbPrivilege.MaxLength"), Integer)
        Me.cmbPrivilege.Name = "cmbPrivilege"
        Me.cmbPrivilege.RightToLeft = CType(resources.GetObject("cmbPrivilege.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbPrivilege.Size = CType(resources.GetObject("cmbPrivilege.Size"), System.Drawing.Size)
        Me.cmbPrivilege.TabIndex = CType(resources.GetObject("cmbPrivilege.TabIndex"), Integer)
        Me.cmbPrivilege.Text = resources.GetString("cmbPrivilege.Text")
        Me.cmbPrivilege.Visible = CType(resources.GetObject("cmbPrivilege.Visible"), Boolean)
        '
        'txtf_OperatorName
        '
        Me.txtf_OperatorName.AccessibleDescription = resources.GetString("txtf_OperatorName.AccessibleDescription")
        Me.txtf_OperatorName.AccessibleName = resources.GetString("txtf_OperatorName.AccessibleName")
        Me.txtf_OperatorName.Anchor = CType(resources.GetObject("txtf_OperatorName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_OperatorName.AutoSize = CType(resources.GetObject("txtf_OperatorName.AutoSize"), Boolean)
        Me.txtf_OperatorName.BackgroundImage = CType(resources.GetObject("txtf_OperatorName.BackgroundImage"), System.Drawing.Image)
        Me.txtf_OperatorName.Dock = CType(resources.GetObject("txtf_OperatorName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_OperatorName.Enabled = CType(resources.GetObject("txtf_OperatorName.Enabled"), Boolean)
        Me.txtf_OperatorName.Font = CType(resources.GetObject("txtf_OperatorName.Font"), System.Drawing.Font)
        Me.txtf_OperatorName.ImeMode = CType(resources.GetObject("txtf_OperatorName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_OperatorName.Location = CType(resources.GetObject("txtf_OperatorName.Location"), System.Drawing.Point)
        Me.txtf_OperatorName.MaxLength = CType(resources.GetObject("txtf_OperatorName.MaxLength"), Integer)
        Me.txtf_OperatorName.Multiline = CType(resources.GetObject("txtf_OperatorName.Multiline"), Boolean)
        Me.txtf_OperatorName.Name = "txtf_OperatorName"
        Me.txtf_OperatorName.PasswordChar = CType(resources.GetObject("txtf_OperatorName.PasswordChar"), Char)
        Me.txtf_OperatorName.RightToLeft = CType(resources.GetObject("txtf_OperatorName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_OperatorName.ScrollBars = CType(resources.GetObject("txtf_OperatorName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_OperatorName.Size = CType(resources.GetObject("txtf_OperatorName.Size"), System.Drawing.Size)
        Me.txtf_OperatorName.TabIndex = CType(resources.GetObject("txtf_OperatorName.TabIndex"), Integer)
        Me.txtf_OperatorName.Text = resources.GetString("txtf_OperatorName.Text")
        Me.txtf_OperatorName.TextAlign = CType(resources.GetObject("txtf_OperatorName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_OperatorName.Visible = CType(resources.GetObject("txtf_OperatorName.Visible"), Boolean)
        Me.txtf_OperatorName.WordWrap = CType(resources.GetObject("txtf_OperatorName.WordWrap"), Boolean)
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
        'txtf_Password
        '
        Me.txtf_Password.AccessibleDescription = resources.GetString("txtf_Password.AccessibleDescription")
        Me.txtf_Password.AccessibleName = resources.GetString("txtf_Password.AccessibleName")
        Me.txtf_Password.Anchor = CType(resources.GetObject("txtf_Password.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtf_Password.AutoSize = CType(resources.GetObject("txtf_Password.AutoSize"), Boolean)
        Me.txtf_Password.BackgroundImage = CType(resources.GetObject("txtf_Password.BackgroundImage"), System.Drawing.Image)
        Me.txtf_Password.Dock = CType(resources.GetObject("txtf_Password.Dock"), System.Windows.Forms.DockStyle)
        Me.txtf_Password.Enabled = CType(resources.GetObject("txtf_Password.Enabled"), Boolean)
        Me.txtf_Password.Font = CType(resources.GetObject("txtf_Password.Font"), System.Drawing.Font)
        Me.txtf_Password.ImeMode = CType(resources.GetObject("txtf_Password.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtf_Password.Location = CType(resources.GetObject("txtf_Password.Location"), System.Drawing.Point)
        Me.txtf_Password.MaxLength = CType(resources.GetObject("txtf_Password.MaxLength"), Integer)
        Me.txtf_Password.Multiline = CType(resources.GetObject("txtf_Password.Multiline"), Boolean)
        Me.txtf_Password.Name = "txtf_Password"
        Me.txtf_Password.PasswordChar = CType(resources.GetObject("txtf_Password.PasswordChar"), Char)
        Me.txtf_Password.RightToLeft = CType(resources.GetObject("txtf_Password.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtf_Password.ScrollBars = CType(resources.GetObject("txtf_Password.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtf_Password.Size = CType(resources.GetObject("txtf_Password.Size"), System.Drawing.Size)
        Me.txtf_Password.TabIndex = CType(resources.GetObject("txtf_Password.TabIndex"), Integer)
        Me.txtf_Password.Text = resources.GetString("txtf_Password.Text")
        Me.txtf_Password.TextAlign = CType(resources.GetObject("txtf_Password.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtf_Password.Visible = CType(resources.GetObject("txtf_Password.Visible"), Boolean)
        Me.txtf_Password.WordWrap = CType(resources.GetObject("txtf_Password.WordWrap"), Boolean)
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.AccessibleDescription = resources.GetString("txtConfirmPassword.AccessibleDescription")
        Me.txtConfirmPassword.AccessibleName = resources.GetString("txtConfirmPassword.AccessibleName")
        Me.txtConfirmPassword.Anchor = CType(resources.GetObject("txtConfirmPassword.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtConfirmPassword.AutoSize = CType(resources.GetObject("txtConfirmPassword.AutoSize"), Boolean)
        Me.txtConfirmPassword.BackgroundImage = CType(resources.GetObject("txtConfirmPassword.BackgroundImage"), System.Drawing.Image)
        Me.txtConfirmPassword.Dock = CType(resources.GetObject("txtConfirmPassword.Dock"), System.Windows.Forms.DockStyle)
        Me.txtConfirmPassword.Enabled = CType(resources.GetObject("txtConfirmPassword.Enabled"), Boolean)
        Me.txtConfirmPassword.Font = CType(resources.GetObject("txtConfirmPassword.Font"), System.Drawing.Font)
        Me.txtConfirmPassword.ImeMode = CType(resources.GetObject("txtConfirmPassword.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtConfirmPassword.Location = CType(resources.GetObject("txtConfirmPassword.Location"), System.Drawing.Point)
        Me.txtConfirmPassword.MaxLength = CType(resources.GetObject("txtConfirmPassword.MaxLength"), Integer)
        Me.txtConfirmPassword.Multiline = CType(resources.GetObject("txtConfirmPassword.Multiline"), Boolean)
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.PasswordChar = CType(resources.GetObject("txtConfirmPassword.PasswordChar"), Char)
        Me.txtConfirmPassword.RightToLeft = CType(resources.GetObject("txtConfirmPassword.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtConfirmPassword.ScrollBars = CType(resources.GetObject("txtConfirmPassword.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtConfirmPassword.Size = CType(resources.GetObject("txtConfirmPassword.Size"), System.Drawing.Size)
        Me.txtConfirmPassword.TabIndex = CType(resources.GetObject("txtConfirmPassword.TabIndex"), Integer)
        Me.txtConfirmPassword.Text = resources.GetString("txtConfirmPassword.Text")
        Me.txtConfirmPassword.TextAlign = CType(resources.GetObject("txtConfirmPassword.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtConfirmPassword.Visible = CType(resources.GetObject("txtConfirmPassword.Visible"), Boolean)
        Me.txtConfirmPassword.WordWrap = CType(resources.GetObject("txtConfirmPassword.WordWrap"), Boolean)
        '
        'dfrmOperatorEdit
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
        Me.Controls.Add(Me.txtf_Password)
        Me.Controls.Add(Me.txtf_OperatorName)
        Me.Controls.Add(Me.txtConfirmPassword)
        Me.Controls.Add(Me.cmbPrivilege)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmOperatorEdit"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
