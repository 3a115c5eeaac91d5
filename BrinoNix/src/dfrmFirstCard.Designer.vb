Partial Class dfrmFirstCard
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents grpOption As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboBeginControl As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboEndControl As System.Windows.Forms.ComboBox
    Friend WithEvents chkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSunday As System.Windows.Forms.CheckBox
    Friend WithEvents grpUsers As System.Windows.Forms.GroupBox
    Friend WithEvents lstUsers As System.Windows.Forms.ListBox
    Friend WithEvents btnSelectUsers As System.Windows.Forms.Button
    Friend WithEvents btnDeleteUser As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAllUsers As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmFirstCard))
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.grpOption = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpBegin = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboBeginControl = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboEndControl = New System.Windows.Forms.ComboBox
        Me.chkMonday = New System.Windows.Forms.CheckBox
        Me.chkTuesday = New System.Windows.Forms.CheckBox
        Me.chkWednesday = New System.Windows.Forms.CheckBox
        Me.chkThursday = New System.Windows.Forms.CheckBox
        Me.chkFriday = New System.Windows.Forms.CheckBox
        Me.chkSaturday = New System.Windows.Forms.CheckBox
        Me.chkSunday = New System.Windows.Forms.CheckBox
        Me.grpUsers = New System.Windows.Forms.GroupBox
        Me.lstUsers = New System.Windows.Forms.ListBox
        Me.btnSelectUsers = New System.Windows.Forms.Button
        Me.btnDeleteUser = New System.Windows.Forms.Button
        Me.btnDeleteAllUsers = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpOption.SuspendLayout()
        Me.grpUsers.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkActive
        '
        resources.ApplyResources(Me.chkActive, "chkActive")
        Me.chkActive.Name = "chkActive"
        '
        'grpOption
        '
        Me.grpOption.Controls.Add(Me.chkSunday)
        Me.grpOption.Controls.Add(Me.chkSaturday)
        Me.grpOption.Controls.Add(Me.chkFriday)
        Me.grpOption.Controls.Add(Me.chkThursday)
        Me.grpOption.Controls.Add(Me.chkWednesday)
        Me.grpOption.Controls.Add(Me.chkTuesday)
        Me.grpOption.Controls.Add(Me.chkMonday)
        Me.grpOption.Controls.Add(Me.cboEndControl)
        Me.grpOption.Controls.Add(Me.Label4)
        Me.grpOption.Controls.Add(Me.dtpEnd)
        Me.grpOption.Controls.Add(Me.Label3)
        Me.grpOption.Controls.Add(Me.cboBeginControl)
        Me.grpOption.Controls.Add(Me.Label2)
        Me.grpOption.Controls.Add(Me.dtpBegin)
        Me.grpOption.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.grpOption, "grpOption")
        Me.grpOption.Name = "grpOption"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'dtpBegin
        '
        resources.ApplyResources(Me.dtpBegin, "dtpBegin")
        Me.dtpBegin.Name = "dtpBegin"
        Me.dtpBegin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBegin.CustomFormat = "HH:mm"
        Me.dtpBegin.ShowUpDown = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cboBeginControl
        '
        resources.ApplyResources(Me.cboBeginControl, "cboBeginControl")
        Me.cboBeginControl.Name = "cboBeginControl"
        Me.cboBeginControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'dtpEnd
        '
        resources.ApplyResources(Me.dtpEnd, "dtpEnd")
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd.CustomFormat = "HH:mm"
        Me.dtpEnd.ShowUpDown = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cboEndControl
        '
        resources.ApplyResources(Me.cboEndControl, "cboEndControl")
        Me.cboEndControl.Name = "cboEndControl"
        Me.cboEndControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'chkMonday
        '
        resources.ApplyResources(Me.chkMonday, "chkMonday")
        Me.chkMonday.Name = "chkMonday"
        '
        'chkTuesday
        '
        resources.ApplyResources(Me.chkTuesday, "chkTuesday")
        Me.chkTuesday.Name = "chkTuesday"
        '
        'chkWednesday
        '
        resources.ApplyResources(Me.chkWednesday, "chkWednesday")
        Me.chkWednesday.Name = "chkWednesday"
        '
        'chkThursday
        '
        resources.ApplyResources(Me.chkThursday, "chkThursday")
        Me.chkThursday.Name = "chkThursday"
        '
        'chkFriday
        '
        resources.ApplyResources(Me.chkFriday, "chkFriday")
        Me.chkFriday.Name = "chkFriday"
        '
        'chkSaturday
        '
        resources.ApplyResources(Me.chkSaturday, "chkSaturday")
        Me.chkSaturday.Name = "chkSaturday"
        '
        'chkSunday
        '
        resources.ApplyResources(Me.chkSunday, "chkSunday")
        Me.chkSunday.Name = "chkSunday"
        '
        'grpUsers
        '
        Me.grpUsers.Controls.Add(Me.btnDeleteAllUsers)
        Me.grpUsers.Controls.Add(Me.btnDeleteUser)
        Me.grpUsers.Controls.Add(Me.btnSelectUsers)
        Me.grpUsers.Controls.Add(Me.lstUsers)
        resources.ApplyResources(Me.grpUsers, "grpUsers")
        Me.grpUsers.Name = "grpUsers"
        '
        'lstUsers
        '
        resources.ApplyResources(Me.lstUsers, "lstUsers")
        Me.lstUsers.Name = "lstUsers"
        '
        'btnSelectUsers
        '
        resources.ApplyResources(Me.btnSelectUsers, "btnSelectUsers")
        Me.btnSelectUsers.Name = "btnSelectUsers"
        '
        'btnDeleteUser
        '
        resources.ApplyResources(Me.btnDeleteUser, "btnDeleteUser")
        Me.btnDeleteUser.Name = "btnDeleteUser"
        '
        'btnDeleteAllUsers
        '
        resources.ApplyResources(Me.btnDeleteAllUsers, "btnDeleteAllUsers")
        Me.btnDeleteAllUsers.Name = "btnDeleteAllUsers"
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
        'dfrmFirstCard
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpUsers)
        Me.Controls.Add(Me.grpOption)
        Me.Controls.Add(Me.chkActive)
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "dfrmFirstCard"
        Me.grpOption.ResumeLayout(False)
        Me.grpUsers.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
