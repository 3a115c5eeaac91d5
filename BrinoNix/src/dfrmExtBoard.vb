' Partial form class that holds the state and control declarations for a dialog tied to one
' controller, identified by a number and a serial. The controls form four matching port groups,
' each with a door list, an event list, a timeout spinner and an option button, plus arm controls
' and four check boxes. The constructor builds the controls first and then creates a resource
' manager whose name comes from the form's own name.
Imports System.Resources

Partial Public Class dfrmExtBoard
    Inherits System.Windows.Forms.Form
    

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Public, so code outside the form can set or read the controller number and serial directly.
    ''' </summary>
    Public ControllerNO As Long
    Public ControllerSN As Long
    Dim resStr As ResourceManager
    Private bSelectOneDoor As Boolean = True
    ''' <summary>
    ''' Starts at 0 until code elsewhere in the class assigns it.
    ''' </summary>
    Private controllerID As Long = 0
    Private bCreatedPort As Boolean = False
    ''' <summary>
    ''' An upper bound of 8 gives nine elements, indices 0 through 8, and each starts at 0.
    ''' </summary>
    Private arrControlOption(8) As Long
    Private arrTriggerEvent2(8) As Long

    ''' <summary>
    ''' The resource manager is created after InitializeComponent so that Me.Name has its final
    ''' value. For example, if Name is dfrmExtBoard, the base name is BrinoNix.dfrmExtBoardStr.
    ''' </summary>
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        resStr = New ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' Key lookups through resStr then match regardless of letter case.
        resStr.IgnoreCase = True
    End Sub 'New

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, and components may be Nothing if
        ' the designer added none.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in every case, including finalization.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtf_ControllerSN As System.Windows.Forms.TextBox
    Friend WithEvents txtf_ControllerNO As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    ''' <summary>
    ''' There is one group box per port, numbered 1 to 4 like the lists, spinners and buttons below.
    ''' </summary>
    Friend WithEvents grpPort1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpPort2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpPort3 As System.Windows.Forms.GroupBox
    Friend WithEvents grpPort4 As System.Windows.Forms.GroupBox
    Friend WithEvents clbDoor1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbEvent1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbEvent2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbEvent3 As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbEvent4 As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbDoor2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbDoor3 As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbDoor4 As System.Windows.Forms.CheckedListBox
    Friend WithEvents nudTimeout1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudTimeout2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTimeout3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTimeout4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOption1 As System.Windows.Forms.Button
    Friend WithEvents btnOption2 As System.Windows.Forms.Button
    Friend WithEvents btnOption3 As System.Windows.Forms.Button
    Friend WithEvents btnOption4 As System.Windows.Forms.Button
    Friend WithEvents btnArmOption As System.Windows.Forms.Button
    Friend WithEvents chkArm As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
#End Region
End Class
