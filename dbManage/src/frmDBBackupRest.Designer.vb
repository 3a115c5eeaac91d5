Partial Class frmDBBackupRest
    Inherits System.Windows.Forms.Form

    'Form 은 Dispose 를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnDBBackup As System.Windows.Forms.Button
    Friend WithEvents btnDBRestore As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtDbName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtDataFileName As System.Windows.Forms.TextBox

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDBBackupRest))
        Me.btnDBBackup = New System.Windows.Forms.Button
        Me.btnDBRestore = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtDbName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.txtDataFileName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnDBBackup
        '
        Me.btnDBBackup.AccessibleDescription = resources.GetString("btnDBBackup.AccessibleDescription")
        Me.btnDBBackup.AccessibleName = resources.GetString("btnDBBackup.AccessibleName")
        Me.btnDBBackup.Anchor = CType(resources.GetObject("btnDBBackup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDBBackup.BackgroundImage = CType(resources.GetObject("btnDBBackup.BackgroundImage"), System.Drawing.Image)
        Me.btnDBBackup.Dock = CType(resources.GetObject("btnDBBackup.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDBBackup.Enabled = CType(resources.GetObject("btnDBBackup.Enabled"), Boolean)
        Me.btnDBBackup.FlatStyle = CType(resources.GetObject("btnDBBackup.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDBBackup.Font = CType(resources.GetObject("btnDBBackup.Font"), System.Drawing.Font)
        Me.btnDBBackup.Image = CType(resources.GetObject("btnDBBackup.Image"), System.Drawing.Image)
        Me.btnDBBackup.ImageAlign = CType(resources.GetObject("btnDBBackup.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDBBackup.ImageIndex = CType(resources.GetObject("btnDBBackup.ImageIndex"), Integer)
        Me.btnDBBackup.ImeMode = CType(resources.GetObject("btnDBBackup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDBBackup.Location = CType(resources.GetObject("btnDBBackup.Location"), System.Drawing.Point)
        Me.btnDBBackup.Name = "btnDBBackup"
        Me.btnDBBackup.RightToLeft = CType(resources.GetObject("btnDBBackup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDBBackup.Size = CType(resources.GetObject("btnDBBackup.Size"), System.Drawing.Size)
        Me.btnDBBackup.TabIndex = CType(resources.GetObject("btnDBBackup.TabIndex"), Integer)
        Me.btnDBBackup.Text = resources.GetString("btnDBBackup.Text")
        Me.btnDBBackup.TextAlign = CType(resources.GetObject("btnDBBackup.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDBBackup.Visible = CType(resources.GetObject("btnDBBackup.Visible"), Boolean)
        '
        'btnDBRestore
        '
        Me.btnDBRestore.AccessibleDescription = resources.GetString("btnDBRestore.AccessibleDescription")
        Me.btnDBRestore.AccessibleName = resources.GetString("btnDBRestore.AccessibleName")
        Me.btnDBRestore.Anchor = CType(resources.GetObject("btnDBRestore.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDBRestore.BackgroundImage = CType(resources.GetObject("btnDBRestore.BackgroundImage"), System.Drawing.Image)
        Me.btnDBRestore.Dock = CType(resources.GetObject("btnDBRestore.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDBRestore.Enabled = CType(resources.GetObject("btnDBRestore.Enabled"), Boolean)
        Me.btnDBRestore.FlatStyle = CType(resources.GetObject("btnDBRestore.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDBRestore.Font = CType(resources.GetObject("btnDBRestore.Font"), System.Drawing.Font)
        Me.btnDBRestore.Image = CType(resources.GetObject("btnDBRestore.Image"), System.Drawing.Image)
        Me.btnDBRestore.ImageAlign = CType(resources.GetObject("btnDBRestore.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDBRestore.ImageIndex = CType(resources.GetObject("btnDBRestore.ImageIndex"), Integer)
        Me.btnDBRestore.ImeMode = CType(resources.GetObject("btnDBRestore.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDBRestore.Location = CType(resources.GetObject("btnDBRestore.Location"), System.Drawing.Point)
        Me.btnDBRestore.Name = "btnDBRestore"
        Me.btnDBRestore.RightToLeft = CType(resources.GetObject("btnDBRestore.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDBRestore.Size = CType(resources.GetObject("btnDBRestore.Size"), System.Drawing.Size)
        Me.btnDBRestore.TabIndex = CType(resources.GetObject("btnDBRestore.TabIndex"), Integer)
        Me.btnDBRestore.Text = resources.GetString("btnDBRestore.Text")
        Me.btnDBRestore.TextAlign = CType(resources.GetObject("btnDBRestore.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDBRestore.Visible = CType(resources.GetObject("btnDBRestore.Visible"), Boolean)
        '
        'btnClose
        '
        Me.btnClose.AccessibleDescription = resources.GetString("btnClose.AccessibleDescription")
        Me.btnClose.AccessibleName = resources.GetString("btnClose.AccessibleName")
        Me.btnClose.Anchor = CType(resources.GetObject("btnClose.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.Dock = CType(resources.GetObject("btnClose.Dock"), System.Windows.Forms.DockStyle)
        Me.btnClose.Enabled = CType(resources.GetObject("btnClose.Enabled"), Boolean)
        Me.btnClose.FlatStyle = CType(resources.GetObject("btnClose.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnClose.Font = CType(resources.GetObject("btnClose.Font"), System.Drawing.Font)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = CType(resources.GetObject("btnClose.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.ImageIndex = CType(resources.GetObject("btnClose.ImageIndex"), Integer)
        Me.btnClose.ImeMode = CType(resources.GetObject("btnClose.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnClose.Location = CType(resources.GetObject("btnClose.Location"), System.Drawing.Point)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = CType(resources.GetObject("btnClose.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnClose.Size = CType(resources.GetObject("btnClose.Size"), System.Drawing.Size)
        Me.btnClose.TabIndex = CType(resources.GetObject("btnClose.TabIndex"), Integer)
        Me.btnClose.Text = resources.GetString("btnClose.Text")
        Me.btnClose.TextAlign = CType(resources.GetObject("btnClose.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnClose.Visible = CType(resources.GetObject("btnClose.Visible"), Boolean)
        '
        'txtDbName
        '
        Me.txtDbName.AccessibleDescription = resources.GetString("txtDbName.AccessibleDescription")
        Me.txtDbName.AccessibleName = resources.GetString("txtDbName.AccessibleName")
        Me.txtDbName.Anchor = CType(resources.GetObject("txtDbName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDbName.AutoSize = CType(resources.GetObject("txtDbName.AutoSize"), Boolean)
        Me.txtDbName.BackgroundImage = CType(resources.GetObject("txtDbName.BackgroundImage"), System.Drawing.Image)
        Me.txtDbName.Dock = CType(resources.GetObject("txtDbName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDbName.Enabled = CType(resources.GetObject("txtDbName.Enabled"), Boolean)
        Me.txtDbName.Font = CType(resources.GetObject("txtDbName.Font"), System.Drawing.Font)
        Me.txtDbName.ImeMode = CType(resources.GetObject("txtDbName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDbName.Location = CType(resources.GetObject("txtDbName.Location"), System.Drawing.Point)
        Me.txtDbName.MaxLength = CType(resources.GetObject("txtDbName.MaxLength"), Integer)
        Me.txtDbName.Multiline = CType(resources.GetObject("txtDbName.Multiline"), Boolean)
        Me.txtDbName.Name = "txtDbName"
        Me.txtDbName.PasswordChar = CType(resources.GetObject("txtDbName.PasswordChar"), Char)
        Me.txtDbName.RightToLeft = CType(resources.GetObject("txtDbName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDbName.ScrollBars = CType(resources.GetObject("txtDbName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtDbName.Size = CType(resources.GetObject("txtDbName.Size"), System.Drawing.Size)
        Me.txtDbName.TabIndex = CType(resources.GetObject("txtDbName.TabIndex"), Integer)
        Me.txtDbName.Text = resources.GetString("txtDbName.Text")
        Me.txtDbName.TextAlign = CType(resources.GetObject("txtDbName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtDbName.Visible = CType(resources.GetObject("txtDbName.Visible"), Boolean)
        Me.txtDbName.WordWrap = CType(resources.GetObject("txtDbName.WordWrap"), Boolean)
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
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = resources.GetString("OpenFileDialog1.Filter")
        Me.OpenFileDialog1.Title = resources.GetString("OpenFileDialog1.Title")
        '
        'txtDataFileName
        '
        Me.txtDataFileName.AccessibleDescription = resources.GetString("txtDataFileName.AccessibleDescription")
        Me.txtDataFileName.AccessibleName = resources.GetString("txtDataFileName.AccessibleName")
        Me.txtDataFileName.Anchor = CType(resources.GetObject("txtDataFileName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDataFileName.AutoSize = CType(resources.GetObject("txtDataFileName.AutoSize"), Boolean)
        Me.txtDataFileName.BackgroundImage = CType(resources.GetObject("txtDataFileName.BackgroundImage"), System.Drawing.Image)
        Me.txtDataFileName.Dock = CType(resources.GetObject("txtDataFileName.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDataFileName.Enabled = CType(resources.GetObject("txtDataFileName.Enabled"), Boolean)
        Me.txtDataFileName.Font = CType(resources.GetObject("txtDataFileName.Font"), System.Drawing.Font)
        Me.txtDataFileName.ImeMode = CType(resources.GetObject("txtDataFileName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDataFileName.Location = CType(resources.GetObject("txtDataFileName.Location"), System.Drawing.Point)
        Me.txtDataFileName.MaxLength = CType(resources.GetObject("txtDataFileName.MaxLength"), Integer)
        Me.txtDataFileName.Multiline = CType(resources.GetObject("txtDataFileName.Multiline"), Boolean)
        Me.txtDataFileName.Name = "txtDataFileName"
        Me.txtDataFileName.PasswordChar = CType(resources.GetObject("txtDataFileName.PasswordChar"), Char)
        Me.txtDataFileName.RightToLeft = CType(resources.GetObject("txtDataFileName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDataFileName.ScrollBars = CType(resources.GetObject("txtDataFileName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtDataFileName.Size = CType(resources.GetObject("txtDataFileName.Size"), System.Drawing.Size)
        Me.txtDataFileName.TabIndex = CType(resources.GetObject("txtDataFileName.TabIndex"), Integer)
        Me.txtDataFileName.Text = resources.GetString("txtDataFileName.Text")
        Me.txtDataFileName.TextAlign = CType(resources.GetObject("txtDataFileName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtDataFileName.Visible = CType(resources.GetObject("txtDataFileName.Visible"), Boolean)
        Me.txtDataFileName.WordWrap = CType(resources.GetObject("txtDataFileName.WordWrap"), Boolean)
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
        'frmDBBackupRest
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
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDataFileName)
        Me.Controls.Add(Me.txtDbName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDBRestore)
        Me.Controls.Add(Me.btnDBBackup)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmDBBackupRest"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class
