Partial Public Class frmMainMj
    Inherits System.Windows.Forms.Form
    Dim bConfirmClose As Boolean = False                                            '确信退出
    Private first As Boolean = True
    Private strDealing As String = ""                                               '是否正在处理
    Dim cntDealing As Integer = 0                                                   '正在处理
    Sub New()
        MyBase.New()
        InitializeComponent()
        ' The resource base name follows the form's Name, so "frmMainMj" gives
        ' "BrinoNix.frmMainMjStr". Renaming the form means renaming that resource too, or string
        ' lookups find nothing.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' Keys are matched regardless of letter case, so "Confirm" and "confirm" find the same
        ' string.
        resStr.IgnoreCase = True
        ' This touches a control created by InitializeComponent, so it must stay after that call.
        ' The first tab is always the one shown at startup.
        C1DockingTab1.SelectedIndex = 0
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are freed only on an explicit Dispose. During finalization they may
        ' already be collected, so they are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form releases its own handle and controls, so this call runs whether or not
        ' disposing is true.
        MyBase.Dispose(disposing)
    End Sub

    '为 Windows 窗体设计器所必需的

End Class
