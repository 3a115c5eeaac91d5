<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmHireParamSet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents chkLocalPCSendData As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtHireSystemCode As System.Windows.Forms.TextBox
    Friend WithEvents txtHireXmlDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmHireParamSet))
        Me.chkLocalPCSendData = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtHireXmlDirectory = New System.Windows.Forms.TextBox()
        Me.txtHireSystemCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'chkLocalPCSendData
        '
        Me.chkLocalPCSendData.AccessibleDescription = resources.GetString("chkLocalPCSendData.AccessibleDescription")
        Me.chkLocalPCSendData.AccessibleName = resources.GetString("chkLocalPCSendData.AccessibleName")
        Me.chkLocalPCSendData.Anchor = CType(resources.GetObject("chkLocalPCSendData.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chkLocalPCSendData.Appearance = CType(resources.GetObject("chkLocalPCSendData.Appearance"), System.Windows.Forms.Appearance)
        Me.chkLocalPCSendData.BackgroundImage = CType(resources.GetObject("chkLocalPCSendData.BackgroundImage"), System.Drawing.Image)
        Me.chkLocalPCSendData.CheckAlign = CType(resources.GetObject("chkLocalPCSendData.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chkLocalPCSendData.Dock = CType(resources.GetObject("chkLocalPCSendData.Dock"), System.Windows.Forms.DockStyle)
        Me.chkLocalPCSendData.Enabled = CType(resources.GetObject("chkLocalPCSendData.Enabled"), Boolean)
        Me.chkLocalPCSendData.FlatStyle = CType(resources.GetObject("chkLocalPCSendData.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chkLocalPCSendData.Font = CType(resources.GetObject("chkLocalPCSendData.Font"), System.Drawing.Font)
        Me.chkLocalPCSendData.Image = CType(resources.GetObject("chkLocalPCSendData.Image"), System.Drawing.Image)
        Me.chkLocalPCSendData.ImageAlign = CType(resources.GetObject("chkLocalPCSendData.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chkLocalPCSendData.ImageIndex = CType(resources.GetObject("chkLocalPCSendData.ImageIndex"), Integer)
        Me.chkLocalPCSendData.ImeMode = CType(resources.GetObject("chkLocalPCSendData.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chkLocalPCSendData.Location = CType(resources.GetObject("chkLocalPCSendData.Location"), System.Drawing.Point)
        Me.chkLocalPCSendData.Name = "chkLocalPCSendData"
        Me.chkLocalPCSendData.RightToLeft = CType(resources.GetObject("chkLocalPCSendData.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chkLocalPCSendData.Size = CType(resources.GetObject("chkLocalPCSendData.Size"), System.Drawing.Size)
        Me.chkLocalPCSendData.TabIndex = CType(resources.GetObject("chkLocalPCSendData.TabIndex"), Integer)
        Me.chkLocalPCSendData.Text = resources.GetString("chkLocalPCSendData.Text")
        Me.chkLocalPCSendData.TextAlign = CType(resources.GetObject("chkLocalPCSendData.TextAlign"), System.Drawing.ContentAlignment)
        Me.chkLocalPCSendData.Visible = CType(resources.GetObject("chkLocalPCSendData.Visible"), Boolean)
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
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = resources.GetString("FolderBrowserDialog1.Description")
        Me.FolderBrowserDialog1.SelectedPath = resources.GetString("FolderBrowserDialog1.SelectedPath")
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = resources.GetString("btnBrowse.AccessibleDescription")
        Me.btnBrowse.AccessibleName = resources.GetString("btnBrowse.AccessibleName")
        Me.btnBrowse.Anchor = CType(resources.GetObject("btnBrowse.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.BackgroundImage = CType(resources.GetObject("btnBrowse.BackgroundImage"), System.Drawing.Image)
        Me.btnBrowse.Dock = CType(resources.GetObject("btnBrowse.Dock"), System.Windows.Forms.DockStyle)
        Me.btnBrowse.Enabled = CType(resources.GetObject("btnBrowse.Enabled"), Boolean)
        Me.btnBrowse.FlatStyle = CType(resources.GetObject("btnBrowse.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnBrowse.Font = CType(resources.GetObject("btnBrowse.Font"), System.Drawing.Font)
        Me.btnBrowse.Image = CType(resources.GetObject("btnBrowse.Image"), System.Drawing.Image)
        Me.btnBrowse.ImageAlign = CType(resources.GetObject("btnBrowse.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnBrowse.ImageIndex = CType(resources.GetObject("btnBrowse.ImageIndex"), Integer)
        Me.btnBrowse.ImeMode = CType(resources.GetObject("btnBrowse.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnBrowse.Location = CType(resources.GetObject("btnBrowse.Location"), System.Drawing.Point)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.RightToLeft = CType(resources.GetObject("btnBrowse.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnBrowse.Size = CType(resources.GetObject("btnBrowse.Size"), System.Drawing.Size)
        Me.btnBrowse.TabIndex = CType(resources.GetObject("btnBrowse.TabIndex"), Integer)
        Me.btnBrowse.Text = resources.GetString("btnBrowse.Text")
        Me.btnBrowse.TextAlign = CType(resources.GetObject("btnBrowse.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnBrowse.Visible = CType(resources.GetObject("btnBrowse.Visible"), Boolean)
        '
        'txtHireXmlDirectory
        '
        Me.txtHireXmlDirectory.AccessibleDescription = resources.GetString("txtHireXmlDirectory.AccessibleDescription")
        Me.txtHireXmlDirectory.AccessibleName = resources.GetString("txtHireXmlDirectory.AccessibleName")
        Me.txtHireXmlDirectory.Anchor = CType(resources.GetObject("txtHireXmlDirectory.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHireXmlDirectory.AutoSize = CType(resources.GetObject("txtHireXmlDirectory.AutoSize"), Boolean)
        Me.txtHireXmlDirectory.BackgroundImage = CType(resources.GetObject("txtHireXmlDirectory.BackgroundImage"), System.Drawing.Image)
        Me.txtHireXmlDirectory.Dock = CType(resources.GetObject("txtHireXmlDirectory.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHireXmlDirectory.Enabled = CType(resources.GetObject("txtHireXmlDirectory.Enabled"), Boolean)
        Me.txtHireXmlDirectory.Font = CType(resources.GetObject("txtHireXmlDirectory.Font"), System.Drawing.Font)
        Me.txtHireXmlDirectory.ImeMode = CType(resources.GetObject("txtHireXmlDirectory.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHireXmlDirectory.Location = CType(resources.GetObject("txtHireXmlDirectory.Location"), System.Drawing.Point)
        Me.txtHireXmlDirectory.MaxLength = CType(resources.GetObject("txtHireXmlDirectory.MaxLength"), Integer)
        Me.txtHireXmlDirectory.Multiline = CType(resources.GetObject("txtHireXmlDirectory.Multiline"), Boolean)
        Me.txtHireXmlDirectory.Name = "txtHireXmlDirectory"
        Me.txtHireXmlDirectory.PasswordChar = CType(resources.GetObject("txtHireXmlDirectory.PasswordChar"), Char)
        Me.txtHireXmlDirectory.RightToLeft = CType(resources.GetObject("txtHireXmlDirectory.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHireXmlDirectory.ScrollBars = CType(resources.GetObject("txtHireXmlDirectory.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHireXmlDirectory.Size = CType(resources.GetObject("txtHireXmlDirectory.Size"), System.Drawing.Size)
        Me.txtHireXmlDirectory.TabIndex = CType(resources.GetObject("txtHireXmlDirectory.TabIndex"), Integer)
        Me.txtHireXmlDirectory.Text = resources.GetString("txtHireXmlDirectory.Text")
        Me.txtHireXmlDirectory.TextAlign = CType(resources.GetObject("txtHireXmlDirectory.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHireXmlDirectory.Visible = CType(resources.GetObject("txtHireXmlDirectory.Visible"), Boolean)
        Me.txtHireXmlDirectory.WordWrap = CType(resources.GetObject("txtHireXmlDirectory.WordWrap"), Boolean)
        '
        'txtHireSystemCode
        '
        Me.txtHireSystemCode.AccessibleDescription = resources.GetString("txtHireSystemCode.AccessibleDescription")
        Me.txtHireSystemCode.AccessibleName = resources.GetString("txtHireSystemCode.AccessibleName")
        Me.txtHireSystemCode.Anchor = CType(resources.GetObject("txtHireSystemCode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtHireSystemCode.AutoSize = CType(resources.GetObject("txtHireSystemCode.AutoSize"), Boolean)
        Me.txtHireSystemCode.BackgroundImage = CType(resources.GetObject("txtHireSystemCode.BackgroundImage"), System.Drawing.Image)
        Me.txtHireSystemCode.Dock = CType(resources.GetObject("txtHireSystemCode.Dock"), System.Windows.Forms.DockStyle)
        Me.txtHireSystemCode.Enabled = CType(resources.GetObject("txtHireSystemCode.Enabled"), Boolean)
        Me.txtHireSystemCode.Font = CType(resources.GetObject("txtHireSystemCode.Font"), System.Drawing.Font)
        Me.txtHireSystemCode.ImeMode = CType(resources.GetObject("txtHireSystemCode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtHireSystemCode.Location = CType(resources.GetObject("txtHireSystemCode.Location"), System.Drawing.Point)
        Me.txtHireSystemCode.MaxLength = CType(resources.GetObject("txtHireSystemCode.MaxLength"), Integer)
        Me.txtHireSystemCode.Multiline = CType(resources.GetObject("txtHireSystemCode.Multiline"), Boolean)
        Me.txtHireSystemCode.Name = "txtHireSystemCode"
        Me.txtHireSystemCode.PasswordChar = CType(resources.GetObject("txtHireSystemCode.PasswordChar"), Char)
        Me.txtHireSystemCode.RightToLeft = CType(resources.GetObject("txtHireSystemCode.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtHireSystemCode.ScrollBars = CType(resources.GetObject("txtHireSystemCode.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtHireSystemCode.Size = CType(resources.GetObject("txtHireSystemCode.Size"), System.Drawing.Size)
        Me.txtHireSystemCode.TabIndex = CType(resources.GetObject("txtHireSystemCode.TabIndex"), Integer)
        Me.txtHireSystemCode.Text = resources.GetString("txtHireSystemCode.Text")
        Me.txtHireSystemCode.TextAlign = CType(resources.GetObject("txtHireSystemCode.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtHireSystemCode.Visible = CType(resources.GetObject("txtHireSystemCode.Visible"), Boolean)
        Me.txtHireSystemCode.WordWrap = CType(resources.GetObject("txtHireSystemCode.WordWrap"), Boolean)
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
        'dfrmHireParamSet
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtHireSystemCode)
        Me.Controls.Add(Me.txtHireXmlDirectory)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkLocalPCSendData)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmHireParamSet"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
