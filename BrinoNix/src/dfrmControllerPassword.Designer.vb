Partial Class dfrmControllerPassword
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpController As System.Windows.Forms.GroupBox
    Friend WithEvents C1TDBController As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblControllerPassword As System.Windows.Forms.Label
    Friend WithEvents txtControllerPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkAllControllers As System.Windows.Forms.CheckBox
    Friend WithEvents cboController As System.Windows.Forms.ComboBox
    Friend WithEvents lblControllerNotes As System.Windows.Forms.Label
    Friend WithEvents txtControllerNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnAddController As System.Windows.Forms.Button
    Friend WithEvents btnDeleteController As System.Windows.Forms.Button
    Friend WithEvents grpReader As System.Windows.Forms.GroupBox
    Friend WithEvents C1TDBReader As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblReaderPassword As System.Windows.Forms.Label
    Friend WithEvents txtReaderPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkAllReaders As System.Windows.Forms.CheckBox
    Friend WithEvents cboReader As System.Windows.Forms.ComboBox
    Friend WithEvents lblReaderNotes As System.Windows.Forms.Label
    Friend WithEvents txtReaderNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnAddReader As System.Windows.Forms.Button
    Friend WithEvents btnDeleteReader As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmControllerPassword))
        Me.grpController = New System.Windows.Forms.GroupBox
        Me.C1TDBController = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.lblControllerPassword = New System.Windows.Forms.Label
        Me.txtControllerPassword = New System.Windows.Forms.TextBox
        Me.chkAllControllers = New System.Windows.Forms.CheckBox
        Me.cboController = New System.Windows.Forms.ComboBox
        Me.lblControllerNotes = New System.Windows.Forms.Label
        Me.txtControllerNotes = New System.Windows.Forms.TextBox
        Me.btnAddController = New System.Windows.Forms.Button
        Me.btnDeleteController = New System.Windows.Forms.Button
        Me.grpReader = New System.Windows.Forms.GroupBox
        Me.C1TDBReader = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.lblReaderPassword = New System.Windows.Forms.Label
        Me.txtReaderPassword = New System.Windows.Forms.TextBox
        Me.chkAllReaders = New System.Windows.Forms.CheckBox
        Me.cboReader = New System.Windows.Forms.ComboBox
        Me.lblReaderNotes = New System.Windows.Forms.Label
        Me.txtReaderNotes = New System.Windows.Forms.TextBox
        Me.btnAddReader = New System.Windows.Forms.Button
        Me.btnDeleteReader = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        CType(Me.C1TDBController, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TDBReader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpController.SuspendLayout()
        Me.grpReader.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpController
        '
        Me.grpController.Controls.Add(Me.btnDeleteController)
        Me.grpController.Controls.Add(Me.btnAddController)
        Me.grpController.Controls.Add(Me.txtControllerNotes)
        Me.grpController.Controls.Add(Me.lblControllerNotes)
        Me.grpController.Controls.Add(Me.cboController)
        Me.grpController.Controls.Add(Me.chkAllControllers)
        Me.grpController.Controls.Add(Me.txtControllerPassword)
        Me.grpController.Controls.Add(Me.lblControllerPassword)
        Me.grpController.Controls.Add(Me.C1TDBController)
        resources.ApplyResources(Me.grpController, "grpController")
        Me.grpController.Name = "grpController"
        '
        'C1TDBController
        '
        resources.ApplyResources(Me.C1TDBController, "C1TDBController")
        Me.C1TDBController.Name = "C1TDBController"
        '
        'lblControllerPassword
        '
        resources.ApplyResources(Me.lblControllerPassword, "lblControllerPassword")
        Me.lblControllerPassword.Name = "lblControllerPassword"
        '
        'txtControllerPassword
        '
        resources.ApplyResources(Me.txtControllerPassword, "txtControllerPassword")
        Me.txtControllerPassword.Name = "txtControllerPassword"
        '
        'chkAllControllers
        '
        resources.ApplyResources(Me.chkAllControllers, "chkAllControllers")
        Me.chkAllControllers.Name = "chkAllControllers"
        Me.chkAllControllers.Checked = True
        '
        'cboController
        '
        resources.ApplyResources(Me.cboController, "cboController")
        Me.cboController.Name = "cboController"
        Me.cboController.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblControllerNotes
        '
        resources.ApplyResources(Me.lblControllerNotes, "lblControllerNotes")
        Me.lblControllerNotes.Name = "lblControllerNotes"
        '
        'txtControllerNotes
        '
        resources.ApplyResources(Me.txtControllerNotes, "txtControllerNotes")
        Me.txtControllerNotes.Name = "txtControllerNotes"
        '
        'btnAddController
        '
        resources.ApplyResources(Me.btnAddController, "btnAddController")
        Me.btnAddController.Name = "btnAddController"
        '
        'btnDeleteController
        '
        resources.ApplyResources(Me.btnDeleteController, "btnDeleteController")
        Me.btnDeleteController.Name = "btnDeleteController"
        '
        'grpReader
        '
        Me.grpReader.Controls.Add(Me.btnDeleteReader)
        Me.grpReader.Controls.Add(Me.btnAddReader)
        Me.grpReader.Controls.Add(Me.txtReaderNotes)
        Me.grpReader.Controls.Add(Me.lblReaderNotes)
        Me.grpReader.Controls.Add(Me.cboReader)
        Me.grpReader.Controls.Add(Me.chkAllReaders)
        Me.grpReader.Controls.Add(Me.txtReaderPassword)
        Me.grpReader.Controls.Add(Me.lblReaderPassword)
        Me.grpReader.Controls.Add(Me.C1TDBReader)
        resources.ApplyResources(Me.grpReader, "grpReader")
        Me.grpReader.Name = "grpReader"
        '
        'C1TDBReader
        '
        resources.ApplyResources(Me.C1TDBReader, "C1TDBReader")
        Me.C1TDBReader.Name = "C1TDBReader"
        '
        'lblReaderPassword
        '
        resources.ApplyResources(Me.lblReaderPassword, "lblReaderPassword")
        Me.lblReaderPassword.Name = "lblReaderPassword"
        '
        'txtReaderPassword
        '
        resources.ApplyResources(Me.txtReaderPassword, "txtReaderPassword")
        Me.txtReaderPassword.Name = "txtReaderPassword"
        '
        'chkAllReaders
        '
        resources.ApplyResources(Me.chkAllReaders, "chkAllReaders")
        Me.chkAllReaders.Name = "chkAllReaders"
        Me.chkAllReaders.Checked = True
        '
        'cboReader
        '
        resources.ApplyResources(Me.cboReader, "cboReader")
        Me.cboReader.Name = "cboReader"
        Me.cboReader.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblReaderNotes
        '
        resources.ApplyResources(Me.lblReaderNotes, "lblReaderNotes")
        Me.lblReaderNotes.Name = "lblReaderNotes"
        '
        'txtReaderNotes
        '
        resources.ApplyResources(Me.txtReaderNotes, "txtReaderNotes")
        Me.txtReaderNotes.Name = "txtReaderNotes"
        '
        'btnAddReader
        '
        resources.ApplyResources(Me.btnAddReader, "btnAddReader")
        Me.btnAddReader.Name = "btnAddReader"
        '
        'btnDeleteReader
        '
        resources.ApplyResources(Me.btnDeleteReader, "btnDeleteReader")
        Me.btnDeleteReader.Name = "btnDeleteReader"
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Name = "btnExit"
        '
        'dfrmControllerPassword
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.grpReader)
        Me.Controls.Add(Me.grpController)
        Me.CancelButton = Me.btnExit
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dfrmControllerPassword"
        CType(Me.C1TDBController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TDBReader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpController.ResumeLayout(False)
        Me.grpReader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
