Partial Class dfrmNetControllerConfig
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents C1TDBMain As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnIPConfigure As System.Windows.Forms.Button
    Friend WithEvents btnAddToSystem As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmNetControllerConfig))
        Me.C1TDBMain = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnIPConfigure = New System.Windows.Forms.Button
        Me.btnAddToSystem = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1TDBMain
        '
        resources.ApplyResources(Me.C1TDBMain, "C1TDBMain")
        Me.C1TDBMain.Name = "C1TDBMain"
        '
        'lblInfo
        '
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.Name = "lblInfo"
        '
        'btnSearch
        '
        resources.ApplyResources(Me.btnSearch, "btnSearch")
        Me.btnSearch.Name = "btnSearch"
        '
        'btnIPConfigure
        '
        resources.ApplyResources(Me.btnIPConfigure, "btnIPConfigure")
        Me.btnIPConfigure.Name = "btnIPConfigure"
        '
        'btnAddToSystem
        '
        resources.ApplyResources(Me.btnAddToSystem, "btnAddToSystem")
        Me.btnAddToSystem.Name = "btnAddToSystem"
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Name = "btnExit"
        '
        'dfrmNetControllerConfig
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAddToSystem)
        Me.Controls.Add(Me.btnIPConfigure)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.C1TDBMain)
        Me.CancelButton = Me.btnExit
        Me.MinimizeBox = False
        Me.Name = "dfrmNetControllerConfig"
        CType(Me.C1TDBMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
