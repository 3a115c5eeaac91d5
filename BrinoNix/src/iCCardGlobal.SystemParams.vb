Imports System.IO
Imports System.Data.OleDb

' The rest of the module: the members its callers use that no other piece holds.
Partial Module iCCardGlobal

    Public Enum EnumLogMode
        FILE = 0
        SYSLOG = 1
    End Enum

    ' t_a_SystemParam f_No of the values dfrmWarnSet edits: 24 is the duress password row
    ' ("ForcePassword"); 40 is the row the upgrade adds with the alarm extension boards (25 s).
    Public Enum wgParamTypes
        ThreatPassword = 24
        OpenDoorTimeout = 40
    End Enum

    Public Const SPECIAL_CARD_MAXIMIUM As Integer = 15

    Public g_CultureInfoStr As String = ""
    Public g_cnStrAccNotShared As String
    Public currentOperatorPriority As String = ""
    Public loginOn As Boolean
    Public gRestart As Boolean
    Public gCustomTitle As String = ""
    Public gExtendFunctionPassword As String = ""
    Public gInputCommPasswordErrTimes As Integer
    Public gNetControlCurrentPassword As Long = -1
    Public gNetControlOldPassword As Long = -1
    Public gPath4Photo As String = ".\Photo\"
    Public gPath4PhotoAvi As String = ".\PhotoAvi\"
    Public gPath4Sound As String = ".\Sound\"
    Public gProcVal As Long
    Public gRunInfo As String = ""
    Public gRunInfo2 As String = ""
    Public gRunInfo3 As String = ""
    Public gRunInfoQueryRecordIndex As String = ""
    Public gBDealing As Boolean
    Public tickAllowCheckCon4E As Integer
    Public tickSetFor1024 As Integer

    ' Feature switches, read from t_s_FunctionOption by getFunctionOption.
    Public gbDirectWarn As Boolean              ' 10
    Public gbTaskList As Boolean                ' 15
    Public gbOpenDoorPassword As Boolean        ' 16
    Public gbLogQuery As Boolean                ' 17
    Public gbTCPIP As Boolean                   ' 18
    Public gbPatrol As Boolean                  ' 19
    Public gbControlTimeSegEnabled As Boolean   ' 20
    Public gbDisplayAccessControl As Boolean    ' 22
    Public gbDisplayAttendance As Boolean       ' 23
    Public gbNotNeedPasswordForSpecialTime As Boolean ' 24
    Public gbControllerCommPassword As Boolean  ' 25
    Public gbDisplayDeactiveDate As Boolean     ' 26
    Public gbShift As Boolean                   ' 27
    Public gbAntiBack As Boolean                ' 28
    Public gbInterLock As Boolean               ' 29
    Public gbWarn As Boolean                    ' 30
    Public gbMoreCards As Boolean               ' 31
    Public gbAutoUploadPrivilege As Boolean     ' 32
    Public gbFirstCard As Boolean               ' 33
    Public gbDontAutoloadPrivilegeData As Boolean ' 36
    Public gbPasswordKeypad As Boolean          ' 37
    Public gbCameraWatch As Boolean             ' 38
    Public gbDoorAsSwitch As Boolean            ' 40
    Public gbConstMeal As Boolean               ' 41
    Public gbPCCheckAccess As Boolean           ' 42
    Public gbMeetingSign As Boolean             ' 43
    Public gbAutoGetRecord As Boolean           ' 44
    ' Set at login and from the settings file, not from t_s_FunctionOption.
    Public gbDirectToConsole As Boolean
    Public gbDirectToRealtimeGet As Boolean
    Public gbWatchingNewRecordBeeper As Boolean
    Public gbNowAutoGetRecord As Boolean
    Public gbNowAutoUploadPrivilege As Boolean

