' Logging and small database helpers for the card system, shared as module state. Log text is
' stamped with the current operator's ID and name and goes to a text file beside the executable,
' or into the `t_s_wglog` table through a reused connection that is rebuilt after a failure. The
' serial-number helpers sort devices into numeric ranges, while `runSql` and `getValBySql` each
' open and close their own connection. An event-log source is set up during load.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.OleDb
Imports WgTools.wgTools
Imports WgUserRight.wgAppConfig
Imports System.Resources

Partial Module iCCardGlobal
    Public Const gc_EventSourceName = "iCCard_Log"
    Public Const gc_LogName = "IC_Card_System"

    ''' <summary>
    ''' Operator identity written into every text-file line and database log row; it needs to be set
    ''' before logging for entries to name the right user.
    ''' </summary>
    Public currentOperatorID As Integer
    Public currentOperatorName As String
    Public logMode As iCCardGlobal.EnumLogMode
    Private cnAccLog As OleDbConnection
    'WG专用系统日志
    Public gWgEventLog As System.Diagnostics.EventLog

    ''' <summary>
    ''' Uses the file logger, not the database, and defaults to Error.
    ''' </summary>
    Public Sub wgDebugWrite(ByVal strMsg As String, Optional ByVal entryType As System.Diagnostics.EventLogEntryType = EventLogEntryType.Error)
        wgLogWithoutDB(strMsg, entryType)
    End Sub

    Public Sub wgLogWithoutDB(ByVal strMsg As String, Optional ByVal entryType As System.Diagnostics.EventLogEntryType = EventLogEntryType.Information, Optional ByVal rawData() As Byte = Nothing)
        Try
            Dim strDetail As String

            ' Produces "ID.Name.Message", e.g. operator 3 "Admin" logging "Start" gives
            ' "3.Admin.Start", then a timestamp and tab are put in front.
            strDetail = CStr(currentOperatorID) & "." & currentOperatorName & "." & strMsg
            strDetail = Format(Now, "yyyy-MM-dd H-mm-ss") & vbTab & strDetail
            If Not rawData Is Nothing Then
                strDetail = strDetail & vbTab & ":" & System.Text.Encoding.ASCII.GetString(rawData)
            End If

            ' Any failure here is swallowed, so logging can never raise an error to the caller.
            WriteTextFile(Application.StartupPath & "\iCCard_Log.log", strDetail)
        Catch ex As Exception
        End Try
    End Sub

    '错误日志
    Public Sub wgDBLog(ByVal strMsg As String, Optional ByVal entryType As System.Diagnostics.EventLogEntryType = EventLogEntryType.Information, Optional ByVal rawData() As Byte = Nothing)
        Dim strCmd As String
        Dim objCmd As OleDbCommand
        Try
            strCmd = "INSERT INTO [t_s_wglog]( [f_EventType], [f_EventDesc], [f_UserID], [f_UserName]) " & _
                    " VALUES( " & _
                    PrepareStr(entryType) & "," & PrepareStr(strMsg) & "," & _
                    CStr(currentOperatorID) & "," & PrepareStr(currentOperatorName) & ")"
            ' The shared connection is opened only for this insert and is closed again in Finally,
            ' so it stays closed between calls.
            If cnAccLog.State = ConnectionState.Closed Then cnAccLog.Open()
            objCmd = New OleDbCommand(strCmd, cnAccLog)
            objCmd.ExecuteNonQuery()
            objCmd = Nothing
        Catch ex As Exception
            ' A failed database log falls back to the text file, so the error is still recorded.
            wgDebugWrite(ex.ToString)
            Try
                If Not cnAccLog Is Nothing Then cnAccLog.Close()
                ' Replaces the shared connection with a new one, so the next call does not reuse a
                ' connection left in a failed state; the new one is closed, so Finally leaves it
                ' as is.
                cnAccLog = New OleDbConnection(g_cnStrAcc)
            Catch ex2 As Exception
            End Try
        Finally
            If cnAccLog.State = ConnectionState.Open Then cnAccLog.Close()
        End Try
    End Sub

    Private Sub logFileLoad()
        Try
            Dim ver As OperatingSystem = Environment.OSVersion
            logMode = EnumLogMode.FILE
            ' And binds tighter than OrElse, so this means major version 5 or higher, or version 4
            ' on the NT platform.
            If ver.Version.Major >= 5 OrElse ver.Version.Major = 4 And ver.Platform = PlatformID.Win32NT Then
                logMode = EnumLogMode.SYSLOG
            End If
            If logMode = EnumLogMode.SYSLOG Then
                ' Registers the source under its own log name only once; later loads find it and
                ' skip creation.
                If Not System.Diagnostics.EventLog.SourceExists(gc_EventSourceName) Then
                    System.Diagnostics.EventLog.CreateEventSource(gc_EventSourceName, gc_LogName)
                End If
                gWgEventLog.Source = gc_EventSourceName
            End If
            ' FILE mode sets the same source name as SYSLOG mode, so the source is set in either
            ' mode.
            If logMode = EnumLogMode.FILE Then
                gWgEventLog.Source = gc_EventSourceName
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reader count from the serial number: only 10000–19999 and 50000–59999 give 2, e.g. "15000"
    ''' gives 2 and "25000" gives 4. Non-numeric input also gives the default of 4.
    ''' </summary>
    Public Function GetReaderNumberBySN(ByVal productSN As String) As Integer
        Dim intReaderNumber As Integer = 4
        If IsNumeric(productSN) Then
            Dim tmpLong As Long = CLng(productSN)
            If (10000 <= tmpLong) AndAlso (19999 >= tmpLong) OrElse (50000 <= tmpLong) AndAlso (59999 >= tmpLong) Then
                intReaderNumber = 2
            End If
            If (20000 <= tmpLong) AndAlso (29999 >= tmpLong) OrElse (30000 <= tmpLong) AndAlso (39999 >= tmpLong) Then
                intReaderNumber = 4
            End If
            If (40000 <= tmpLong) AndAlso (49999 >= tmpLong) OrElse (60000 <= tmpLong) AndAlso (64999 >= tmpLong) Then
                intReaderNumber = 4
            End If
        End If
        Return intReaderNumber
    End Function

    ''' <summary>
    ''' True for 30000–39999, 50000–59999 and 60000–64999, e.g. "35000" is true and "25000" is
    ''' false. Unlike GetReaderNumberBySN, a conversion error here is caught and logged, and the
    ''' result is False.
    ''' </summary>
    Public Function isIPDeviceBySN(ByVal productSN As String) As Boolean
        Dim intReaderNumber As Integer = 4
        Dim retVal As Boolean = False
        Try
            If IsNumeric(productSN) Then
                Dim tmpLong As Long = CLng(productSN)
                If (50000 <= tmpLong) AndAlso (59999 >= tmpLong) Then
                    retVal = True
                End If
                If (30000 <= tmpLong) AndAlso (39999 >= tmpLong) Then
                    retVal = True
                End If
                If (60000 <= tmpLong) AndAlso (64999 >= tmpLong) Then
                    retVal = True
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString)
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Maps 0–3 to localized door-state text from resource keys, and any other code to an empty
    ''' string.
    ''' </summary>
    Public Function getDoorStatusByNo(ByVal no As Integer) As String
        Select Case no
            Case 1
                Return resStr.GetString("strDoorOpen")
            Case 2
                Return resStr.GetString("strDoorClosed")
            Case 3
                Return resStr.GetString("strDoorControlled")
            Case 0
                Return resStr.GetString("strOffLine")
            Case Else
                Return ""
        End Select
    End Function

    ' 执行一条语句
    Public Function runSql(ByVal strCommand As String) As String
        Dim Conn As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand
        Dim returnValue As String
        Dim strSQL As String = strCommand
        ' With Option Strict Off the result is the text "0" for failure and "1" for success.
        returnValue = 0
        Try
            If Conn.State <> ConnectionState.Open Then
                Conn.Open()
            End If
            cmd = New OleDbCommand(strSQL, Conn)
            cmd.ExecuteNonQuery()
            returnValue = 1
        Catch ex As Exception
            ' The failing SQL is logged together with the exception so the statement can be
            ' traced.
            wgDebugWrite(strSQL & vbCrLf & ex.ToString)
        Finally
            If Conn.State <> ConnectionState.Closed Then
                Conn.Close()
            End If
        End Try
        runSql = returnValue
    End Function

    Public Function getValBySql(ByVal strCommand As String) As String
        Dim Conn As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDbCommand
        Dim returnValue As String
        Dim strSQL As String = strCommand
        Try
            If Conn.State <> ConnectionState.Open Then
                Conn.Open()
            End If
            cmd = New OleDbCommand(strSQL, Conn)
            ' Takes the first column of the first row, converted to text; if anything fails, the
            ' variable keeps its initial Nothing and that is returned.
            returnValue = cmd.ExecuteScalar()
        Catch ex As Exception
            wgDebugWrite(strSQL & vbCrLf & ex.ToString)
        Finally
            If Conn.State <> ConnectionState.Closed Then
                Conn.Close()
            End If
        End Try
        getValBySql = returnValue
    End Function

End Module
