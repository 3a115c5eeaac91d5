Partial Class dfrmShiftSet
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
    Friend WithEvents nudShiftID As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtf_ShiftName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboReadTimes As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDuty1 As System.Windows.Forms.Label
    Friend WithEvents dtpOnDuty1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOffDuty1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDuty2 As System.Windows.Forms.Label
    Friend WithEvents dtpOnDuty2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOffDuty2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDuty3 As System.Windows.Forms.Label
    Friend WithEvents dtpOnDuty3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOffDuty3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDuty4 As System.Windows.Forms.Label
    Friend WithEvents dtpOnDuty4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOffDuty4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkOvertimeShift As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtf_Notes As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmShiftSet))
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudShiftID = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtf_ShiftName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboReadTimes = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblDuty1 = New System.Windows.Forms.Label
        Me.dtpOnDuty1 = New System.Windows.Forms.DateTimePicker
        Me.dtpOffDuty1 = New System.Windows.Forms.DateTimePicker
        Me.lblDuty2 = New System.Windows.Forms.Label
        Me.dtpOnDuty2 = New System.Windows.Forms.DateTimePicker
        Me.dtpOffDuty2 = New System.Windows.Forms.DateTimePicker
        Me.lblDuty3 = New System.Windows.Forms.Label
        Me.dtpOnDuty3 = New System.Windows.Forms.DateTimePicker
        Me.dtpOffDuty3 = New System.Windows.Forms.DateTimePicker
        Me.lblDuty4 = New System.Windows.Forms.Label
        Me.dtpOnDuty4 = New System.Windows.Forms.DateTimePicker
        Me.dtpOffDuty4 = New System.Windows.Forms.DateTimePicker
        Me.chkOvertimeShift = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtf_Notes = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'nudShiftID
        '
        resources.ApplyResources(Me.nudShiftID, "nudShiftID")
        Me.nudShiftID.Name = "nudShiftID"
        Me.nudShiftID.Minimum = New Decimal(1)
        Me.nudShiftID.Maximum = New Decimal(254)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtf_ShiftName
        '
        resources.ApplyResources(Me.txtf_ShiftName, "txtf_ShiftName")
        Me.txtf_ShiftName.Name = "txtf_ShiftName"
        Me.txtf_ShiftName.MaxLength = 50
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cboReadTimes
        '
        resources.ApplyResources(Me.cboReadTimes, "cboReadTimes")
        Me.cboReadTimes.Name = "cboReadTimes"
        Me.cboReadTimes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblDuty1
        '
        resources.ApplyResources(Me.lblDuty1, "lblDuty1")
        Me.lblDuty1.Name = "lblDuty1"
        '
        'dtpOnDuty1
        '
        resources.ApplyResources(Me.dtpOnDuty1, "dtpOnDuty1")
        Me.dtpOnDuty1.Name = "dtpOnDuty1"
        Me.dtpOnDuty1.CustomFormat = "HH:mm"
        Me.dtpOnDuty1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOnDuty1.ShowUpDown = True
        '
        'dtpOffDuty1
        '
        resources.ApplyResources(Me.dtpOffDuty1, "dtpOffDuty1")
        Me.dtpOffDuty1.Name = "dtpOffDuty1"
        Me.dtpOffDuty1.CustomFormat = "HH:mm"
        Me.dtpOffDuty1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOffDuty1.ShowUpDown = True
        '
        'lblDuty2
        '
        resources.ApplyResources(Me.lblDuty2, "lblDuty2")
        Me.lblDuty2.Name = "lblDuty2"
        '
        'dtpOnDuty2
        '
        resources.ApplyResources(Me.dtpOnDuty2, "dtpOnDuty2")
        Me.dtpOnDuty2.Name = "dtpOnDuty2"
        Me.dtpOnDuty2.CustomFormat = "HH:mm"
        Me.dtpOnDuty2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOnDuty2.ShowUpDown = True
        '
        'dtpOffDuty2
        '
        resources.ApplyResources(Me.dtpOffDuty2, "dtpOffDuty2")
        Me.dtpOffDuty2.Name = "dtpOffDuty2"
        Me.dtpOffDuty2.CustomFormat = "HH:mm"
        Me.dtpOffDuty2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOffDuty2.ShowUpDown = True
        '
        'lblDuty3
        '
        resources.ApplyResources(Me.lblDuty3, "lblDuty3")
        Me.lblDuty3.Name = "lblDuty3"
        '
        'dtpOnDuty3
        '
        resources.ApplyResources(Me.dtpOnDuty3, "dtpOnDuty3")
        Me.dtpOnDuty3.Name = "dtpOnDuty3"
        Me.dtpOnDuty3.CustomFormat = "HH:mm"
        Me.dtpOnDuty3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOnDuty3.ShowUpDown = True
        '
        'dtpOffDuty3
        '
        resources.ApplyResources(Me.dtpOffDuty3, "dtpOffDuty3")
        Me.dtpOffDuty3.Name = "dtpOffDuty3"
        Me.dtpOffDuty3.CustomFormat = "HH:mm"
        Me.dtpOffDuty3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOffDuty3.ShowUpDown = True
        '
        'lblDuty4
        '
        resources.ApplyResources(Me.lblDuty4, "lblDuty4")
        Me.lblDuty4.Name = "lblDuty4"
        '
        'dtpOnDuty4
        '
        resources.ApplyResources(Me.dtpOnDuty4, "dtpOnDuty4")
        Me.dtpOnDuty4.Name = "dtpOnDuty4"
        Me.dtpOnDuty4.CustomFormat = "HH:mm"
        Me.dtpOnDuty4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOnDuty4.ShowUpDown = True
        '
        'dtpOffDuty4
        '
        resources.ApplyResources(Me.dtpOffDuty4, "dtpOffDuty4")
        Me.dtpOffDuty4.Name = "dtpOffDuty4"
        Me.dtpOffDuty4.CustomFormat = "HH:mm"
        Me.dtpOffDuty4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOffDuty4.ShowUpDown = True
        '
        'chkOvertimeShift
        '
        resources.ApplyResources(Me.chkOvertimeShift, "chkOvertimeShift")
        Me.chkOvertimeShift.Name = "chkOvertimeShift"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtf_Notes
        '
        resources.ApplyResources(Me.txtf_Notes, "txtf_Notes")
        Me.txtf_Notes.Name = "txtf_Notes"
        Me.txtf_Notes.Multiline = True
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
        'dfrmShiftSet
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtf_Notes)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkOvertimeShift)
        Me.Controls.Add(Me.dtpOffDuty4)
        Me.Controls.Add(Me.dtpOnDuty4)
        Me.Controls.Add(Me.lblDuty4)
        Me.Controls.Add(Me.dtpOffDuty3)
        Me.Controls.Add(Me.dtpOnDuty3)
        Me.Controls.Add(Me.lblDuty3)
        Me.Controls.Add(Me.dtpOffDuty2)
        Me.Controls.Add(Me.dtpOnDuty2)
        Me.Controls.Add(Me.lblDuty2)
        Me.Controls.Add(Me.dtpOffDuty1)
        Me.Controls.Add(Me.dtpOnDuty1)
        Me.Controls.Add(Me.lblDuty1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboReadTimes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtf_ShiftName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudShiftID)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Name = "dfrmShiftSet"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
