' Stand-in for the Jet Excel ISAM behind System.Data.OleDb: an OleDbConnection whose Extended
' Properties name Excel reads the workbook through NPOI. The sheets are listed as Jet lists them
' ("Sheet1$", sorted by name), and "SELECT * FROM [Sheet$A1:E9]" gives the cells of that range,
' the first row naming the columns (HDR=YES) and every cell read as text (IMEX=1).
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace Global.System.Data.OleDb

    Friend Class OleDbExcel
        Private ReadOnly book As IWorkbook

        Public Sub New(ByVal fileName As String)
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                book = WorkbookFactory.Create(fs)
            End Using
        End Sub

        Public Function SheetTable() As DataTable
            Dim t As New DataTable("Tables")
            For Each c As String In New String() {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                t.Columns.Add(c, GetType(String))
            Next
            Dim names As New List(Of String)
            For i As Integer = 0 To book.NumberOfSheets - 1
                Dim n As String = book.GetSheetName(i) & "$"
                If Regex.IsMatch(n, "[^\p{L}\p{N}_$]") Then n = "'" & n & "'"
                names.Add(n)
            Next
            names.Sort(StringComparer.OrdinalIgnoreCase)
            For Each n As String In names
                t.Rows.Add(DBNull.Value, DBNull.Value, n, "TABLE")
            Next
            Return t
        End Function

        Public Function Fill(ByVal ds As DataSet, ByVal srcTable As String, ByVal sql As String) As Integer
            ' Only the bracketed name after FROM is used: a column list, WHERE or ORDER BY in the
            ' query is ignored here, while Jet applies them.
            Dim m As Match = Regex.Match(sql, "from\s*\[(.*)\]", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New OleDbException("Only SELECT * FROM [Sheet$Range] is read from Excel.", Nothing)
            Dim spec As String = m.Groups(1).Value
            Dim d As Integer = spec.LastIndexOf("$"c)
            Dim sheet As ISheet = book.GetSheet(spec.Substring(0, Math.Max(d, 0)).Trim("'"c))
            If sheet Is Nothing Then Throw New OleDbException("Sheet not found: " & spec, Nothing)
            Dim r0, r1, c0, c1 As Integer
            Dim range As String = spec.Substring(d + 1).Trim("'"c)
            If range.Contains(":") Then
                Dim a As New CellReference(range.Split(":"c)(0)), b As New CellReference(range.Split(":"c)(1))
                r0 = a.Row : c0 = a.Col : r1 = b.Row : c1 = b.Col
            Else
                r0 = sheet.FirstRowNum : r1 = sheet.LastRowNum : c0 = 0 : c1 = 0
                For r As Integer = r0 To r1
                    If sheet.GetRow(r) IsNot Nothing Then c1 = Math.Max(c1, sheet.GetRow(r).LastCellNum - 1)
                Next
            End If
            r1 = Math.Min(r1, sheet.LastRowNum)

            Dim t As New DataTable(srcTable)
            For c As Integer = c0 To c1
                Dim name As String = CellText(sheet, r0, c)
                If name = "" OrElse t.Columns.Contains(name) Then name = "F" & (c - c0 + 1)
                t.Columns.Add(name, GetType(String))
            Next
            For r As Integer = r0 + 1 To r1
                Dim row As DataRow = t.NewRow()
                For c As Integer = c0 To c1
                    Dim s As String = CellText(sheet, r, c)
                    If s <> "" Then row(c - c0) = s
                Next
                t.Rows.Add(row)
            Next
            t.AcceptChanges()
            ' This throws DuplicateNameException when the DataSet already has a table of that
            ' name, whereas the real Fill adds the rows to the existing table.
            ds.Tables.Add(t)
            Return t.Rows.Count
        End Function

        Private Shared Function CellText(ByVal sheet As ISheet, ByVal r As Integer, ByVal c As Integer) As String
            Dim row As IRow = sheet.GetRow(r)
            If row Is Nothing Then Return ""
            Dim cell As ICell = row.GetCell(c)
            If cell Is Nothing Then Return ""
            Dim type As CellType = cell.CellType
            If type = CellType.Formula Then type = cell.CachedFormulaResultType
            Select Case type
                Case CellType.Numeric
                    Dim v As Double = cell.NumericCellValue
                    If v = Math.Floor(v) AndAlso Math.Abs(v) < 1.0E+15 Then Return CLng(v).ToString()
                    Return v.ToString(Globalization.CultureInfo.InvariantCulture)
                Case CellType.String
                    Return cell.StringCellValue
                Case CellType.Boolean
                    Return If(cell.BooleanCellValue, "TRUE", "FALSE")
            End Select
            Return ""
        End Function
    End Class

End Namespace
