' Stand-in for the ComponentOne data grid (C1.Win.C1TrueDBGrid), built on the standard Windows
' Forms DataGridView: the grid binds to the same DataView or DataTable, through the form's
' BindingContext, so that its CurrencyManager position is the grid's current row. Without a
' layout file the columns come from the data source, in its order.
' Only the members that the program calls are here.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Xml

Namespace C1.Win.C1TrueDBGrid

    Public Enum MarqueeEnum
        DottedCellBorder = 0
    End Enum
    Public Enum LineStyleEnum
        None = 0
        Solid = 1
    End Enum
    Public Enum FlatModeEnum
        Standard = 0
    End Enum
    Public Enum ExposeCellModeEnum
        ScrollOnSelect = 0
    End Enum
    Public Enum PresentationEnum
        Normal = 0
        CheckBox = 1
    End Enum
    Public Enum AlignHorzEnum
        Near = 0
        Far = 1
        Center = 2
    End Enum
    Public Enum ScrollBarStyleEnum
        Automatic = 0
        Always = 1
    End Enum
    Public Enum RowSelectorEnum
        AllRows = 0
    End Enum
    Public Enum RowSizingEnum
        None = 0
        AllRows = 1
    End Enum

    Public Class ColEventArgs
        Inherits EventArgs
        Public Sub New(ByVal colIndex As Integer)
            Me.ColIndex = colIndex
        End Sub
        Public ReadOnly Property ColIndex As Integer
    End Class
    Public Delegate Sub ColEventHandler(ByVal sender As Object, ByVal e As ColEventArgs)

    Public Class BeforeColUpdateEventArgs
        Inherits EventArgs
        Public Sub New(ByVal colIndex As Integer, ByVal oldValue As Object)
            Me.ColIndex = colIndex
            Me.OldValue = oldValue
        End Sub
        Public ReadOnly Property ColIndex As Integer
        Public ReadOnly Property OldValue As Object
        Public Property Cancel As Boolean
    End Class
    Public Delegate Sub BeforeColUpdateEventHandler(ByVal sender As Object, ByVal e As BeforeColUpdateEventArgs)

    Public Class FilterEventArgs
        Inherits EventArgs
        Public Sub New(ByVal condition As String)
            Me.Condition = condition
        End Sub
        Public ReadOnly Property Condition As String
    End Class
    Public Delegate Sub FilterEventHandler(ByVal sender As Object, ByVal e As FilterEventArgs)

    Public Class FetchRowStyleEventArgs
        Inherits EventArgs
        Public Sub New(ByVal row As Integer, ByVal style As Style)
            Me.Row = row
            CellStyle = style
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property CellStyle As Style
    End Class
    Public Delegate Sub FetchRowStyleEventHandler(ByVal sender As Object, ByVal e As FetchRowStyleEventArgs)

    Public Class RowColChangeEventArgs
        Inherits EventArgs
    End Class
    Public Delegate Sub RowColChangeEventHandler(ByVal sender As Object, ByVal e As RowColChangeEventArgs)

    ''' <summary>Colours and alignment of a column, a heading or a fetched row.</summary>
    Public Class Style
        Friend Changed As Action
        Private _back As Color = Color.Empty
        Private _fore As Color = Color.Empty
        Private _align As AlignHorzEnum = AlignHorzEnum.Near
        Friend AlignSet As Boolean

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(ByVal value As Color)
                _back = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(ByVal value As Color)
                _fore = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
        Public Property HorizontalAlignment As AlignHorzEnum
            Get
                Return _align
            End Get
            Set(ByVal value As AlignHorzEnum)
                _align = value
                AlignSet = True
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property

        Friend Sub ApplyTo(ByVal cs As DataGridViewCellStyle)
            If Not _back.IsEmpty Then cs.BackColor = _back
            If Not _fore.IsEmpty Then cs.ForeColor = _fore
            If AlignSet Then
                cs.Alignment = If(_align = AlignHorzEnum.Center, DataGridViewContentAlignment.MiddleCenter,
                               If(_align = AlignHorzEnum.Far, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleLeft))
            End If
        End Sub
    End Class

    Public Class ScrollBarInfo
        Public Property Height As Integer
        Public Property Style As ScrollBarStyleEnum
    End Class

    Public Class RowDividerInfo
        Public Property Color As Color
        Public Property Style As LineStyleEnum
    End Class

    Public Class ValueItem
        Public Sub New()
        End Sub
        Public Sub New(ByVal value As Object, ByVal displayValue As Object)
            Me.Value = value
            Me.DisplayValue = displayValue
        End Sub
        Public Property Value As Object
        Public Property DisplayValue As Object
    End Class

    Public Class ValueItemCollection
        Implements IEnumerable
        Friend ReadOnly List As New List(Of ValueItem)
        Friend Changed As Action
        Public Sub Add(ByVal item As ValueItem)
            List.Add(item)
            If Changed IsNot Nothing Then Changed()
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>Translation of stored values into shown text, or a check box.</summary>
    Public Class ValueItems
        Friend Changed As Action
        Private _presentation As PresentationEnum = PresentationEnum.Normal
        Public Sub New()
            Values.Changed = Sub() If Changed IsNot Nothing Then Changed()
        End Sub
        Public ReadOnly Property Values As New ValueItemCollection
        Public Property Translate As Boolean
        Public Property Presentation As PresentationEnum
            Get
                Return _presentation
            End Get
            Set(ByVal value As PresentationEnum)
                _presentation = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property

        ''' <summary>The item whose value equals v (compared as text), or Nothing.</summary>
        Friend Function Find(ByVal v As Object) As ValueItem
            Dim s As String = If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
            If TypeOf v Is Boolean Then s = If(CBool(v), "1", "0")
            For Each it In Values.List
                If Convert.ToString(it.Value) = s Then Return it
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>A bound field: its caption, data field and value translation.</summary>
    Public Class C1DataColumn
        Friend Grid As C1TrueDBGrid
        Friend Col As DataGridViewColumn
        Friend Added As Boolean
        Friend ReadOnly Display As C1DisplayColumn
        Private _caption As String = ""
        Private _dataField As String = ""
        Private _dropDown As C1TrueDBDropdown

        Public Sub New()
            Display = New C1DisplayColumn(Me)
            ValueItems.Changed = Sub() If Grid IsNot Nothing Then Grid.SyncColumns()
        End Sub

        Public ReadOnly Property ValueItems As New ValueItems

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = If(value, "")
                If Col IsNot Nothing Then Col.HeaderText = _caption
            End Set
        End Property

        Public Property DataField As String
            Get
                Return _dataField
            End Get
            Set(ByVal value As String)
                _dataField = If(value, "")
                If Col IsNot Nothing Then Col.DataPropertyName = _dataField
            End Set
        End Property

        Public Property DropDown As C1TrueDBDropdown
            Get
                Return _dropDown
            End Get
            Set(ByVal value As C1TrueDBDropdown)
                _dropDown = value
                If value IsNot Nothing Then value.Columns.Add(Me)
                If Grid IsNot Nothing Then Grid.SyncColumns()
            End Set
        End Property

        ''' <summary>The value of this column in the grid's current row.</summary>
        Public ReadOnly Property Value As Object
            Get
                If Grid Is Nothing Then Return Nothing
                Return Grid.CellValue(Grid.Row, _dataField)
            End Get
        End Property

        ''' <summary>The shown text of the current row; setting it writes the cell.</summary>
        Public Property Text As String
            Get
                If Grid Is Nothing Then Return ""
                Return CellText(Grid.Row)
            End Get
            Set(ByVal value As String)
                If Grid IsNot Nothing Then Grid.SetCellValue(Grid.Row, _dataField, value)
            End Set
        End Property

        Public Function CellText(ByVal row As Integer) As String
            If Grid Is Nothing Then Return ""
            Return DisplayText(Grid.CellValue(row, _dataField))
        End Function

        Friend Function DisplayText(ByVal v As Object) As String
            If ValueItems.Translate Then
                Dim it = ValueItems.Find(v)
                If it IsNot Nothing Then Return Convert.ToString(it.DisplayValue)
            End If
            If _dropDown IsNot Nothing AndAlso _dropDown.ValueTranslate Then Return _dropDown.Lookup(v)
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return v.ToString()
        End Function

        ''' <summary>The kind of DataGridView column this field needs.</summary>
        Friend Function NewGridColumn() As DataGridViewColumn
            Dim c As DataGridViewColumn
            If _dropDown IsNot Nothing AndAlso _dropDown.DataSource IsNot Nothing AndAlso _dropDown.DataField <> "" Then
                Dim cb As New DataGridViewComboBoxColumn()
                cb.DataSource = _dropDown.DataSource
                cb.ValueMember = _dropDown.DataField
                cb.DisplayMember = If(_dropDown.ListField <> "", _dropDown.ListField, _dropDown.DataField)
                cb.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                c = cb
            ElseIf ValueItems.Presentation = PresentationEnum.CheckBox Then
                Dim ck As New DataGridViewCheckBoxColumn()
                Dim t As Object = 1, f As Object = 0
                For Each it In ValueItems.Values.List
                    If String.Equals(Convert.ToString(it.DisplayValue), "True", StringComparison.OrdinalIgnoreCase) Then t = it.Value
                    If String.Equals(Convert.ToString(it.DisplayValue), "False", StringComparison.OrdinalIgnoreCase) Then f = it.Value
                Next
                Dim dt As Type = Grid.FieldType(_dataField)
                If dt IsNot Nothing AndAlso dt IsNot GetType(Boolean) Then
                    Try
                        t = Convert.ChangeType(t, dt)
                        f = Convert.ChangeType(f, dt)
                    Catch ex As Exception
                    End Try
                    ck.TrueValue = t
                    ck.FalseValue = f
                End If
                c = ck
            Else
                c = New DataGridViewTextBoxColumn()
            End If
            c.DataPropertyName = _dataField
            c.HeaderText = _caption
            c.Tag = Me
            Return c
        End Function

        Friend Function KindMatches(ByVal c As DataGridViewColumn) As Boolean
            If _dropDown IsNot Nothing AndAlso _dropDown.DataSource IsNot Nothing AndAlso _dropDown.DataField <> "" Then Return TypeOf c Is DataGridViewComboBoxColumn
            If ValueItems.Presentation = PresentationEnum.CheckBox Then Return TypeOf c Is DataGridViewCheckBoxColumn
            Return TypeOf c Is DataGridViewTextBoxColumn
        End Function
    End Class

    ''' <summary>How a field is shown in split 0: visible, width, locked, colours.</summary>
    Public Class C1DisplayColumn
        Private ReadOnly _dc As C1DataColumn
        Private _visible As Boolean = True
        Private _width As Integer = 100
        Private _locked As Boolean

        Friend Sub New(ByVal dc As C1DataColumn)
            _dc = dc
            Style.Changed = AddressOf Apply
        End Sub

        Public ReadOnly Property DataColumn As C1DataColumn
            Get
                Return _dc
            End Get
        End Property
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property HeadingStyle As New Style
        ''' <summary>
        ''' Only kept here, so equal neighbouring cells are not merged, while C1TrueDBGrid merges
        ''' them in a column whose Merge is set.
        ''' </summary>
        Public Property Merge As Boolean
        ''' <summary>
        ''' No button is drawn in the cell in this stub, and a click anywhere in a cell of such a
        ''' column raises ButtonClick, while C1TrueDBGrid shows a button in the cell and raises the
        ''' event for that button.
        ''' </summary>
        Public Property Button As Boolean

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                Apply()
            End Set
        End Property

        Public Property Width As Integer
            Get
                If _dc.Col IsNot Nothing Then Return _dc.Col.Width
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = Math.Max(value, 2)
                Apply()
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return _locked
            End Get
            Set(ByVal value As Boolean)
                _locked = value
                Apply()
            End Set
        End Property

        Friend ReadOnly Property Editable As Boolean
            Get
                Dim g = _dc.Grid
                Return Not _locked AndAlso g IsNot Nothing AndAlso g.AllowUpdate AndAlso Not g.SplitLocked
            End Get
        End Property

        ''' <summary>Writes the stored settings into the DataGridView column.</summary>
        Friend Sub Apply()
            Dim c = _dc.Col
            If c Is Nothing Then Return
            c.Visible = _visible
            c.MinimumWidth = 2
            c.Width = _width
            Dim g = _dc.Grid
            c.ReadOnly = Not Editable OrElse TypeOf c Is DataGridViewCheckBoxColumn
            c.SortMode = If(g IsNot Nothing AndAlso g.AllowSort AndAlso Not TypeOf c Is DataGridViewCheckBoxColumn, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            Style.ApplyTo(c.DefaultCellStyle)
            HeadingStyle.ApplyTo(c.HeaderCell.Style)
        End Sub
    End Class

    Public Class C1DataColumnCollection
        Implements IEnumerable
        Friend ReadOnly List As New List(Of C1DataColumn)
        Private ReadOnly _grid As C1TrueDBGrid
        Friend Sub New(ByVal grid As C1TrueDBGrid)
            _grid = grid
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As C1DataColumn
            Get
                Return List(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal dataField As String) As C1DataColumn
            Get
                For Each c In List
                    If String.Equals(c.DataField, dataField, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Throw New ArgumentException("No column " & dataField)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        ''' <summary>Adds a field (kept when the grid is bound again) and its display column.</summary>
        Public Function Add(ByVal column As C1DataColumn) As Integer
            column.Added = True
            column.Grid = _grid
            List.Add(column)
            _grid.SyncColumns()
            Return List.Count - 1
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class C1DisplayColumnCollection
        Implements IEnumerable
        Private ReadOnly _cols As List(Of C1DataColumn)
        Friend Sub New(ByVal cols As List(Of C1DataColumn))
            _cols = cols
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As C1DisplayColumn
            Get
                Return _cols(index).Display
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal name As String) As C1DisplayColumn
            Get
                For Each c In _cols
                    If String.Equals(c.DataField, name, StringComparison.OrdinalIgnoreCase) OrElse c.Caption = name Then Return c.Display
                Next
                Throw New ArgumentException("No column " & name)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _cols.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim l As New List(Of C1DisplayColumn)
            For Each c In _cols
                l.Add(c.Display)
            Next
            Return l.GetEnumerator()
        End Function
    End Class

    Public Class SplitRows
        Private ReadOnly _grid As C1TrueDBGrid
        Friend Sub New(ByVal grid As C1TrueDBGrid)
            _grid = grid
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _grid.RowCount4View
            End Get
        End Property
    End Class

    ''' <summary>Split 0, the only one: the grid's columns, caption and rows.</summary>
    Public Class GridSplit
        Private ReadOnly _grid As C1TrueDBGrid
        Friend Sub New(ByVal grid As C1TrueDBGrid)
            _grid = grid
            DisplayColumns = New C1DisplayColumnCollection(grid.Columns.List)
            Rows = New SplitRows(grid)
        End Sub
        Public ReadOnly Property DisplayColumns As C1DisplayColumnCollection
        Public ReadOnly Property Rows As SplitRows
        ''' <summary>
        ''' Only kept here, and the DataGridView's horizontal scroll bar follows neither Height nor
        ''' Style, as C1TrueDBGrid's does.
        ''' </summary>
        Public ReadOnly Property HScrollBar As New ScrollBarInfo
        Public Property Caption As String
            Get
                Return _grid.Caption
            End Get
            Set(ByVal value As String)
                _grid.Caption = value
            End Set
        End Property
        Public Property ColumnCaptionHeight As Integer
            Get
                Return _grid.ColumnHeadersHeight
            End Get
            Set(ByVal value As Integer)
                _grid.ColumnHeadersHeight = Math.Max(value, 4)
            End Set
        End Property
        Public Property ExtendRightColumn As Boolean
            Get
                Return _grid.ExtendRightColumn
            End Get
            Set(ByVal value As Boolean)
                _grid.ExtendRightColumn = value
            End Set
        End Property
        Public Property Locked As Boolean
            Get
                Return _grid.SplitLocked
            End Get
            Set(ByVal value As Boolean)
                _grid.SplitLocked = value
                _grid.ApplyColumns()
            End Set
        End Property
    End Class

    Public Class SplitCollection
        Private ReadOnly _split As GridSplit
        Friend Sub New(ByVal split As GridSplit)
            _split = split
        End Sub
        ''' <summary>
        ''' The index is ignored and every index returns split 0, while C1TrueDBGrid can be divided
        ''' into several splits, each with its own columns.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As GridSplit
            Get
                Return _split
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return 1
            End Get
        End Property
    End Class

    ''' <summary>Row indexes (in view order) of the selected rows.</summary>
    Public Class SelectedRowCollection
        Implements IEnumerable
        Private ReadOnly _grid As C1TrueDBGrid
        Friend Sub New(ByVal grid As C1TrueDBGrid)
            _grid = grid
        End Sub
        Private Function Rows() As List(Of Integer)
            Dim l As New List(Of Integer)
            For Each r As DataGridViewRow In _grid.BaseSelectedRows
                If Not r.IsNewRow Then l.Add(r.Index)
            Next
            l.Sort()
            Return l
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return Rows().Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As Integer
            Get
                Return Rows()(index)
            End Get
        End Property
        Public Sub Add(ByVal row As Integer)
            If row >= 0 AndAlso row < _grid.BaseRows.Count Then _grid.BaseRows(row).Selected = True
        End Sub
        Public Sub Clear()
            _grid.ClearSelection()
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Rows().GetEnumerator()
        End Function
    End Class

    Public Class SelectedColumnCollection
        Implements IEnumerable
        Private ReadOnly _grid As C1TrueDBGrid
        Friend Sub New(ByVal grid As C1TrueDBGrid)
            _grid = grid
        End Sub
        Private Function Cols() As List(Of C1DataColumn)
            Dim l As New List(Of C1DataColumn)
            For Each c As DataGridViewColumn In _grid.SelectedColumns
                If TypeOf c.Tag Is C1DataColumn Then l.Add(CType(c.Tag, C1DataColumn))
            Next
            Return l
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return Cols().Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Cols().GetEnumerator()
        End Function
    End Class

    Public Class PreviewInfo
        Public Property AllowSizing As Boolean
        Public Property Caption As String
        Public Property Location As Point
        Public Property Size As Size
        Public Property ToolBars As Boolean
        Public Property ZoomFactor As Double
        Public ReadOnly Property UIStrings As New C1.Win.C1Command.UIStringsInfo
    End Class

    ''' <summary>Printing of the grid: PrintPreview shows the rows and visible columns, page by page.</summary>
    Public Class PrintInfo
        Public Enum RowHeightEnum
            StretchToFit = 0
            VariableRowHeightWordWrap = 1
            Wrap = 2
            Var = 3
            AutoAdjust = 4
        End Enum

        Private ReadOnly _grid As C1TrueDBGrid
        Private _pageSettings As PageSettings
        Private _row As Integer
        Private _page As Integer

        Friend Sub New(ByVal grid As C1TrueDBGrid)
            _grid = grid
        End Sub

        Public Property MaxRowHeight As Integer
        Public Property OwnerDrawPageFooter As Boolean
        Public Property OwnerDrawPageHeader As Boolean
        ''' <summary>
        ''' Only kept in this stub, so no footer is printed, while C1TrueDBGrid prints PageFooter at
        ''' the foot of each page.
        ''' </summary>
        Public Property PageFooter As String
        Public Property PageFooterHeight As Integer
        Public Property PageHeader As String
        Public Property PageHeaderHeight As Integer
        Public Property PrintHorizontalSplits As Boolean
        Public Property ProgressCaption As String
        Public Property RepeatColumnFooters As Boolean
        Public Property RepeatColumnHeaders As Boolean
        Public Property RepeatGridHeader As Boolean
        Public Property RepeatSplitHeaders As Boolean
        Public Property ShowOptionsDialog As Boolean
        Public Property ShowProgressForm As Boolean
        Public Property ShowSelection As Boolean
        Public Property UseGridColors As Boolean
        Public Property VarRowHeight As RowHeightEnum

        Public Property PageSettings As PageSettings
            Get
                If _pageSettings Is Nothing Then _pageSettings = New PageSettings()
                Return _pageSettings
            End Get
            Set(ByVal value As PageSettings)
                _pageSettings = value
            End Set
        End Property

        ''' <summary>Lays the rows out on A4 pages (in 1/100 inch) and shows the pages in a
        ''' preview window; the page settings' margins apply where they can be read.</summary>
        Public Sub PrintPreview()
            Dim m As New Margins(50, 50, 50, 50)
            Try
                If _pageSettings IsNot Nothing Then m = _pageSettings.Margins
            Catch ex As Exception
            End Try
            Dim pages As New List(Of Bitmap)
            _row = 0
            _page = 0
            Do
                ' Every page is an A4 bitmap at 100 to the inch whatever paper PageSettings names,
                ' and only the margins are read from it, while C1TrueDBGrid lays the rows out on
                ' the paper its page settings give.
                Dim bmp As New Bitmap(827, 1169)
                Dim more As Boolean
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    Dim e As New PrintPageEventArgs(g, New Rectangle(m.Left, m.Top, 827 - m.Left - m.Right, 1169 - m.Top - m.Bottom), New Rectangle(0, 0, 827, 1169), Nothing)
                    PrintPage(Me, e)
                    more = e.HasMorePages
                End Using
                pages.Add(bmp)
                If Not more Then Exit Do
            Loop
            Using dlg As New Form()
                dlg.Text = If(String.IsNullOrEmpty(_grid.PreviewInfo.Caption), _grid.Caption, _grid.PreviewInfo.Caption)
                dlg.Size = New Size(900, 700)
                ' The preview always opens maximized with the pages at full size, and
                ' PreviewInfo's Location, Size, ZoomFactor and ToolBars are only kept, while
                ' C1TrueDBGrid's preview window uses them.
                dlg.WindowState = FormWindowState.Maximized
                Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray}
                For Each p In pages
                    flow.Controls.Add(New PictureBox With {.Image = p, .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(10)})
                Next
                dlg.Controls.Add(flow)
                dlg.ShowDialog()
            End Using
            For Each p In pages
                p.Dispose()
            Next
        End Sub

        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim cols As New List(Of C1DataColumn)
            For Each c In _grid.Columns.List
                If c.Display.Visible Then cols.Add(c)
            Next
            Dim f As Font = _grid.Font
            Dim lh As Single = f.GetHeight(e.Graphics) + 4
            Dim r As Rectangle = e.MarginBounds
            Dim y As Single = r.Top
            _page += 1
            Dim header As String = If(String.IsNullOrEmpty(PageHeader), _grid.Caption, PageHeader)
            If _page = 1 OrElse RepeatGridHeader Then
                If Not String.IsNullOrEmpty(header) Then
                    Using hf As New Font(f.FontFamily, f.Size * 1.3F, FontStyle.Bold)
                        e.Graphics.DrawString(header, hf, Brushes.Black, r.Left, y)
                    End Using
                    y += Math.Max(PageHeaderHeight, CInt(lh * 1.5))
                End If
            End If
            Dim total As Integer = 0
            For Each c In cols
                total += Math.Max(c.Display.Width, 10)
            Next
            Dim scale As Single = If(total > r.Width, CSng(r.Width / total), 1.0F)
            Dim DrawRow = Sub(texts As List(Of String), bold As Boolean)
                              Dim x As Single = r.Left
                              For i = 0 To cols.Count - 1
                                  Dim w As Single = Math.Max(cols(i).Display.Width, 10) * scale
                                  Dim cell As New RectangleF(x, y, w, lh)
                                  e.Graphics.DrawRectangle(Pens.Gray, x, y, w, lh)
                                  Using ff As New Font(f, If(bold, FontStyle.Bold, FontStyle.Regular))
                                      e.Graphics.DrawString(texts(i), ff, Brushes.Black, cell, New StringFormat(StringFormatFlags.NoWrap))
                                  End Using
                                  x += w
                              Next
                              y += lh
                          End Sub
            If _page = 1 OrElse RepeatColumnHeaders Then
                DrawRow(cols.ConvertAll(Function(c) c.Caption), True)
            End If
            Dim n As Integer = _grid.RowCount4View
            While _row < n AndAlso y + lh <= r.Bottom
                Dim rr As Integer = _row
                DrawRow(cols.ConvertAll(Function(c) c.CellText(rr)), False)
                _row += 1
            End While
            e.HasMorePages = _row < n
        End Sub
    End Class

    ''' <summary>The data grid, a DataGridView bound through the form's BindingContext.</summary>
    Public Class C1TrueDBGrid
        Inherits DataGridView
        Implements ISupportInitialize

        Private _dataSource As Object
        Private _cm As CurrencyManager
        Private _allowUpdate As Boolean = True
        Private _allowSort As Boolean = True
        Private _extendRight As Boolean
        Private _springMode As Boolean
        Private _syncing As Boolean
        Private _addingRow As Integer = -1
        Private _moving As Boolean
        Private _blockAdd As Boolean
        Private ReadOnly _layout As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _layoutOrder As New List(Of String)
        Friend SplitLocked As Boolean

        Public Event AfterColUpdate As ColEventHandler
        Public Event BeforeColUpdate As BeforeColUpdateEventHandler
        Public Event ButtonClick As ColEventHandler
        Public Event AfterSort As FilterEventHandler
        Public Event FetchRowStyle As FetchRowStyleEventHandler
        Public Event RowColChange As RowColChangeEventHandler

        Public Sub New()
            _columns = New C1DataColumnCollection(Me)
            _splits = New SplitCollection(New GridSplit(Me))
            _selectedRows = New SelectedRowCollection(Me)
            _selectedCols = New SelectedColumnCollection(Me)
            _printInfo = New PrintInfo(Me)
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            MultiSelect = True
            SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            BackgroundColor = SystemColors.Window
        End Sub

        ' ---- designer settings that are only stored ----
        Public Property AllowArrows As Boolean
        Public Property AllowColSelect As Boolean
        Public Property AllowDrag As Boolean
        ''' <summary>
        ''' AllowFilter and FilterBar are only kept here, so no filter bar is shown, while
        ''' C1TrueDBGrid shows one above the rows when FilterBar is set.
        ''' </summary>
        Public Property AllowFilter As Boolean
        Public Property AllowHorizontalSplit As Boolean
        Public Property AllowRowSelect As Boolean
        Public Property AllowUpdateOnBlur As Boolean
        Public Property AllowVerticalSplit As Boolean
        ''' <summary>
        ''' Only kept in this stub, so all rows share one style, while C1TrueDBGrid draws even and
        ''' odd rows in their own styles when this is set.
        ''' </summary>
        Public Property AlternatingRows As Boolean
        Public Property CaptionHeight As Integer
        Public Property CellTipsDelay As Integer
        Public Property CellTipsWidth As Integer
        Public Property ChildGrid As C1TrueDBGrid
        Public Property CollapseColor As Color
        ''' <summary>
        ''' Only kept here, so no footer row is drawn, while C1TrueDBGrid shows column footers when
        ''' this is set.
        ''' </summary>
        Public Property ColumnFooters As Boolean
        ''' <summary>
        ''' Only kept: a new field starts 100 pixels wide in this stub, while C1TrueDBGrid gives new
        ''' columns this default width.
        ''' </summary>
        Public Property DefColWidth As Integer
        Public Property EditDropDown As Boolean
        ''' <summary>
        ''' Only kept here, so the room below the last row stays empty, while C1TrueDBGrid fills it
        ''' with blank rows when EmptyRows is set.
        ''' </summary>
        Public Property EmptyRows As Boolean
        Public Property ExpandColor As Color
        Public Property ExposeCellMode As ExposeCellModeEnum
        Public Property FetchRowStyles As Boolean
        Public Property FilterBar As Boolean
        Public Property FlatStyle As FlatModeEnum
        ''' <summary>
        ''' Only kept in this stub, so no grouping area is shown above the grid, unlike
        ''' C1TrueDBGrid.
        ''' </summary>
        Public Property GroupByAreaVisible As Boolean
        Public Property GroupByCaption As String
        Public Property LinesPerRow As Integer
        Public Property MarqueeStyle As MarqueeEnum
        Public Property PictureAddnewRow As Image
        Public Property PictureCurrentRow As Image
        Public Property PictureFilterBar As Image
        Public Property PictureFooterRow As Image
        Public Property PictureHeaderRow As Image
        Public Property PictureModifiedRow As Image
        Public Property PictureStandardRow As Image
        ''' <summary>
        ''' Only kept and never read here, and BeginInit and EndInit do nothing, while C1TrueDBGrid
        ''' restores the layout that the designer saved in PropBag when its initialization ends.
        ''' </summary>
        Public Property PropBag As String
        Public Property RowSubDividerColor As Color
        Public Property ScrollTips As Boolean
        Public Property ScrollTrack As Boolean
        Public Property TabAcrossSplits As Boolean
        Public Property ViewCaptionWidth As Integer
        Public Property ViewColumnWidth As Integer
        Public Property WrapCellPointer As Boolean
        ''' <summary>
        ''' Not drawn as a caption bar in this stub, as C1TrueDBGrid draws it above the columns;
        ''' here it only titles the print preview and heads the printed pages.
        ''' </summary>
        Public Property Caption As String = ""
        Public ReadOnly Property Images As New List(Of Image)
        ''' <summary>
        ''' Only kept here, so the DataGridView draws its own cell borders and not the divider
        ''' colour and style set here, which C1TrueDBGrid draws between rows.
        ''' </summary>
        Public ReadOnly Property RowDivider As New RowDividerInfo
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        ''' <summary>
        ''' Only kept, like HScrollBar, so the vertical scroll bar follows neither Height nor Style
        ''' here, as it does in C1TrueDBGrid.
        ''' </summary>
        Public ReadOnly Property VScrollBar As New ScrollBarInfo

        Private ReadOnly _printInfo As PrintInfo
        Public ReadOnly Property PrintInfo As PrintInfo
            Get
                Return _printInfo
            End Get
        End Property

        Private ReadOnly _columns As C1DataColumnCollection
        Public Shadows ReadOnly Property Columns As C1DataColumnCollection
            Get
                Return _columns
            End Get
        End Property

        Private ReadOnly _splits As SplitCollection
        Public ReadOnly Property Splits As SplitCollection
            Get
                Return _splits
            End Get
        End Property

        Private ReadOnly _selectedRows As SelectedRowCollection
        Public Shadows ReadOnly Property SelectedRows As SelectedRowCollection
            Get
                Return _selectedRows
            End Get
        End Property
        Friend ReadOnly Property BaseSelectedRows As DataGridViewSelectedRowCollection
            Get
                Return MyBase.SelectedRows
            End Get
        End Property
        Friend ReadOnly Property BaseRows As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

        Private ReadOnly _selectedCols As SelectedColumnCollection
        Public ReadOnly Property SelectedCols As SelectedColumnCollection
            Get
                Return _selectedCols
            End Get
        End Property

        ' ---- behaviour flags ----
        Public Property AllowUpdate As Boolean
            Get
                Return _allowUpdate
            End Get
            Set(ByVal value As Boolean)
                _allowUpdate = value
                ApplyColumns()
            End Set
        End Property

        Public Property AllowSort As Boolean
            Get
                Return _allowSort
            End Get
            Set(ByVal value As Boolean)
                _allowSort = value
                ApplyColumns()
            End Set
        End Property

        Public Property AllowAddNew As Boolean
            Get
                Return AllowUserToAddRows
            End Get
            Set(ByVal value As Boolean)
                AllowUserToAddRows = value
            End Set
        End Property

        Public Property AllowDelete As Boolean
            Get
                Return AllowUserToDeleteRows
            End Get
            Set(ByVal value As Boolean)
                AllowUserToDeleteRows = value
            End Set
        End Property

        Public Property AllowColMove As Boolean
            Get
                Return AllowUserToOrderColumns
            End Get
            Set(ByVal value As Boolean)
                AllowUserToOrderColumns = value
            End Set
        End Property

        Public Property ColumnHeaders As Boolean
            Get
                Return ColumnHeadersVisible
            End Get
            Set(ByVal value As Boolean)
                ColumnHeadersVisible = value
            End Set
        End Property

        Public Property RecordSelectors As Boolean
            Get
                Return RowHeadersVisible
            End Get
            Set(ByVal value As Boolean)
                RowHeadersVisible = value
            End Set
        End Property

        Public Property RecordSelectorWidth As Integer
            Get
                Return If(RowHeadersVisible, RowHeadersWidth, 0)
            End Get
            Set(ByVal value As Integer)
                RowHeadersWidth = Math.Max(value, 4)
            End Set
        End Property

        Public Property RowHeight As Integer
            Get
                Return RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                ' At least the height the cell text needs, or the text is clipped away.
                RowTemplate.Height = Math.Max(value, Font.Height + 7)
            End Set
        End Property

        Public Property SpringMode As Boolean
            Get
                Return _springMode
            End Get
            Set(ByVal value As Boolean)
                _springMode = value
                ApplyColumns()
            End Set
        End Property

        Public Property ExtendRightColumn As Boolean
            Get
                Return _extendRight
            End Get
            Set(ByVal value As Boolean)
                _extendRight = value
                ApplyColumns()
            End Set
        End Property

        ' ---- binding ----
        ''' <summary>The DataView or DataTable given; the same object is returned.</summary>
        Public Shadows Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                If _cm IsNot Nothing Then RemoveHandler _cm.PositionChanged, AddressOf CM_PositionChanged
                _cm = Nothing
                _dataSource = value
                MyBase.DataSource = Nothing
                SyncColumns()
                If value IsNot Nothing Then
                    MyBase.DataSource = value
                    Try
                        _cm = CType(BindingContext(value), CurrencyManager)
                        ' Once, though BindingContext may have re-entered this setter.
                        RemoveHandler _cm.PositionChanged, AddressOf CM_PositionChanged
                        AddHandler _cm.PositionChanged, AddressOf CM_PositionChanged
                    Catch ex As Exception
                        _cm = Nothing
                    End Try
                End If
            End Set
        End Property

        ''' <summary>
        ''' dataMember and holdFields are ignored here and the source is bound as given, while
        ''' C1TrueDBGrid binds to the named member of the source, such as a table of a DataSet, and
        ''' keeps its columns when holdFields is True.
        ''' </summary>
        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String, ByVal holdFields As Boolean)
            Me.DataSource = dataSource
        End Sub

        ''' <summary>
        ''' holdFields is ignored, and the fields always follow the source while keeping their
        ''' settings by name, while C1TrueDBGrid rebuilds its columns from the source when
        ''' holdFields is False.
        ''' </summary>
        Public Sub Rebind(ByVal holdFields As Boolean)
            SyncColumns()
        End Sub

        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            MyBase.OnBindingContextChanged(e)
            If _dataSource IsNot Nothing AndAlso BindingContext IsNot Nothing Then
                Dim cm = CType(BindingContext(_dataSource), CurrencyManager)
                If cm IsNot _cm Then DataSource = _dataSource
            End If
        End Sub

        Private Function SourceTable() As DataTable
            If TypeOf _dataSource Is DataView Then Return CType(_dataSource, DataView).Table
            If TypeOf _dataSource Is DataTable Then Return CType(_dataSource, DataTable)
            ' Any other source gives no table, so no fields come from it in this stub, while
            ' C1TrueDBGrid also takes its columns from other bound lists.
            Return Nothing
        End Function

        Friend Function FieldType(ByVal field As String) As Type
            Dim t = SourceTable()
            If t Is Nothing OrElse Not t.Columns.Contains(field) Then Return Nothing
            Return t.Columns(field).DataType
        End Function

        ''' <summary>Makes the fields follow the data source (keeping the settings of fields of the
        ''' same name and the fields added in code) and the DataGridView columns follow the fields.</summary>
        Friend Sub SyncColumns()
            If _syncing Then Return
            _syncing = True
            Try
                Dim t = SourceTable()
                Dim list = _columns.List
                If t IsNot Nothing Then
                    Dim keep As New List(Of C1DataColumn)
                    For Each dcol As DataColumn In t.Columns
                        Dim f = list.Find(Function(c) Not c.Added AndAlso String.Equals(c.DataField, dcol.ColumnName, StringComparison.OrdinalIgnoreCase))
                        If f Is Nothing Then
                            f = New C1DataColumn With {.DataField = dcol.ColumnName, .Caption = dcol.ColumnName}
                            ApplyLayout(f)
                        End If
                        f.Grid = Me
                        keep.Add(f)
                    Next
                    ' The layout's fields first, in its order; the others after them, in the source's order.
                    Dim ordered As New List(Of C1DataColumn)
                    For Each field As String In _layoutOrder
                        Dim f = keep.Find(Function(c) String.Equals(c.DataField, field, StringComparison.OrdinalIgnoreCase))
                        If f IsNot Nothing AndAlso Not ordered.Contains(f) Then ordered.Add(f)
                    Next
                    ordered.AddRange(keep.FindAll(Function(c) Not ordered.Contains(c)))
                    keep = ordered
                    For Each c In list
                        If c.Added Then keep.Add(c)
                    Next
                    list.Clear()
                    list.AddRange(keep)
                End If
                ' The DataGridView columns, one per field, in field order.
                Dim same As Boolean = MyBase.Columns.Count = list.Count
                If same Then
                    For i = 0 To list.Count - 1
                        If MyBase.Columns(i).Tag IsNot list(i) OrElse Not list(i).KindMatches(MyBase.Columns(i)) Then same = False
                    Next
                End If
                If Not same Then
                    MyBase.Columns.Clear()
                    For Each c In list
                        c.Col = c.NewGridColumn()
                        MyBase.Columns.Add(c.Col)
                    Next
                End If
                ApplyColumns()
            Finally
                _syncing = False
            End Try
        End Sub

        Friend Sub ApplyColumns()
            Dim last As C1DataColumn = Nothing
            For Each c In _columns.List
                c.Display.Apply()
                If c.Col IsNot Nothing Then
                    c.Col.AutoSizeMode = If(_springMode, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
                    If c.Display.Visible Then last = c
                End If
            Next
            If _extendRight AndAlso Not _springMode AndAlso last IsNot Nothing Then
                ' The last column takes the room that is left, and never less than its own width.
                last.Display.Apply()
                last.Col.MinimumWidth = Math.Max(last.Col.Width, 2)
                last.Col.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
        End Sub

        Private Function RowView(ByVal row As Integer) As Object
            If _cm Is Nothing OrElse row < 0 OrElse row >= _cm.Count Then Return Nothing
            Return _cm.List(row)
        End Function

        Friend ReadOnly Property RowCount4View As Integer
            Get
                If _cm IsNot Nothing Then Return _cm.Count
                Return 0
            End Get
        End Property

        Friend Function CellValue(ByVal row As Integer, ByVal field As String) As Object
            Dim rv = TryCast(RowView(row), DataRowView)
            If rv Is Nothing Then Return Nothing
            Return rv(field)
        End Function

        Friend Sub SetCellValue(ByVal row As Integer, ByVal field As String, ByVal value As Object)
            Dim rv = TryCast(RowView(row), DataRowView)
            If rv Is Nothing Then Return
            If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso rv.Row.Table.Columns(field).DataType IsNot GetType(String)) Then value = DBNull.Value
            rv(field) = value
            rv.EndEdit()
            Invalidate()
        End Sub

        ' ---- rows and cells ----
        ''' <summary>The current row (view order), the CurrencyManager's position.</summary>
        Public Property Row As Integer
            Get
                If _addingRow >= 0 Then Return _addingRow
                If _cm Is Nothing Then Return -1
                ' Not past the end while a row added last is being removed.
                Return Math.Min(_cm.Position, _cm.Count - 1)
            End Get
            Set(ByVal value As Integer)
                If _cm Is Nothing OrElse value < 0 OrElse value >= _cm.Count Then Return
                _cm.Position = value
                MoveCurrentCell(value)
            End Set
        End Property

        Private Sub MoveCurrentCell(ByVal row As Integer)
            If row < 0 OrElse row >= MyBase.Rows.Count Then Return
            If CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = row Then Return
            Dim col As Integer = If(CurrentCell IsNot Nothing, CurrentCell.ColumnIndex, -1)
            If col < 0 OrElse Not MyBase.Columns(col).Visible Then
                col = -1
                For Each c As DataGridViewColumn In MyBase.Columns
                    If c.Visible Then
                        col = c.Index
                        Exit For
                    End If
                Next
            End If
            If col < 0 Then Return
            Try
                CurrentCell = MyBase.Rows(row).Cells(col)
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>While a row is added from the grid's new row, that row is the current row, as
        ''' the form's ListChanged handlers of the added row read it; the cell that the DataGridView
        ''' entered in its new row then stands in the data row that took that row's place.</summary>
        Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
            If _blockAdd Then Return
            Dim added As Integer = e.Row.Index, col As Integer = If(CurrentCell Is Nothing, -1, CurrentCell.ColumnIndex)
            _addingRow = added
            Try
                MyBase.OnUserAddedRow(e)
            Finally
                _addingRow = -1
            End Try
            ' currentCell is the field of Mono's DataGridView, which this stand-in runs on.
            If col >= 0 AndAlso added < Rows.Count AndAlso CurrentCell.OwningRow IsNot Rows(added) Then
                GetType(DataGridView).GetField("currentCell", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.SetValue(Me, Rows(added).Cells(col))
            End If
        End Sub

        ''' <summary>The CurrencyManager's move to the row being added would add it again, and so
        ''' would the DataGridView's own move to the new row while it moves elsewhere (when it
        ''' cancels a row added and left untouched).</summary>
        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            If _addingRow >= 0 Then Return False
            Dim outer As Boolean = _moving, blocked As Boolean = _blockAdd
            _blockAdd = _moving AndAlso rowIndex = NewRowIndex
            _moving = True
            Try
                Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            Finally
                _moving = outer
                _blockAdd = blocked
            End Try
        End Function

        Private Sub CM_PositionChanged(ByVal sender As Object, ByVal e As EventArgs)
            If sender Is _cm Then MoveCurrentCell(_cm.Position)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If _cm IsNot Nothing AndAlso CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex < _cm.Count AndAlso _cm.Position <> CurrentCell.RowIndex Then
                _cm.Position = CurrentCell.RowIndex
            End If
            RaiseEvent RowColChange(Me, New RowColChangeEventArgs())
        End Sub

        Public Property FirstRow As Integer
            Get
                Return Math.Max(FirstDisplayedScrollingRowIndex, 0)
            End Get
            Set(ByVal value As Integer)
                Try
                    If value >= 0 AndAlso value < MyBase.Rows.Count Then FirstDisplayedScrollingRowIndex = value
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public ReadOnly Property VisibleRows As Integer
            Get
                Return DisplayedRowCount(False)
            End Get
        End Property

        Public Function RowBookmark(ByVal row As Integer) As Object
            Return row
        End Function

        Public Function RowTop(ByVal row As Integer) As Integer
            If row < 0 OrElse row >= MyBase.Rows.Count Then Return 0
            Return GetRowDisplayRectangle(row, False).Top
        End Function

        Public Property DestinationRow As Integer = -1
        Public Property DestinationCol As Integer = -1

        Default Public Shadows ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return CellValue(row, _columns(col).DataField)
            End Get
        End Property

        Default Public Shadows ReadOnly Property Item(ByVal row As Integer, ByVal dataField As String) As Object
            Get
                Return CellValue(row, dataField)
            End Get
        End Property

        ''' <summary>The row itself (a DataRowView), to be indexed by field name.</summary>
        Default Public Shadows ReadOnly Property Item(ByVal row As Integer) As Object
            Get
                Return RowView(row)
            End Get
        End Property

        ' ---- events of the DataGridView turned into the grid's own ----
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Dim h = HitTest(e.X, e.Y)
            DestinationRow = h.RowIndex
            ' The display position (the index in Splits(0).DisplayColumns), as the grid's callers read it.
            DestinationCol = If(h.ColumnIndex >= 0, MyBase.Columns(h.ColumnIndex).DisplayIndex, h.ColumnIndex)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then ToggleCheck(e.RowIndex, e.ColumnIndex)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.ColumnIndex < _columns.Count AndAlso _columns(e.ColumnIndex).Display.Button Then
                RaiseEvent ButtonClick(Me, New ColEventArgs(e.ColumnIndex))
            End If
        End Sub

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.ColumnIndex >= 0 AndAlso e.ColumnIndex < _columns.Count Then
                Dim c = _columns(e.ColumnIndex)
                If c.DropDown IsNot Nothing AndAlso c.DropDown.ValueTranslate AndAlso TypeOf MyBase.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn Then
                    e.Value = c.DropDown.Lookup(e.Value)
                    e.FormattingApplied = True
                ElseIf c.ValueItems.Translate AndAlso c.ValueItems.Presentation <> PresentationEnum.CheckBox Then
                    Dim it = c.ValueItems.Find(e.Value)
                    If it IsNot Nothing Then
                        e.Value = Convert.ToString(it.DisplayValue)
                        e.FormattingApplied = True
                    End If
                End If
            End If
            ' A check box over a 0/1 field shows True for the field's true value.
            Dim ck = TryCast(MyBase.Columns(e.ColumnIndex), DataGridViewCheckBoxColumn)
            If ck IsNot Nothing AndAlso ck.TrueValue IsNot Nothing AndAlso Not TypeOf e.Value Is Boolean Then
                e.Value = Convert.ToString(e.Value) = Convert.ToString(ck.TrueValue)
                e.FormattingApplied = True
            End If
            If FetchRowStyles AndAlso e.RowIndex >= 0 Then
                Dim st As New Style
                ' Raised once for each cell as it is formatted in this stub, so a handler runs
                ' once per visible column of a row, while C1TrueDBGrid raises FetchRowStyle once
                ' for each row.
                RaiseEvent FetchRowStyle(Me, New FetchRowStyleEventArgs(e.RowIndex, st))
                st.ApplyTo(e.CellStyle)
            End If
        End Sub

        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            If IsCurrentCellDirty Then
                If Not BeforeUpdate(e.ColumnIndex) Then CancelEdit()
            End If
        End Sub

        ''' <summary>Check boxes are drawn from the stored value (1/0 or True/False).</summary>
        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.Handled OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.ColumnIndex >= _columns.Count Then Return
            Dim ck = TryCast(MyBase.Columns(e.ColumnIndex), DataGridViewCheckBoxColumn)
            If ck Is Nothing Then Return
            e.PaintBackground(e.ClipBounds, (e.State And DataGridViewElementStates.Selected) <> 0)
            Dim v As Object = CellValue(e.RowIndex, _columns(e.ColumnIndex).DataField)
            Dim isOn As Boolean = If(ck.TrueValue Is Nothing, v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v),
                                     Convert.ToString(v) = Convert.ToString(ck.TrueValue))
            Dim r As New Rectangle(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2, 13, 13)
            ControlPaint.DrawCheckBox(e.Graphics, r, If(isOn, ButtonState.Checked, ButtonState.Normal))
            e.Handled = True
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Space AndAlso CurrentCell IsNot Nothing AndAlso ToggleCheck(CurrentCell.RowIndex, CurrentCell.ColumnIndex) Then
                e.Handled = True
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>A check box column (read-only to the DataGridView) flips the stored value
        ''' (its true and false values, or True/False) itself, between BeforeColUpdate and
        ''' AfterColUpdate.</summary>
        Private Function ToggleCheck(ByVal row As Integer, ByVal col As Integer) As Boolean
            Dim ck = TryCast(MyBase.Columns(col), DataGridViewCheckBoxColumn)
            If ck Is Nothing OrElse col >= _columns.Count OrElse Not _columns(col).Display.Editable Then Return False
            If row < 0 OrElse row >= RowCount4View Then Return False
            Row = row
            If Not BeforeUpdate(col) Then Return True
            Dim field As String = _columns(col).DataField
            Dim old As Object = CellValue(row, field)
            Dim nv As Object
            If ck.TrueValue Is Nothing Then
                nv = Not (old IsNot Nothing AndAlso Not IsDBNull(old) AndAlso CBool(old))
            Else
                nv = If(Convert.ToString(old) = Convert.ToString(ck.TrueValue), ck.FalseValue, ck.TrueValue)
            End If
            SetCellValue(row, field, nv)
            RaiseEvent AfterColUpdate(Me, New ColEventArgs(col))
            Return True
        End Function

        Private Function BeforeUpdate(ByVal col As Integer) As Boolean
            Dim old As Object = Nothing
            If col < _columns.Count Then old = CellValue(Row, _columns(col).DataField)
            Dim a As New BeforeColUpdateEventArgs(col, old)
            RaiseEvent BeforeColUpdate(Me, a)
            Return Not a.Cancel
        End Function

        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then RaiseEvent AfterColUpdate(Me, New ColEventArgs(e.ColumnIndex))
        End Sub

        Protected Overrides Sub OnSorted(ByVal e As EventArgs)
            MyBase.OnSorted(e)
            Dim cond As String = ""
            If TypeOf _dataSource Is DataView Then cond = CType(_dataSource, DataView).Sort
            RaiseEvent AfterSort(Me, New FilterEventArgs(cond))
        End Sub

        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            MyBase.OnDataError(False, e)
        End Sub

        ' ---- layout and export ----
        Private Sub ApplyLayout(ByVal c As C1DataColumn)
            Dim v As String() = Nothing
            If Not _layout.TryGetValue(c.DataField, v) Then Return
            c.Caption = v(0)
            c.Display.Width = CInt(Val(v(1)))
            c.Display.Visible = v(2) <> "0"
        End Sub

        ''' <summary>Reads the captions, widths and visibility of the fields saved by SaveLayout, and
        ''' their order, the display order; an unbound grid gets the layout's fields as its columns. A
        ''' missing file leaves the columns as the data source gives them.</summary>
        Public Sub LoadLayout(ByVal fileName As String)
            fileName = fileName.Replace("\"c, Path.DirectorySeparatorChar)
            If Not File.Exists(fileName) Then Return
            Dim doc As New XmlDocument()
            doc.Load(fileName)
            _layout.Clear()
            _layoutOrder.Clear()
            ' Only the layout file SaveLayout writes here is read, Layout/Column elements with
            ' caption, width and visibility, while C1TrueDBGrid's layout file holds the whole grid
            ' layout, styles and splits included.
            For Each n As XmlElement In doc.SelectNodes("/Layout/Column")
                _layout(n.GetAttribute("DataField")) = {n.GetAttribute("Caption"), n.GetAttribute("Width"), n.GetAttribute("Visible")}
                _layoutOrder.Add(n.GetAttribute("DataField"))
                If _dataSource Is Nothing AndAlso Not _columns.List.Exists(Function(c) String.Equals(c.DataField, n.GetAttribute("DataField"), StringComparison.OrdinalIgnoreCase)) Then
                    _columns.List.Add(New C1DataColumn With {.DataField = n.GetAttribute("DataField"), .Grid = Me})
                End If
            Next
            For Each c In _columns.List
                ApplyLayout(c)
            Next
            SyncColumns()
        End Sub

        Public Sub SaveLayout(ByVal fileName As String)
            fileName = fileName.Replace("\"c, Path.DirectorySeparatorChar)
            Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(fileName))
            If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
            Using w = XmlWriter.Create(fileName, New XmlWriterSettings With {.Indent = True})
                w.WriteStartElement("Layout")
                For Each c In _columns.List
                    w.WriteStartElement("Column")
                    w.WriteAttributeString("DataField", c.DataField)
                    w.WriteAttributeString("Caption", c.Caption)
                    w.WriteAttributeString("Width", c.Display.Width.ToString())
                    w.WriteAttributeString("Visible", If(c.Display.Visible, "1", "0"))
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        End Sub

        ''' <summary>Writes the rows' shown text, visible columns only, one line a row.</summary>
        Public Sub ExportToDelimitedFile(ByVal fileName As String, ByVal rows As RowSelectorEnum, ByVal delimiter As String,
                                         ByVal prefix As String, ByVal suffix As String, ByVal includeHeaders As Boolean)
            ' The rows argument is ignored and every row of the view is written, while
            ' C1TrueDBGrid can export only the selected rows or other row sets that
            ' RowSelectorEnum names.
            Dim cols = _columns.List.FindAll(Function(c) c.Display.Visible)
            Using w As New StreamWriter(fileName, False, System.Text.Encoding.UTF8)
                If includeHeaders Then
                    w.WriteLine(String.Join(delimiter, cols.ConvertAll(Function(c) prefix & c.Caption & suffix)))
                End If
                For r = 0 To RowCount4View - 1
                    Dim rr As Integer = r
                    w.WriteLine(String.Join(delimiter, cols.ConvertAll(Function(c) prefix & c.CellText(rr) & suffix)))
                Next
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A column of a C1TrueDBDropdown (only its visibility is set).</summary>
    Public Class DropdownColumn
        ''' <summary>
        ''' Only kept in this stub: the grid's combo box shows the ListField alone whatever columns
        ''' are made visible, while C1TrueDBDropdown drops down a grid of its visible columns.
        ''' </summary>
        Public Property Visible As Boolean = True
    End Class

    Public Class DropdownColumnCollection
        Private ReadOnly _cols As New Dictionary(Of String, DropdownColumn)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(ByVal name As String) As DropdownColumn
            Get
                If Not _cols.ContainsKey(name) Then _cols(name) = New DropdownColumn()
                Return _cols(name)
            End Get
        End Property
    End Class

    ''' <summary>The list a grid column picks from: the column stores DataField and shows ListField.</summary>
    Public Class C1TrueDBDropdown
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly Columns As New List(Of C1DataColumn)
        Private _dataSource As Object
        Private _dataField As String = ""
        Private _listField As String = ""

        Public Property AllowColMove As Boolean
        Public Property AllowColSelect As Boolean
        Public Property AllowFilter As Boolean
        Public Property AllowRowSizing As RowSizingEnum
        Public Property AllowSort As Boolean
        Public Property AlternatingRows As Boolean
        Public Property BorderStyle As BorderStyle
        Public Property Caption As String
        Public Property CaptionHeight As Integer
        Public Property ColumnCaptionHeight As Integer
        Public Property ColumnFooterHeight As Integer
        Public Property ColumnHeaders As Boolean
        Public Property FetchRowStyles As Boolean
        Public Property PropBag As String
        Public Property RowHeight As Integer
        Public Property RowSubDividerColor As Color
        Public Property ScrollTips As Boolean
        Public Property ScrollTrack As Boolean
        Public Property ValueTranslate As Boolean
        Public ReadOnly Property Images As New List(Of Image)
        Public ReadOnly Property RowDivider As New RowDividerInfo
        Public ReadOnly Property DisplayColumns As New DropdownColumnCollection

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                Resync()
            End Set
        End Property
        Public Property DataField As String
            Get
                Return _dataField
            End Get
            Set(ByVal value As String)
                _dataField = If(value, "")
                Resync()
            End Set
        End Property
        Public Property ListField As String
            Get
                Return _listField
            End Get
            Set(ByVal value As String)
                _listField = If(value, "")
                Resync()
            End Set
        End Property

        Private Sub Resync()
            For Each c In Columns
                If c.Grid IsNot Nothing Then c.Grid.SyncColumns()
            Next
        End Sub

        ''' <summary>The ListField text of the row whose DataField equals v.</summary>
        Friend Function Lookup(ByVal v As Object) As String
            Dim dv As DataView = If(TypeOf _dataSource Is DataTable, CType(_dataSource, DataTable).DefaultView, TryCast(_dataSource, DataView))
            If dv IsNot Nothing AndAlso v IsNot Nothing AndAlso Not IsDBNull(v) Then
                For Each r As DataRowView In dv
                    If Convert.ToString(r(_dataField)) = v.ToString() Then Return Convert.ToString(r(If(_listField <> "", _listField, _dataField)))
                Next
            End If
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
