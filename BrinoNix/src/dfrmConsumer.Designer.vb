Partial Class dfrmConsumer
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtf_ConsumerNO As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtf_ConsumerName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtf_WorkNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtf_CardNO As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbof_Group As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkAttendEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoorEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtf_Note As System.Windows.Forms.TextBox
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents btnSelectPhoto As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmConsumer))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtf_ConsumerNO = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtf_ConsumerName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtf_WorkNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtf_CardNO = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbof_Group = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpBegin = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.chkAttendEnabled = New System.Windows.Forms.CheckBox
        Me.chkDoorEnabled = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtf_Note = New System.Windows.Forms.TextBox
        Me.picPhoto = New System.Windows.Forms.PictureBox
        Me.btnSelectPhoto = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtf_ConsumerNO
        '
        resources.ApplyResources(Me.txtf_ConsumerNO, "txtf_ConsumerNO")
        Me.txtf_ConsumerNO.Name = "txtf_ConsumerNO"
        Me.txtf_ConsumerNO.MaxLength = 10
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtf_ConsumerName
        '
        resources.ApplyResources(Me.txtf_ConsumerName, "txtf_ConsumerName")
        Me.txtf_ConsumerName.Name = "txtf_ConsumerName"
        Me.txtf_ConsumerName.MaxLength = 50
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtf_WorkNo
        '
        resources.ApplyResources(Me.txtf_WorkNo, "txtf_WorkNo")
        Me.txtf_WorkNo.Name = "txtf_WorkNo"
        Me.txtf_WorkNo.MaxLength = 50
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtf_CardNO
        '
        resources.ApplyResources(Me.txtf_CardNO, "txtf_CardNO")
        Me.txtf_CardNO.Name = "txtf_CardNO"
        Me.txtf_CardNO.MaxLength = 10
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cbof_Group
        '
        resources.ApplyResources(Me.cbof_Group, "cbof_Group")
        Me.cbof_Group.Name = "cbof_Group"
        Me.cbof_Group.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'dtpBegin
        '
        resources.ApplyResources(Me.dtpBegin, "dtpBegin")
        Me.dtpBegin.Name = "dtpBegin"
        Me.dtpBegin.CustomFormat = "yyyy-MM-dd"
        Me.dtpBegin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'dtpEnd
        '
        resources.ApplyResources(Me.dtpEnd, "dtpEnd")
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.CustomFormat = "yyyy-MM-dd"
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'chkAttendEnabled
        '
        resources.ApplyResources(Me.chkAttendEnabled, "chkAttendEnabled")
        Me.chkAttendEnabled.Name = "chkAttendEnabled"
        Me.chkAttendEnabled.Checked = True
        '
        'chkDoorEnabled
        '
        resources.ApplyResources(Me.chkDoorEnabled, "chkDoorEnabled")
        Me.chkDoorEnabled.Name = "chkDoorEnabled"
        Me.chkDoorEnabled.Checked = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtf_Note
        '
        resources.ApplyResources(Me.txtf_Note, "txtf_Note")
        Me.txtf_Note.Name = "txtf_Note"
        Me.txtf_Note.Multiline = True
        '
        'picPhoto
        '
        resources.ApplyResources(Me.picPhoto, "picPhoto")
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'btnSelectPhoto
        '
        resources.ApplyResources(Me.btnSelectPhoto, "btnSelectPhoto")
        Me.btnSelectPhoto.Name = "btnSelectPhoto"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        '
        'OpenFileDialog1
        '
        '
        'dfrmConsumer
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnSelectPhoto)
        Me.Controls.Add(Me.picPhoto)
        Me.Controls.Add(Me.txtf_Note)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chkDoorEnabled)
        Me.Controls.Add(Me.chkAttendEnabled)
        Me.Controls.Add(Me.dtpEnd)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtpBegin)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbof_Group)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtf_CardNO)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtf_WorkNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtf_ConsumerName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtf_ConsumerNO)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Name = "dfrmConsumer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