#Region "System parameters and function options"
    ''' <summary>f_Value of t_a_SystemParam row paramNo, or defaultVal when the row is missing.</summary>
    Public Function getSystemParam(ByVal paramNo As Integer, ByVal defaultVal As String) As String
        ' Delegates to readSystemParam with the column fixed to f_Value. Any read error is logged
        ' there and also yields defaultVal, so a caller cannot tell a missing row from a failed
        ' query.
        Return readSystemParam(paramNo, "f_Value", defaultVal)
    End Function

    ''' <summary>f_Notes of t_a_SystemParam row paramNo, or defaultVal when the row is missing.</summary>
    Public Function getSystemParamNotes(ByVal paramNo As Integer, ByVal defaultVal As String) As String
        Return readSystemParam(paramNo, "f_Notes", defaultVal)
    End Function

    ''' <summary>Writes f_Value (and f_Notes when notes is not empty); "1" on success, else "0".</summary>
    Public Function setSystemParam(ByVal paramNo As Integer, ByVal value As Object, ByVal notes As String) As String
        ' The value is turned into a string before writing. Passing "" or Nothing as notes leaves
        ' f_Notes untouched on update, and omits it on insert.
        Return writeSystemParam(paramNo, "f_Value", wgTools.SetObjToStr(value), "f_Notes", notes)
    End Function

    ''' <summary>Writes f_Notes (and f_Value when value is not empty); "1" on success, else "0".</summary>
    Public Function setSystemParamNotes(ByVal paramNo As Integer, ByVal notes As String, ByVal value As String) As String
        ' Mirror of setSystemParam with the roles swapped: f_Notes is always written, and f_Value
        ' only when value is not empty.
        Return writeSystemParam(paramNo, "f_Notes", wgTools.SetObjToStr(notes), "f_Value", value)
    End Function

    ''' <summary>The database password of the program's connection string: what follows "Database Password=", where the server setting writes it. A compacted copy that replaces the database takes it.</summary>
    Public Function dbPassword() As String
        ' InStr is 1-based and returns 0 when the key is absent. That is why the check is against
        ' 0, and why a string without the key yields "".
        If InStr(g_cnStrAcc, "Database Password=") = 0 Then Return ""
        ' Mid starts at the first character after the key and runs to the end of the string. For
        ' "Provider=...;Jet OLEDB:Database Password=abc" the result is "abc", so any text after
        ' the password would be returned with it.
        Return Mid(g_cnStrAcc, InStr(g_cnStrAcc, "Database Password=") + Len("Database Password="))
    End Function

    Private Function readSystemParam(ByVal paramNo As Integer, ByVal column As String, ByVal defaultVal As String) As String
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim ret As String = defaultVal
        Try
            ' OleDb parameters are positional: the single ? takes the one parameter added below,
            ' and its name is ignored. Only the column name is concatenated, and both callers pass
            ' a fixed column.
            Dim cmd As New OleDbCommand("SELECT " & column & " FROM t_a_SystemParam WHERE f_No = ?", cn)
            cmd.Parameters.AddWithValue("@f_No", paramNo)
            cn.Open()
            Dim rdr As OleDbDataReader = cmd.ExecuteReader()
            ' Only the first matching row is read; with no row, ret keeps defaultVal.
            If rdr.Read() Then ret = wgTools.SetObjToStr(rdr(0))
            rdr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Closing in Finally releases the database file even when Open or the read throws.
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        Return ret
    End Function

    Private Function writeSystemParam(ByVal paramNo As Integer, ByVal column As String, ByVal value As String, ByVal otherColumn As String, ByVal otherValue As String) As String
        Dim cn As New OleDbConnection(g_cnStrAcc)
        ' An empty or Nothing otherValue drops the second column from both statements. This lets
        ' one routine serve both setSystemParam and setSystemParamNotes.
        Dim withOther As Boolean = (otherValue IsNot Nothing AndAlso otherValue <> "")
        Try
            cn.Open()
            ' Example: setSystemParam(37, "1", "") builds "UPDATE t_a_SystemParam SET f_Value = ?
            ' WHERE f_No = ?" with two parameters. With notes "x", the SET clause gains ", f_Notes
            ' = ?" and a third parameter.
            Dim cmd As New OleDbCommand("UPDATE t_a_SystemParam SET " & column & " = ?" & IIf(withOther, ", " & otherColumn & " = ?", "") & " WHERE f_No = ?", cn)
            ' Parameters must be added in the same order as the ? marks, because OleDb binds by
            ' position. Here that order is value, then other, then f_No.
            cmd.Parameters.AddWithValue("@value", value)
            If withOther Then cmd.Parameters.AddWithValue("@other", otherValue)
            cmd.Parameters.AddWithValue("@f_No", paramNo)
            ' Zero affected rows means no row has this f_No yet, so the row is inserted instead. A
            ' row that exists is never duplicated.
            If cmd.ExecuteNonQuery() = 0 Then
                ' In the INSERT, f_No comes first, so the parameter order below differs from the
                ' UPDATE's.
                cmd = New OleDbCommand("INSERT INTO t_a_SystemParam (f_No, " & column & IIf(withOther, ", " & otherColumn, "") & ") VALUES (?, ?" & IIf(withOther, ", ?", "") & ")", cn)
                cmd.Parameters.AddWithValue("@f_No", paramNo)
                cmd.Parameters.AddWithValue("@value", value)
                If withOther Then cmd.Parameters.AddWithValue("@other", otherValue)
                cmd.ExecuteNonQuery()
            End If
            ' "1" is returned when either statement ran without throwing. Any exception, including
            ' from Open, gives "0".
            Return "1"
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Return "0"
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Function

    ''' <summary>Writes one function option (t_s_FunctionOption row optionNo) and keeps its name and note.</summary>
    Public Sub setFunctionOption(ByVal optionNo As Long, ByVal value As Integer, ByVal strValue As String)
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' f_Name and f_Note are not in the SET list, so an existing row keeps its name and
            ' note. A newly inserted row gets only number, value and string value.
            Dim cmd As New OleDbCommand("UPDATE t_s_FunctionOption SET f_Value = ?, f_StrValue = ? WHERE f_No = ?", cn)
            cmd.Parameters.AddWithValue("@f_Value", value)
            cmd.Parameters.AddWithValue("@f_StrValue", strValue)
            cmd.Parameters.AddWithValue("@f_No", optionNo)
            ' Same update-then-insert pattern as writeSystemParam, and the parameters again follow
            ' the ? order.
            If cmd.ExecuteNonQuery() = 0 Then
                cmd = New OleDbCommand("INSERT INTO t_s_FunctionOption (f_No, f_Value, f_StrValue) VALUES (?, ?, ?)", cn)
                cmd.Parameters.AddWithValue("@f_No", optionNo)
                cmd.Parameters.AddWithValue("@f_Value", value)
                cmd.Parameters.AddWithValue("@f_StrValue", strValue)
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Sub

    ''' <summary>Reloads the feature switches (gb*) from t_s_FunctionOption; a missing row leaves its switch as it was.</summary>
    Public Sub getFunctionOption()
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' Every row of the table is read once. The global switch for each recognised f_No is
            ' overwritten with that row's state.
            Dim rdr As OleDbDataReader = New OleDbCommand("SELECT f_No, f_Value FROM t_s_FunctionOption", cn).ExecuteReader()
            While rdr.Read()
                ' Only a stored value of exactly "1" turns a switch on; any other value, including
                ' "0" or an empty string, turns it off.
                Dim bOn As Boolean = (wgTools.SetObjToStr(rdr("f_Value")) = "1")
                ' Numbers without a Case are ignored. Rows sharing an f_No are applied in read
                ' order, so the last one wins.
                Select Case CInt(rdr("f_No"))
                    Case 10 : gbDirectWarn = bOn
                    Case 15 : gbTaskList = bOn
                    Case 16 : gbOpenDoorPassword = bOn
                    Case 17 : gbLogQuery = bOn
                    Case 18 : gbTCPIP = bOn
                    Case 19 : gbPatrol = bOn
                    Case 20 : gbControlTimeSegEnabled = bOn
                    ' Option 21 feeds gbZipBeforeExit, the flag that backupBeforeExitByJustCopy
                    ' checks before copying the database on exit.
                    Case 21 : gbZipBeforeExit = bOn
                    Case 22 : gbDisplayAccessControl = bOn
                    Case 23 : gbDisplayAttendance = bOn
                    Case 24 : gbNotNeedPasswordForSpecialTime = bOn
                    Case 25 : gbControllerCommPassword = bOn
                    Case 26 : gbDisplayDeactiveDate = bOn
                    Case 27 : gbShift = bOn
                    Case 28 : gbAntiBack = bOn
                    Case 29 : gbInterLock = bOn
                    Case 30 : gbWarn = bOn
                    Case 31 : gbMoreCards = bOn
                    Case 32 : gbAutoUploadPrivilege = bOn
                    Case 33 : gbFirstCard = bOn
                    Case 36 : gbDontAutoloadPrivilegeData = bOn
                    Case 37 : gbPasswordKeypad = bOn
                    Case 38 : gbCameraWatch = bOn
                    Case 40 : gbDoorAsSwitch = bOn
                    Case 41 : gbConstMeal = bOn
                    Case 42 : gbPCCheckAccess = bOn
                    Case 43 : gbMeetingSign = bOn
                    Case 44 : gbAutoGetRecord = bOn
                End Select
            End While
            rdr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Sub

    ''' <summary>Sets the value of an existing key of iCCardCust.config, the file wgTools.GetKeyVal reads.</summary>
    Public Function UpdateKeyVal(ByVal key As String, ByVal keyVal As String) As Boolean
        Dim xmlDoc As New Xml.XmlDocument
        ' The file is looked up in the process's current directory, not the program folder, so a
        ' changed current directory makes it appear missing.
        Dim fileName As String = Path.Combine(CurDir(), wgTools.customConfigureFileName)
        Try
            If Not File.Exists(fileName) Then Return False
            ' With no resolver, loading does not fetch external DTDs or entities referenced by the
            ' file.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(fileName)
            ' If the file has no configuration/appSettings element, the indexer gives Nothing. The
            ' loop then throws, and the Catch returns False.
            For Each node As Xml.XmlNode In xmlDoc("configuration")("appSettings")
                ' AndAlso keeps comment and text nodes, whose Name is not "add", from reaching
                ' GetNamedItem. An add element without a key attribute throws and ends in False.
                If node.Name = "add" AndAlso node.Attributes.GetNamedItem("key").Value = key Then
                    node.Attributes.GetNamedItem("value").Value = keyVal
                    ' The file is saved at the first matching key only, and the method returns at
                    ' once. A key that is not found leaves the file unchanged.
                    xmlDoc.Save(fileName)
                    Return True
                End If
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return False
    End Function
