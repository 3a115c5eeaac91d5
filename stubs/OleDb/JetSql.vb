' Part of the stand-in for System.Data.OleDb (OLE DB provider with the Jet engine): translates the
' Jet SQL that the program writes into SQLite SQL, and emulates with SQLite functions the Jet
' functions SQLite lacks. Translated: #date# literals (to 'yyyy-MM-dd HH:mm:ss', a time alone on
' 1899-12-30), & (Null as ''), + between strings, ISNULL(x), LEFT/RIGHT/MID, LCASE/UCASE, LEN, CHR,
' CSTR, CLNG, LENB, FORMAT, ISDATE, CDATE, [table.column] and SELECT TOP n. It also holds, written for
' SQLite, the two stored queries that the program runs by name.
Imports System.Collections.Generic
Imports Microsoft.VisualBasic
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Class Item
            Public Text As String
            Public Kind As Char         ' w word or name, s string, g group, o operator, " " space
            Public IsString As Boolean
            Public Args As List(Of String)
            Public ArgIsString As List(Of Boolean)
        End Class

        Private Shared ReadOnly tokenRx As New Regex("\s+|'(?:[^']|'')*'|\[[^\]]*\]|#[^#]*#|[\p{L}_][\w$]*|\d+(?:\.\d+)?(?:[eE][+-]?\d+)?|<=|>=|<>|!=|\|\||.", RegexOptions.Singleline)
        Private Shared ReadOnly cache As New Dictionary(Of String, String)
        Private Shared ReadOnly textColumnCache As New Dictionary(Of String, List(Of String))
        Private Shared registered As Boolean

        Friend Shared Sub RegisterFunctions()
            SyncLock cache
                If registered Then Return
                For Each t As Type In New Type() {GetType(JetCStr), GetType(JetCLng), GetType(JetLenB), GetType(JetFormat), GetType(JetIsDate), GetType(JetCDate)}
                    SqliteFunction.RegisterFunction(t)
                Next
                registered = True
            End SyncLock
        End Sub

        ''' <summary>
        ''' Dates reach SQLite as this text, so they compare and sort as strings, whereas Jet keeps
        ''' a date/time value as a number of days from 1899-12-30.
        ''' </summary>
        Friend Shared Function DateText(ByVal d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ' Reads a date as Jet does: a time alone falls on 1899-12-30, a date alone at midnight.
        Friend Shared Function ParseDate(ByVal s As String, ByRef d As Date) As Boolean
            s = s.Trim()
            If Regex.IsMatch(s, "^\d{1,2}:\d{1,2}(:\d{1,2})?(\s*[AP]M)?$", RegexOptions.IgnoreCase) Then
                If Not Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return False
                d = New Date(1899, 12, 30).Add(d.TimeOfDay)
                Return True
            End If
            Return Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse
                Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d)
        End Function

        Friend Shared Function Translate(ByVal sql As String) As String
            Dim result As String = Nothing
            SyncLock cache
                If cache.TryGetValue(sql, result) Then Return result
            End SyncLock
            Dim tokens As New List(Of String)
            For Each m As Match In tokenRx.Matches(sql)
                tokens.Add(m.Value)
            Next
            Dim pos As Integer = 0
            Dim items As List(Of Item) = Parse(tokens, pos, True)
            result = Serialize(items)
            SyncLock cache
                cache(sql) = result
                textColumnCache(sql) = TextAliases(items)
            End SyncLock
            Return result
        End Function

        ''' <summary>The names of the select list's expressions that give text (Jet types them
        ''' Text whether or not rows come back; SQLite types no expression).</summary>
        Friend Shared Function TextColumns(ByVal sql As String) As List(Of String)
            Translate(sql)
            SyncLock cache
                Return textColumnCache(sql)
            End SyncLock
        End Function

        Private Shared Function TextAliases(ByVal items As List(Of Item)) As List(Of String)
            Dim names As New List(Of String)
            Dim inList As Boolean, isText As Boolean, afterAs As Boolean, name As String = ""
            For Each x As Item In items
                Dim w As String = x.Text.ToUpperInvariant()
                If x.Kind = " "c Then Continue For
                If Not inList Then
                    inList = w = "SELECT"
                    Continue For
                End If
                If w = "FROM" OrElse (x.Kind = "o"c AndAlso w = ",") Then
                    If isText AndAlso name <> "" Then names.Add(name)
                    If w = "FROM" Then Exit For
                    isText = False : name = ""
                ElseIf afterAs Then
                    name = x.Text.Trim("["c, "]"c)
                ElseIf x.IsString Then
                    isText = True
                End If
                afterAs = w = "AS"
            Next
            Return names
        End Function

        Private Shared Function Parse(ByVal tokens As List(Of String), ByRef pos As Integer, ByVal top As Boolean) As List(Of Item)
            Dim items As New List(Of Item)
            While pos < tokens.Count
                Dim t As String = tokens(pos)
                pos += 1
                If t = ")" AndAlso Not top Then Exit While
                Dim it As New Item With {.Text = t, .Kind = "o"c}
                If t = "(" Then
                    Dim inner As List(Of Item) = Parse(tokens, pos, False)
                    it.Kind = "g"c
                    it.Text = "(" & Serialize(inner) & ")"
                    it.Args = New List(Of String)
                    it.ArgIsString = New List(Of Boolean)
                    Dim a As New StringBuilder, argIsString As Boolean
                    For Each x As Item In inner
                        If x.Kind = "o"c AndAlso x.Text = "," Then
                            it.Args.Add(a.ToString()) : a.Clear()
                            it.ArgIsString.Add(argIsString) : argIsString = False
                        Else
                            a.Append(x.Text)
                            argIsString = argIsString OrElse x.IsString
                        End If
                    Next
                    it.Args.Add(a.ToString())
                    it.ArgIsString.Add(argIsString)
                ElseIf Char.IsWhiteSpace(t(0)) Then
                    it.Kind = " "c
                ElseIf t(0) = "'"c Then
                    it.Kind = "s"c : it.IsString = True
                ElseIf t(0) = "#"c AndAlso t.Length > 1 Then
                    Dim d As Date
                    ' A full date is tried in the current culture before the invariant one,
                    ' whereas Jet reads a #...# literal month first whatever the system's culture.
                    ' So on a day-first system #01/02/2024# becomes 1 February here but 2 January
                    ' in Jet.
                    If ParseDate(t.Substring(1, t.Length - 2), d) Then it.Text = "'" & DateText(d) & "'"
                    it.Kind = "s"c
                ElseIf t(0) = "["c Then
                    it.Kind = "w"c
                    it.Text = t.Replace(".", "].[")
                ElseIf Char.IsLetterOrDigit(t(0)) OrElse t(0) = "_"c Then
                    it.Kind = "w"c
                End If
                items.Add(it)
            End While
            Transform(items, top)
            Return items
        End Function

        Private Shared Function NextIndex(ByVal items As List(Of Item), ByVal i As Integer, ByVal stepBy As Integer) As Integer
            i += stepBy
            While i >= 0 AndAlso i < items.Count AndAlso items(i).Kind = " "c
                i += stepBy
            End While
            Return If(i >= 0 AndAlso i < items.Count, i, -1)
        End Function

        Private Shared Sub Transform(ByVal items As List(Of Item), ByVal top As Boolean)
            Dim i, j As Integer
            ' Dotted names become one item: t.[c], [t].c, t.*
            i = 0
            While i < items.Count - 2
                If items(i).Kind = "w"c AndAlso items(i + 1).Text = "." AndAlso (items(i + 2).Kind = "w"c OrElse items(i + 2).Text = "*") Then
                    items(i).Text &= "." & items(i + 2).Text
                    items.RemoveRange(i + 1, 2)
                Else
                    i += 1
                End If
            End While
            ' Function calls
            i = -1
            While i < items.Count - 1
                i += 1
                j = NextIndex(items, i, 1)
                If items(i).Kind <> "w"c OrElse j < 0 OrElse items(j).Kind <> "g"c Then Continue While
                Dim a As List(Of String) = items(j).Args
                Dim name As String = items(i).Text.ToUpperInvariant()
                Dim text As String = Nothing
                Select Case name
                    Case "ISNULL"
                        ' The one-argument form gives 1 or 0 in SQLite, whereas Jet gives True as
                        ' -1. So a comparison of the result with -1, or a sum of it, comes out
                        ' differently from Jet.
                        text = If(a.Count = 1, "((" & a(0) & ") IS NULL)", "ifnull" & items(j).Text)
                    Case "LEFT"
                        text = "substr(" & a(0) & ",1," & a(1) & ")"
                    Case "RIGHT"
                        text = "substr(" & a(0) & ",-(" & a(1) & "))"
                    Case "MID", "MID$"
                        text = "substr" & items(j).Text
                    Case "LCASE", "LCASE$"
                        text = "lower" & items(j).Text
                    Case "UCASE", "UCASE$"
                        text = "upper" & items(j).Text
                    Case "LEN"
                        text = "length" & items(j).Text
                    Case "CHR", "CHR$"
                        text = "char" & items(j).Text
                    Case "CSTR", "CLNG", "LENB", "FORMAT", "ISDATE", "CDATE"
                        text = "jet_" & name.ToLowerInvariant() & items(j).Text
                    Case "IIF", "CHAR", "TRIM"
                        text = items(i).Text & items(j).Text
                End Select
                If text Is Nothing Then Continue While
                items(i).Text = text
                items(i).Kind = "g"c
                items(i).IsString = name <> "ISNULL" AndAlso name <> "CLNG" AndAlso name <> "LEN" AndAlso name <> "LENB" AndAlso
                    name <> "ISDATE" AndAlso (name <> "IIF" OrElse a.Exists(Function(x) x.TrimStart().StartsWith("'")) OrElse
                    items(j).ArgIsString.IndexOf(True, 1) > 0)
                items.RemoveRange(i + 1, j - i)
            End While
            ' a & b: concatenation with Null as ''
            Dim wrapped As New HashSet(Of Item)
            For i = 0 To items.Count - 1
                If items(i).Kind <> "o"c OrElse items(i).Text <> "&" Then Continue For
                items(i).Text = "||"
                For Each k As Integer In New Integer() {NextIndex(items, i, -1), NextIndex(items, i, 1)}
                    If k >= 0 AndAlso wrapped.Add(items(k)) Then
                        items(k).Text = "ifnull(" & items(k).Text & ",'')"
                        items(k).IsString = True
                    End If
                Next
            Next
            ' a + b where a chain of + holds a string: concatenation
            Dim changed As Boolean = True
            While changed
                changed = False
                For i = 0 To items.Count - 1
                    If items(i).Kind <> "o"c OrElse items(i).Text <> "+" Then Continue For
                    Dim p As Integer = NextIndex(items, i, -1), n As Integer = NextIndex(items, i, 1)
                    If p >= 0 AndAlso n >= 0 AndAlso (items(p).IsString OrElse items(n).IsString) Then
                        items(i).Text = "||"
                        items(p).IsString = True
                        items(n).IsString = True
                        changed = True
                    End If
                Next
            End While
            ' SELECT [DISTINCT] TOP n ... : LIMIT n
            If top Then
                i = NextIndex(items, -1, 1)
                If i >= 0 AndAlso items(i).Text.ToUpperInvariant() = "SELECT" Then
                    j = NextIndex(items, i, 1)
                    If j >= 0 AndAlso items(j).Text.ToUpperInvariant() = "DISTINCT" Then j = NextIndex(items, j, 1)
                    Dim n As Integer = If(j >= 0, NextIndex(items, j, 1), -1)
                    If n >= 0 AndAlso items(j).Text.ToUpperInvariant() = "TOP" Then
                        ' LIMIT n stops at exactly n rows, whereas Jet's TOP n also returns every
                        ' row that ties with the last one on the ORDER BY columns.
                        items.Add(New Item With {.Text = " LIMIT " & items(n).Text, .Kind = "o"c})
                        items.RemoveRange(j, n - j + 1)
                    End If
                End If
            End If
        End Sub

        Private Shared Function Serialize(ByVal items As List(Of Item)) As String
            Dim sb As New StringBuilder
            For Each x As Item In items
                sb.Append(x.Text)
            Next
            Return sb.ToString()
        End Function

        ' The stored queries run by name (CommandType.StoredProcedure), with their positional
        ' parameters @p0..@p6: readerName, startRecID, endRecID, startDateTime, endDateTime,
        ' groupName, userId; '000' stands for "no filter".
        Friend Shared Function StoredQuery(ByVal name As String) As String
            Dim joinGroupUser As String
            Select Case name.Trim().ToLowerInvariant()
                Case "sp_wg_getcardrecordbygroupuserrecid"
                    joinGroupUser = "INNER"
                Case "sp_wg_getcardrecordwithgroupuserrecid"
                    joinGroupUser = "LEFT"
                Case Else
                    Throw New OleDbException("Unknown stored query: " & name, Nothing)
            End Select
            Return "SELECT r.*, v_b_Reader.f_ControllerID, v_b_Reader.f_ReaderNO, v_b_Reader.f_ReaderName, v_b_Reader.f_Attend," &
                " g.f_ConsumerNO, g.f_WorkNo, g.f_ConsumerName, g.f_AttendEnabled, g.f_GroupName" &
                " FROM (SELECT DISTINCT f_WarnType, f_CardRecordID, f_CardNO, f_ReadDate, f_Character, f_ReaderID, f_ConsumerID FROM t_d_CardRecord" &
                " WHERE f_CardRecordID >= @p1 AND f_CardRecordID <= @p2" &
                " AND (jet_isdate(@p3) = 0 OR f_ReadDate >= jet_cdate(@p3)) AND (jet_isdate(@p4) = 0 OR f_ReadDate <= jet_cdate(@p4))) AS r" &
                " LEFT JOIN v_b_Reader ON v_b_Reader.f_ReaderID = r.f_ReaderID " & joinGroupUser & " JOIN" &
                " (SELECT f_ConsumerID, f_ConsumerNO, f_WorkNo, f_ConsumerName, f_AttendEnabled, f_GroupName FROM v_b_ConsumerIDCard" &
                " WHERE (@p5 = '000' OR f_GroupName = @p5 OR f_GroupName LIKE @p5 || '\%')" &
                " AND (@p6 = '000' OR f_ConsumerID = jet_clng('0' || @p6))) AS g ON r.f_ConsumerID = g.f_ConsumerID" &
                " WHERE (@p0 = '000' OR v_b_Reader.f_ReaderName = @p0)" &
                " ORDER BY r.f_CardRecordID DESC"
        End Function
    End Class

    <SqliteFunction(Name:="jet_cstr", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return CStr(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="jet_clng", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCLng
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse Not IsNumeric(args(0)) Then Return DBNull.Value
            Return CLng(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="jet_lenb", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetLenB
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return 2 * CStr(args(0)).Length
        End Function
    End Class

    <SqliteFunction(Name:="jet_isdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetIsDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Date
            ' True comes back as 1, whereas Jet's IsDate gives -1. A test against 0, as in the
            ' stored queries below, behaves the same either way, but a test against -1 does not.
            Return If(Not IsDBNull(args(0)) AndAlso JetSql.ParseDate(CStr(args(0)), d), 1, 0)
        End Function
    End Class

    <SqliteFunction(Name:="jet_cdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Date
            If IsDBNull(args(0)) OrElse Not JetSql.ParseDate(CStr(args(0)), d) Then Return DBNull.Value
            Return JetSql.DateText(d)
        End Function
    End Class

    ' Format(value, fmt): dates (stored as text) and numbers; Jet's 'Short Time' is HH:mm.
    <SqliteFunction(Name:="jet_format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Dim fmt As String = CStr(args(1))
            If String.Equals(fmt, "Short Time", StringComparison.OrdinalIgnoreCase) Then fmt = "HH:mm"
            Dim d As Date
            If TypeOf args(0) Is String AndAlso JetSql.ParseDate(CStr(args(0)), d) Then Return Format(d, fmt)
            If IsNumeric(args(0)) Then Return Format(CDbl(args(0)), fmt)
            Return CStr(args(0))
        End Function
    End Class

End Namespace
