' Holds the shared state and helpers for the Access card database: the connection string, the two
' timed-task time tables and the exit-backup flag. On exit, backupBeforeExitByJustCopy stops
' communication. Unless the database is SQL Server or gbZipBeforeExit is False, it then rotates
' the backup files in .\backup, copies the live .mdb named in g_cnStrAcc to fresh backups and
' mirrors them to a configured folder. The database methods each open their own OleDbConnection
' from g_cnStrAcc, close it in Finally and log failures inside their Try blocks through
' wgDebugWrite instead of raising them. g_cnStrAcc and both task lists must be set before these
' methods run.
Imports System.IO
Imports System.Threading
Imports System.Data.OleDb

Partial Friend Module iCCardGlobal
    ''' <summary>
    ''' Supplies the "strExitting" text that the exit backup shows on the progress form.
    ''' </summary>
    Private resStr As Resources.ResourceManager
    '数据库名，一般就是iCCard
    Public Const g_DBNAME As String = "iCCard"
    '系统启动界面的窗体句柄
    Public dprocStart As dfrmProcess
    'Access/2000格式的数据库/2003格式的数据库
    Public g_cnStrAcc As String
    '定时任务--获取刷卡记录时间表
    Public arrGetRecordTaskList As ArrayList
    '定时任务--上传权限时间表
    Public arrUploadPrivilegeTaskList As ArrayList
    ''' <summary>
    ''' When True, backupBeforeExitByJustCopy copies and rotates the database files. When False, it
    ''' only stops communication and shows and hides the progress form.
    ''' </summary>
    Public gbZipBeforeExit As Boolean

#Region "BackUp Methods"
    ''' <summary>
    ''' Runs in this order: show the progress text, stop communication, rotate the existing backups,
    ''' copy the live database, then mirror. The copies must come after communication stops, so that
    ''' the .mdb is not being written while it is copied.
    ''' </summary>
    Public Sub backupBeforeExitByJustCopy()
        Try
            '如果是SQL Server数据库，则使用SQL的备份
            If wgTools.isSqlServer Then Return
            ' The message is shown before any slow file work so the user sees that the program is
            ' exiting.
            _displayStartProc(resStr.GetString("strExitting"))
            Dim deleteRecordsOnExit As Boolean
            ' Refresh failures are ignored so that a missing or closed progress form never blocks
            ' the backup. The same pattern repeats before each slow copy below.
            Try
                '将窗体的提示消息强制显示出来
                dprocStart.Refresh()
            Catch ex As Exception
            End Try
            ' Pumps pending window messages so the refreshed text actually paints before the
            ' thread is blocked.
            Application.DoEvents()

            '通信停止
            If Not GlobalVar.gbStopComm Then
                ' Raises the global stop flag only once, then waits half a second and pumps
                ' messages before the database file is touched.
                GlobalVar.gbStopComm = True
                Thread.Sleep(500)
                Application.DoEvents()

                Try
                    '将窗体的提示消息强制显示出来
                    dprocStart.Refresh()
                Catch ex As Exception
                End Try
            End If
            Dim s1 As String
            Dim s As String

            '退出时是否删除记录
            If getSystemParam(37, "") = "1" Then
                deleteRecordsOnExit = True
            Else
                deleteRecordsOnExit = False
            End If
            If gbZipBeforeExit Then
                ' The wait cursor is put back in the Finally below, even if a copy throws.
                Dim preCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                Try
                    '中介文件名
                    s1 = "iCCard" & Format(Now, "_000") & ".bak"
                    ''开始检查文件全名，如果发现同名的文件，则将文件属性在32内，否则无法复制
                    '检时间是否超过一天，超过，则将目标备份文件改名，
                    Dim MyFi1 As New FileInfo(".\backup\" & s1) '目标文件
                    ' "_001" is the previous generation, and LASTDAY0 and LASTDAY1 are the two
                    ' older generations.
                    Dim MyFi2 As New FileInfo(".\backup\" & "iCCard" & Format(Now, "_001") & ".bak") '昨天文件
                    Dim MyFi3 As New FileInfo(".\backup\" & "iCCard_LASTDAY0" & ".bak") '移动后的备份文件0
                    Dim MyFi4 As New FileInfo(".\backup\" & "iCCard_LASTDAY1" & ".bak") '移动后的备份文件1
                    Dim MyFi5 As New FileInfo(".\" & "ticcard" & ".bak") '中介备份文件
                    ' Each file's attributes are reset to Archive in its own Try, so one locked or
                    ' missing file does not stop the rest. Otherwise, read-only flags would make
                    ' the overwriting CopyTo or Delete calls below fail.
                    Try
                        If MyFi1.Exists Then
                            MyFi1.Attributes = FileAttributes.Archive
                        End If
                    Catch ex As Exception
                        '20080617:不再显示
                        wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try
                    Try
                        If MyFi2.Exists Then
                            MyFi2.Attributes = FileAttributes.Archive
                        End If
                    Catch ex As Exception
                        '20080617:不再显示
                        wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try
                    Try
                        If MyFi1.Exists Then
                            MyFi1.Attributes = FileAttributes.Archive
                        End If
                    Catch ex As Exception
                        '20080617:不再显示
                        wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try
                    Try
                        If MyFi3.Exists Then
                            MyFi3.Attributes = FileAttributes.Archive
                        End If
                    Catch ex As Exception
                        '20080617:不再显示
                        wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try
                    Try
                        If MyFi4.Exists Then
                            MyFi4.Attributes = FileAttributes.Archive
                        End If
                    Catch ex As Exception
                        '20080617:不再显示
                        wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try
                    Try
                        If MyFi5.Exists Then
                            MyFi5.Attributes = FileAttributes.Archive
                        End If
                    Catch ex As Exception
                        '20080617:不再显示
                        wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try

                    '如果文件是以前的备份的，则先备份为日期格式的文件名
                    If MyFi1.Exists Then
                        '备份文件
                        If (MyFi2.Exists) Then
                            ' Rotation into the LASTDAY files happens only when the current and
                            ' previous backups were written on different calendar days. For
                            ' example, if _000 and _001 were both written on the same day, only
                            ' _000 moves to _001.
                            If Format(MyFi1.LastWriteTime, "yyyyMMdd") <> Format(MyFi2.LastWriteTime, "yyyyMMdd") Then
                                ' LASTDAY0 is first copied to LASTDAY1 and only then overwritten
                                ' from _001. Reversing these two steps would lose the oldest
                                ' generation.
                                If (MyFi3.Exists) Then
                                    MyFi3.CopyTo(".\backup\" & "iCCard_LASTDAY1" & ".bak", True)
                                End If
                                MyFi2.CopyTo(".\backup\" & "iCCard" & Format(Now, "_LASTDAY0") & ".bak", True)
                            End If
                        End If
                        ' The current backup becomes the previous one, and it is deleted so that
                        ' the fresh copy below starts clean.
                        MyFi1.CopyTo(".\backup\" & "iCCard" & Format(Now, "_001") & ".bak", True)
                        MyFi1.Delete()
                    End If

                    ' Extracts the file path between "Data Source=" and ".mdb" from the connection
                    ' string, so both substrings must be present. Mid is 1-based while IndexOf is
                    ' 0-based, hence the +1. For "Data Source=iCCard.mdb", the start is 0+12+1=13
                    ' and the length is 18+4+1-13=10, giving "iCCard.mdb".
                    s = Mid(g_cnStrAcc, g_cnStrAcc.IndexOf("Data Source=") + Len("Data Source=") + 1, g_cnStrAcc.IndexOf(".mdb") + Len(".mdb") + 1 - (g_cnStrAcc.IndexOf("Data Source=") + Len("Data Source=") + 1))
                    ' A bare "iCCard.mdb" is made explicit relative to the working directory.
                    If StrComp(s, "iCCard.mdb") = 0 Then
                        s = ".\iCCard.mdb"
                    End If
                    MyFi1 = New FileInfo(s)
                    ' The live database is written twice: to ticcard.bak in the working directory
                    ' and to the new current backup in .\backup.
                    MyFi1.CopyTo(".\" & "ticcard" & ".bak", True)
                    MyFi1.CopyTo(".\backup\" & s1, True)

                    Try
                        '如果启用了镜像备份
                        Dim mirrorPath As String
                        ' Parameter 35's notes hold the mirror folder. An empty value skips
                        ' mirroring entirely, and mirror errors are logged without undoing the
                        ' local backups.
                        mirrorPath = getSystemParamNotes(35, "")
                        If (mirrorPath <> "") Then
                            '第一步：从.\backup中复制备份文件到镜像文件夹
                            Dim srcBakName As String = "iCCard_000.bak"
                            MyFi1 = New FileInfo(".\backup\" & srcBakName)    '源文件
                            Dim MyFi6 As FileInfo
                            If MyFi1.Exists Then
                                Try
                                    '将窗体的提示消息强制显示出来
                                    dprocStart.Refresh()
                                Catch ex As Exception
                                End Try
                                ' The current and previous backups are always overwritten in the
                                ' mirror folder when they exist locally.
                                MyFi1.CopyTo(mirrorPath & "\" & srcBakName, True)
                            End If
                            srcBakName = "iCCard_001.bak"
                            MyFi1 = New FileInfo(".\backup\" & srcBakName)    '源文件
                            If MyFi1.Exists Then
                                Try
                                    '将窗体的提示消息强制显示出来
                                    dprocStart.Refresh()
                                Catch ex As Exception
                                End Try
                                MyFi1.CopyTo(mirrorPath & "\" & srcBakName, True)
                            End If
                            srcBakName = "iCCard_LASTDAY0.bak"
                            MyFi6 = New FileInfo(mirrorPath & "\" & srcBakName)    '目标文件0
                            MyFi1 = New FileInfo(".\backup\" & srcBakName)    '源文件
                            ' LASTDAY0 is refreshed in the mirror only when it is missing there or
                            ' locally, or when the write times differ. When it is refreshed, the
                            ' old mirror copy is first shifted to LASTDAY1, keeping the same
                            ' two-generation rotation as in .\backup.
                            If Not (MyFi6.Exists And MyFi1.Exists And MyFi6.LastWriteTime = MyFi1.LastWriteTime) Then
                                If (MyFi6.Exists) Then
                                    Try
                                        '将窗体的提示消息强制显示出来
                                        dprocStart.Refresh()
                                    Catch ex As Exception
                                    End Try
                                    '改名
                                    MyFi6.CopyTo(mirrorPath & "\" & "iCCard_LASTDAY1.bak", True)
                                End If
                                If MyFi1.Exists Then
                                    Try
                                        '将窗体的提示消息强制显示出来
                                        dprocStart.Refresh()
                                    Catch ex As Exception
                                    End Try
                                    '复制
                                    MyFi1.CopyTo(mirrorPath & "\" & srcBakName, True)
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        '20080617:不再显示
                        wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                    End Try
                    Try
                        '将窗体的提示消息强制显示出来
                        dprocStart.Refresh()
                    Catch ex As Exception
                    End Try
                Catch ex As Exception
                    '20080617:不再显示
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                Finally
                    Cursor.Current = preCursor
                End Try
            End If
            ' Reached whether or not a backup was made, so the progress form is hidden on both
            ' paths.
            _HideStartProc()
        Catch ex As Exception
            '20080617:不再显示
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
#End Region

    '删除日志中大于10000条的纪录，仅保留最大的10000条
    Public Sub deleteWglog()
        Dim sSql As String
        ' Each call uses its own connection, which the Finally below closes.
        Dim cnAdo As New OleDbConnection(g_cnStrAcc)
        sSql = "SELECT COUNT(*) FROM t_s_wglog"

        Try
            If cnAdo.State <> ConnectionState.Open Then
                cnAdo.Open()
            End If
            Dim cmdAdo = New OleDbCommand(sSql, cnAdo)
            Dim myReader As OleDbDataReader
            myReader = cmdAdo.ExecuteReader()
            Dim c, d As Integer
            ' Each reader is closed before the same connection runs its next command.
            If myReader.Read() Then
                c = myReader.Item(0)
                myReader.Close()
                Dim sSql0 As String
                ' Nothing is deleted until the log exceeds 16000 rows, so trimming happens in
                ' batches rather than on every call. A count above 16000 also guarantees that MAX
                ' below returns a number rather than null.
                If c > 16000 Then
                    sSql = "SELECT MAX(f_RecID) FROM t_s_wglog"
                    cmdAdo = New OleDbCommand(sSql, cnAdo)
                    myReader = cmdAdo.ExecuteReader()
                    If myReader.Read Then
                        d = myReader.Item(0)
                        sSql0 = "DELETE FROM t_s_wglog"
                        ' Keeps only IDs within 10000 of the highest. For example, with a maximum
                        ' f_RecID of 20000, rows below 10000 are deleted.
                        sSql0 = sSql0 & " WHERE [f_RecID]< " & d - 10000
                        myReader.Close()
                        cmdAdo = New OleDbCommand(sSql0, cnAdo)
                        cmdAdo.ExecuteNonQuery()
                    End If
                End If
            End If
        Catch ex As Exception
            '20080617:不再显示
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnAdo.State <> ConnectionState.Closed Then
                cnAdo.Close()
            End If
        End Try
    End Sub

    '名称：getArrGetRecordTaskList()
    '功能：从数据库t_b_GetRecord_TaskList中获取数值，用于获取刷卡记录的任务时间表。
    Public Sub getArrGetRecordTaskList()
        Dim sSql As String
        Dim cnAdo = New OleDb.OleDbConnection(g_cnStrAcc)
        ' The list is cleared before the query, outside the Try, so it must already exist. After a
        ' read failure it holds only the rows read so far.
        arrGetRecordTaskList.Clear()
        Dim myReader As OleDb.OleDbDataReader
        sSql = "SELECT * FROM t_b_GetRecord_TaskList"
        Try
            If cnAdo.State <> ConnectionState.Open Then cnAdo.Open()
            Dim cmdAdo = New OleDbCommand(sSql, cnAdo)
            myReader = cmdAdo.ExecuteReader()
            While myReader.Read
                ' Each start time is stored as 24-hour text, so a 2:05:09 PM value becomes
                ' "14:05:09". The rows are kept in the order the unsorted query returns them.
                arrGetRecordTaskList.Add(Format(myReader.Item("f_BeginHMS1"), "HH:mm:ss"))
            End While
            myReader.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnAdo.State <> ConnectionState.Closed Then
                cnAdo.Close()
            End If
        End Try
    End Sub

    '名称：getArrUploadPrivilegeTaskList()
    '功能：从数据库t_b_UploadPrivilege_TaskList中获取数值，用于上传权限的任务时间表。
    Public Sub getArrUploadPrivilegeTaskList()
        Dim sSql As String
        Dim cnAdo = New OleDb.OleDbConnection(g_cnStrAcc)
        ' Works the same way as the record-task loader but fills the privilege-upload list. The
        ' list must already exist and is left partial if the read fails.
        arrUploadPrivilegeTaskList.Clear()
        Dim myReader As OleDb.OleDbDataReader
        sSql = "SELECT * FROM t_b_UploadPrivilege_TaskList"
        Try
            If cnAdo.State <> ConnectionState.Open Then cnAdo.Open()
            Dim cmdAdo = New OleDbCommand(sSql, cnAdo)
            myReader = cmdAdo.ExecuteReader()
            While myReader.Read
                ' The stored strings are "HH:mm:ss" text, so 24-hour times are compared as text by
                ' any caller.
                arrUploadPrivilegeTaskList.Add(Format(myReader.Item("f_BeginHMS1"), "HH:mm:ss"))
            End While
            myReader.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnAdo.State <> ConnectionState.Closed Then
                cnAdo.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Inserts or updates the system parameter keyed by f_No. A row count decides which statement
    ''' runs, so calling it twice with the same number updates the row rather than duplicating it.
    ''' </summary>
    Public Sub updateNewParam(ByVal no As Integer, ByVal name As String, ByVal ename As String, ByVal value As String, ByVal notes As String)
        Dim sSql As String
        Dim cnAdo = New OleDb.OleDbConnection(g_cnStrAcc)
        Try
            If cnAdo.State = ConnectionState.Closed Then cnAdo.Open()
            Dim n As Integer
            sSql = "SELECT count(*) FROM t_a_SystemParam WHERE f_No= " & no
            Dim cmdAdo = New OleDbCommand(sSql, cnAdo)
            ' A count of 0 selects INSERT, and any other count selects UPDATE of every row with
            ' that number.
            n = cmdAdo.ExecuteScalar
            If n = 0 Then
                sSql = " INSERT INTO  t_a_SystemParam "
                sSql = sSql & " (f_No,	f_Name,	f_EName,	f_Value,	f_Notes) "
                sSql = sSql & " VALUES( " & no
                ' Text values pass through wgTools.PrepareStr before being concatenated, while no
                ' is concatenated as a number.
                sSql = sSql & " , " & wgTools.PrepareStr(name, False, "")
                sSql = sSql & " , " & wgTools.PrepareStr(ename, False, "")
                sSql = sSql & " , " & wgTools.PrepareStr(value, False, "")
                sSql = sSql & " , " & wgTools.PrepareStr(notes, False, "")
                sSql = sSql & ")"
                cmdAdo = New OleDbCommand(sSql, cnAdo)
                n = cmdAdo.ExecuteNonQuery()
            Else
                sSql = " update  t_a_SystemParam "
                sSql = sSql & " set f_Name= " & wgTools.PrepareStr(name, False, "")
                sSql = sSql & " ,f_EName= " & wgTools.PrepareStr(ename, False, "")
                sSql = sSql & " ,f_Value= " & wgTools.PrepareStr(value, False, "")
                sSql = sSql & " , f_Notes=" & wgTools.PrepareStr(notes, False, "")
                sSql = sSql & " WHERE f_no= " & no
                cmdAdo = New OleDbCommand(sSql, cnAdo)
                n = cmdAdo.ExecuteNonQuery()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnAdo.State <> ConnectionState.Closed Then
                cnAdo.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Works like updateNewParam, but for t_s_FunctionOption. Value is written as an unquoted
    ''' integer, and notes go to the f_Note column.
    ''' </summary>
    Public Sub updateNewFunctionOption(ByVal no As Integer, ByVal name As String, ByVal value As Integer, ByVal strValue As String, ByVal notes As String)
        Dim sSql As String
        Dim cnAdo = New OleDb.OleDbConnection(g_cnStrAcc)
        Try
            If cnAdo.State = ConnectionState.Closed Then cnAdo.Open()
            Dim n As Integer
            sSql = "SELECT count(*) FROM t_s_FunctionOption WHERE f_No= " & no
            Dim cmdAdo = New OleDbCommand(sSql, cnAdo)
            ' The count decides between INSERT and UPDATE, as in updateNewParam.
            n = cmdAdo.ExecuteScalar
            If n = 0 Then
                sSql = " INSERT INTO  t_s_FunctionOption "
                sSql = sSql & " (f_No,	f_Name,	f_Value,f_StrValue,f_Note) "
                sSql = sSql & " VALUES( " & no
                sSql = sSql & " , " & wgTools.PrepareStr(name, False, "")
                sSql = sSql & " , " & value
                sSql = sSql & " , " & wgTools.PrepareStr(strValue, False, "")
                sSql = sSql & " , " & wgTools.PrepareStr(notes, False, "")
                sSql = sSql & ")"
                cmdAdo = New OleDbCommand(sSql, cnAdo)
                n = cmdAdo.ExecuteNonQuery()
            Else
                sSql = " update  t_s_FunctionOption "
                sSql = sSql & " set f_Name= " & wgTools.PrepareStr(name, False, "")
                ' Only the integer value is concatenated directly. The three text fields go
                ' through wgTools.PrepareStr.
                sSql = sSql & " ,f_Value= " & value
                sSql = sSql & " ,f_StrValue= " & wgTools.PrepareStr(strValue, False, "")
                sSql = sSql & " , f_Note=" & wgTools.PrepareStr(notes, False, "")
                sSql = sSql & " WHERE f_no= " & no
                cmdAdo = New OleDbCommand(sSql, cnAdo)
                n = cmdAdo.ExecuteNonQuery()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If cnAdo.State <> ConnectionState.Closed Then
                cnAdo.Close()
            End If
        End Try
    End Sub
End Module