#End Region

#Region "Operators"
    ''' <summary>
    ''' Reads the rights of operatorID on one function (t_s_OperatorMode.f_FunctionEName, or
    ''' f_FunctionName when functionName is given): fullControl = f_FullControl, query =
    ''' f_Read, modify = f_Write. False when the operator has no row for it.
    ''' </summary>
    Public Function getOperatorPrivilege(ByRef fullControl As Integer, ByRef query As Integer, ByRef modify As Integer, ByVal operatorID As Integer, ByVal functionEName As String, ByVal functionName As String) As Boolean
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Dim found As Boolean = False
        Try
            ' The column filtered on is chosen by whether functionName is non-empty. The matching
            ' value is chosen the same way on the next line, so both always refer to the same
            ' column.
            Dim cmd As New OleDbCommand("SELECT f_FullControl, f_Read, f_Write FROM t_s_OperatorMode WHERE f_OperatorID = ? AND " & IIf(functionName <> "", "f_FunctionName", "f_FunctionEName") & " = ?", cn)
            cmd.Parameters.AddWithValue("@f_OperatorID", operatorID)
            cmd.Parameters.AddWithValue("@f_Function", IIf(functionName <> "", functionName, functionEName))
            cn.Open()
            Dim rdr As OleDbDataReader = cmd.ExecuteReader()
            If rdr.Read() Then
                ' Prefixing "0" makes an empty or NULL column convert to 0 instead of throwing;
                ' "1" becomes "01", which is 1.
                fullControl = CInt("0" & wgTools.SetObjToStr(rdr(0)))
                query = CInt("0" & wgTools.SetObjToStr(rdr(1)))
                modify = CInt("0" & wgTools.SetObjToStr(rdr(2)))
                ' When no row matches, the three ByRef arguments keep whatever the caller passed
                ' in.
                found = True
            End If
            rdr.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        Return found
    End Function

    ''' <summary>True for the super-manager privilege, in any of the languages it may be stored in.</summary>
    Public Function isSuperManager(ByVal priority As String) As Boolean
        If priority Is Nothing Then Return False
        ' Four fixed spellings are accepted before any resource lookup. A stored value therefore
        ' still matches after the interface language changes.
        If priority = "高级管理员" OrElse priority = "高級管理員" OrElse priority = "Super Manager" OrElse priority = "SuperManager" Then Return True
        Try
            ' The resource lookup covers the name in the current language. A failing lookup is
            ' swallowed and ends in False.
            Return priority = resStr.GetString("strSuperManager")
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>The stored privilege (operator, manager, super manager) in the current language.</summary>
    Public Function getLocalizedOperatePrivilege(ByVal privilege As String) As String
        Dim key As String = ""
        ' Super manager is tested first, so a value matching both tests is shown as super manager.
        If isSuperManager(privilege) Then
            key = "strSuperManager"
        ElseIf isManager(privilege) Then
            key = "strManager"
        ElseIf privilege = "操作员" OrElse privilege = "操作員" OrElse privilege = "Operator" Then
            key = "strOperator"
        End If
        Try
            ' Any value not recognised, or a missing or empty resource, returns the input
            ' unchanged.
            If key <> "" AndAlso resStr IsNot Nothing AndAlso resStr.GetString(key) <> "" Then Return resStr.GetString(key)
        Catch ex As Exception
        End Try
        Return privilege
    End Function

    ''' <summary>Encrypts a numeric communication password into letters, so it never reads as a number.</summary>
    Public Function encrytPassword(ByVal plain As String, ByVal keyChar As Char) As String
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 0 To plain.Length - 1
            ' Each digit is shifted by the key's code plus its position, modulo 26, onto A–Z. With
            ' keyChar "C" (67), "12" becomes: (1+67+0) Mod 26 = 16 → "Q", then (2+67+1) Mod 26 =
            ' 18 → "S", giving "QS".
            sb.Append(Chr(Asc("A"c) + (Asc(plain(i)) - Asc("0"c) + Asc(keyChar) + i) Mod 26))
        Next
        Return sb.ToString
    End Function

    ''' <summary>The number that encrytPassword turned into cipher with the same keyChar.</summary>
    Public Function decrytPassword(ByVal cipher As String, ByVal keyChar As Char) As Long
        Dim plain As String = ""
        For i As Integer = 0 To cipher.Length - 1
            ' VB's Mod keeps the sign of the dividend, so 26 is added before the second Mod to
            ' bring the result into 0..25. For "QS" with "C": (16-67-0) Mod 26 = -25, +26 = 1 →
            ' "1", and (18-67-1) Mod 26 = -24 → "2". Only digit strings round-trip.
            plain &= Chr(Asc("0"c) + ((((Asc(cipher(i)) - Asc("A"c) - Asc(keyChar) - i) Mod 26) + 26) Mod 26))
        Next
        ' An empty cipher leaves plain empty, and CLng("") throws.
        Return CLng(plain)
    End Function

    ''' <summary>True when pwd is the communication password the settings hold (CommCurrent; empty = none).</summary>
    Public Function checkCommPassword(ByVal pwd As String) As Boolean
        Dim stored As String = wgTools.GetKeyVal("CommCurrent")
        Dim expected As Long = -1
        ' A stored setting that reads as a number is used as it is; anything else is taken as
        ' encrytPassword output with key "C". -1 stands for no password.
        If stored <> "" Then expected = If(IsNumeric(stored), CLng(Val(stored)), decrytPassword(stored, "C"c))
        ' An empty or blank entry is accepted only when no password is stored.
        If pwd Is Nothing OrElse pwd.Trim = "" Then Return expected = -1
        ' A non-numeric entry is rejected before CLng, so it cannot throw there.
        Return IsNumeric(pwd) AndAlso CLng(pwd) = expected
    End Function
#End Region

#Region "Logging, errors, start window"
    ''' <summary>Logs an operation in t_s_wglog (wgDBLog writes to the log file when that fails).</summary>
    Public Sub wgLog(ByVal strMsg As String, Optional ByVal entryType As EventLogEntryType = EventLogEntryType.Information, Optional ByVal rawData() As Byte = Nothing)
        ' The log connection is created once, on first use, and is then reused by wgDBLog.
        If cnAccLog Is Nothing Then cnAccLog = New OleDbConnection(g_cnStrAcc)
        wgDBLog(strMsg, entryType, rawData)
    End Sub

    ''' <summary>Application.ThreadException handler: logs the error and shows it in dfrmShowError.</summary>
    Public Sub GlobalExceptionHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        ' The error is written to the debug log before the dialog is built. The record therefore
        ' exists even when showing the dialog fails.
        wgDebugWrite(e.Exception.ToString, EventLogEntryType.Error)
        Try
            Dim dlg As New dfrmShowError
            dlg.txtErrorDetail.Text = e.Exception.ToString
            dlg.ShowDialog()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>Shows the start/exit window (dprocStart) with msg.</summary>
    Public Sub _displayStartProc(ByVal msg As String)
        Try
            ' A window closed by _HideStartProc or disposed elsewhere is replaced by a new one, so
            ' repeated calls always have a live form.
            If dprocStart Is Nothing OrElse dprocStart.IsDisposed Then dprocStart = New dfrmProcess
            dprocStart.Text = msg
            dprocStart.lblInfo.Text = msg
            dprocStart.Show()
            ' Refresh paints the text at once, because callers such as the exit backup keep the UI
            ' thread busy right after.
            dprocStart.Refresh()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Public Sub _HideStartProc()
        Try
            If dprocStart IsNot Nothing Then
                dprocStart.Hide()
                dprocStart.Close()
                ' Clearing the reference makes the next _displayStartProc create a fresh window
                ' rather than reuse the closed one.
                dprocStart = Nothing
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>Shows the main window's "upload needed" notice after privileges or settings change.</summary>
    Public Sub enableNeedUpload()
        setNeedUpload(True)
    End Sub

    Public Sub disableNeedUpload()
        setNeedUpload(False)
    End Sub

    Private Sub setNeedUpload(ByVal bVisible As Boolean)
        Try
            For Each f As Form In Application.OpenForms
                ' Every open main window gets the same visibility. With none open, nothing
                ' changes.
                If TypeOf f Is frmMainMj Then CType(f, frmMainMj).grpNeedUpload.Visible = bVisible
            Next
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>A description of this computer and program, shown to the user and kept in parameter 38.</summary>
    Public Function sysInfo(ByVal bFlag As Boolean) As String
        Dim s As String = ""
        s &= Application.ProductName & " " & Application.ProductVersion & vbCrLf
        s &= "OS: " & Environment.OSVersion.ToString & vbCrLf
        s &= ".NET: " & Environment.Version.ToString & vbCrLf
        s &= "Machine: " & Environment.MachineName & vbCrLf
        s &= "Processors: " & Environment.ProcessorCount & vbCrLf
        s &= "Culture: " & System.Globalization.CultureInfo.CurrentCulture.Name & vbCrLf
        s &= "Path: " & Application.StartupPath & vbCrLf
        s &= "Time: " & Format(Now, "yyyy-MM-dd HH:mm:ss")
        ' The database line is appended only when bFlag is True.
        If bFlag Then s &= vbCrLf & "Database: " & IIf(wgTools.isSqlServer, "SQL Server", "Access")
        Return s
    End Function
#End Region

    ''' <summary>The V5.0 upload query: one row per card of a controller, with the time segments of its four doors.</summary>
    Public Function getSql4PrivilegeV50(ByVal controllerID As Object, ByVal consumerSelected As String, ByVal orderBy As String) As String
        ' CLng forces the controller ID to a number, and fails on a value that cannot convert.
        ' consumerSelected is inserted verbatim as a comma-separated list.
        Dim sql As String = " SELECT * FROM v_d_Privilege_V50 WHERE [f_ControllerID] = " & CLng(controllerID)
        If consumerSelected <> "" Then sql &= " AND f_ConsumerID IN (" & consumerSelected & ") "
        ' orderBy is appended with no separator, so it must begin with a space. Example:
        ' controllerID 3, consumerSelected "5,7" and orderBy " ORDER BY f_ConsumerID" end in "= 3
        ' AND f_ConsumerID IN (5,7)  ORDER BY f_ConsumerID".
        Return sql & orderBy
    End Function

End Module
