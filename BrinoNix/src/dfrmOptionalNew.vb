' Declares the controls of a settings dialog: check boxes, two radio buttons, two C1DateEdit
' fields, a backup-folder text box with a browse button and file and folder dialogs, and OK and
' Cancel buttons. The constructor calls InitializeComponent and only then builds a
' case-insensitive ResourceManager from Me.Name, so whatever name is in place after that call
' decides which string resource is read.
Partial Public Class dfrmOptionalNew
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tabOption As System.Windows.Forms.TabControl
    Friend WithEvents tabBasic As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAccessControl As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttendance As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatrol As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optOffice As System.Windows.Forms.RadioButton
    Friend WithEvents optHouse As System.Windows.Forms.RadioButton
    Friend WithEvents chkAutoLogin As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents chkWatchingNewRecordBeeper As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompact As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dateBeginHMS1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dateEndHMS1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtBackUpDir As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoLoginOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoLoginAndGet As System.Windows.Forms.CheckBox
    Friend WithEvents chkLngEnglish As System.Windows.Forms.CheckBox
    Friend WithEvents chkLngCHS As System.Windows.Forms.CheckBox
    Friend WithEvents chkLngCHT As System.Windows.Forms.CheckBox
    Friend WithEvents chkShift As System.Windows.Forms.CheckBox
    Friend WithEvents chkConstMeal As System.Windows.Forms.CheckBox
    Friend WithEvents btnSpecialSetup As System.Windows.Forms.Button

    ''' <summary>
    ''' Created once per form instance in the constructor; it stays Nothing until
    ''' InitializeComponent has returned.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' Container released in Dispose; it may still be Nothing, which is why Dispose tests it before
    ''' calling Dispose on it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Builds the controls first, then a ResourceManager whose base name is "BrinoNix." plus the
    ''' form's Name plus "Str". Renaming the form changes which resource is looked up.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' With IgnoreCase set, a key looked up as "Title" also matches a resource stored as
        ' "TITLE".
        Me.resStr.IgnoreCase = True

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so the managed component
        ' container is left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both branches, so the form's own window resources are released
        ' even when components was never created.
        MyBase.Dispose(disposing)
    End Sub

End Class
