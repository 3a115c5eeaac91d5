Partial Class frmCreateDatabase
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    'Form 重写 Dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lstDatabases As System.Windows.Forms.ListView
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents btnCreateDefaultDB As System.Windows.Forms.Button
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改。 
    '不要使用代码编辑器修改。
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.lstDatabases = New System.Windows.Forms.ListView()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.btnCreateDefaultDB = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Databases:"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(280, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(160, 24)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Show Server Events"
        '
        'lstDatabases
        '
        Me.lstDatabases.Location = New System.Drawing.Point(8, 32)
        Me.lstDatabases.Name = "lstDatabases"
        Me.lstDatabases.Size = New System.Drawing.Size(472, 168)
        Me.lstDatabases.TabIndex = 2
        Me.lstDatabases.View = System.Windows.Forms.View.Details
        '
        'btnCreate
        '
        Me.btnCreate.Location = New System.Drawing.Point(368, 224)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.TabIndex = 3
        Me.btnCreate.Text = "Create"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(368, 264)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "Delete"
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(72, 264)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.TabIndex = 5
        Me.btnTest.Text = "Test"
        '
        'btnCreateDefaultDB
        '
        Me.btnCreateDefaultDB.Location = New System.Drawing.Point(8, 216)
        Me.btnCreateDefaultDB.Name = "btnCreateDefaultDB"
        Me.btnCreateDefaultDB.Size = New System.Drawing.Size(120, 23)
        Me.btnCreateDefaultDB.TabIndex = 6
        Me.btnCreateDefaultDB.Text = "Create DefaultDB"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(264, 224)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.Text = "Refresh"
        '
        'frmCreateDatabase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(488, 325)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnCreateDefaultDB)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.lstDatabases)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmCreateDatabase"
        Me.Text = "frmCreateDatabase"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
