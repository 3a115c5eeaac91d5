' Declares the controls, localized-string lookup and data holders of an options dialog, and
' manages their creation and release. The constructor builds the designer controls, then a
' resource lookup tied to the form's name. Dispose releases the component container before the
' base form cleans up. The DataSet, two DataTables and five DataViews are declared here for the
' form's other members to fill.
Imports C1.Win.C1TrueDBGrid
Partial Public Class dfrmOption
    Inherits System.Windows.Forms.Form

    Friend WithEvents C1TDBComm As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents C1TDBFunction As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1TrueDBGrid1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1TrueDBGrid2 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1TrueDBGrid3 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents C1DockingTabPage4 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1TrueDBGrid4 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents C1DockingTabPage5 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1TrueDBGrid5 As C1.Win.C1TrueDBGrid.C1TrueDBGrid

    ''' <summary>
    ''' Created in New after InitializeComponent, with case-insensitive key lookup.
    ''' </summary>
    Dim resStr As Resources.ResourceManager
    Dim components As System.ComponentModel.IContainer

    Dim dsOption As DataSet
    Dim dtComm As DataTable, dtFunction As DataTable
    Dim dvEvent As DataView, dvInterface As DataView, _
        dvNormal As DataView, dvAdvanced As DataView, dvOthers As DataView
    ''' <summary>
    ''' InitializeComponent must run before the ResourceManager is built, because the resource base
    ''' name uses Me.Name, e.g. "BrinoNix.dfrmOptionStr" for this form.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        '实例化资源信息
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", Reflection.Assembly.GetExecutingAssembly)
        ' Makes resource-key matching ignore letter case, so "Title" and "TITLE" find the same
        ' string.
        resStr.IgnoreCase = True

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the call when the container is Nothing, and nothing is disposed on the
        ' finalizer path where disposing is False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, after the container is released.
        MyBase.Dispose(disposing)
    End Sub
End Class
