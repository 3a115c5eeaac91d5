Partial Class dfrmTaskList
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

    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbof_Door As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbof_DoorControl As System.Windows.Forms.ComboBox
    Friend WithEvents chkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSunday As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtf_Notes As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmTaskList))
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbof_Door = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpTime = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbof_DoorControl = New System.Windows.Forms.ComboBox
        Me.chkMonday = New System.Windows.Forms.CheckBox
        Me.chkTuesday = New System.Windows.Forms.CheckBox
        Me.chkWednesday = New System.Windows.Forms.CheckBox
        Me.chkThursday = New System.Windows.Forms.CheckBox
        Me.chkFriday = New System.Windows.Forms.CheckBox
        Me.chkSaturday = New System.Windows.Forms.CheckBox
        Me.chkSunday = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtf_Notes = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'C1TDBMain
        '
        resources.ApplyResources(Me.C1TDBMain, "C1TDBMain")
        Me.C1TDBMain.Name = "C1TDBMain"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cbof_Door
        '
        resources.ApplyResources(Me.cbof_Door, "cbof_Door")
        Me.cbof_Door.Name = "cbof_Door"
        Me.cbof_Door.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'dtpTime
        '
        resources.ApplyResources(Me.dtpTime, "dtpTime")
        Me.dtpTime.Name = "dtpTime"
        Me.dtpTime.CustomFormat = "HH:mm:ss"
        Me.dtpTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTime.ShowUpDown = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cbof_DoorControl
        '
        resources.ApplyResources(Me.cbof_DoorControl, "cbof_DoorControl")
        Me.cbof_DoorControl.Name = "cbof_DoorControl"
        Me.cbof_DoorControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'chkMonday
        '
        resources.ApplyResources(Me.chkMonday, "chkMonday")
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Checked = True
        '
        'chkTuesday
        '
        resources.ApplyResources(Me.chkTuesday, "chkTuesday")
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Checked = True
        '
        'chkWednesday
        '
        resources.ApplyResources(Me.chkWednesday, "chkWednesday")
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Checked = True
        '
        'chkThursday
        '
        resources.ApplyResources(Me.chkThursday, "chkThursday")
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Checked = True
        '
        'chkFriday
        '
        resources.ApplyResources(Me.chkFriday, "chkFriday")
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Checked = True
        '
        'chkSaturday
        '
        resources.ApplyResources(Me.chkSaturday, "chkSaturday")
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Checked = True
        '
        'chkSunday
        '
        resources.ApplyResources(Me.chkSunday, "chkSunday")
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Checked = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtf_Notes
        '
        resources.ApplyResources(Me.txtf_Notes, "txtf_Notes")
        Me.txtf_Notes.Name = "txtf_Notes"
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Name = "btnExit"
        '
        'dfrmTaskList
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtf_Notes)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkSunday)
        Me.Controls.Add(Me.chkSaturday)
        Me.Controls.Add(Me.chkFriday)
        Me.Controls.Add(Me.chkThursday)
        Me.Controls.Add(Me.chkWednesday)
        Me.Controls.Add(Me.chkTuesday)
        Me.Controls.Add(Me.chkMonday)
        Me.Controls.Add(Me.cbof_DoorControl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpTime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbof_Door)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1TDBMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnExit
        Me.Name = "dfrmTaskList"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
