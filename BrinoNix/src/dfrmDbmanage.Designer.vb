Partial Class dfrmDbmanage
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdClearCards As System.Windows.Forms.Button
    Friend WithEvents cmdClearConsumers As System.Windows.Forms.Button
    Friend WithEvents cmdClearPrivilege As System.Windows.Forms.Button
    Friend WithEvents cmdCardRecords As System.Windows.Forms.Button
    Friend WithEvents cmdClearControlSegs As System.Windows.Forms.Button
    Friend WithEvents cmdClearControllers As System.Windows.Forms.Button
    Friend WithEvents cmdClearDoors As System.Windows.Forms.Button
    Friend WithEvents cmdClearReaders As System.Windows.Forms.Button
    Friend WithEvents cmdClearCommReceiveBackup As System.Windows.Forms.Button
    Friend WithEvents cmdCompactDatabase As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRestoreDefault As System.Windows.Forms.Button
    Friend WithEvents grpSet As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents chkCard As System.Windows.Forms.CheckBox
    Friend WithEvents chkPersonnel As System.Windows.Forms.CheckBox
    Friend WithEvents chkAccessPrivilege As System.Windows.Forms.CheckBox
    Friend WithEvents chkCardRecords As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttendanceData As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttendanceStat As System.Windows.Forms.CheckBox
    Friend WithEvents chkController As System.Windows.Forms.CheckBox
    Friend WithEvents chkTimeProfile As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoor As System.Windows.Forms.CheckBox
    Friend WithEvents chkReader As System.Windows.Forms.CheckBox
    Friend WithEvents chkSendBuffer As System.Windows.Forms.CheckBox
    Friend WithEvents chkReceiveBuffer As System.Windows.Forms.CheckBox
    Friend WithEvents chkSignIn As System.Windows.Forms.CheckBox
    Friend WithEvents chkLeaveBusinessTrip As System.Windows.Forms.CheckBox
    Friend WithEvents chkLog As System.Windows.Forms.CheckBox
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkTaskList As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpenDoorPassword As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttendanceParam As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttReportPrintOption As System.Windows.Forms.CheckBox
    Friend WithEvents chkLeave As System.Windows.Forms.CheckBox
    Friend WithEvents chkHolidayType As System.Windows.Forms.CheckBox
    Friend WithEvents chkCommParam As System.Windows.Forms.CheckBox
    Friend WithEvents chkExtensiveFunction As System.Windows.Forms.CheckBox
    Friend WithEvents chkOperator As System.Windows.Forms.CheckBox
End Class
