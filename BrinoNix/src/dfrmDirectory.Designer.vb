<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmDirectory
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtPhotoDir As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowsePhoto As System.Windows.Forms.Button
    Friend WithEvents txtCapturedDir As System.Windows.Forms.TextBox
    Friend WithEvents btnBroweCaptured As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblDirErr As System.Windows.Forms.Label
    Friend WithEvents lblNotSame As System.Windows.Forms.Label

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  不要
    '使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dfrmDirectory))
        Me.txtPhotoDir = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnBrowsePhoto = New System.Windows.Forms.Button
        Me.txtCapturedDir = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnBroweCaptured = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.btnDefault = New System.Windows.Forms.Button
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblDirErr = New System.Windows.Forms.Label
        Me.lblNotSame = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtPhotoDir
        '
        Me.txtPhotoDir.AccessibleDescription = resources.GetString("txtPhotoDir.AccessibleDescription")
        Me.txtPhotoDir.AccessibleName = resources.GetString("txtPhotoDir.AccessibleName")
        Me.txtPhotoDir.Anchor = CType(resources.GetObject("txtPhotoDir.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPhotoDir.AutoSize = CType(resources.GetObject("txtPhotoDir.AutoSize"), Boolean)
        Me.txtPhotoDir.BackgroundImage = CType(resources.GetObject("txtPhotoDir.BackgroundImage"), System.Drawing.Image)
        Me.txtPhotoDir.Dock = CType(resources.GetObject("txtPhotoDir.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPhotoDir.Enabled = CType(resources.GetObject("txtPhotoDir.Enabled"), Boolean)
        Me.txtPhotoDir.Font = CType(resources.GetObject("txtPhotoDir.Font"), System.Drawing.Font)
        Me.txtPhotoDir.ImeMode = CType(resources.GetObject("txtPhotoDir.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPhotoDir.Location = CType(resources.GetObject("txtPhotoDir.Location"), System.Drawing.Point)
        Me.txtPhotoDir.MaxLength = CType(resources.GetObject("txtPhotoDir.MaxLength"), Integer)
        Me.txtPhotoDir.Multiline = CType(resources.GetObject("txtPhotoDir.Multiline"), Boolean)
        Me.txtPhotoDir.Name = "txtPhotoDir"
        Me.txtPhotoDir.PasswordChar = CType(resources.GetObject("txtPhotoDir.PasswordChar"), Char)
        Me.txtPhotoDir.RightToLeft = CType(resources.GetObject("txtPhotoDir.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPhotoDir.ScrollBars = CType(resources.GetObject("txtPhotoDir.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPhotoDir.Size = CType(resources.GetObject("txtPhotoDir.Size"), System.Drawing.Size)
        Me.txtPhotoDir.TabIndex = CType(resources.GetObject("txtPhotoDir.TabIndex"), Integer)
        Me.txtPhotoDir.Text = resources.GetString("txtPhotoDir.Text")
        Me.txtPhotoDir.TextAlign = CType(resources.GetObject("txtPhotoDir.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPhotoDir.Visible = CType(resources.GetObject("txtPhotoDir.Visible"), Boolean)
        Me.txtPhotoDir.WordWrap = CType(resources.GetObject("txtPhotoDir.WordWrap"), Boolean)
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
        'btnBrowsePhoto
        '
        Me.btnBrowsePhoto.AccessibleDescription = resources.GetString("btnBrowsePhoto.AccessibleDescription")
        Me.btnBrowsePhoto.AccessibleName = resources.GetString("btnBrowsePhoto.AccessibleName")
        Me.btnBrowsePhoto.Anchor = CType(resources.GetObject("btnBrowsePhoto.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnBrowsePhoto.BackgroundImage = CType(resources.GetObject("btnBrowsePhoto.BackgroundImage"), System.Drawing.Image)
        Me.btnBrowsePhoto.Dock = CType(resources.GetObject("btnBrowsePhoto.Dock"), System.Windows.Forms.DockStyle)
        Me.btnBrowsePhoto.Enabled = CType(resources.GetObject("btnBrowsePhoto.Enabled"), Boolean)
        Me.btnBrowsePhoto.FlatStyle = CType(resources.GetObject("btnBrowsePhoto.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnBrowsePhoto.Font = CType(resources.GetObject("btnBrowsePhoto.Font"), System.Drawing.Font)
        Me.btnBrowsePhoto.Image = CType(resources.GetObject("btnBrowsePhoto.Image"), System.Drawing.Image)
        Me.btnBrowsePhoto.ImageAlign = CType(resources.GetObject("btnBrowsePhoto.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnBrowsePhoto.ImageIndex = CType(resources.GetObject("btnBrowsePhoto.ImageIndex"), Integer)
        Me.btnBrowsePhoto.ImeMode = CType(resources.GetObject("btnBrowsePhoto.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnBrowsePhoto.Location = CType(resources.GetObject("btnBrowsePhoto.Location"), System.Drawing.Point)
        Me.btnBrowsePhoto.Name = "btnBrowsePhoto"
        Me.btnBrowsePhoto.RightToLeft = CType(resources.GetObject("btnBrowsePhoto.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnBrowsePhoto.Size = CType(resources.GetObject("btnBrowsePhoto.Size"), System.Drawing.Size)
        Me.btnBrowsePhoto.TabIndex = CType(resources.GetObject("btnBrowsePhoto.TabIndex"), Integer)
        Me.btnBrowsePhoto.Text = resources.GetString("btnBrowsePhoto.Text")
        Me.btnBrowsePhoto.TextAlign = CType(resources.GetObject("btnBrowsePhoto.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnBrowsePhoto.Visible = CType(resources.GetObject("btnBrowsePhoto.Visible"), Boolean)
        '
        'txtCapturedDir
        '
        Me.txtCapturedDir.AccessibleDescription = resources.GetString("txtCapturedDir.AccessibleDescription")
        Me.txtCapturedDir.AccessibleName = resources.GetString("txtCapturedDir.AccessibleName")
        Me.txtCapturedDir.Anchor = CType(resources.GetObject("txtCapturedDir.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtCapturedDir.AutoSize = CType(resources.GetObject("txtCapturedDir.AutoSize"), Boolean)
        Me.txtCapturedDir.BackgroundImage = CType(resources.GetObject("txtCapturedDir.BackgroundImage"), System.Drawing.Image)
        Me.txtCapturedDir.Dock = CType(resources.GetObject("txtCapturedDir.Dock"), System.Windows.Forms.DockStyle)
        Me.txtCapturedDir.Enabled = CType(resources.GetObject("txtCapturedDir.Enabled"), Boolean)
        Me.txtCapturedDir.Font = CType(resources.GetObject("txtCapturedDir.Font"), System.Drawing.Font)
        Me.txtCapturedDir.ImeMode = CType(resources.GetObject("txtCapturedDir.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtCapturedDir.Location = CType(resources.GetObject("txtCapturedDir.Location"), System.Drawing.Point)
        Me.txtCapturedDir.MaxLength = CType(resources.GetObject("txtCapturedDir.MaxLength"), Integer)
        Me.txtCapturedDir.Multiline = CType(resources.GetObject("txtCapturedDir.Multiline"), Boolean)
        Me.txtCapturedDir.Name = "txtCapturedDir"
        Me.txtCapturedDir.PasswordChar = CType(resources.GetObject("txtCapturedDir.PasswordChar"), Char)
        Me.txtCapturedDir.RightToLeft = CType(resources.GetObject("txtCapturedDir.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtCapturedDir.ScrollBars = CType(resources.GetObject("txtCapturedDir.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtCapturedDir.Size = CType(resources.GetObject("txtCapturedDir.Size"), System.Drawing.Size)
        Me.txtCapturedDir.TabIndex = CType(resources.GetObject("txtCapturedDir.TabIndex"), Integer)
        Me.txtCapturedDir.Text = resources.GetString("txtCapturedDir.Text")
        Me.txtCapturedDir.TextAlign = CType(resources.GetObject("txtCapturedDir.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtCapturedDir.Visible = CType(resources.GetObject("txtCapturedDir.Visible"), Boolean)
        Me.txtCapturedDir.WordWrap = CType(resources.GetObject("txtCapturedDir.WordWrap"), Boolean)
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
        'btnBroweCaptured
        '
        Me.btnBroweCaptured.AccessibleDescription = resources.GetString("btnBroweCaptured.AccessibleDescription")
        Me.btnBroweCaptured.AccessibleName = resources.GetString("btnBroweCaptured.AccessibleName")
        Me.btnBroweCaptured.Anchor = CType(resources.GetObject("btnBroweCaptured.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnBroweCaptured.BackgroundImage = CType(resources.GetObject("btnBroweCaptured.BackgroundImage"), System.Drawing.Image)
        Me.btnBroweCaptured.Dock = CType(resources.GetObject("btnBroweCaptured.Dock"), System.Windows.Forms.DockStyle)
        Me.btnBroweCaptured.Enabled = CType(resources.GetObject("btnBroweCaptured.Enabled"), Boolean)
        Me.btnBroweCaptured.FlatStyle = CType(resources.GetObject("btnBroweCaptured.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnBroweCaptured.Font = CType(resources.GetObject("btnBroweCaptured.Font"), System.Drawing.Font)
        Me.btnBroweCaptured.Image = CType(resources.GetObject("btnBroweCaptured.Image"), System.Drawing.Image)
        Me.btnBroweCaptured.ImageAlign = CType(resources.GetObject("btnBroweCaptured.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnBroweCaptured.ImageIndex = CType(resources.GetObject("btnBroweCaptured.ImageIndex"), Integer)
        Me.btnBroweCaptured.ImeMode = CType(resources.GetObject("btnBroweCaptured.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnBroweCaptured.Location = CType(resources.GetObject("btnBroweCaptured.Location"), System.Drawing.Point)
        Me.btnBroweCaptured.Name = "btnBroweCaptured"
        Me.btnBroweCaptured.RightToLeft = CType(resources.GetObject("btnBroweCaptured.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnBroweCaptured.Size = CType(resources.GetObject("btnBroweCaptured.Size"), System.Drawing.Size)
        Me.btnBroweCaptured.TabIndex = CType(resources.GetObject("btnBroweCaptured.TabIndex"), Integer)
        Me.btnBroweCaptured.Text = resources.GetString("btnBroweCaptured.Text")
        Me.btnBroweCaptured.TextAlign = CType(resources.GetObject("btnBroweCaptured.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnBroweCaptured.Visible = CType(resources.GetObject("btnBroweCaptured.Visible"), Boolean)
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
        'btnDefault
        '
        Me.btnDefault.AccessibleDescription = resources.GetString("btnDefault.AccessibleDescription")
        Me.btnDefault.AccessibleName = resources.GetString("btnDefault.AccessibleName")
        Me.btnDefault.Anchor = CType(resources.GetObject("btnDefault.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDefault.BackgroundImage = CType(resources.GetObject("btnDefault.BackgroundImage"), System.Drawing.Image)
        Me.btnDefault.Dock = CType(resources.GetObject("btnDefault.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDefault.Enabled = CType(resources.GetObject("btnDefault.Enabled"), Boolean)
        Me.btnDefault.FlatStyle = CType(resources.GetObject("btnDefault.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDefault.Font = CType(resources.GetObject("btnDefault.Font"), System.Drawing.Font)
        Me.btnDefault.Image = CType(resources.GetObject("btnDefault.Image"), System.Drawing.Image)
        Me.btnDefault.ImageAlign = CType(resources.GetObject("btnDefault.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDefault.ImageIndex = CType(resources.GetObject("btnDefault.ImageIndex"), Integer)
        Me.btnDefault.ImeMode = CType(resources.GetObject("btnDefault.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDefault.Location = CType(resources.GetObject("btnDefault.Location"), System.Drawing.Point)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.RightToLeft = CType(resources.GetObject("btnDefault.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDefault.Size = CType(resources.GetObject("btnDefault.Size"), System.Drawing.Size)
        Me.btnDefault.TabIndex = CType(resources.GetObject("btnDefault.TabIndex"), Integer)
        Me.btnDefault.Text = resources.GetString("btnDefault.Text")
        Me.btnDefault.TextAlign = CType(resources.GetObject("btnDefault.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDefault.Visible = CType(resources.GetObject("btnDefault.Visible"), Boolean)
        '
        'lblUpdate
        '
        Me.lblUpdate.AccessibleDescription = resources.GetString("lblUpdate.AccessibleDescription")
        Me.lblUpdate.AccessibleName = resources.GetString("lblUpdate.AccessibleName")
        Me.lblUpdate.Anchor = CType(resources.GetObject("lblUpdate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblUpdate.AutoSize = CType(resources.GetObject("lblUpdate.AutoSize"), Boolean)
        Me.lblUpdate.Dock = CType(resources.GetObject("lblUpdate.Dock"), System.Windows.Forms.DockStyle)
        Me.lblUpdate.Enabled = CType(resources.GetObject("lblUpdate.Enabled"), Boolean)
        Me.lblUpdate.Font = CType(resources.GetObject("lblUpdate.Font"), System.Drawing.Font)
        Me.lblUpdate.Image = CType(resources.GetObject("lblUpdate.Image"), System.Drawing.Image)
        Me.lblUpdate.ImageAlign = CType(resources.GetObject("lblUpdate.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblUpdate.ImageIndex = CType(resources.GetObject("lblUpdate.ImageIndex"), Integer)
        Me.lblUpdate.ImeMode = CType(resources.GetObject("lblUpdate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblUpdate.Location = CType(resources.GetObject("lblUpdate.Location"), System.Drawing.Point)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.RightToLeft = CType(resources.GetObject("lblUpdate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblUpdate.Size = CType(resources.GetObject("lblUpdate.Size"), System.Drawing.Size)
        Me.lblUpdate.TabIndex = CType(resources.GetObject("lblUpdate.TabIndex"), Integer)
        Me.lblUpdate.Text = resources.GetString("lblUpdate.Text")
        Me.lblUpdate.TextAlign = CType(resources.GetObject("lblUpdate.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblUpdate.Visible = CType(resources.GetObject("lblUpdate.Visible"), Boolean)
        '
        'lblDirErr
        '
        Me.lblDirErr.AccessibleDescription = resources.GetString("lblDirErr.AccessibleDescription")
        Me.lblDirErr.AccessibleName = resources.GetString("lblDirErr.AccessibleName")
        Me.lblDirErr.Anchor = CType(resources.GetObject("lblDirErr.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDirErr.AutoSize = CType(resources.GetObject("lblDirErr.AutoSize"), Boolean)
        Me.lblDirErr.Dock = CType(resources.GetObject("lblDirErr.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDirErr.Enabled = CType(resources.GetObject("lblDirErr.Enabled"), Boolean)
        Me.lblDirErr.Font = CType(resources.GetObject("lblDirErr.Font"), System.Drawing.Font)
        Me.lblDirErr.Image = CType(resources.GetObject("lblDirErr.Image"), System.Drawing.Image)
        Me.lblDirErr.ImageAlign = CType(resources.GetObject("lblDirErr.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDirErr.ImageIndex = CType(resources.GetObject("lblDirErr.ImageIndex"), Integer)
        Me.lblDirErr.ImeMode = CType(resources.GetObject("lblDirErr.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDirErr.Location = CType(resources.GetObject("lblDirErr.Location"), System.Drawing.Point)
        Me.lblDirErr.Name = "lblDirErr"
        Me.lblDirErr.RightToLeft = CType(resources.GetObject("lblDirErr.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblDirErr.Size = CType(resources.GetObject("lblDirErr.Size"), System.Drawing.Size)
        Me.lblDirErr.TabIndex = CType(resources.GetObject("lblDirErr.TabIndex"), Integer)
        Me.lblDirErr.Text = resources.GetString("lblDirErr.Text")
        Me.lblDirErr.TextAlign = CType(resources.GetObject("lblDirErr.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDirErr.Visible = CType(resources.GetObject("lblDirErr.Visible"), Boolean)
        '
        'lblNotSame
        '
        Me.lblNotSame.AccessibleDescription = resources.GetString("lblNotSame.AccessibleDescription")
        Me.lblNotSame.AccessibleName = resources.GetString("lblNotSame.AccessibleName")
        Me.lblNotSame.Anchor = CType(resources.GetObject("lblNotSame.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblNotSame.AutoSize = CType(resources.GetObject("lblNotSame.AutoSize"), Boolean)
        Me.lblNotSame.Dock = CType(resources.GetObject("lblNotSame.Dock"), System.Windows.Forms.DockStyle)
        Me.lblNotSame.Enabled = CType(resources.GetObject("lblNotSame.Enabled"), Boolean)
        Me.lblNotSame.Font = CType(resources.GetObject("lblNotSame.Font"), System.Drawing.Font)
        Me.lblNotSame.Image = CType(resources.GetObject("lblNotSame.Image"), System.Drawing.Image)
        Me.lblNotSame.ImageAlign = CType(resources.GetObject("lblNotSame.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblNotSame.ImageIndex = CType(resources.GetObject("lblNotSame.ImageIndex"), Integer)
        Me.lblNotSame.ImeMode = CType(resources.GetObject("lblNotSame.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblNotSame.Location = CType(resources.GetObject("lblNotSame.Location"), System.Drawing.Point)
        Me.lblNotSame.Name = "lblNotSame"
        Me.lblNotSame.RightToLeft = CType(resources.GetObject("lblNotSame.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblNotSame.Size = CType(resources.GetObject("lblNotSame.Size"), System.Drawing.Size)
        Me.lblNotSame.TabIndex = CType(resources.GetObject("lblNotSame.TabIndex"), Integer)
        Me.lblNotSame.Text = resources.GetString("lblNotSame.Text")
        Me.lblNotSame.TextAlign = CType(resources.GetObject("lblNotSame.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblNotSame.Visible = CType(resources.GetObject("lblNotSame.Visible"), Boolean)
        '
        'dfrmDirectory
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.lblNotSame)
        Me.Controls.Add(Me.lblUpdate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtCapturedDir)
        Me.Controls.Add(Me.txtPhotoDir)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnBroweCaptured)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnBrowsePhoto)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.lblDirErr)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dfrmDirectory"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
