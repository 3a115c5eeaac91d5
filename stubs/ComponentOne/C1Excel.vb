' Stand-in for the ComponentOne Excel book (C1.C1Excel), handing on to NPOI: Save writes a real
' .xls (BIFF8) file with the cells' captions and numbers, numbers kept numeric, and the column
' widths. Only the members that the program calls are here.
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace C1.C1Excel

    Public Class XLCell
        Public Property Value As Object
    End Class

    Public Class XLColumn
        ''' <summary>Width in twips (1/1440 inch); 0 leaves the default width.</summary>
        Public Property Width As Integer
    End Class

    Public Class XLColumnCollection
        Friend ReadOnly List As New List(Of XLColumn)
        Default Public ReadOnly Property Item(ByVal index As Integer) As XLColumn
            Get
                While List.Count <= index
                    List.Add(New XLColumn())
                End While
                Return List(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
    End Class

    Public Class XLSheet
        Friend ReadOnly Cells As New Dictionary(Of Long, XLCell)
        Public Property Name As String

        Public ReadOnly Property Columns As New XLColumnCollection

        ''' <summary>The cell at (row, col), created on first use.</summary>
        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As XLCell
            Get
                Dim key As Long = CLng(row) << 16 Or col
                Dim c As XLCell = Nothing
                If Not Cells.TryGetValue(key, c) Then
                    c = New XLCell()
                    Cells(key) = c
                End If
                Return c
            End Get
        End Property
    End Class

    Public Class XLSheetCollection
        Friend ReadOnly List As New List(Of XLSheet)
        Default Public ReadOnly Property Item(ByVal index As Integer) As XLSheet
            Get
                Return List(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
    End Class

    ''' <summary>An Excel book; a new book has one sheet.</summary>
    Public Class C1XLBook
        Inherits System.ComponentModel.Component

        Public Sub New()
            Sheets.List.Add(New XLSheet With {.Name = "Sheet1"})
        End Sub

        Public ReadOnly Property Sheets As New XLSheetCollection

        ''' <summary>
        ''' Save writes a BIFF8 .xls workbook whatever the file name's extension, unlike C1Excel,
        ''' which chooses the .xls or .xlsx format from the extension.
        ''' </summary>
        Public Sub Save(ByVal fileName As String)
            Dim wb As New HSSFWorkbook()
            Dim dateStyle As ICellStyle = wb.CreateCellStyle()
            dateStyle.DataFormat = wb.CreateDataFormat().GetFormat("yyyy-mm-dd hh:mm:ss")
            For Each sh In Sheets.List
                Dim ws As ISheet = wb.CreateSheet(If(String.IsNullOrEmpty(sh.Name), "Sheet" & (wb.NumberOfSheets + 1), sh.Name))
                For Each kv In sh.Cells
                    Dim r As Integer = CInt(kv.Key >> 16), c As Integer = CInt(kv.Key And &HFFFF)
                    Dim v As Object = kv.Value.Value
                    If v Is Nothing OrElse IsDBNull(v) Then Continue For
                    Dim xr As IRow = If(ws.GetRow(r), ws.CreateRow(r))
                    Dim cell As ICell = xr.CreateCell(c)
                    Select Case Type.GetTypeCode(v.GetType())
                        Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                             TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                            cell.SetCellValue(Convert.ToDouble(v))
                        Case TypeCode.Boolean
                            cell.SetCellValue(CBool(v))
                        Case TypeCode.DateTime
                            cell.SetCellValue(CDate(v))
                            cell.CellStyle = dateStyle
                        Case Else
                            cell.SetCellValue(v.ToString())
                    End Select
                Next
                For i = 0 To sh.Columns.Count - 1
                    Dim w As Integer = sh.Columns(i).Width
                    ' twips to 1/256 of a character (about 105 twips a character), at most 255 characters.
                    If w > 0 Then ws.SetColumnWidth(i, Math.Min(CInt(w * 256L \ 105), 255 * 256))
                Next
            Next
            Using fs As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
                wb.Write(fs)
            End Using
            wb.Close()
        End Sub
    End Class

End Namespace
