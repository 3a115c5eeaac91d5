Partial Class dfrmShiftRule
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
    Friend WithEvents nudLateTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudLeaveTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudOvertimeTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudAheadMinutesOnDutyFirst As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudAheadMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudDelayMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudOvertimeMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmShiftRule))
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudLateTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudLeaveTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nudOvertimeTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudAheadMinutesOnDutyFirst = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudAheadMinutes = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.nudDelayMinutes = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.nudOvertimeMinutes = New System.Windows.Forms.NumericUpDown
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'nudLateTimeout
        '
        resources.ApplyResources(Me.nudLateTimeout, "nudLateTimeout")
        Me.nudLateTimeout.Name = "nudLateTimeout"
        Me.nudLateTimeout.Maximum = New Decimal(1440)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'nudLeaveTimeout
        '
        resources.ApplyResources(Me.nudLeaveTimeout, "nudLeaveTimeout")
        Me.nudLeaveTimeout.Name = "nudLeaveTimeout"
        Me.nudLeaveTimeout.Maximum = New Decimal(1440)
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'nudOvertimeTimeout
        '
        resources.ApplyResources(Me.nudOvertimeTimeout, "nudOvertimeTimeout")
        Me.nudOvertimeTimeout.Name = "nudOvertimeTimeout"
        Me.nudOvertimeTimeout.Maximum = New Decimal(1440)
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'nudAheadMinutesOnDutyFirst
        '
        resources.ApplyResources(Me.nudAheadMinutesOnDutyFirst, "nudAheadMinutesOnDutyFirst")
        Me.nudAheadMinutesOnDutyFirst.Name = "nudAheadMinutesOnDutyFirst"
        Me.nudAheadMinutesOnDutyFirst.Maximum = New Decimal(1440)
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'nudAheadMinutes
        '
        resources.ApplyResources(Me.nudAheadMinutes, "nudAheadMinutes")
        Me.nudAheadMinutes.Name = "nudAheadMinutes"
        Me.nudAheadMinutes.Maximum = New Decimal(1440)
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'nudDelayMinutes
        '
        resources.ApplyResources(Me.nudDelayMinutes, "nudDelayMinutes")
        Me.nudDelayMinutes.Name = "nudDelayMinutes"
        Me.nudDelayMinutes.Maximum = New Decimal(1440)
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'nudOvertimeMinutes
        '
        resources.ApplyResources(Me.nudOvertimeMinutes, "nudOvertimeMinutes")
        Me.nudOvertimeMinutes.Name = "nudOvertimeMinutes"
        Me.nudOvertimeMinutes.Maximum = New Decimal(1440)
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
        'dfrmShiftRule
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.nudOvertimeMinutes)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.nudDelayMinutes)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.nudAheadMinutes)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nudAheadMinutesOnDutyFirst)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nudOvertimeTimeout)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nudLeaveTimeout)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudLateTimeout)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Name = "dfrmShiftRule"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
