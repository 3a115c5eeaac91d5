' Stand-in for the ComponentOne command controls (C1.Win.C1Command), built on the standard
' Windows Forms controls: commands are shown through links in a MenuStrip (main menu), ToolStrip
' (toolbar) and ContextMenuStrip (context menu); the docking tab is a TabControl.
' Only the members that the program calls are here.
Imports System.ComponentModel

Namespace C1.Win.C1Command

    <Flags()> Public Enum ButtonLookFlags
        [Default] = 0
        Text = 1
        Image = 2
        TextAndImage = 3
        IconAndText = 3
    End Enum

    Public Enum ButtonLayoutEnum
        TextOnRight = 0
        TextBelow = 1
        TextBelowImage = 2
        DrawIconInNormalAndPushedStates = 4
        NoWrap = 8
        Separate = 16
        ShowAlways = 32
    End Enum

    <Flags()> Public Enum CustomizeOptionsFlags
        None = 0
    End Enum

    Public Enum BorderStyleEnum
        None = 0
    End Enum

    Public Enum TabSizeModeEnum
        [Default] = 0
        FillToRight = 1
    End Enum

    ''' <summary>Text tables set by the designers from resources; only stored.</summary>
    Public Class UIStringsInfo
        Public Property Content As String()
    End Class

    Public Class BorderInfo
        Public Property Style As BorderStyleEnum
    End Class

    Public Class ClickEventArgs
        Inherits EventArgs
        Public Sub New(ByVal link As C1CommandLink)
            CallerLink = link
        End Sub
        Public ReadOnly Property CallerLink As C1CommandLink
    End Class

    Public Delegate Sub ClickEventHandler(ByVal sender As Object, ByVal e As ClickEventArgs)

    ''' <summary>A command: its Click is raised by every link that shows it and by PerformClick.</summary>
    Public Class C1Command
        Inherits Component

        Private _text As String = ""
        Private _enabled As Boolean = True
        Private _visible As Boolean = True
        Private _imageIndex As Integer = -1
        Private _shortcut As Shortcut = Shortcut.None
        Friend ReadOnly Links As New List(Of C1CommandLink)
        Friend Holder As C1CommandHolder

        Public Event Click As ClickEventHandler

        Public Property Name As String
        Public Property Category As String
        Public Property ShowTextAsToolTip As Boolean

        Public Property ToolTipText As String
            Get
                Return _toolTip
            End Get
            Set(ByVal value As String)
                _toolTip = value
                Changed()
            End Set
        End Property
        Private _toolTip As String = ""

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value
                Changed()
            End Set
        End Property

        ''' <summary>The stored flag, whether or not a link is on screen.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return _imageIndex
            End Get
            Set(ByVal value As Integer)
                _imageIndex = value
                Changed()
            End Set
        End Property

        Public Property Shortcut As Shortcut
            Get
                Return _shortcut
            End Get
            Set(ByVal value As Shortcut)
                _shortcut = value
                Changed()
            End Set
        End Property

        Public Sub PerformClick()
            OnClick(Nothing)
        End Sub

        Friend Sub OnClick(ByVal link As C1CommandLink)
            If Not _enabled Then Return
            RaiseEvent Click(Me, New ClickEventArgs(link))
        End Sub

        Friend Sub Changed()
            For Each l In Links.ToArray()
                l.UpdateItems()
            Next
        End Sub

        Friend Function GetImage() As Image
            If _imageIndex < 0 OrElse Holder Is Nothing OrElse Holder.ImageList Is Nothing Then Return Nothing
            If _imageIndex >= Holder.ImageList.Images.Count Then Return Nothing
            Return Holder.ImageList.Images(_imageIndex)
        End Function
    End Class

    ''' <summary>A sub-menu: its links are shown as the drop-down of every menu item that shows it.</summary>
    Public Class C1CommandMenu
        Inherits C1Command
        Public ReadOnly Property CommandLinks As New C1CommandLinks(True)
        Public Property Font As Font
    End Class

    ''' <summary>A context menu; C1CommandHolder.SetC1ContextMenu attaches it to a control.</summary>
    Public Class C1ContextMenu
        Inherits C1Command
        Friend ReadOnly Strip As New ContextMenuStrip()
        Public ReadOnly Property CommandLinks As New C1CommandLinks(True)
        Public Sub New()
            CommandLinks.AddTarget(Strip.Items)
        End Sub
        Public Property Font As Font
            Get
                Return Strip.Font
            End Get
            Set(ByVal value As Font)
                If value IsNot Nothing Then Strip.Font = value
            End Set
        End Property
    End Class

    ''' <summary>A command whose link in a toolbar hosts a control.</summary>
    Public Class C1CommandControl
        Inherits C1Command
        Private _control As Control
        Public Property Control As Control
            Get
                Return _control
            End Get
            Set(ByVal value As Control)
                _control = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>Places a command in a menu, context menu or toolbar.</summary>
    Public Class C1CommandLink
        Inherits Component

        Private Class Shown
            Public Item As ToolStripItem
            Public Sep As ToolStripSeparator
            Public SubMenu As Boolean
            Public Target As ToolStripItemCollection
        End Class

        Private _command As C1Command
        Private _text As String = Nothing
        Private _toolTip As String = Nothing
        Private _look As ButtonLookFlags = ButtonLookFlags.Default
        Private _delimiter As Boolean
        Private ReadOnly _shown As New List(Of Shown)

        Public Property Command As C1Command
            Get
                Return _command
            End Get
            Set(ByVal value As C1Command)
                If _command IsNot Nothing Then _command.Links.Remove(Me)
                _command = value
                If value IsNot Nothing AndAlso Not value.Links.Contains(Me) Then value.Links.Add(Me)
                UpdateItems()
            End Set
        End Property

        ''' <summary>The link's own text, or the command's when the link has none.</summary>
        Public Property Text As String
            Get
                If String.IsNullOrEmpty(_text) AndAlso _command IsNot Nothing Then Return _command.Text
                Return If(_text, "")
            End Get
            Set(ByVal value As String)
                _text = value
                UpdateItems()
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                If String.IsNullOrEmpty(_toolTip) AndAlso _command IsNot Nothing Then Return _command.ToolTipText
                Return If(_toolTip, "")
            End Get
            Set(ByVal value As String)
                _toolTip = value
                UpdateItems()
            End Set
        End Property

        Public Property ButtonLook As ButtonLookFlags
            Get
                Return _look
            End Get
            Set(ByVal value As ButtonLookFlags)
                _look = value
                UpdateItems()
            End Set
        End Property

        Public Property Delimiter As Boolean
            Get
                Return _delimiter
            End Get
            Set(ByVal value As Boolean)
                _delimiter = value
                UpdateItems()
            End Set
        End Property

        ''' <summary>
        ''' Nothing here reads this flag, so a link never starts a new column in its menu. In
        ''' ComponentOne, setting NewColumn makes the link begin a new menu column.
        ''' </summary>
        Public Property NewColumn As Boolean

        ''' <summary>Creates the item that shows this link in a strip's item collection.</summary>
        Friend Sub Render(ByVal target As ToolStripItemCollection, ByVal asMenu As Boolean)
            Dim s As New Shown With {.Sep = New ToolStripSeparator(), .Target = target}
            If asMenu Then
                s.Item = New ToolStripMenuItem()
            Else
                s.Item = New ToolStripButton()
            End If
            AddHandler s.Item.Click, AddressOf Item_Click
            _shown.Add(s)
            target.Add(s.Sep)
            target.Add(s.Item)
            UpdateItems()
        End Sub

        Private Sub Item_Click(ByVal sender As Object, ByVal e As EventArgs)
            If TypeOf _command Is C1CommandMenu OrElse TypeOf _command Is C1CommandControl Then Return
            If _command IsNot Nothing Then _command.OnClick(Me)
        End Sub

        ''' <summary>Shows the command's text, image, tooltip, Enabled and Visible on every item.</summary>
        Friend Sub UpdateItems()
            For Each s In _shown
                Dim visible As Boolean = _command Is Nothing OrElse _command.Visible
                s.Sep.Available = _delimiter AndAlso visible
                s.Item.Available = visible
                If _command Is Nothing Then Continue For
                s.Item.Enabled = _command.Enabled
                Dim cc = TryCast(_command, C1CommandControl)
                If cc IsNot Nothing AndAlso cc.Control IsNot Nothing AndAlso TypeOf s.Item Is ToolStripButton Then
                    ' A toolbar link to a control command hosts that control in place of a button.
                    Dim host As New ToolStripControlHost(cc.Control)
                    Dim i As Integer = s.Target.IndexOf(s.Item)
                    s.Target.Remove(s.Item)
                    s.Target.Insert(i, host)
                    s.Item = host
                End If
                If TypeOf s.Item Is ToolStripControlHost Then Continue For
                s.Item.Text = Text
                s.Item.ToolTipText = ToolTipText
                Dim img As Image = _command.GetImage()
                If TypeOf s.Item Is ToolStripMenuItem Then
                    Dim mi = CType(s.Item, ToolStripMenuItem)
                    mi.Image = img
                    ' The holder's key filter runs the shortcut; the menu only shows it.
                    mi.ShortcutKeyDisplayString = If(_command.Shortcut = Shortcut.None, Nothing, New KeysConverter().ConvertToString(CType(_command.Shortcut, Keys)))
                    If TypeOf _command Is C1CommandMenu AndAlso Not s.SubMenu Then
                        s.SubMenu = True
                        CType(_command, C1CommandMenu).CommandLinks.AddTarget(mi.DropDownItems)
                    End If
                Else
                    Select Case _look And ButtonLookFlags.TextAndImage
                        Case ButtonLookFlags.Text
                            s.Item.DisplayStyle = ToolStripItemDisplayStyle.Text
                        Case ButtonLookFlags.Image
                            s.Item.DisplayStyle = If(img Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.Image)
                        Case Else
                            s.Item.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                    End Select
                    s.Item.Image = img
                    If s.Item.Owner IsNot Nothing AndAlso TypeOf s.Item.Owner.Parent Is C1ToolBar Then
                        s.Item.TextImageRelation = CType(s.Item.Owner.Parent, C1ToolBar).TextRelation
                    End If
                End If
            Next
        End Sub
    End Class

    ''' <summary>The links of a menu, context menu, main menu or toolbar.</summary>
    Public Class C1CommandLinks
        Implements IEnumerable

        Private ReadOnly _list As New List(Of C1CommandLink)
        Private ReadOnly _targets As New List(Of ToolStripItemCollection)
        Private ReadOnly _asMenu As Boolean

        Friend Sub New(ByVal asMenu As Boolean)
            _asMenu = asMenu
        End Sub

        Public Sub Add(ByVal link As C1CommandLink)
            _list.Add(link)
            For Each t In _targets
                link.Render(t, _asMenu)
            Next
        End Sub

        Public Sub AddRange(ByVal links As C1CommandLink())
            For Each l In links
                Add(l)
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As C1CommandLink
            Get
                Return _list(index)
            End Get
        End Property

        Friend Sub AddTarget(ByVal target As ToolStripItemCollection)
            _targets.Add(target)
            For Each l In _list
                l.Render(target, _asMenu)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    Public Class C1CommandCollection
        Implements IEnumerable
        Private ReadOnly _list As New List(Of C1Command)
        Private ReadOnly _holder As C1CommandHolder
        Friend Sub New(ByVal holder As C1CommandHolder)
            _holder = holder
        End Sub
        Public Sub Add(ByVal cmd As C1Command)
            _list.Add(cmd)
            cmd.Holder = _holder
            cmd.Changed()
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ''' <summary>Owns the commands of a form and the image list their images come from.</summary>
    Public Class C1CommandHolder
        Inherits Component
        Implements ISupportInitialize

        Private _imageList As ImageList

        Public Sub New()
            Commands = New C1CommandCollection(Me)
        End Sub

        Public ReadOnly Property Commands As C1CommandCollection

        Private _owner As Form
        Private _filter As KeyFilter

        ''' <summary>The form whose keys run the commands' shortcuts.</summary>
        Public Property Owner As Form
            Get
                Return _owner
            End Get
            Set(ByVal value As Form)
                _owner = value
                If value IsNot Nothing AndAlso _filter Is Nothing Then
                    _filter = New KeyFilter With {.Holder = Me}
                    Application.AddMessageFilter(_filter)
                    AddHandler value.FormClosed, Sub(s, e) Application.RemoveMessageFilter(_filter)
                End If
            End Set
        End Property

        Private Class KeyFilter
            Implements IMessageFilter
            Public Holder As C1CommandHolder
            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                If m.Msg <> &H100 AndAlso m.Msg <> &H104 Then Return False ' WM_KEYDOWN, WM_SYSKEYDOWN
                Return Holder.ProcessKey(m.HWnd, CType(CInt(m.WParam.ToInt64() And &HFFFF), Keys) Or Control.ModifierKeys)
            End Function
        End Class

        ''' <summary>Runs the enabled, visible command whose Shortcut is the key pressed in the
        ''' owner form (or in one of its MDI children).</summary>
        Friend Function ProcessKey(ByVal hwnd As IntPtr, ByVal key As Keys) As Boolean
            Dim c As Control = Control.FromChildHandle(hwnd)
            Dim f As Form = If(c Is Nothing, Nothing, c.FindForm())
            If f Is Nothing OrElse _owner Is Nothing OrElse (f IsNot _owner AndAlso f.MdiParent IsNot _owner) Then Return False
            For Each cmd As C1Command In Commands
                If cmd.Shortcut <> Shortcut.None AndAlso CType(cmd.Shortcut, Keys) = key AndAlso cmd.Enabled AndAlso cmd.Visible Then
                    cmd.PerformClick()
                    Return True
                End If
            Next
            Return False
        End Function
        Public ReadOnly Property UIStrings As New UIStringsInfo

        Public Property ImageList As ImageList
            Get
                Return _imageList
            End Get
            Set(ByVal value As ImageList)
                _imageList = value
                For Each c As C1Command In Commands
                    c.Changed()
                Next
            End Set
        End Property

        ''' <summary>Pops the menu up on a right-click of the control.</summary>
        Public Sub SetC1ContextMenu(ByVal control As Control, ByVal menu As C1ContextMenu)
            control.ContextMenuStrip = If(menu Is Nothing, Nothing, menu.Strip)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The main menu bar of a form.</summary>
    Public Class C1MainMenu
        Inherits MenuStrip

        Public Sub New()
            CommandLinks.AddTarget(Items)
        End Sub

        Public Property CommandHolder As C1CommandHolder
        Public ReadOnly Property CommandLinks As New C1CommandLinks(True)
    End Class

    ''' <summary>A toolbar: a panel holding a ToolStrip with one button per link.</summary>
    Public Class C1ToolBar
        Inherits Panel

        Friend ReadOnly Strip As New ToolStrip()
        Private _layout As ButtonLayoutEnum = ButtonLayoutEnum.TextOnRight

        Public Sub New()
            Strip.Dock = DockStyle.Fill
            Strip.GripStyle = ToolStripGripStyle.Hidden
            Strip.CanOverflow = True
            Strip.ShowItemToolTips = True
            Controls.Add(Strip)
            CommandLinks = New C1CommandLinks(False)
            CommandLinks.AddTarget(Strip.Items)
        End Sub

        Public ReadOnly Property CommandLinks As C1CommandLinks
        Public Property CommandHolder As C1CommandHolder
        Public Property CustomizeOptions As CustomizeOptionsFlags
        ''' <summary>
        ''' Only stored here: the strip's grip is hidden and nothing lets the user drag the toolbar.
        ''' In ComponentOne, a Movable toolbar can be moved by the user.
        ''' </summary>
        Public Property Movable As Boolean
        Public Property BackHiColor As Color
        Public Property ButtonAlign As StringAlignment
        ''' <summary>
        ''' ButtonLookHorz and ButtonLookVert are only stored here, and each button follows its own
        ''' link's ButtonLook. In ComponentOne, these properties set how the toolbar shows its
        ''' buttons in each orientation.
        ''' </summary>
        Public Property ButtonLookHorz As ButtonLookFlags
        Public Property ButtonLookVert As ButtonLookFlags
        Public Property ButtonLayoutVert As ButtonLayoutEnum
        Public ReadOnly Property Border As New BorderInfo

        Public Property ButtonLayoutHorz As ButtonLayoutEnum
            Get
                Return _layout
            End Get
            Set(ByVal value As ButtonLayoutEnum)
                _layout = value
                For Each l As C1CommandLink In CommandLinks
                    l.UpdateItems()
                Next
            End Set
        End Property

        Friend ReadOnly Property TextRelation As TextImageRelation
            Get
                If (_layout And (ButtonLayoutEnum.TextBelow Or ButtonLayoutEnum.TextBelowImage)) <> 0 Then Return TextImageRelation.ImageAboveText
                Return TextImageRelation.ImageBeforeText
            End Get
        End Property

        Public Property Horizontal As Boolean
            Get
                Return Strip.LayoutStyle <> ToolStripLayoutStyle.VerticalStackWithOverflow
            End Get
            Set(ByVal value As Boolean)
                Strip.LayoutStyle = If(value, ToolStripLayoutStyle.HorizontalStackWithOverflow, ToolStripLayoutStyle.VerticalStackWithOverflow)
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(ByVal value As Color)
                MyBase.BackColor = value
                Strip.BackColor = value
            End Set
        End Property

        Public Overrides Property Font As Font
            Get
                Return MyBase.Font
            End Get
            Set(ByVal value As Font)
                MyBase.Font = value
                If value IsNot Nothing Then Strip.Font = value
            End Set
        End Property
    End Class

    ''' <summary>The area a toolbar is docked in.</summary>
    Public Class C1CommandDock
        Inherits Panel
        Implements ISupportInitialize

        Public Property Id As Integer
        ''' <summary>
        ''' Only stored here; nothing lets a toolbar leave this panel. In ComponentOne, AllowFloat
        ''' lets toolbars in the dock be dragged out to float.
        ''' </summary>
        Public Property AllowFloat As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A page of a C1DockingTab; TabVisible hides its tab.</summary>
    Public Class C1DockingTabPage
        Inherits TabPage

        Private _tabVisible As Boolean = True
        Friend Owner As C1DockingTab

        Public Property CaptionText As String

        Public Property TabVisible As Boolean
            Get
                Return _tabVisible
            End Get
            Set(ByVal value As Boolean)
                If _tabVisible = value Then Return
                _tabVisible = value
                If Owner IsNot Nothing Then Owner.ShowPage(Me, value)
            End Set
        End Property
    End Class

    Public Class C1DockingTabPageCollection
        Implements IEnumerable
        Friend ReadOnly List As New List(Of C1DockingTabPage)
        Default Public ReadOnly Property Item(ByVal index As Integer) As C1DockingTabPage
            Get
                Return List(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>Tabbed pages on a TabControl; TabPages holds every page, shown or hidden, in design order.</summary>
    Public Class C1DockingTab
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly _pages As New C1DockingTabPageCollection

        Public ReadOnly Property UIStrings As New UIStringsInfo
        ''' <summary>
        ''' Only stored here: the underlying TabControl shows a tab even when there is a single
        ''' page. In ComponentOne, setting ShowSingleTab to False hides the tab when only one page
        ''' is present.
        ''' </summary>
        Public Property ShowSingleTab As Boolean = True
        Public Property TabSizeMode As TabSizeModeEnum

        Public Shadows ReadOnly Property TabPages As C1DockingTabPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public Shadows ReadOnly Property TabCount As Integer
            Get
                Return _pages.Count
            End Get
        End Property

        Public Shadows Property SelectedTab As C1DockingTabPage
            Get
                Return TryCast(MyBase.SelectedTab, C1DockingTabPage)
            End Get
            Set(ByVal value As C1DockingTabPage)
                If value IsNot Nothing AndAlso MyBase.TabPages.Contains(value) Then MyBase.SelectedTab = value
            End Set
        End Property

        ''' <summary>An index past the pages added so far is kept, and taken once that page is added.</summary>
        Public Shadows Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                _pendingIndex = -1
                If value < MyBase.TabCount Then MyBase.SelectedIndex = value Else _pendingIndex = value
            End Set
        End Property
        Private _pendingIndex As Integer = -1

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim p = TryCast(e.Control, C1DockingTabPage)
            If p IsNot Nothing AndAlso Not _pages.List.Contains(p) Then
                _pages.List.Add(p)
                p.Owner = Me
            End If
            If _pendingIndex >= 0 AndAlso _pendingIndex < MyBase.TabCount Then SelectedIndex = _pendingIndex
        End Sub

        ''' <summary>Removes or puts back a page's tab, keeping the design order.</summary>
        Friend Sub ShowPage(ByVal page As C1DockingTabPage, ByVal show As Boolean)
            If Not show Then
                If MyBase.TabPages.Contains(page) Then MyBase.TabPages.Remove(page)
                page.Visible = False
            ElseIf Not MyBase.TabPages.Contains(page) Then
                Dim pos As Integer = 0
                For Each p In _pages.List
                    If p Is page Then Exit For
                    If MyBase.TabPages.Contains(p) Then pos += 1
                Next
                MyBase.TabPages.Insert(pos, page)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
