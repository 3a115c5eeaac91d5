Partial Class dfrmLogQuery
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
    Friend WithEvents dtpBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnExit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmLogQuery))
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpBegin = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.btnQuery = New System.Windows.Forms.Button
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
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
        Me.dtpBegin.CustomFormat = "yyyy-MM-dd"
        Me.dtpBegin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'dtpEnd
        '
        resources.ApplyResources(Me.dtpEnd, "dtpEnd")
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.CustomFormat = "yyyy-MM-dd"
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'btnQuery
        '
        resources.ApplyResources(Me.btnQuery, "btnQuery")
        Me.btnQuery.Name = "btnQuery"
        '
        'C1TDBMain
        '
        resources.ApplyResources(Me.C1TDBMain, "C1TDBMain")
        Me.C1TDBMain.Name = "C1TDBMain"
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Name = "btnExit"
        '
        'dfrmLogQuery
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.C1TDBMain)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.dtpEnd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpBegin)
        Me.Controls.Add(Me.Label1)
        Me.CancelButton = Me.btnExit
        Me.MinimizeBox = False
        Me.Name = "dfrmLogQuery"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
