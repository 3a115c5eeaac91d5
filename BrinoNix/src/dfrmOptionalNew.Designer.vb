Partial Public Class dfrmOptionalNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmOptionalNew))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSpecialSetup = New System.Windows.Forms.Button
        Me.tabOption = New System.Windows.Forms.TabControl
        Me.tabBasic = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkAccessControl = New System.Windows.Forms.CheckBox
        Me.chkAttendance = New System.Windows.Forms.CheckBox
        Me.chkShift = New System.Windows.Forms.CheckBox
        Me.chkPatrol = New System.Windows.Forms.CheckBox
        Me.chkConstMeal = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optOffice = New System.Windows.Forms.RadioButton
        Me.optHouse = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkAutoLoginOnly = New System.Windows.Forms.CheckBox
        Me.chkAutoLogin = New System.Windows.Forms.CheckBox
        Me.chkAutoLoginAndGet = New System.Windows.Forms.CheckBox
        Me.chkMinimized = New System.Windows.Forms.CheckBox
        Me.chkWatchingNewRecordBeeper = New System.Windows.Forms.CheckBox
        Me.chkCompact = New System.Windows.Forms.CheckBox
        Me.chkLngEnglish = New System.Windows.Forms.CheckBox
        Me.chkLngCHS = New System.Windows.Forms.CheckBox
        Me.chkLngCHT = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBackUpDir = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.dateBeginHMS1 = New C1.Win.C1Input.C1DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.dateEndHMS1 = New C1.Win.C1Input.C1DateEdit
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.tabOption.SuspendLayout()
        Me.tabBasic.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dateBeginHMS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateEndHMS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'btnSpecialSetup
        '
        resources.ApplyResources(Me.btnSpecialSetup, "btnSpecialSetup")
        Me.btnSpecialSetup.Name = "btnSpecialSetup"
        Me.btnSpecialSetup.Visible = False
        '
        'tabOption
        '
        resources.ApplyResources(Me.tabOption, "tabOption")
        Me.tabOption.Name = "tabOption"
        Me.tabOption.Controls.Add(Me.tabBasic)
        '
        'tabBasic
        '
        resources.ApplyResources(Me.tabBasic, "tabBasic")
        Me.tabBasic.Name = "tabBasic"
        Me.tabBasic.Controls.Add(Me.GroupBox1)
        Me.tabBasic.Controls.Add(Me.GroupBox2)
        Me.tabBasic.Controls.Add(Me.GroupBox3)
        Me.tabBasic.Controls.Add(Me.chkWatchingNewRecordBeeper)
        Me.tabBasic.Controls.Add(Me.chkCompact)
        Me.tabBasic.Controls.Add(Me.chkLngEnglish)
        Me.tabBasic.Controls.Add(Me.chkLngCHS)
        Me.tabBasic.Controls.Add(Me.chkLngCHT)
        Me.tabBasic.Controls.Add(Me.Label1)
        Me.tabBasic.Controls.Add(Me.txtBackUpDir)
        Me.tabBasic.Controls.Add(Me.btnBrowse)
        Me.tabBasic.Controls.Add(Me.Label2)
        Me.tabBasic.Controls.Add(Me.dateBeginHMS1)
        Me.tabBasic.Controls.Add(Me.Label5)
        Me.tabBasic.Controls.Add(Me.dateEndHMS1)
        Me.tabBasic.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Controls.Add(Me.chkAccessControl)
        Me.GroupBox1.Controls.Add(Me.chkAttendance)
        Me.GroupBox1.Controls.Add(Me.chkShift)
        Me.GroupBox1.Controls.Add(Me.chkPatrol)
        Me.GroupBox1.Controls.Add(Me.chkConstMeal)
        '
        'chkAccessControl
        '
        resources.ApplyResources(Me.chkAccessControl, "chkAccessControl")
        Me.chkAccessControl.Name = "chkAccessControl"
        '
        'chkAttendance
        '
        resources.ApplyResources(Me.chkAttendance, "chkAttendance")
        Me.chkAttendance.Name = "chkAttendance"
        '
        'chkShift
        '
        resources.ApplyResources(Me.chkShift, "chkShift")
        Me.chkShift.Name = "chkShift"
        '
        'chkPatrol
        '
        resources.ApplyResources(Me.chkPatrol, "chkPatrol")
        Me.chkPatrol.Name = "chkPatrol"
        '
        'chkConstMeal
        '
        resources.ApplyResources(Me.chkConstMeal, "chkConstMeal")
        Me.chkConstMeal.Name = "chkConstMeal"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Controls.Add(Me.optOffice)
        Me.GroupBox2.Controls.Add(Me.optHouse)
        '
        'optOffice
        '
        resources.ApplyResources(Me.optOffice, "optOffice")
        Me.optOffice.Name = "optOffice"
        Me.optOffice.Checked = True
        '
        'optHouse
        '
        resources.ApplyResources(Me.optHouse, "optHouse")
        Me.optHouse.Name = "optHouse"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Controls.Add(Me.chkAutoLoginOnly)
        Me.GroupBox3.Controls.Add(Me.chkAutoLogin)
        Me.GroupBox3.Controls.Add(Me.chkAutoLoginAndGet)
        Me.GroupBox3.Controls.Add(Me.chkMinimized)
        '
        'chkAutoLoginOnly
        '
        resources.ApplyResources(Me.chkAutoLoginOnly, "chkAutoLoginOnly")
        Me.chkAutoLoginOnly.Name = "chkAutoLoginOnly"
        '
        'chkAutoLogin
        '
        resources.ApplyResources(Me.chkAutoLogin, "chkAutoLogin")
        Me.chkAutoLogin.Name = "chkAutoLogin"
        '
        'chkAutoLoginAndGet
        '
        resources.ApplyResources(Me.chkAutoLoginAndGet, "chkAutoLoginAndGet")
        Me.chkAutoLoginAndGet.Name = "chkAutoLoginAndGet"
        '
        'chkMinimized
        '
        resources.ApplyResources(Me.chkMinimized, "chkMinimized")
        Me.chkMinimized.Name = "chkMinimized"
        '
        'chkWatchingNewRecordBeeper
        '
        resources.ApplyResources(Me.chkWatchingNewRecordBeeper, "chkWatchingNewRecordBeeper")
        Me.chkWatchingNewRecordBeeper.Name = "chkWatchingNewRecordBeeper"
        '
        'chkCompact
        '
        resources.ApplyResources(Me.chkCompact, "chkCompact")
        Me.chkCompact.Name = "chkCompact"
        '
        'chkLngEnglish
        '
        resources.ApplyResources(Me.chkLngEnglish, "chkLngEnglish")
        Me.chkLngEnglish.Name = "chkLngEnglish"
        '
        'chkLngCHS
        '
        resources.ApplyResources(Me.chkLngCHS, "chkLngCHS")
        Me.chkLngCHS.Name = "chkLngCHS"
        '
        'chkLngCHT
        '
        resources.ApplyResources(Me.chkLngCHT, "chkLngCHT")
        Me.chkLngCHT.Name = "chkLngCHT"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtBackUpDir
        '
        resources.ApplyResources(Me.txtBackUpDir, "txtBackUpDir")
        Me.txtBackUpDir.Name = "txtBackUpDir"
        Me.txtBackUpDir.ReadOnly = True
        '
        'btnBrowse
        '
        resources.ApplyResources(Me.btnBrowse, "btnBrowse")
        Me.btnBrowse.Name = "btnBrowse"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'dateBeginHMS1
        '
        resources.ApplyResources(Me.dateBeginHMS1, "dateBeginHMS1")
        Me.dateBeginHMS1.Name = "dateBeginHMS1"
        Me.dateBeginHMS1.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortTime
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'dateEndHMS1
        '
        resources.ApplyResources(Me.dateEndHMS1, "dateEndHMS1")
        Me.dateEndHMS1.Name = "dateEndHMS1"
        Me.dateEndHMS1.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortTime
        '
        'dfrmOptionalNew
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.tabOption)
        Me.Controls.Add(Me.btnSpecialSetup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dfrmOptionalNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.dateBeginHMS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateEndHMS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tabBasic.ResumeLayout(False)
        Me.tabOption.ResumeLayout(False)
        Me.tabBasic.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
