Partial Class dfrmMeetingSet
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
    Friend WithEvents txtf_MeetingNO As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtf_MeetingName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbof_MeetingAdr As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpMeetingDateTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpSignStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpSignEndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtf_Content As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtf_Notes As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstOptionalConsumers As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboMeetingIdentity As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSeat As System.Windows.Forms.TextBox
    Friend WithEvents btnAddConsumer As System.Windows.Forms.Button
    Friend WithEvents btnAddAllConsumers As System.Windows.Forms.Button
    Friend WithEvents btnDeleteConsumer As System.Windows.Forms.Button
    Friend WithEvents lstSelectedConsumers As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmMeetingSet))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtf_MeetingNO = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtf_MeetingName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbof_MeetingAdr = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpMeetingDateTime = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpSignStartTime = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpSignEndTime = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtf_Content = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtf_Notes = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstOptionalConsumers = New System.Windows.Forms.ListBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboMeetingIdentity = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtSeat = New System.Windows.Forms.TextBox
        Me.btnAddConsumer = New System.Windows.Forms.Button
        Me.btnAddAllConsumers = New System.Windows.Forms.Button
        Me.btnDeleteConsumer = New System.Windows.Forms.Button
        Me.lstSelectedConsumers = New System.Windows.Forms.ListBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtf_MeetingNO
        '
        resources.ApplyResources(Me.txtf_MeetingNO, "txtf_MeetingNO")
        Me.txtf_MeetingNO.Name = "txtf_MeetingNO"
        Me.txtf_MeetingNO.MaxLength = 15
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtf_MeetingName
        '
        resources.ApplyResources(Me.txtf_MeetingName, "txtf_MeetingName")
        Me.txtf_MeetingName.Name = "txtf_MeetingName"
        Me.txtf_MeetingName.MaxLength = 255
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cbof_MeetingAdr
        '
        resources.ApplyResources(Me.cbof_MeetingAdr, "cbof_MeetingAdr")
        Me.cbof_MeetingAdr.Name = "cbof_MeetingAdr"
        Me.cbof_MeetingAdr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'dtpMeetingDateTime
        '
        resources.ApplyResources(Me.dtpMeetingDateTime, "dtpMeetingDateTime")
        Me.dtpMeetingDateTime.Name = "dtpMeetingDateTime"
        Me.dtpMeetingDateTime.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.dtpMeetingDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'dtpSignStartTime
        '
        resources.ApplyResources(Me.dtpSignStartTime, "dtpSignStartTime")
        Me.dtpSignStartTime.Name = "dtpSignStartTime"
        Me.dtpSignStartTime.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.dtpSignStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'dtpSignEndTime
        '
        resources.ApplyResources(Me.dtpSignEndTime, "dtpSignEndTime")
        Me.dtpSignEndTime.Name = "dtpSignEndTime"
        Me.dtpSignEndTime.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.dtpSignEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtf_Content
        '
        resources.ApplyResources(Me.txtf_Content, "txtf_Content")
        Me.txtf_Content.Name = "txtf_Content"
        Me.txtf_Content.MaxLength = 255
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtf_Notes
        '
        resources.ApplyResources(Me.txtf_Notes, "txtf_Notes")
        Me.txtf_Notes.Name = "txtf_Notes"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'lstOptionalConsumers
        '
        resources.ApplyResources(Me.lstOptionalConsumers, "lstOptionalConsumers")
        Me.lstOptionalConsumers.Name = "lstOptionalConsumers"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'cboMeetingIdentity
        '
        resources.ApplyResources(Me.cboMeetingIdentity, "cboMeetingIdentity")
        Me.cboMeetingIdentity.Name = "cboMeetingIdentity"
        Me.cboMeetingIdentity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtSeat
        '
        resources.ApplyResources(Me.txtSeat, "txtSeat")
        Me.txtSeat.Name = "txtSeat"
        '
        'btnAddConsumer
        '
        resources.ApplyResources(Me.btnAddConsumer, "btnAddConsumer")
        Me.btnAddConsumer.Name = "btnAddConsumer"
        '
        'btnAddAllConsumers
        '
        resources.ApplyResources(Me.btnAddAllConsumers, "btnAddAllConsumers")
        Me.btnAddAllConsumers.Name = "btnAddAllConsumers"
        '
        'btnDeleteConsumer
        '
        resources.ApplyResources(Me.btnDeleteConsumer, "btnDeleteConsumer")
        Me.btnDeleteConsumer.Name = "btnDeleteConsumer"
        '
        'lstSelectedConsumers
        '
        resources.ApplyResources(Me.lstSelectedConsumers, "lstSelectedConsumers")
        Me.lstSelectedConsumers.Name = "lstSelectedConsumers"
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
        'dfrmMeetingSet
        '
        resources.ApplyResources(Me, "$this")
        Me.GroupBox1.Controls.Add(Me.lstSelectedConsumers)
        Me.GroupBox1.Controls.Add(Me.btnDeleteConsumer)
        Me.GroupBox1.Controls.Add(Me.btnAddAllConsumers)
        Me.GroupBox1.Controls.Add(Me.btnAddConsumer)
        Me.GroupBox1.Controls.Add(Me.txtSeat)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cboMeetingIdentity)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lstOptionalConsumers)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtf_Notes)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtf_Content)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtpSignEndTime)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtpSignStartTime)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpMeetingDateTime)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbof_MeetingAdr)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtf_MeetingName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtf_MeetingNO)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnCancel
        Me.Name = "dfrmMeetingSet"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
