' Stand-in for the ComponentOne list control (C1.Win.C1List), built on the standard Windows Forms
' ListBox: one display column holding the items' text. Only the members that the program calls
' are here.
Namespace C1.Win.C1List

    Public Class ListDataColumn
        Private ReadOnly _list As C1List
        Friend Sub New(ByVal list As C1List)
            _list = list
        End Sub
        Public Function CellText(ByVal row As Integer) As String
            Return _list.GetItemText(_list.Items(row))
        End Function
    End Class

    Public Class ListDisplayColumn
        Friend Sub New(ByVal list As C1List)
            DataColumn = New ListDataColumn(list)
        End Sub
        Public ReadOnly Property DataColumn As ListDataColumn
        Public Property Visible As Boolean = True
    End Class

    Public Class ListDisplayColumnCollection
        Private ReadOnly _col As ListDisplayColumn
        Friend Sub New(ByVal list As C1List)
            _col = New ListDisplayColumn(list)
        End Sub
        ''' <summary>
        ''' The index is ignored and the same single column comes back (Count is always 1), while
        ''' C1List has a display column for each field of its list.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ListDisplayColumn
            Get
                Return _col
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return 1
            End Get
        End Property
    End Class

    Public Class ListSplit
        Friend Sub New(ByVal list As C1List)
            DisplayColumns = New ListDisplayColumnCollection(list)
        End Sub
        Public ReadOnly Property DisplayColumns As ListDisplayColumnCollection
    End Class

    Public Class ListSplitCollection
        Private ReadOnly _split As ListSplit
        Friend Sub New(ByVal list As C1List)
            _split = New ListSplit(list)
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As ListSplit
            Get
                Return _split
            End Get
        End Property
    End Class

    Public Class C1List
        Inherits ListBox

        Public Sub New()
            Splits = New ListSplitCollection(Me)
            SelectionMode = SelectionMode.MultiExtended
        End Sub

        Public ReadOnly Property Splits As ListSplitCollection

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Property Row As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < Items.Count Then TopIndex = value
            End Set
        End Property
    End Class

End Namespace
