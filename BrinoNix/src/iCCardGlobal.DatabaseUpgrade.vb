Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports BrinoNix.DBUtils
Imports WgTools
Imports Microsoft.Win32

Partial Module iCCardGlobal


    ''' <summary>
    ''' Brings the database from the version stored in system parameter 9 up to newVer. Each step is
    ''' guarded by the versions that still lack it. Almost every statement sits in its own Try that
    ''' logs and carries on, so one failing step does not stop the later ones. The version row is
    ''' written at the end even when some steps failed, and a failed step is not run again on the
    ''' next start.
    ''' </summary>
    Public Sub upgradeDbData()
        ' The single connection for the whole upgrade. It is built from g_cnStrAcc whichever back
        ' end is in use, and isSqlServer alone decides which SQL dialect each step sends over it.
        ' The same connection string is also parsed further down to find the Access file for the
        ' backup copy, so its text serves two purposes here.
        Dim cnData As New OleDb.OleDbConnection(g_cnStrAcc)
        ' Reassigned before almost every statement, so each step gets a fresh command on cnData
        ' and no text or timeout carries over from the step before. The meal-setup inserts in the
        ' version 25 step are the one place where a single command has its CommandText swapped in
        ' place and is executed again.
        Dim cmdSql As OleDb.OleDbCommand
        Dim strSql As String
        ' Shared by every operator loop and by the duplicate-right check in the version 26 step.
        ' Each use closes the reader before the next command runs on cnData, because the same
        ' connection carries the inserts that follow.
        Dim rdPeople As OleDbDataReader
        ' Read once at the start and never changed afterwards. Every step compares against this
        ' starting value, so a database found at version 5 runs each block whose test admits 5,
        ' from "< 6" through "<= 32", in the order they appear in the file.
        Dim dbVer As Integer
        ' The target version. It is written into parameter 9 only after the steps have run, and it
        ' sets the upper bound of the backup and newer-database checks below.
        Dim newVer As Integer
        ' Becomes True only when this run raised the Jet lock limit in the registry. The block
        ' after the outer Try reads it to decide whether to put the old value back, so a run that
        ' never raised the limit never writes to the key at the end.
        Dim restoreMaxLocks As Boolean
        ' Holds the lock limit as text. GetValue returns an Object, and under Option Strict Off a
        ' numeric registry value such as 9500 is stored here as "9500". It is compared with the
        ' live value again at the end.
        Dim OldMaxLocksPerFile As String
        ' Shared counter. It drives the column-building loops in the version 11 and 13 steps and
        ' later doubles as the option or parameter number that is fed into the resource-key
        ' lookups, so its value at any point is whatever the nearest assignment above left in it.
        Dim i As Integer
        ' Raising this number needs a matching "If dbVer <= newVer - 1" step before the version
        ' write. A database stored with a higher number makes the program exit.
        newVer = 33
        ' Starts False, so if anything fails before the registry write, the block at the end
        ' leaves the key alone.
        restoreMaxLocks = False
        ' Reused for three separate opens of the same Jet engine key: a read-only read here, a
        ' writable open before the upgrade steps, and a writable open for the restore at the end.
        Dim LocalMachineKey As Microsoft.Win32.RegistryKey
        ' Empty means the value could not be read, and then nothing is restored at the end.
        OldMaxLocksPerFile = "" '原来的值需要放到退出时的值
        ' Any failure while reading the old value is swallowed without a log entry. The only
        ' effect is that OldMaxLocksPerFile stays empty and no restore can happen later.
        Try
            ' Starts from the HKLM root; the next line narrows it to the Jet 4.0 engine key.
            LocalMachineKey = Microsoft.Win32.Registry.LocalMachine
            ' Opened read-only, only to remember the value. If the key is missing, OpenSubKey
            ' returns Nothing, GetValue throws, and OldMaxLocksPerFile stays empty, so no restore
            ' happens later.
            LocalMachineKey = LocalMachineKey.OpenSubKey("SOFTWARE\Microsoft\Jet\4.0\Engines\Jet 4.0", False)
            ' When the key exists but the value is absent, GetValue returns Nothing. Assigned to a
            ' String, Nothing compares equal to "" in Visual Basic, so the restore test at the end
            ' treats it like an empty string and skips the restore.
            OldMaxLocksPerFile = LocalMachineKey.GetValue("MaxLocksPerFile")
            ' Reached only when both the open and the read succeed.
            LocalMachineKey.Close()
        Catch ex As Exception
        End Try

        ' Wraps everything from the version read to the version write. Its Catch logs any
        ' exception that escapes a step without a Try of its own, and its Finally closes cnData,
        ' so the registry restore below runs with the connection already closed.
        Try
            ' cnData was created just above and has not been opened yet, so this test always
            ' passes here and the connection is opened.
            If cnData.State = ConnectionState.Closed Then
                ' If the database cannot be opened, the outer Catch logs the error and the whole
                ' upgrade is skipped, backup included. The registry block at the end then finds
                ' restoreMaxLocks still False and changes nothing.
                cnData.Open()
            End If
            ' Parameter 9 holds the schema version. With no row, ExecuteScalar returns Nothing,
            ' which converts to 0 under Option Strict Off, so every step runs. A value that cannot
            ' convert to Integer throws and the outer Catch skips the whole upgrade.
            strSql = "SELECT f_Value FROM t_a_SystemParam WHERE f_No=9 "
            ' The parameter number is written straight into the query text, so no command
            ' parameters are needed.
            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
            ' Under Option Strict Off, the Object returned by ExecuteScalar is converted to
            ' Integer, so a stored "12" gives 12. A row whose f_Value is Null returns DBNull,
            ' which does not convert to Integer, so that case also ends in the outer Catch and no
            ' step runs.
            dbVer = cmdSql.ExecuteScalar
            ' The connection is closed before the file copy and reopened further down, once the
            ' lock limit has been set.
            cnData.Close()

            '如果不是最新的版本
            '-----------进行保存Access备份
            If dbVer < newVer Then
                ' Only the backup is skipped for version 16. The upgrade steps below still run for
                ' it.
                If dbVer = 16 Then
                    '----不升级,因为此时如果备份就会丢失大量的登录信息
                Else
                    ' No file copy is taken for SQL Server. Backups there are not made by this
                    ' method.
                    If isSqlServer Then


                Else
                    ' Guards the whole backup. Any failure from building the name through the
                    ' first CopyTo jumps to the Catch below, which logs it and lets the upgrade go
                    ' on. Only the second copy has its own inner Try.
                    Try
                        ' The name is iCCard_V<dbVer>_<yyyyMMdd_HHmmss>.bak, for example
                        ' iCCard_V12_..._....bak for version 12. The relative .\backup\ folder
                        ' resolves against the current working directory. If that folder is
                        ' missing, CopyTo throws, the error is logged at the outer Catch, and the
                        ' upgrade goes on without a backup.
                        Dim cpFileName As String = "iCCard_" & "V" & dbVer.ToString & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".bak"
                        ' FileInfo works out FullName when it is constructed, resolving .\backup\
                        ' against the current working directory at that moment. The CopyTo target
                        ' below uses that resolved path.
                        Dim o1 As New System.IO.FileInfo(".\backup\" & cpFileName)
                        ' Receives the Access file path cut out of the connection string.
                        Dim cpStr As String

                        ' Cuts the Access file path out of the connection string. Mid is 1-based
                        ' while IndexOf is 0-based, hence the extra + 1 on both sides. For "Data
                        ' Source=iCCard.mdb" at index 0: start = 0 + 12 + 1 = 13, ".mdb" sits at
                        ' index 18, length = 18 + 4 + 1 - 13 = 10, giving "iCCard.mdb". Both "Data
                        ' Source=" and ".mdb" are matched case-sensitively, and the first ".mdb"
                        ' in the string ends the path.
                        cpStr = Mid(g_cnStrAcc, g_cnStrAcc.IndexOf("Data Source=") + Len("Data Source=") + 1, g_cnStrAcc.IndexOf(".mdb") + Len(".mdb") + 1 - (g_cnStrAcc.IndexOf("Data Source=") + Len("Data Source=") + 1))
                        ' Only the bare name exactly as written is rewritten. A full path is used
                        ' as it stands, and both the bare name and ".\iCCard.mdb" resolve against
                        ' the current working directory.
                        If cpStr = "iCCard.mdb" Then
                            '兼容旧版本,缺省没有.
                            cpStr = ".\iCCard.mdb"
                        End If

                        ' A relative path here resolves against the current working directory, the
                        ' same base that the backup folder above uses.
                        Dim o2 As New System.IO.FileInfo(cpStr)
                        ' Overwrite is allowed, so a second upgrade started within the same second
                        ' replaces the first copy.
                        o2.CopyTo(o1.FullName, True)


                        '拷一份到路径
                        o1 = New System.IO.FileInfo(".\backup\" & cpFileName)
                        ' Second destination folder. It stays unset if the parameter lookup
                        ' throws, and the inner Catch then logs the error without making a second
                        ' copy.
                        Dim BackupFilePath As String
                        ' Failures inside this inner block land in its own Catch, so the first
                        ' backup stays in place and the outer backup Catch is not reached.
                        Try
                            ' The notes of parameter 35 hold an optional second backup folder.
                            ' Empty means no second copy. Failures here are logged on their own,
                            ' so the local copy is kept.
                            BackupFilePath = getSystemParamNotes(35, "")
                            ' A lookup that returns Nothing also fails this test, since Nothing
                            ' equals "" in Visual Basic string comparison.
                            If BackupFilePath <> "" Then
                                ' Dir returns a non-empty name only when the folder exists. Under
                                ' Option Strict Off a non-zero Len counts as True.
                                If Len(Dir(BackupFilePath, FileAttribute.Directory)) Then
                                    ' The source is o1, the backup written just above, not the
                                    ' live database, so both copies hold the same bytes under the
                                    ' same file name. Overwrite is allowed here as well. This line
                                    ' is never reached when the first copy failed, because that
                                    ' failure has already left through the outer backup Catch.
                                    o1.CopyTo(BackupFilePath & "\" & cpFileName, True)
                                End If
                            End If
                        Catch ex As Exception
                            ' Logged only. The first backup already exists and the upgrade carries
                            ' on.
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

                        End Try

                    Catch ex As Exception
                        ' Reached when building the name, cutting the path or making the first
                        ' copy fails. The upgrade steps below then run without any backup having
                        ' been taken.
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

                    Finally

                    End Try
                End If
                End If

            End If
            ' A database newer than this program stops the process at End. This check comes before
            ' the lock limit is changed, so the registry is left as it was found. No backup is
            ' made for a newer file.
            If dbVer > newVer Then
                ' The format text comes from resStr, with dbVer passed as the first argument and
                ' newVer as the second. cnData is already closed at this point, and End stops the
                ' process before any later code can run, the registry restore included.
                MsgBox(String.Format(resStr.GetString("strWrongDBVersion"), dbVer, newVer), MsgBoxStyle.Critical, MSGTITLE)
                End
            End If

            '处理数据库版本


            Try
                ' Typed as Object because the registry may hold the limit as a number or as text.
                ' IsNumeric below accepts either.
                Dim regVal As Object

                ' This runs on every start, not only when an upgrade is due. Opening the key for
                ' writing needs rights on HKLM. Without them the exception is swallowed, the limit
                ' stays as it was and the upgrade goes on.
                LocalMachineKey = Microsoft.Win32.Registry.LocalMachine
                ' If the key does not exist, OpenSubKey returns Nothing and the next line throws.
                ' The Finally then sees Nothing and skips Close.
                LocalMachineKey = LocalMachineKey.OpenSubKey("SOFTWARE\Microsoft\Jet\4.0\Engines\Jet 4.0", True)
                ' Read again here instead of reusing OldMaxLocksPerFile, which is text and may be
                ' empty.
                regVal = LocalMachineKey.GetValue("MaxLocksPerFile")

                ' IsNumeric accepts both a DWORD value and numeric text such as "9500". Under
                ' Option Strict Off, the comparison below then works numerically on either form.
                If IsNumeric(regVal) Then
                    ' Large ALTER and UPDATE statements on an Access file can exceed the Jet
                    ' per-file lock limit, so it is raised to 10,000,000. It is only ever raised,
                    ' never lowered, and a missing or non-numeric value is left alone.
                    If regVal < 10000000 Then
                        ' SetValue with an Integer stores the value as a DWORD.
                        LocalMachineKey.SetValue("MaxLocksPerFile", 10000000)
                        ' restoreMaxLocks is set only here. It tells the end of the method to put the
                        ' old registry value back.
                        restoreMaxLocks = True
                    End If

                End If
            Catch ex As Exception


            Finally
                ' LocalMachineKey is Nothing when OpenSubKey found no key. The check keeps Close
                ' from throwing inside the Finally.
                If LocalMachineKey IsNot Nothing Then
                    LocalMachineKey.Close()
                End If
            End Try

            ' Reopened here after the backup copy. Every step below uses this one connection.
            If cnData.State = ConnectionState.Closed Then
                ' Opened after the registry change, so the raised limit is already in place. If
                ' this Open fails, the outer Catch skips every step, while restoreMaxLocks may
                ' already be True. In that case the end block still puts the old limit back.
                cnData.Open()
            End If


            ' These first three steps sit outside the dbVer < newVer check, but their conditions
            ' already imply it. From here on "< N" runs for versions below N, while the later "<=
            ' N" runs for version N and below.
            If dbVer < 4 Then
                '串口
                updateNewParam(18, "默认串口号2", "STR_COMPORT", "COM1", "" & vbTab & "V4 串口默认项,用于缺省时处理")
            End If
            ' This ALTER is not wrapped in its own Try. A failure jumps to the outer Catch, which
            ' skips every later step and the version write.
            If dbVer < 5 Then
                '设置提示重复
                strSql = "ALTER TABLE t_s_wglog " _
                & " ALTER COLUMN  f_EventDesc  Note"
                ' Note is accepted by Jet as a long-text type, so f_EventDesc ends up the same
                ' kind of column as the MEMO fields created in this step.
                cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                cmdSql.ExecuteNonQuery()

                '修改监控部份--------------Start
                '密码
                Try
                    ' From here on each CREATE TABLE in this step has its own Try. A table that
                    ' already exists only logs an error, and the next statement still runs.
                    strSql = "CREATE TABLE t_b_ControllerPassword ( " _
                    & "f_Id AUTOINCREMENT NOT NULL ," _
                    & "f_Password int default 0 ," _
                    & "f_BAll int DEFAULT 1 ," _
                    & "f_ControllerID int DEFAULT 0 ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_b_ControllerPassword PRIMARY KEY  (f_Id))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                '任务列表
                Try
                    ' The same column layout appears twice more, as t_b_GetRecord_TaskList and
                    ' t_b_UploadPrivilege_TaskList. The weekday columns are TEXT with DEFAULT 1,
                    ' so a new row reads "1" for every day unless the insert sets them.
                    strSql = " CREATE TABLE t_b_TaskList (" _
                    & "f_Id AUTOINCREMENT NOT NULL ," _
                    & " f_DoorID int  DEFAULT 0  ," _
                    & " f_BAll int  DEFAULT 1  ," _
                    & "f_DoorControl TEXT (50) NULL ," _
                    & "f_DateControl TEXT (50) NULL ," _
                    & " f_Notes MEMO NULL ," _
                    & "f_Monday TEXT (50) DEFAULT 1 ," _
                    & "f_Tuesday TEXT (50)  DEFAULT 1 ," _
                    & "f_Wednesday TEXT (50)  DEFAULT 1 ," _
                    & " f_Thursday TEXT (50)  DEFAULT 1 ," _
                    & " f_Friday TEXT (50)  DEFAULT 1 ," _
                    & " f_Saturday TEXT (50)  DEFAULT 1 ," _
                    & "f_Sunday TEXT (50)  DEFAULT 1 ," _
                    & "f_BeginHMS1 DATETIME NULL ," _
                    & " f_CustomOperation TEXT (68) NULL ," _
                    & "  CONSTRAINT PK_t_b_TaskList PRIMARY KEY ( f_Id)) "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                ' The same unique index is attempted again in the version 6 step. For databases
                ' below 5 the second attempt fails because the index exists, and it is only
                ' logged. Creation also fails while duplicate f_ConsumerNO values exist.
                Try
                    strSql = "    CREATE UNIQUE INDEX idxConsumerNO_1 " _
                    & "   ON t_b_Consumer (f_ConsumerNO)"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                '通信监控超时
                updateNewParam(19, "通信监控超时", "WatchTimeOut", "300", "V5-缺省是300ms")
                ' These parameter and option calls have no Try of their own. If one of them
                ' throws, the outer Catch takes it and every later step and the version write are
                ' skipped.
                updateNewParam(20, "通信监控重试次数", "WatchTries", "2", "V5-缺省是2次")
                updateNewParam(21, "通信监控重试间隔", "WatchTryInterval", "100", "V5--100ms")
                updateNewParam(22, "监控图片放大缩小", "WatchPictureSizeEnlarge", "1", "V5 监控时的显示图标--缺省是倍数为1")

                ' Parameter numbers 19 to 24 are used in order here. Number 22 is passed again in
                ' the version 6 step with a different default.
                updateNewParam(23, "监控每门间隔", "WatchDoorDelay", "300", "V5--缺省为不停止, 否则等待一段时间, 主要用在单客户的直接串口访问中[2004/8/28]")

                updateNewParam(24, "胁迫密码", "ForcePassword", "889988", "V5--可以修改, 但不能为空, 缺省为889988")


                ' Function options 9 to 16 are all passed 0 as their starting value and an empty
                ' fourth argument. Options from 19 on take their names and notes from resStr
                ' instead of literals.
                updateNewFunctionOption(9, "启用消防及联动", 0, "", "V5--1表示启用,0表示不启用")
                updateNewFunctionOption(10, "显示报警", 0, "", "1表示启用,0表示不启用")
                updateNewFunctionOption(11, "显示故障", 0, "", "1表示启用,0表示不启用")
                updateNewFunctionOption(12, "运行信息写入日志", 0, "", "主要是实时监控中的运行信息")
                updateNewFunctionOption(13, "记录按钮操作", 0, "", "")
                updateNewFunctionOption(14, "记录报警故障事件", 0, "", "")
                updateNewFunctionOption(15, "启用任务列表", 0, "", "V5 启用任务列表")
                updateNewFunctionOption(16, "启用开门密码", 0, "", "V5 启用开门密码[只用密码就可开门")


            End If

            ' Holds only the index retry and one parameter and one option call. Like the "< 5"
            ' block, it sits outside the dbVer < newVer test.
            If dbVer < 6 Then
                Try
                    ' Repeats the version 5 index for databases that were already at 5. Below 5 it
                    ' only logs an error.
                    strSql = "    CREATE UNIQUE INDEX idxConsumerNO_1 " _
                    & "   ON t_b_Consumer (f_ConsumerNO)"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                ' Parameter 22 is passed again with default 0.6. For databases below 5, the call
                ' with 1 above runs first and this one runs second.
                updateNewParam(22, "监控图片放大缩小", "WatchPictureSizeEnlarge", "0.6", "V6 -缺省调为0.6, V5 监控时的显示图标--缺省是倍数为1")
                updateNewFunctionOption(17, "启用日志查询", 0, "", "V6 查询日志和运行信息")

            End If

            ' Everything up to the version write runs only for a database older than newVer. A
            ' current database just has the lock limit raised and restored.
            If dbVer < newVer Then
                ' The four statements below have no Try of their own. If f_IP already exists, for
                ' instance, the first ALTER throws and the outer Catch skips the rest of the
                ' upgrade, the version write included.
                If dbVer <= 7 Then
                    '2006-11-2  -21- TCPIP
                    strSql = "ALTER TABLE t_b_Controller  ADD COLUMN  f_IP TEXT (50) NULL "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    ' f_PORT is TEXT, so the port is written as the string '60000' below rather
                    ' than as a number.
                    strSql = "ALTER TABLE t_b_Controller  ADD COLUMN  f_PORT TEXT (50) NULL "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    ' Every existing controller row gets port 60000, not only rows with an empty
                    ' port.
                    strSql = "Update t_b_Controller  SET  f_PORT='60000'  "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    ' Turns f_ComPort into TEXT(50). The version 15 step relies on this when it
                    ' writes 'IP' into the same column.
                    strSql = "ALTER TABLE t_b_Controller  ALTER COLUMN  f_ComPort  TEXT (50) "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    ' Parameters 25 and 26 and option 18 are called outside any Try, as in the
                    ' version 5 step.
                    updateNewParam(25, "已确认为未连接后的重试同期", "NotConnectedRetryInterval", "2", "V8")
                    updateNewParam(26, "未连接的确认次数", "NotConnectedTries", "2", "V8")


                    updateNewFunctionOption(18, "启用TCPIP--Activate TCPIP", 0, "", "V8")

                End If
                ' Nearly every statement in this step has its own Try, so the step copes with
                ' tables, columns and views that already exist: each such clash is logged and
                ' skipped.
                If dbVer <= 8 Then
                    '2006-11-27 -25 - GetRecord


                    Try
                        ' Same layout as t_b_TaskList, with its own key constraint name. One line
                        ' is joined with + instead of &; both operands are strings, so +
                        ' concatenates in the same way.
                        strSql = " CREATE TABLE t_b_GetRecord_TaskList (" _
                        & "f_Id AUTOINCREMENT NOT NULL ," _
                        & " f_DoorID int  DEFAULT 0  ," _
                        & " f_BAll int  DEFAULT 1  ," _
                        & "f_DoorControl TEXT (50) NULL ," _
                        & "f_DateControl TEXT (50) NULL ," _
                        & " f_Notes MEMO NULL ," _
                        & "f_Monday TEXT (50) DEFAULT 1 ," _
                        & "f_Tuesday TEXT (50)  DEFAULT 1 ," _
                        & "f_Wednesday TEXT (50)  DEFAULT 1 ," _
                           & " f_Thursday TEXT (50)  DEFAULT 1 ," _
                           & " f_Friday TEXT (50)  DEFAULT 1 ," _
                           & " f_Saturday TEXT (50)  DEFAULT 1 ," _
                           & "f_Sunday TEXT (50)  DEFAULT 1 ," _
+ "f_BeginHMS1 DATETIME NULL ," _
                        & " f_CustomOperation TEXT (68) NULL ," _
                        & "  CONSTRAINT PK_t_b_GetRecord_TaskList PRIMARY KEY ( f_Id)) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    '2006-11-27 -47 Patrol
                    Try
                        ' The UPDATE sets the value on every row that existed before the column
                        ' was added, instead of relying on the DEFAULT, which is written for rows
                        ' inserted later. Both statements share one Try, so if the column already
                        ' exists the UPDATE is skipped as well.
                        strSql = "ALTER TABLE t_b_Consumer  ADD COLUMN  f_PatrolEnabled  int NOT NULL DEFAULT 0"
                        ' The same add-then-update pair appears again for t_b_Reader below, and in
                        ' later steps for several t_b_Controller and t_b_door columns.
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        ' With 0 on every consumer, v_d_CardRecord4Patrol below returns no rows
                        ' until some consumer is given 1.
                        strSql = " Update t_b_Consumer "
                        strSql = strSql & " SET f_PatrolEnabled=0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try

                        ' v_d_CardRecord4Patrol keeps only card records from readers whose
                        ' f_Patrol equals 1. With the default 0, no reader passes that filter
                        ' until one is set.
                        strSql = "ALTER TABLE t_b_Reader  ADD COLUMN  f_Patrol  int  NOT NULL  DEFAULT 0"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " Update t_b_Reader "
                        strSql = strSql & " SET f_Patrol=0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try
                        ' The key is (f_RouteID, f_Sn), so each position on a route appears once.
                        ' f_RecId is an autoincrement column but not the key.
                        strSql = " CREATE TABLE t_b_Patrol_RouteDetail (" _
                              & "f_RecId AUTOINCREMENT NOT NULL ," _
                              & " f_RouteID int   ," _
                              & " f_Sn int   ," _
                              & "f_ReaderID int , " _
                              & "f_Interval int , " _
                              & "  CONSTRAINT PK_t_b_Patrol_RouteDetail PRIMARY KEY ( f_RouteID,f_Sn)) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' f_RouteName is NOT NULL and, through the index created after the table,
                        ' unique. Once the index exists, a second route with the same name is
                        ' refused.
                        strSql = " CREATE TABLE t_b_Patrol_RouteList (" _
  & "f_RouteId AUTOINCREMENT NOT NULL ," _
  & " f_RouteName  TEXT (50) NOT NULL ," _
  & " f_Description NOTE , " _
  & "  CONSTRAINT PK_t_b_Patrol_RouteList PRIMARY KEY ( f_RouteID)) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        ' Created in the same Try as the table. If the table already exists, the
                        ' index is not attempted again.
                        strSql = "    CREATE UNIQUE INDEX idxf_RouteName_1 " _
                              & "   ON t_b_Patrol_RouteList (f_RouteName)"
                        ' Fails when the index already exists or when duplicate route names are
                        ' present. Either way, the shared Catch logs the error.
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try
                        ' f_EventDesc is NOT NULL, so every insert into t_d_Patrol_Data must
                        ' supply it. v_d_Patrol_Data4Statistic groups its counts by this column.
                        strSql = " CREATE TABLE t_d_Patrol_Data (" _
  & "f_RecId AUTOINCREMENT NOT NULL ," _
  & " f_ConsumerID int   ," _
  & " f_PatrolDate  DATETIME NULL    ," _
  & " f_TaskID int   ," _
  & " f_ReaderID int   ," _
  & " f_PlanPatrolTime DATETIME NULL ," _
  & " f_RealPatrolTime DATETIME NULL ," _
  & " f_EventDesc  TEXT (50) NOT NULL ," _
  & "  CONSTRAINT PK_t_d_Patrol_Data PRIMARY KEY ( f_RecId)) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try
                        ' Holds five integer totals for a consumer between a start date and an end
                        ' date. v_d_Patrol_Statistic joins it to v_b_ConsumerIDCard for names and
                        ' groups.
                        strSql = " CREATE TABLE t_d_Patrol_Statistic (" _
  & "f_RecId AUTOINCREMENT NOT NULL ," _
  & " f_ConsumerID int   ," _
  & " f_PatrolDateStart  DATETIME NULL    ," _
  & " f_PatrolDateEnd  DATETIME NULL    ," _
  & " f_TotalLate int   ," _
  & " f_TotalEarly int   ," _
  & " f_TotalAbsence int   ," _
  & " f_TotalNormal int   ," _
  & " f_TotalRest int   ," _
  & "  CONSTRAINT PK_t_d_Patrol_Statistic PRIMARY KEY ( f_RecId)) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try
                        ' f_TaskID is the autoincrement key that t_d_Patrol_Data.f_TaskID is
                        ' joined to in v_d_Patrol_Data. f_RouteID is joined to
                        ' t_b_Patrol_RouteList in v_d_Patrol_TaskList.
                        strSql = " CREATE TABLE t_d_Patrol_TaskList (" _
  & "f_TaskID AUTOINCREMENT NOT NULL ," _
  & " f_TaskNO  TEXT (50) ," _
  & " f_ConsumerID int   ," _
  & " f_RouteID int   ," _
  & " f_StartDate  DATETIME NULL    ," _
  & " f_StartTime  DATETIME NULL  , " _
  & "  CONSTRAINT PK_t_d_Patrol_TaskList PRIMARY KEY ( f_TaskID)) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try


                    Try
                        ' A reader belongs to a door when the second character of f_ReaderNO
                        ' equals the door's f_DoorNO. For example, reader number "12" maps to door
                        ' "2". In Jet, + propagates Null, so a reader with no name gets a Null
                        ' f_ReaderFullNo.
                        strSql = "  CREATE VIEW v_b_Reader4Patrol AS " _
                        & " SELECT t_b_Door.f_DoorName, t_b_Reader.*, [t_b_Door].[f_DoorName]+ '-' + [t_b_Reader.f_ReaderName] AS f_ReaderFullNo " _
                        & " FROM t_b_Reader INNER JOIN t_b_Door ON t_b_Reader.f_ControllerID = t_b_Door.f_ControllerID " _
                        & " WHERE (((Mid([t_b_Reader].[f_ReaderNO],2,1))=[t_b_Door].[f_DoorNO])) "
                        ' If the view already exists, CREATE fails and the earlier definition
                        ' stays. It is not replaced here, unlike the views that are dropped and
                        ' recreated in later steps.
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' The patrol views read each other and are created in dependency order.
                        ' Route detail needs v_b_Reader4Patrol, route list needs route detail, and
                        ' data needs the task list and v_b_Reader4Patrol. Keep that order when
                        ' adding views.
                        strSql = "  CREATE VIEW v_b_Patrol_RouteDetail AS " _
                        & "SELECT t_b_Patrol_RouteDetail.f_Sn, t_b_Patrol_RouteDetail.f_ReaderID, t_b_Patrol_RouteDetail.f_RouteID, t_b_Patrol_RouteDetail.f_Interval, v_b_Reader4Patrol.f_ReaderFullNo AS f_ReaderName " _
                        & " FROM t_b_Patrol_RouteDetail INNER JOIN v_b_Reader4Patrol ON t_b_Patrol_RouteDetail.f_ReaderID = v_b_Reader4Patrol.f_ReaderID "
                        ' Because this is an INNER JOIN, a route detail row whose reader has no
                        ' door match in v_b_Reader4Patrol does not appear.
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' The LEFT JOIN keeps a route with no detail rows, showing Null reader,
                        ' interval and position columns. A route with three detail rows gives
                        ' three rows here.
                        strSql = "  CREATE VIEW v_b_Patrol_RouteList AS " _
                        & " SELECT t_b_Patrol_RouteList.*, v_b_Patrol_RouteDetail.f_ReaderName, v_b_Patrol_RouteDetail.f_Interval, v_b_Patrol_RouteDetail.f_ReaderID, v_b_Patrol_RouteDetail.f_Sn " _
                        & " FROM t_b_Patrol_RouteList LEFT JOIN v_b_Patrol_RouteDetail ON t_b_Patrol_RouteList.f_RouteID = v_b_Patrol_RouteDetail.f_RouteID "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    ' The WHERE tests columns from both LEFT JOINed sources, so records without a
                    ' reader or consumer match are removed, just as an inner join would. '' AS
                    ' f_Type adds an empty column, and DISTINCT folds identical rows.
                    Try
                        ' Keeps only reads on readers with f_Patrol = 1 by consumers with
                        ' f_PatrolEnabled = 1. Both columns are added earlier in this step.
                        strSql = "  CREATE VIEW v_d_CardRecord4Patrol AS " _
                        & " SELECT DISTINCT t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ConsumerID, v_b_ConsumerIDCard.f_ConsumerName, v_b_ConsumerIDCard.f_GroupName, v_b_ConsumerIDCard.f_ConsumerNO, t_d_CardRecord.f_ReaderID, '' AS f_Type " _
                           & " FROM (t_d_CardRecord LEFT JOIN t_b_Reader ON t_d_CardRecord.f_ReaderID = t_b_Reader.f_ReaderID) LEFT JOIN v_b_ConsumerIDCard ON t_d_CardRecord.f_ConsumerID = v_b_ConsumerIDCard.f_ConsumerID " _
                        & " WHERE (((t_b_Reader.f_Patrol)=1) AND ((v_b_ConsumerIDCard.f_PatrolEnabled)=1))"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try


                    Try
                        ' Tasks whose consumer is not in v_b_ConsumerIDCard are dropped by the
                        ' INNER JOIN. A task whose route is missing is kept, with Null route name
                        ' and description.
                        strSql = "  CREATE VIEW v_d_Patrol_TaskList AS " _
                            & " SELECT t_d_Patrol_TaskList.*, t_b_Patrol_RouteList.f_RouteName, t_b_Patrol_RouteList.f_Description, v_b_ConsumerIDCard.f_ConsumerName, v_b_ConsumerIDCard.f_GroupName " _
                            & " FROM v_b_ConsumerIDCard INNER JOIN (t_d_Patrol_TaskList LEFT JOIN t_b_Patrol_RouteList ON t_d_Patrol_TaskList.f_RouteID = t_b_Patrol_RouteList.f_RouteID) ON v_b_ConsumerIDCard.f_ConsumerID = t_d_Patrol_TaskList.f_ConsumerID "

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' Every join here is INNER, so a patrol row shows only when its task, its
                        ' reader-to-door match and its consumer all exist. The consumer name comes
                        ' from t_b_Consumer directly, not from the consumer view.
                        strSql = "  CREATE VIEW v_d_Patrol_Data AS " _
                                       & " SELECT t_d_Patrol_Data.*, t_b_Consumer.f_ConsumerName, v_d_Patrol_TaskList.f_RouteName, v_b_Reader4Patrol.f_ReaderFullNo AS f_ReaderName, v_d_Patrol_TaskList.f_Description " _
                                        & " FROM (v_d_Patrol_TaskList INNER JOIN (v_b_Reader4Patrol INNER JOIN t_d_Patrol_Data ON v_b_Reader4Patrol.f_ReaderID = t_d_Patrol_Data.f_ReaderID) ON v_d_Patrol_TaskList.f_TaskID = t_d_Patrol_Data.f_TaskID) INNER JOIN t_b_Consumer ON t_d_Patrol_Data.f_ConsumerID = t_b_Consumer.f_ConsumerID "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' One row per consumer and event description, with the number of patrol
                        ' records in f_times.
                        strSql = "  CREATE VIEW v_d_Patrol_Data4Statistic AS " _
                                      & "  SELECT v_d_patrol_data.f_ConsumerID, v_d_patrol_data.f_EventDesc, Count(v_d_patrol_data.f_RecID) AS f_times " _
                                      & " FROM(v_d_patrol_data) " _
                                      & " GROUP BY v_d_patrol_data.f_ConsumerID, v_d_patrol_data.f_EventDesc "
                        ' Jet ignores case in object names, so the lowercase v_d_patrol_data
                        ' refers to the view created just above. This view must therefore be
                        ' created after that one.
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' The INNER JOIN to the consumer view hides statistic rows for consumers
                        ' missing from it.
                        strSql = "  CREATE VIEW v_d_Patrol_Statistic AS " _
                                      & " SELECT t_d_Patrol_Statistic.*, v_b_ConsumerIDCard.f_ConsumerNO, v_b_ConsumerIDCard.f_ConsumerName, v_b_ConsumerIDCard.f_GroupName " _
                                      & " FROM t_d_Patrol_Statistic INNER JOIN v_b_ConsumerIDCard ON t_d_Patrol_Statistic.f_ConsumerID = v_b_ConsumerIDCard.f_ConsumerID "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    '------删除数据,有可能是网络版?!

                    Try
                        ' Each DROP has its own Try, so a table that is already gone only logs an
                        ' error.
                        strSql = " DROP TABLE  t_d_CommReceive "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try
                        strSql = " DROP TABLE  t_d_CommReceiveBackup "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        strSql = " DROP TABLE  t_d_CommSend "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' Rows below 9 are removed. Row 9 holds the schema version and is kept.
                        strSql = " DELETE FROM t_a_SystemParam WHERE [F_NO]<9 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    ' From here on names and notes come from resStr by key rather than literals,
                    ' so the text passed depends on the resources shipped with this program.
                    updateNewFunctionOption(19, resStr.GetString("strFunctionName19"), 0, "", resStr.GetString("strFunctionNote19"))
                    updateNewFunctionOption(20, resStr.GetString("strFunctionName20"), 0, "", resStr.GetString("strFunctionNote20"))
                    ' Options 21 to 23 start with value 1. The options around them start with 0.
                    updateNewFunctionOption(21, resStr.GetString("strFunctionName21"), 1, "", resStr.GetString("strFunctionNote21"))
                    updateNewFunctionOption(22, resStr.GetString("strFunctionName22"), 1, "", resStr.GetString("strFunctionNote22"))
                    updateNewFunctionOption(23, resStr.GetString("strFunctionName23"), 1, "", resStr.GetString("strFunctionNote23"))

                    ' Parameter numbers run 27, 28, 29, 31, 32; number 30 is not passed in this
                    ' step. Parameter 29 gets an empty default.
                    updateNewParam(27, resStr.GetString("strParamName27"), resStr.GetString("strParamEName27"), "30", resStr.GetString("strParamNote27"))
                    updateNewParam(28, resStr.GetString("strParamName28"), resStr.GetString("strParamEName28"), "10", resStr.GetString("strParamNote28"))
                    updateNewParam(29, resStr.GetString("strParamName29"), resStr.GetString("strParamEName29"), "", resStr.GetString("strParamNote29"))
                    updateNewParam(31, resStr.GetString("strParamName31"), resStr.GetString("strParamEName31"), "4Office", resStr.GetString("strParamNote31"))
                    updateNewParam(32, resStr.GetString("strParamName32"), resStr.GetString("strParamEName32"), "0", resStr.GetString("strParamNote32"))

                End If

                ' No block is keyed to version 10 or 12. A database at 10 skips this block and
                ' starts at "<= 11", and one at 12 starts at "<= 13".
                If dbVer <= 9 Then


                    '--RELEASE V11
                    '电梯按钮
                    Try
                        ' The three controller columns below each use the add-then-update pattern
                        ' in their own Try. If a column already exists, its UPDATE is skipped as
                        ' well.
                        strSql = "ALTER TABLE t_b_Controller  ADD COLUMN  f_MoreDoorsInterlock  int  NOT NULL  DEFAULT 0"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " Update t_b_Controller "
                        strSql = strSql & " SET f_MoreDoorsInterlock=0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    '多次无效卡报警次数
                    Try
                        strSql = "ALTER TABLE t_b_Controller  ADD COLUMN  f_InvalidCardWarn  int  NOT NULL  DEFAULT 0"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " Update t_b_Controller "
                        strSql = strSql & " SET f_InvalidCardWarn=0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        strSql = "ALTER TABLE t_b_Controller  ADD COLUMN  f_DayNoPassword  int  NOT NULL  DEFAULT 0"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " Update t_b_Controller "
                        strSql = strSql & " SET f_DayNoPassword=0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    updateNewFunctionOption(24, resStr.GetString("strFunctionName24"), 0, "", resStr.GetString("strFunctionNote24"))

                    updateNewFunctionOption(25, resStr.GetString("strFunctionName25"), 0, "", resStr.GetString("strFunctionNote25"))
                    ' The default for parameter 34 is exactly the text that the second "<= 28"
                    ' block tests for before it rewrites the value.
                    updateNewParam(33, resStr.GetString("strParamName33"), resStr.GetString("strParamEName33"), "8:00:00", resStr.GetString("strParamNote33"))
                    updateNewParam(34, resStr.GetString("strParamName34"), resStr.GetString("strParamEName34"), "18:00:00", resStr.GetString("strParamNote34"))
                    ' Until the version 31 step copies the value into the notes, this empty
                    ' default leaves the notes that the backup reads with no second folder, so no
                    ' second copy is attempted.
                    updateNewParam(35, resStr.GetString("strParamName35"), resStr.GetString("strParamEName35"), "", resStr.GetString("strParamNote35"))

                End If

                If dbVer <= 11 Then
                    '2011-3-13 补充更多的人员信息
                    Try
                        ' All columns are added inside one Try. If one of them already exists,
                        ' every name after it in the list is skipped too.
                        Dim fieldNames() As String = _
                               {" f_WorkNo" _
                               , " f_Title" _
                               , " f_Culture" _
                               , " f_Hometown" _
                               , " f_Birthday" _
                               , " f_Marriage" _
                               , " f_JoinDate" _
                               , " f_LeaveDate" _
                               , " f_CertificateType" _
                               , " f_CertificateID" _
                               , " f_SocialInsuranceNo" _
                               , " f_Addr" _
                               , " f_Postcode" _
                               , " f_Sex" _
                               , " f_Nationality" _
                               , " f_Religion" _
                               , " f_EnglishName" _
                               , " f_Mobile" _
                               , " f_HomePhone" _
                               , " f_Telephone" _
                               , " f_Email" _
                               , " f_Political" _
                               , " f_CorporationName" _
                               , " f_TechGrade" _
                               , Nothing}
                        ' The trailing Nothing entry is skipped because Nothing compares equal to
                        ' "" in Visual Basic. The leading space in each name is only padding
                        ' inside the SQL text.
                        For i = 0 To fieldNames.Length - 1
                            ' For example, i = 0 builds the ADD COLUMN for f_WorkNo. i = 24 is the
                            ' Nothing entry, and nothing is built for it.
                            If fieldNames(i) <> "" Then
                                ' All 24 columns are nullable TEXT(50), including f_Birthday and
                                ' f_JoinDate, which are text columns like the rest.
                                strSql = "ALTER TABLE t_b_Consumer  ADD COLUMN  " & fieldNames(i) & " TEXT (50) NULL "
                                cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                                cmdSql.ExecuteNonQuery()
                            End If
                        Next


                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    updateNewParam(36, resStr.GetString("strParamName36"), resStr.GetString("strParamEName36"), "", resStr.GetString("strParamNote36"))
                    updateNewParam(37, resStr.GetString("strParamName37"), resStr.GetString("strParamEName37"), "", resStr.GetString("strParamNote37"))
                    updateNewFunctionOption(26, resStr.GetString("strFunctionName26"), 0, "", resStr.GetString("strFunctionNote26"))



                    ' Only the call for parameter 38 is wrapped in a Try, so a failure there is
                    ' logged and the step goes on. The three calls above it are not caught at this
                    ' level.
                    Try
                        updateNewParam(38, resStr.GetString("strParamName38"), resStr.GetString("strParamEName38"), "V13", resStr.GetString("strParamNote38"))
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                End If

                '-----Release V 13
                '排班系统
                If dbVer <= 13 Then
                    Try
                        ' Here the ADD and the UPDATE are in separate Trys, so f_bShift is reset
                        ' to 0 on every consumer even when the column already existed.
                        strSql = "ALTER TABLE t_b_Consumer  ADD COLUMN f_bShift INT  NOT NULL DEFAULT 0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        strSql = "UPDATE t_b_Consumer  SET f_bShift = 0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' f_ShiftID is a plain INT with no primary key or autoincrement, so the
                        ' ids are supplied by whoever inserts rows.
                        strSql = " CREATE TABLE t_b_ShiftSet ("
                        strSql = strSql & "f_ShiftID INT NOT NULL  "
                        strSql = strSql & " , f_ShiftName  TEXT (50) "
                        strSql = strSql & " , f_ReadTimes INT   DEFAULT 2"
                        strSql = strSql & " , f_OnDuty1  DATETIME NULL   "
                        strSql = strSql & " , f_OffDuty1  DATETIME NULL  "
                        strSql = strSql & " , f_OnDuty2  DATETIME NULL   "
                        strSql = strSql & " , f_OffDuty2  DATETIME NULL  "
                        strSql = strSql & " , f_OnDuty3  DATETIME NULL   "
                        strSql = strSql & " , f_OffDuty3  DATETIME NULL  "
                        strSql = strSql & " , f_OnDuty4  DATETIME NULL   "
                        strSql = strSql & " , f_OffDuty4  DATETIME NULL  "
                        strSql = strSql & " , f_bOvertimeShift INT   DEFAULT 0"
                        strSql = strSql & " , f_Notes MEMO NULL "
                        strSql = strSql & " ) "

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' f_ConsumerID is LONG, the Jet long-integer type. No key constraint is
                        ' declared on this table; f_RecID is only autoincrement.
                        strSql = " CREATE TABLE t_d_ShiftData ("
                        strSql = strSql & "f_RecID AUTOINCREMENT NOT NULL  "
                        strSql = strSql & " , f_ConsumerID LONG  NULL  "
                        strSql = strSql & " , f_DateYM TEXT(10)  NULL  "
                        ' One column per day of the month, zero-padded: i = 7 gives f_ShiftID_07.
                        ' Each row covers the month named in f_DateYM. Unassigned days default to
                        ' -1.
                        For i = 1 To 31
                            ' The loop makes 31 columns, f_ShiftID_01 through f_ShiftID_31,
                            ' whatever the length of the month.
                            strSql = strSql & " , f_ShiftID_" & i.ToString.PadLeft(2, "0"c) & "  INT   DEFAULT -1  "
                        Next
                        ' The log date is filled by Jet with the time of insert.
                        strSql = strSql & " , f_LogDate  DATETIME  DEFAULT  Now()   "
                        strSql = strSql & " , f_Notes MEMO NULL "
                        strSql = strSql & " )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try
                        ' Like t_d_ShiftData, this table declares no key constraint. f_TimeSeg and
                        ' f_Duration default to 0.
                        strSql = " CREATE TABLE t_d_Shift_Work_Schedule ("
                        strSql = strSql & "f_RecID AUTOINCREMENT NOT NULL   "
                        strSql = strSql & " , f_ConsumerID LONG  NULL  "
                        strSql = strSql & " , f_ShiftDate DATETIME  NULL    "
                        strSql = strSql & " , f_ShiftID  INT NULL  "
                        strSql = strSql & " , f_ReadTimes  INT NULL  "
                        strSql = strSql & " , f_PlanTime DATETIME  NULL  "
                        strSql = strSql & " , f_TimeSeg INT Default 0 "
                        strSql = strSql & " , f_WorkTime DATETIME  NULL  "
                        strSql = strSql & " , f_AttDesc  TEXT(20) NULL "
                        strSql = strSql & " , f_CardRecordDesc  TEXT(20) NULL "
                        strSql = strSql & " , f_Duration INT Default 0 "
                        strSql = strSql & " , f_bOvertimeShift INT Default 0 "
                        strSql = strSql & " )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    '考勤报表
                    Try
                        ' f_ShiftID defaults to -1 here, the same default as the day columns of
                        ' t_d_ShiftData.
                        strSql = " CREATE TABLE t_d_shift_AttReport ("
                        strSql = strSql & "f_RecID AUTOINCREMENT NOT NULL   "
                        strSql = strSql & " , f_ConsumerID LONG  NULL  "
                        strSql = strSql & " , f_ShiftDate DATETIME  NULL "
                        strSql = strSql & " , f_ShiftID  INT Default -1 "
                        strSql = strSql & " , f_ReadTimes INT  Default 0   "

                        ' Six columns per time slot, 24 in all, for example f_OnDuty1,
                        ' f_OnDuty1AttDesc and f_OnDuty1CardRecordDesc. v_d_Shift_AttReport refers
                        ' to these exact names.
                        For i = 1 To 4
                            ' i is joined straight into the names, so i = 2 gives f_OnDuty2,
                            ' f_OnDuty2AttDesc and f_OnDuty2CardRecordDesc, plus the three
                            ' matching f_OffDuty2 columns.
                            strSql = strSql & " ,f_OnDuty" & i & "  DATETIME NULL   "
                            strSql = strSql & " ,f_OnDuty" & i & "AttDesc   TEXT(50) NULL     "
                            strSql = strSql & " ,f_OnDuty" & i & "CardRecordDesc   TEXT(50) NULL     "

                            strSql = strSql & " ,f_OffDuty" & i & "  DATETIME NULL   "
                            strSql = strSql & " ,f_OffDuty" & i & "AttDesc   TEXT(50) NULL     "
                            strSql = strSql & " ,f_OffDuty" & i & "CardRecordDesc   TEXT(50) NULL     "

                        Next


                        ' Numeric(10,0) stores whole numbers only. Numeric(10,1) keeps one decimal
                        ' place, so a value such as 2.5 fits.
                        strSql = strSql & " , f_LateMinutes Numeric(10,0) Default 0  "
                        strSql = strSql & " , f_LeaveEarlyMinutes Numeric(10,0) Default 0  "
                        strSql = strSql & " , f_OvertimeHours Numeric(10,1) Default 0  "
                        strSql = strSql & " , f_AbsenceDays Numeric(10,1) Default 0  "
                        strSql = strSql & " , f_NotReadCardCount INT Default 0  "
                        strSql = strSql & " , f_bOvertimeShift INT Default 0  "


                        strSql = strSql & " ) "

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    '考勤统计
                    Try
                        ' Holds totals between a start date and an end date.
                        ' v_d_Shift_AttStatistic below joins it to the consumer view.
                        strSql = " CREATE TABLE t_d_shift_AttStatistic ("
                        strSql = strSql & "f_RecID AUTOINCREMENT NOT NULL   "
                        strSql = strSql & " , f_ConsumerID LONG  NULL  "
                        strSql = strSql & " , f_AttDateStart DATETIME  NULL "
                        strSql = strSql & " , f_AttDateEnd   DATETIME  NULL "
                        strSql = strSql & " , f_DayShouldWork  INT Default 0  "
                        strSql = strSql & " , f_LateMinutes Numeric(10,0) Default 0  "
                        strSql = strSql & " , f_LateCount INT Default 0  "
                        strSql = strSql & " , f_LeaveEarlyMinutes Numeric(10,0) Default 0  "
                        strSql = strSql & " , f_LeaveEarlyCount INT Default 0  "
                        strSql = strSql & " , f_OvertimeHours Numeric(10,1) Default 0  "
                        strSql = strSql & " , f_AbsenceDays Numeric(10,1) Default 0  "
                        strSql = strSql & " , f_NotReadCardCount INT Default 0  "
                        strSql = strSql & " , f_ManualReadTimesCount INT Default 0  "
                        ' f_SpecialType1 to f_SpecialType32, without zero padding, unlike the day
                        ' columns of t_d_ShiftData.
                        For i = 1 To 32
                            strSql = strSql & " , f_SpecialType" & i.ToString & "   TEXT(50) NULL   "
                        Next

                        strSql = strSql & " )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' Defaults to 3. The separate UPDATE below sets 3 on rows that existed
                        ' before.
                        strSql = "ALTER TABLE t_b_Reader  ADD COLUMN f_DutyOnOff INT  NOT NULL DEFAULT 3 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' Writes 3 on every reader row, including rows the default has already set
                        ' to 3.
                        strSql = "UPDATE t_b_Reader  SET f_DutyOnOff = 3 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try
                        ' t_d_ManualCardRecord gets the same column, default and reset as
                        ' t_b_Reader, also in two separate Trys.
                        strSql = "ALTER TABLE t_d_ManualCardRecord  ADD COLUMN f_DutyOnOff INT  NOT NULL DEFAULT 3 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        strSql = "UPDATE t_d_ManualCardRecord  SET f_DutyOnOff = 3 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try
                        ' RIGHT JOIN keeps shift rows whose consumer is missing from
                        ' v_b_ConsumerIDCard, with Null names.
                        strSql = "  CREATE VIEW v_d_shiftdata AS " _
                        & " SELECT t_d_ShiftData.*, v_b_ConsumerIDCard.f_GroupName, v_b_ConsumerIDCard.f_ConsumerName, v_b_ConsumerIDCard.f_ConsumerNO, v_b_ConsumerIDCard.f_WorkNo " _
                        & " FROM v_b_ConsumerIDCard RIGHT JOIN t_d_ShiftData ON v_b_ConsumerIDCard.f_ConsumerID = t_d_ShiftData.f_ConsumerID "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    '报表
                    Try
                        ' Jet's & treats Null as empty, so each f_DescN shows whichever part is
                        ' present. Odd numbers are on-duty slots and even numbers off-duty slots;
                        ' for example f_Desc3 is slot OnDuty2. In Jet's Format, 'hh:nn:ss' means
                        ' hours, minutes and seconds. Null times become '' through
                        ' IIf(IsDate(...)).
                        strSql = "  CREATE VIEW v_d_Shift_AttReport AS " _
                            & " SELECT t_d_Shift_AttReport.*, v_b_ConsumerIDCard.f_GroupName, v_b_ConsumerIDCard.f_ConsumerName, v_b_ConsumerIDCard.f_ConsumerNO, v_b_ConsumerIDCard.f_WorkNo  " _
                            & ", t_d_Shift_AttReport.[f_OnDuty1AttDesc] & t_d_Shift_AttReport.[f_OnDuty1CardRecordDesc] AS f_Desc1 " _
                            & ", t_d_Shift_AttReport.[f_OffDuty1AttDesc] &  t_d_Shift_AttReport.[f_OffDuty1CardRecordDesc] AS f_Desc2 " _
                            & ", t_d_Shift_AttReport.[f_OnDuty2AttDesc] &  t_d_Shift_AttReport.[f_OnDuty2CardRecordDesc] AS f_Desc3 " _
                            & ", t_d_Shift_AttReport.[f_OffDuty2AttDesc] &  t_d_Shift_AttReport.[f_OffDuty2CardRecordDesc] AS f_Desc4 " _
                            & ", t_d_Shift_AttReport.[f_OnDuty3AttDesc] &  t_d_Shift_AttReport.[f_OnDuty3CardRecordDesc] AS f_Desc5 " _
                            & ", t_d_Shift_AttReport.[f_OffDuty3AttDesc] &  t_d_Shift_AttReport.[f_OffDuty3CardRecordDesc] AS f_Desc6 " _
                            & ", t_d_Shift_AttReport.[f_OnDuty4AttDesc] &  t_d_Shift_AttReport.[f_OnDuty4CardRecordDesc] AS f_Desc7 " _
                            & ", t_d_Shift_AttReport.[f_OffDuty4AttDesc] &  t_d_Shift_AttReport.[f_OffDuty4CardRecordDesc] AS f_Desc8 " _
                            & ", IIf(IsDate(f_ShiftDate),Format(f_ShiftDate,'yyyy-MM-dd'),'') AS f_ShiftDateShort " _
                            & ", IIf(IsDate(f_OnDuty1),Format(f_OnDuty1,'hh:nn:ss'),'') AS f_OnDuty1Short " _
                            & ", IIf(IsDate(f_OffDuty1),Format(f_OffDuty1,'hh:nn:ss'),'') AS f_OffDuty1Short " _
                            & ", IIf(IsDate(f_OnDuty2),Format(f_OnDuty2,'hh:nn:ss'),'') AS f_OnDuty2Short " _
                            & ", IIf(IsDate(f_OffDuty2),Format(f_OffDuty2,'hh:nn:ss'),'') AS f_OffDuty2Short " _
                            & ", IIf(IsDate(f_OnDuty3),Format(f_OnDuty3,'hh:nn:ss'),'') AS f_OnDuty3Short " _
                            & ", IIf(IsDate(f_OffDuty3),Format(f_OffDuty3,'hh:nn:ss'),'') AS f_OffDuty3Short " _
                            & ", IIf(IsDate(f_OnDuty4),Format(f_OnDuty4,'hh:nn:ss'),'') AS f_OnDuty4Short " _
                            & ", IIf(IsDate(f_OffDuty4),Format(f_OffDuty4,'hh:nn:ss'),'') AS f_OffDuty4Short " _
                            & " FROM v_b_ConsumerIDCard RIGHT JOIN t_d_Shift_AttReport ON v_b_ConsumerIDCard.f_ConsumerID = t_d_Shift_AttReport.f_ConsumerID "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        ' On SQL Server this view is redefined in the version 28 step, after
                        ' f_DayRealWork has been added to the table.
                        strSql = "  CREATE VIEW v_d_Shift_AttStatistic AS " _
                          & " SELECT t_d_Shift_AttStatistic.*, v_b_ConsumerIDCard.f_GroupName, v_b_ConsumerIDCard.f_ConsumerName, v_b_ConsumerIDCard.f_ConsumerNO, v_b_ConsumerIDCard.f_WorkNo  " _
                         & " FROM v_b_ConsumerIDCard RIGHT JOIN t_d_Shift_AttStatistic ON v_b_ConsumerIDCard.f_ConsumerID = t_d_Shift_AttStatistic.f_ConsumerID "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try


                    '考勤参数设置
                    Try
                        ' The table and its default rows share one Try. If the table already
                        ' exists, CREATE fails and the rows are not inserted a second time.
                        strSql = " CREATE TABLE t_a_Shift_Attendence ("
                        ' f_NO is a plain LONG with no key. The insert loop below numbers the rows
                        ' from 1 to 22.
                        strSql = strSql & "f_NO LONG NOT NULL   "
                        strSql = strSql & " , f_EName TEXT(50) NULL     "
                        strSql = strSql & " , f_Value TEXT(50) NULL     "
                        strSql = strSql & " , f_Notes MEMO NULL "
                        strSql = strSql & " ) "

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        ' There are 22 names. The value and note arrays below must line up with
                        ' them entry for entry, because one index reads all three arrays.
                        Dim strENames() As String = _
                        {"LateTimeout" _
                        , "LateAbsenceTimeout" _
                         , "LateAbsenceDay" _
                        , "LeaveTimeout" _
                        , "LeaveAbsenceTimeout" _
                        , "LeaveAbsenceDay" _
                        , "OvertimeTimeout" _
                        , "OnDuty0" _
                        , "OffDuty0" _
                        , "OnDuty1" _
                        , "OffDuty1" _
                        , "OnDuty2" _
                        , "OffDuty2" _
                        , "EveryDayReadCardTimes" _
                        , "LogCreateReport" _
                        , "twoReadMintime" _
                        , "AheadMinutesOnDutyFirst" _
                        , "AheadMinutes" _
                        , "DelayMinutes" _
                        , "OvertimeMinutes" _
                        , "tBTowNotReadAsAbsence" _
                        , "minShifDiffByMinute"}

                        ' f_Value is TEXT(50), so "0.5" and the date-time strings are stored as
                        ' written. Entry 15 is an empty string.
                        Dim strValue() As String = _
                        {"5" _
                        , "120" _
                        , "0.5" _
                        , "5" _
                        , "120" _
                        , "0.5" _
                        , "60" _
                        , "2004-07-18 08:30:00" _
                        , "2004-07-18 17:30:00" _
                        , "2004-07-18 08:30:00" _
                        , "2004-07-18 12:00:00" _
                        , "2004-07-18 13:30:00" _
                        , "2004-07-18 17:30:00" _
                        , "2" _
                        , "" _
                        , "60" _
                        , "60" _
                        , "60" _
                        , "60" _
                        , "360" _
                        , "0" _
                         , "5"}
                        Dim strENotes() As String = _
                        {"V13-OK 迟到多少分钟以内不算迟到 单位是分钟 缺省是5分钟" _
                        , "V13-UNUSED 迟到多少分钟作旷工 单位是分钟 缺省是120分钟" _
                        , "V13XX 迟到作旷工的天数 单位是天, 缺省是半天" _
                        , "V13 提前多少分钟离开不算迟到 单位是分钟 缺省是5分钟" _
                        , "V13-UNUSED 迟到多少分钟作旷工 单位是分钟 缺省是120分钟" _
                        , "V13XX 迟到作旷工的天数 单位是天, 缺省是半天[只有0,0.5,1] 0天，半天，1天" _
                        , "V13 下午下班多少分钟后打卡算加班 单位是分钟 缺省是60分钟" _
                        , "V13XX 两次刷卡上班时间0 上班时间0 缺省是8:30:00==只取用时间部分, 而日期只是为了整个操作方便" _
                        , "V13XX 两次刷卡下班时间0 下班时间0 缺省是17:30:00" _
                        , "V13XX 四次刷卡上班时间1 上班时间1 缺省是08:30:00" _
                        , "V13XX 四次刷卡下班时间1 下班时间1 缺省是12:00:00" _
                        , "V13XX 四次刷卡上班时间2 上班时间2 缺省是13:30:00" _
                        , "V13XX 四次刷卡下班时间2 下班时间2 缺省是17:30:00" _
                        , "V13XX 每天刷卡次数 缺省是2次，采用两次刷卡上班时间,采用Duty0设置。另一个是四次，采用Duty1,Duty2设置" _
                        , "" _
                        , "V13-OK 两次刷卡最小间隔 缺省是60秒" _
                        , "V13-OK 17最早上班可提早的分钟, 缺省60分钟" _
                        , "V13-OK 18普通可提早的分钟, 缺省60分钟" _
                        , "V13-OK 19可推迟的分钟, 缺省60分钟" _
                        , "V13-OK 20可加班的最大时间长度[分钟], 缺省360分钟[相当于6小时]" _
                         , "V13-UNUSED 21上下班两次都未读卡则作为旷工, 时间以计划时间差为准, 缺省是0, 否则设为1" _
                        , "V13-UNUSED 22最小的班次点的时间间隔, 缺省是5分钟"}

                        ' f_NO runs from 1 while the arrays are read at i - 1. For example, f_NO
                        ' 16 is "twoReadMintime" with value "60". The three arrays must keep the
                        ' same length and order; a shorter value or note array stops the remaining
                        ' inserts.
                        For i = 1 To strENames.Length

                            ' For example, i = 1 inserts f_NO 1 with "LateTimeout", "5" and the
                            ' first note, and i = 22 inserts "minShifDiffByMinute" with "5".
                            strSql = " INSERT INTO t_a_Shift_Attendence(f_NO, f_EName, f_Value, f_Notes) "
                            ' i goes into the f_NO position as an unquoted number.
                            strSql = strSql & " Values ( " & i
                            strSql = strSql & ", " & PrepareStr(strENames(i - 1), False, "")
                            strSql = strSql & ", " & PrepareStr(strValue(i - 1), False, "")
                            strSql = strSql & ", " & PrepareStr(strENotes(i - 1), False, "")
                            strSql = strSql & ") "

                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()
                        Next
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    '不同日期内的统计数据有不同的数据
                    Try
                        ' These three columns go to t_d_AttStatistic, a different table from
                        ' t_d_shift_AttStatistic created above.
                        strSql = "ALTER TABLE t_d_AttStatistic  ADD COLUMN f_LateMinutes Numeric(10,0)  NOT NULL DEFAULT 0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        strSql = "ALTER TABLE t_d_AttStatistic  ADD COLUMN f_LeaveEarlyMinutes Numeric(10,0)  NOT NULL DEFAULT 0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    Try
                        strSql = "ALTER TABLE t_d_AttStatistic  ADD COLUMN f_ManualReadTimesCount INT  NOT NULL DEFAULT 0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    updateNewFunctionOption(27, resStr.GetString("strFunctionName27"), 0, "", resStr.GetString("strFunctionNote27"))


                ' These procedures are recreated inside the version 13 step. Only databases at 11
                ' or later already have them and need a DROP first. A failed DROP is logged, and
                ' the CREATE is still attempted.
                Try
                    ' Below version 11 the DROP is not attempted and CREATE runs directly.
                    ' Versions 14 and later never reach this block.
                    If dbVer >= 11 Then

                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecordByTime "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If


                    ' Jet stores CREATE PROCEDURE as a saved query. The version 21 step drops and
                    ' recreates this one so that it reads f_WarnType from its own column.
                    strSql = "   CREATE PROCEDURE sp_wg_GetCardRecordByTime "
                    strSql = strSql & " ( @startDateTime TEXT(255), @endDateTime TEXT(255)) "
                    strSql = strSql & "  AS "
                    strSql = strSql & "   SELECT DISTINCT Mid$(t_d_CardRecord.f_note,17,2) AS f_WarnType, t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID"
                    strSql = strSql & "   FROM(t_d_CardRecord) "
                    ' An empty or non-date bound leaves that side open, because IIf yields 1
                    ' (true) there. A start of '' with a valid end returns every record up to the
                    ' end. f_WarnType here is cut from characters 17 and 18 of f_note.
                    strSql = strSql & "   WHERE(IIf(IsDate(startDateTime), [f_ReadDate] >= CDate(startDateTime), 1) And IIf(IsDate(endDateTime), [f_ReadDate] <= CDate(endDateTime), 1))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                Try
                    If dbVer >= 11 Then

                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetQueryGroupUser "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If


                    ' Returns the v_b_ConsumerIDCard rows that pass both filters. The card-record
                    ' procedures below join to it on f_ConsumerID.
                    strSql = "   CREATE PROCEDURE sp_wg_GetQueryGroupUser "
                    strSql = strSql & " ( @groupName TEXT(255), @userId TEXT(255))"
                    strSql = strSql & "  AS "
                    strSql = strSql & "   SELECT  v_b_ConsumerIDCard.f_ConsumerID,v_b_ConsumerIDCard.f_ConsumerNO, v_b_ConsumerIDCard.f_WorkNo, v_b_ConsumerIDCard.f_ConsumerName, v_b_ConsumerIDCard.f_AttendEnabled, v_b_ConsumerIDCard.f_GroupName"
                    strSql = strSql & "   FROM v_b_ConsumerIDCard "
                    ' '000' means all groups. Otherwise the group itself matches, plus names that
                    ' continue with a backslash, since '%' is the LIKE wildcard under the Jet OLE
                    ' DB provider. For example, 'Sales' matches 'Sales' and 'Sales\East' but not
                    ' 'SalesX'.
                    strSql = strSql & "   WHERE iif(groupName='000',1>0,((f_GroupName = groupName ) OR (f_GroupName like (groupName & '\%'))))"
                    ' '000' means all consumers. The '0' prefix lets an empty userId convert to 0
                    ' instead of failing in Clng; for example, '15' becomes '015', which is 15.
                    strSql = strSql & "     and iif(userId='000',1>0,v_b_ConsumerIDCard.f_ConsumerID = Clng('0'+userID))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()


                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    If dbVer >= 11 Then

                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecordByGroupUser "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()
                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If


                    ' Reads the two saved procedures above as if they were tables, so they must
                    ' exist before this is created. INNER JOIN drops card records whose consumer
                    ' fails the group or user filter.
                    strSql = "   Create PROCEDURE sp_wg_GetCardRecordByGroupUser "
                    ' Declares no parameters of its own.
                    strSql = strSql & "  AS "
                    strSql = strSql & "   SELECT sp_wg_GetCardRecordByTime.*, v_b_Reader.f_ControllerID, v_b_Reader.f_ReaderNO, v_b_Reader.f_ReaderName, v_b_Reader.f_Attend, sp_wg_GetQueryGroupUser.f_ConsumerNO, sp_wg_GetQueryGroupUser.f_WorkNo, sp_wg_GetQueryGroupUser.f_ConsumerName, sp_wg_GetQueryGroupUser.f_AttendEnabled, sp_wg_GetQueryGroupUser.f_GroupName"
                    strSql = strSql & "   FROM (v_b_Reader RIGHT JOIN sp_wg_GetCardRecordByTime ON v_b_Reader.f_ReaderID = sp_wg_GetCardRecordByTime.f_ReaderID) INNER JOIN sp_wg_GetQueryGroupUser ON sp_wg_GetCardRecordByTime.f_ConsumerID = sp_wg_GetQueryGroupUser.f_ConsumerID "
                    ' Sorted by ascending record id. The RecID variants added in the version 15
                    ' step sort the other way.
                    strSql = strSql & "   ORDER BY sp_wg_GetCardRecordByTime.f_CardRecordID  "

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Try
                    If dbVer >= 11 Then

                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecordWithGroupUser "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If


                    ' Same as the ByGroupUser procedure but with LEFT JOIN, so records outside the
                    ' group or user filter stay, with Null consumer fields.
                    strSql = "   Create  PROCEDURE sp_wg_GetCardRecordWithGroupUser "
                    strSql = strSql & "  AS "
                    strSql = strSql & "   SELECT sp_wg_GetCardRecordByTime.*, v_b_Reader.f_ControllerID, v_b_Reader.f_ReaderNO, v_b_Reader.f_ReaderName, v_b_Reader.f_Attend, sp_wg_GetQueryGroupUser.f_ConsumerNO, sp_wg_GetQueryGroupUser.f_WorkNo,  sp_wg_GetQueryGroupUser.f_ConsumerName, sp_wg_GetQueryGroupUser.f_AttendEnabled, sp_wg_GetQueryGroupUser.f_GroupName"
                    strSql = strSql & "   FROM (v_b_Reader RIGHT JOIN sp_wg_GetCardRecordByTime ON v_b_Reader.f_ReaderID = sp_wg_GetCardRecordByTime.f_ReaderID) LEFT JOIN sp_wg_GetQueryGroupUser ON sp_wg_GetCardRecordByTime.f_ConsumerID = sp_wg_GetQueryGroupUser.f_ConsumerID "
                    strSql = strSql & "   ORDER BY sp_wg_GetCardRecordByTime.f_CardRecordID  "

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    If dbVer >= 11 Then

                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecord4Attendence "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If
                    strSql = "   CREATE PROCEDURE sp_wg_GetCardRecord4Attendence "
                    strSql = strSql & "  AS "
                    ' Attendance form: DISTINCT over read date, f_Character and consumer, with an
                    ' empty f_Type column. It has the same shape as v_d_CardRecord4Patrol, but
                    ' filters on the attendance flags.
                    strSql = strSql & "   SELECT DISTINCT sp_wg_GetCardRecordByTime.f_ReadDate, sp_wg_GetCardRecordByTime.f_Character, sp_wg_GetCardRecordByTime.f_ConsumerID, "
                    strSql = strSql & "   sp_wg_GetQueryGroupUser.f_ConsumerName, sp_wg_GetQueryGroupUser.f_GroupName, sp_wg_GetQueryGroupUser.f_ConsumerNO, '' AS f_Type"
                    strSql = strSql & "   FROM (sp_wg_GetCardRecordByTime LEFT JOIN t_b_Reader ON sp_wg_GetCardRecordByTime.f_ReaderID = t_b_Reader.f_ReaderID) LEFT JOIN sp_wg_GetQueryGroupUser ON sp_wg_GetCardRecordByTime.f_ConsumerID = sp_wg_GetQueryGroupUser.f_ConsumerID"
                    ' The WHERE tests columns from the LEFT JOINed tables, so records with no
                    ' reader or consumer match are removed as with an inner join.
                    strSql = strSql & "   WHERE (((t_b_Reader.f_Attend)=1) AND ((sp_wg_GetQueryGroupUser.f_AttendEnabled)=1))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Try
                    If dbVer >= 11 Then
                        Try
                            strSql = "  DROP PROCEDURE  sp_wg_GetCardRecordByGroupUserTop60 "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If

                    ' TOP 60 with an ascending ORDER BY returns the lowest 60 record ids. In Jet,
                    ' ties on the last id can add rows.
                    strSql = "   Create PROCEDURE sp_wg_GetCardRecordByGroupUserTop60 "
                    strSql = strSql & "  AS "
                    strSql = strSql & "   SELECT TOP 60 sp_wg_GetCardRecordByTime.*, v_b_Reader.f_ControllerID, v_b_Reader.f_ReaderNO, v_b_Reader.f_ReaderName, v_b_Reader.f_Attend, sp_wg_GetQueryGroupUser.f_ConsumerNO,sp_wg_GetQueryGroupUser.f_WorkNo,  sp_wg_GetQueryGroupUser.f_ConsumerName, sp_wg_GetQueryGroupUser.f_AttendEnabled, sp_wg_GetQueryGroupUser.f_GroupName"
                    strSql = strSql & "   FROM (v_b_Reader RIGHT JOIN sp_wg_GetCardRecordByTime ON v_b_Reader.f_ReaderID = sp_wg_GetCardRecordByTime.f_ReaderID) INNER JOIN sp_wg_GetQueryGroupUser ON sp_wg_GetCardRecordByTime.f_ConsumerID = sp_wg_GetQueryGroupUser.f_ConsumerID "
                    strSql = strSql & "   ORDER BY sp_wg_GetCardRecordByTime.f_CardRecordID  "

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try

                    If dbVer >= 11 Then
                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecordWithGroupUserTop60  "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If
                    strSql = "   Create  PROCEDURE sp_wg_GetCardRecordWithGroupUserTop60 "
                    strSql = strSql & "  AS "
                    ' Same TOP 60 selection as the procedure above, but the LEFT JOIN on the
                    ' consumer side keeps records outside the group or user filter.
                    strSql = strSql & "   SELECT TOP 60 sp_wg_GetCardRecordByTime.*, v_b_Reader.f_ControllerID, v_b_Reader.f_ReaderNO, v_b_Reader.f_ReaderName, v_b_Reader.f_Attend, sp_wg_GetQueryGroupUser.f_ConsumerNO,sp_wg_GetQueryGroupUser.f_WorkNo,  sp_wg_GetQueryGroupUser.f_ConsumerName, sp_wg_GetQueryGroupUser.f_AttendEnabled, sp_wg_GetQueryGroupUser.f_GroupName"
                    strSql = strSql & "   FROM (v_b_Reader RIGHT JOIN sp_wg_GetCardRecordByTime ON v_b_Reader.f_ReaderID = sp_wg_GetCardRecordByTime.f_ReaderID) LEFT JOIN sp_wg_GetQueryGroupUser ON sp_wg_GetCardRecordByTime.f_ConsumerID = sp_wg_GetQueryGroupUser.f_ConsumerID "
                    strSql = strSql & "   ORDER BY sp_wg_GetCardRecordByTime.f_CardRecordID  "

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try

                    Try
                        ' The view is dropped and recreated unconditionally. A missing view only
                        ' logs the DROP error.
                        strSql = "  DROP VIEW  v_d_ManualCardRecord4Display  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    ' f_Type here is a fixed non-empty text, where the card-record views use an
                    ' empty string. DISTINCT folds identical rows. If this CREATE fails, the Catch
                    ' of the surrounding Try logs it.
                    strSql = "  CREATE VIEW v_d_ManualCardRecord4Display AS " _
                    & " SELECT DISTINCT t_d_ManualCardRecord.f_ManualCardRecordID, t_d_ManualCardRecord.f_ReadDate, t_d_ManualCardRecord.f_Character, t_d_ManualCardRecord.f_ConsumerID,  v_b_ConsumerIDCard.f_WorkNo, v_b_ConsumerIDCard.f_ConsumerName, v_b_ConsumerIDCard.f_GroupName, v_b_ConsumerIDCard.f_ConsumerNO, '签到' AS f_Type, t_d_ManualCardRecord.f_Note " _
                    & "FROM t_d_ManualCardRecord LEFT JOIN v_b_ConsumerIDCard ON t_d_ManualCardRecord.f_ConsumerID = v_b_ConsumerIDCard.f_ConsumerID "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                End If

            ' Renames existing options and adds new ones. From here on every block uses "<= N", so
            ' a database at exactly 14 runs this one.
            If dbVer <= 14 Then
                '参数修改, 功能名称可能也要修改!
                Try
                    ' Renames existing options 16 and 9 from the current resource text. Only
                    ' f_Name changes.
                    strSql = " update  t_s_FunctionOption "
                    ' f_Name takes the resource text through PrepareStr, while the option numbers
                    ' 16 and 9 are joined into the WHERE as plain numbers.
                    strSql = strSql & " set f_Name= " & PrepareStr(resStr.GetString("strFunctionName16"), False, "")
                    strSql = strSql & " WHERE f_no= " & 16
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Try
                    strSql = " update  t_s_FunctionOption "
                    strSql = strSql & " set f_Name= " & PrepareStr(resStr.GetString("strFunctionName9"), False, "")
                    strSql = strSql & " WHERE f_no= " & 9
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                ' i is reused as an option or parameter number, and the resource key is built from
                ' it. For example, i = 28 reads "strFunctionName28" and "strFunctionNote28", so
                ' those keys must exist in the resources.
                i = 28
                ' Options 28 to 31 are each called in turn with 0 and an empty fourth argument.
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))
                i = 29
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))
                i = 30
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))
                i = 31
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))

                i = 39
                ' Parameter 39 defaults to "120".
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "120", resStr.GetString("strParamNote" & i))
                '上传权限安排
                '任务列表
                Try
                    ' Third table with the t_b_TaskList layout; only the table name and key
                    ' constraint name differ.
                    strSql = " CREATE TABLE t_b_UploadPrivilege_TaskList (" _
                    & "f_Id AUTOINCREMENT NOT NULL ," _
                    & " f_DoorID int  DEFAULT 0  ," _
                    & " f_BAll int  DEFAULT 1  ," _
                    & "f_DoorControl TEXT (50) NULL ," _
                    & "f_DateControl TEXT (50) NULL ," _
                    & " f_Notes MEMO NULL ," _
                    & "f_Monday TEXT (50) DEFAULT 1 ," _
                    & "f_Tuesday TEXT (50)  DEFAULT 1 ," _
                    & "f_Wednesday TEXT (50)  DEFAULT 1 ," _
                    & " f_Thursday TEXT (50)  DEFAULT 1 ," _
                    & " f_Friday TEXT (50)  DEFAULT 1 ," _
                    & " f_Saturday TEXT (50)  DEFAULT 1 ," _
                    & "f_Sunday TEXT (50)  DEFAULT 1 ," _
                    & "f_BeginHMS1 DATETIME NULL ," _
                    & " f_CustomOperation TEXT (68) NULL ," _
                    & "  CONSTRAINT PK_t_b_UploadPrivilege_TaskList PRIMARY KEY ( f_Id)) "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                i = 32
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))

                '------------V14-B12 WGSYS200
                '----------------------------第2轮发布补充
                'RELEASE 15_B2----
            End If

            ' Version 15 step. Like the others, it also runs for every older database.
            If dbVer <= 15 Then
                Try
                    strSql = " UPDATE t_b_Controller "
                    strSql = strSql & " SET f_ComPort = 'IP' "
                    ' Any port not starting with COM, IP or SMALL becomes 'IP'. For example, '1'
                    ' becomes 'IP' while 'COM3' is left alone. A Null port makes LEFT return Null,
                    ' so that row is not updated.
                    strSql = strSql & " WHERE  LEFT(f_ComPort,3)<>'COM' AND LEFT(f_ComPort,2)<>'IP' AND LEFT(f_ComPort,5)<>'SMALL'"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Try
                    ' f_Timeout is Numeric(10,1) with default 10.0, so one decimal place is kept.
                    ' f_ExtensionBoardNo and f_Port default to 1.
                    strSql = "CREATE TABLE t_b_ControllerExtensionBoard ( " _
                    & "f_Id AUTOINCREMENT NOT NULL ," _
                    & "f_ControllerID int," _
                    & "f_ExtensionBoardNo int DEFAULT 1 ," _
                    & "f_Port int DEFAULT 1 ," _
                    & "f_TriggerSource int DEFAULT 0 ," _
                    & "f_TriggerEvents int DEFAULT 0 ," _
                    & "f_Timeout  Numeric(10,1)  DEFAULT 10.0 ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_b_ControllerExtensionBoard PRIMARY KEY  (f_Id))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                i = 40
                ' Parameter 40 defaults to "25".
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "25", resStr.GetString("strParamNote" & i))

                Try
                    strSql = "ALTER TABLE t_b_Controller  ADD COLUMN  f_AntiBackOption4Reader  int  NOT NULL  DEFAULT 0"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    strSql = " Update t_b_Controller "
                    strSql = strSql & " SET f_AntiBackOption4Reader=0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Try
                    ' The DEFAULT 85 and the value 85 in the UPDATE must stay equal, so that old
                    ' and new controller rows start alike.
                    strSql = "ALTER TABLE t_b_Controller  ADD COLUMN  f_MoreCards_GoInOut  int  NOT NULL  DEFAULT 85"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    strSql = " Update t_b_Controller "
                    strSql = strSql & " SET f_MoreCards_GoInOut=85 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    ' t_b_door gets f_MoreCards_Total here and eight group columns in the loop
                    ' below, all integers starting at 0.
                    strSql = "ALTER TABLE t_b_door  ADD COLUMN  f_MoreCards_Total  int  NOT NULL  DEFAULT 0"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    strSql = " Update t_b_door "
                    strSql = strSql & " SET f_MoreCards_Total=0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Dim mj As Integer
                ' Adds f_MoreCards_Grp1 to f_MoreCards_Grp8, each in its own Try, so an existing
                ' column does not stop the others.
                For mj = 1 To 8
                    Try
                        ' mj = 3 builds f_MoreCards_Grp3, and the matching UPDATE sets that column
                        ' to 0 on every door.
                        strSql = "ALTER TABLE t_b_door  ADD COLUMN  f_MoreCards_Grp" & mj & "  int  NOT NULL  DEFAULT 0"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " Update t_b_door "
                        strSql = strSql & " SET f_MoreCards_Grp" & mj & "  =0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                Next

                Try
                    ' Links a door, a group number and a consumer. All three columns are NOT NULL
                    ' with default 0. Only the autoincrement id is keyed, so the same triple can
                    ' appear more than once.
                    strSql = "CREATE TABLE t_d_doorMoreCardsUsers ( " _
                    & "f_doorMoreCardsUsersId AUTOINCREMENT NOT NULL ," _
                    & "f_DoorID int NOT NULL   DEFAULT 0 ," _
                    & "f_MoreCards_GrpID int  NOT NULL  DEFAULT 0 ," _
                    & "f_ConsumerID LONG NOT NULL   DEFAULT 0 ," _
                    & "CONSTRAINT PK_t_d_doorMoreCardsUsers PRIMARY KEY  (f_doorMoreCardsUsersId))"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                '----ControlSeg---------
                Try
                    strSql = "ALTER TABLE t_b_door  ADD COLUMN  f_FirstCard_Enabled  int  NOT NULL  DEFAULT 0"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    strSql = " Update t_b_door "
                    strSql = strSql & " SET f_FirstCard_Enabled=0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    ' Unlike f_FirstCard_Enabled, this column is not NOT NULL, so a Null can be
                    ' written to it later. Existing rows get 127 from the UPDATE.
                    strSql = "ALTER TABLE t_b_door  ADD COLUMN  f_FirstCard_Weekday    INT   DEFAULT 127 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)

                    cmdSql.ExecuteNonQuery()
                    strSql = " Update t_b_door "
                    strSql = strSql & " SET f_FirstCard_Weekday=127 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)


                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Try
                    ' The column default is built with PrepareStr while the UPDATE below writes
                    ' the literal. Keep the two values the same.
                    strSql = "ALTER TABLE t_b_door  ADD COLUMN  f_FirstCard_BeginHMS    TEXT (50)   DEFAULT " & PrepareStr("00:00:00", False, "")
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)

                    cmdSql.ExecuteNonQuery()
                    strSql = " Update t_b_door "
                    strSql = strSql & " SET f_FirstCard_BeginHMS='00:00:00' "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)


                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    ' The begin and end control columns default to 0. The begin and end times are
                    ' TEXT, not DATETIME, and hold "00:00:00".
                    strSql = "ALTER TABLE t_b_door  ADD COLUMN  f_FirstCard_BeginControl   int  DEFAULT  0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)


                    cmdSql.ExecuteNonQuery()
                    strSql = " Update t_b_door "
                    strSql = strSql & " SET f_FirstCard_BeginControl=0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)

                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Try
                    strSql = "ALTER TABLE t_b_door  ADD COLUMN  f_FirstCard_EndHMS    TEXT (50)   DEFAULT " & PrepareStr("00:00:00", False, "")
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)

                    cmdSql.ExecuteNonQuery()
                    strSql = " Update t_b_door "
                    strSql = strSql & " SET f_FirstCard_EndHMS='00:00:00' "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Try
                    strSql = "ALTER TABLE t_b_door  ADD COLUMN  f_FirstCard_EndControl   int  DEFAULT  0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                    strSql = " Update t_b_door "
                    strSql = strSql & " SET f_FirstCard_EndControl=0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)

                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                Try
                    ' The key constraint is named PK_t_d_doorFirstCardsUser, not after the table.
                    ' Any later statement that drops it must use this exact name.
                    strSql = "CREATE TABLE t_d_doorFirstCardUsers ( " _
                    & "f_doorFirstCardUsersId AUTOINCREMENT NOT NULL ," _
                    & "f_DoorID int NOT NULL   DEFAULT 0 ," _
                    & "f_ConsumerID LONG NOT NULL   DEFAULT 0 ," _
                    & "CONSTRAINT PK_t_d_doorFirstCardsUser PRIMARY KEY  (f_doorFirstCardUsersId))"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                '起止时间
                Try
                    ' The DEFAULT and the UPDATE below write the same start date. Change both
                    ' together, and likewise for f_EndYMD.
                    strSql = "ALTER TABLE t_b_ControlSeg  ADD COLUMN  f_BeginYMD   DATETIME  DEFAULT  #2004-1-1# "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)


                    cmdSql.ExecuteNonQuery()
                    strSql = " Update t_b_ControlSeg "
                    strSql = strSql & " SET f_BeginYMD=#2004-1-1# "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)

                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    strSql = "ALTER TABLE t_b_ControlSeg  ADD COLUMN  f_EndYMD   DATETIME  DEFAULT  #2020-12-31# "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)


                    cmdSql.ExecuteNonQuery()
                    strSql = " Update t_b_ControlSeg "
                    strSql = strSql & " SET f_EndYMD=#2020-12-31# "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)


                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                Try
                    ' f_ControlSegIDLinked defaults to 0, and the UPDATE sets 0 on every existing
                    ' segment.
                    strSql = "ALTER TABLE t_b_ControlSeg  ADD COLUMN  f_ControlSegIDLinked   INT  DEFAULT  0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)


                    cmdSql.ExecuteNonQuery()
                    strSql = " Update t_b_ControlSeg "
                    strSql = strSql & " SET f_ControlSegIDLinked=0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)

                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    ' f_InputCardno_Enabled follows the same add-then-update pair as the other
                    ' reader columns.
                    strSql = "ALTER TABLE t_b_Reader  ADD COLUMN f_InputCardno_Enabled INT  NOT NULL DEFAULT 0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    strSql = " Update t_b_Reader "
                    strSql = strSql & " SET f_InputCardno_Enabled=0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()


                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                ' The outer Try holds the CREATE, and the inner one only the DROP, so a missing
                ' old view does not stop the new one from being created.
                Try


                    Try
                        ' v_d_Privilege is rebuilt to carry the consumer's begin and end dates and
                        ' password. It only lists doors with f_DoorEnabled = 1. v_d_Privilege_V50
                        ' is built on this view later.
                        strSql = "  DROP VIEW  v_d_Privilege  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()


                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                    ' Both joins are INNER, so a privilege row appears only when its consumer is
                    ' in v_b_ConsumerIDCard and its door is in v_b_Door.
                    strSql = "  CREATE VIEW v_d_Privilege AS " _
                    & " SELECT t_d_Privilege.*, v_b_Door.f_ControllerID, v_b_ConsumerIDCard.f_CardNO, v_b_Door.f_DoorNO, v_b_ConsumerIDCard.f_BeginYMD, v_b_ConsumerIDCard.f_EndYMD,  v_b_ConsumerIDCard.f_GroupName, v_b_ConsumerIDCard.f_Password, v_b_Door.f_DoorFullName, v_b_ConsumerIDCard.f_ConsumerName  " _
                    & " FROM v_b_ConsumerIDCard INNER JOIN (t_d_Privilege INNER JOIN v_b_Door ON t_d_Privilege.f_DoorID = v_b_Door.f_DoorID) ON v_b_ConsumerIDCard.f_ConsumerID = t_d_Privilege.f_ConsumerID  " _
                    & " WHERE (((v_b_Door.f_DoorEnabled)=1)) "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                i = 33
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))

                i = 34
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))


                '--------------------------RELEASE V14-B23--------updata 轮班机制

                'Function Mode
                Try
                    ' Adds rights with serial numbers 71 to 73 for operator 0. The three inserts
                    ' share one Try, so the first failure skips the rest.
                    strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                    ' After the two names come f_Read, f_Write and f_FullControl, all 1, then
                    ' f_Type 0, f_SerialNo 71 and an empty note. Operator 0 is written as a
                    ' literal here, not read from t_s_Operator.
                    strSql = strSql & " VALUES(0,'dfrmShiftRule'," & PrepareStr(resStr.GetString("strPrivilege_dfrmShiftRule"), False, "") & ",1,1,1,0,71,'' )"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                    strSql = strSql & " VALUES(0,'frmShiftSet'," & PrepareStr(resStr.GetString("strPrivilege_frmShiftSet"), False, "") & ",1,1,1,0,72,'' )"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                    strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                    strSql = strSql & " VALUES(0,'frmShiftData'," & PrepareStr(resStr.GetString("strPrivilege_frmShiftData"), False, "") & ",1,1,1,0,73,'') "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    ' Moves the right with serial number 41 to type 1.
                    strSql = "UPDATE t_s_OperatorMode SET f_Type=1 WHERE f_SerialNo=41 "
                    ' Applies to every operator's row with serial number 41, not only to operator
                    ' 0.
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()


                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                Try
                    ' Only f_OperatorID is read from each row.
                    strSql = "Select * from t_s_Operator "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    ' Operator ids are copied into a list and the reader is closed before any
                    ' insert runs, so no reader is open on the connection while the commands
                    ' execute.
                    rdPeople = cmdSql.ExecuteReader
                    ' listId(0) is 0, and the loop below skips it. Entries from 1 on are the ids
                    ' from t_s_Operator in reader order.
                    Dim listId As New ArrayList
                    listId.Add(0)
                    While rdPeople.Read
                        listId.Add(rdPeople.Item("f_OperatorID"))
                    End While
                    rdPeople.Close()
                    Dim j As Long
                    ' The list starts with 0, which already got these rights above, so the loop
                    ' starts at index 1 and covers every row of t_s_Operator.
                    For j = 1 To listId.Count - 1

                        ' Three rows per operator: with three operators in t_s_Operator, this loop
                        ' inserts nine rows.
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmShiftRule'," & PrepareStr(resStr.GetString("strPrivilege_dfrmShiftRule"), False, "") & ",1,1,1,0,71,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        strSql = strSql & " VALUES(" & listId(j) & ",'frmShiftSet'," & PrepareStr(resStr.GetString("strPrivilege_frmShiftSet"), False, "") & ",1,1,1,0,72,'') "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        strSql = strSql & " VALUES(" & listId(j) & ",'frmShiftData'," & PrepareStr(resStr.GetString("strPrivilege_frmShiftData"), False, "") & ",1,1,1,0,73,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Next


                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                'Function OK

                '补充记录-------------
                Try
                    ' As with the other procedures, the DROP is tried only for version 11 and
                    ' later; for older versions CREATE runs directly.
                    If dbVer >= 11 Then

                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecordByTimeRecID "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If


                    strSql = "   CREATE PROCEDURE sp_wg_GetCardRecordByTimeRecID "
                    ' startRecID and endRecID are declared LONG, and the date bounds TEXT(255).
                    strSql = strSql & " ( @startRecID LONG, @endRecID LONG, @startDateTime TEXT(255), @endDateTime TEXT(255)) "
                    strSql = strSql & "  AS "
                    strSql = strSql & "   SELECT DISTINCT Mid$(t_d_CardRecord.f_note,17,2) AS f_WarnType, t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID"
                    strSql = strSql & "   FROM(t_d_CardRecord) "
                    ' Both record-id bounds are inclusive, and the date bounds work as in
                    ' sp_wg_GetCardRecordByTime.
                    strSql = strSql & "   WHERE((t_d_CardRecord.f_CardRecordID >=(startRecID)) AND (t_d_CardRecord.f_CardRecordID <= (endRecID)) ) "
                    strSql = strSql & "   AND (IIf(IsDate(startDateTime), [f_ReadDate] >= CDate(startDateTime), 1) And IIf(IsDate(endDateTime), [f_ReadDate] <= CDate(endDateTime), 1)) "

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                Try
                    If dbVer >= 11 Then

                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecordByGroupUserRecID "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()
                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If


                    strSql = "   Create PROCEDURE sp_wg_GetCardRecordByGroupUserRecID "
                    ' readerName is the only declared parameter. The record-id and date bounds
                    ' come through sp_wg_GetCardRecordByTimeRecID, which this procedure reads.
                    strSql = strSql & " (  @readerName TEXT(255))"
                    strSql = strSql & "  AS "
                    strSql = strSql & "   SELECT sp_wg_GetCardRecordByTimeRecID.*, v_b_Reader.f_ControllerID, v_b_Reader.f_ReaderNO, v_b_Reader.f_ReaderName, v_b_Reader.f_Attend, sp_wg_GetQueryGroupUser.f_ConsumerNO, sp_wg_GetQueryGroupUser.f_WorkNo, sp_wg_GetQueryGroupUser.f_ConsumerName, sp_wg_GetQueryGroupUser.f_AttendEnabled, sp_wg_GetQueryGroupUser.f_GroupName"
                    strSql = strSql & "   FROM (v_b_Reader RIGHT JOIN sp_wg_GetCardRecordByTimeRecID ON v_b_Reader.f_ReaderID = sp_wg_GetCardRecordByTimeRecID.f_ReaderID) INNER JOIN sp_wg_GetQueryGroupUser ON sp_wg_GetCardRecordByTimeRecID.f_ConsumerID = sp_wg_GetQueryGroupUser.f_ConsumerID "
                    ' '000' means every reader. Results come newest id first.
                    strSql = strSql & "     WHERE iif(readerName='000',1>0,v_b_Reader.f_ReaderName =readerName ) "
                    strSql = strSql & "   ORDER BY sp_wg_GetCardRecordByTimeRecID.f_CardRecordID DESC "


                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    If dbVer >= 11 Then

                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecordWithGroupUserRecID "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                    End If


                    strSql = "   Create PROCEDURE sp_wg_GetCardRecordWithGroupUserRecID "
                    ' Same as the ByGroupUserRecID procedure except for the LEFT JOIN on the
                    ' consumer side. The reader filter and the descending order are the same.
                    strSql = strSql & " (  @readerName TEXT(255))"
                    strSql = strSql & "  AS "
                    strSql = strSql & "   SELECT sp_wg_GetCardRecordByTimeRecID.*, v_b_Reader.f_ControllerID, v_b_Reader.f_ReaderNO, v_b_Reader.f_ReaderName, v_b_Reader.f_Attend, sp_wg_GetQueryGroupUser.f_ConsumerNO, sp_wg_GetQueryGroupUser.f_WorkNo, sp_wg_GetQueryGroupUser.f_ConsumerName, sp_wg_GetQueryGroupUser.f_AttendEnabled, sp_wg_GetQueryGroupUser.f_GroupName"
                    strSql = strSql & "   FROM (v_b_Reader RIGHT JOIN sp_wg_GetCardRecordByTimeRecID ON v_b_Reader.f_ReaderID = sp_wg_GetCardRecordByTimeRecID.f_ReaderID) LEFT JOIN sp_wg_GetQueryGroupUser ON sp_wg_GetCardRecordByTimeRecID.f_ConsumerID = sp_wg_GetQueryGroupUser.f_ConsumerID "
                    strSql = strSql & "     WHERE iif(readerName='000',1>0,v_b_Reader.f_ReaderName =readerName ) "
                    strSql = strSql & "   ORDER BY sp_wg_GetCardRecordByTimeRecID.f_CardRecordID DESC "


                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                '------20090303 MapDoors
                Try
                    ' f_MapFile defaults to a relative folder path, and f_MapPageIndex to 0.
                    strSql = "CREATE TABLE t_d_maps ( " _
                    & "f_MapId AUTOINCREMENT NOT NULL ," _
                    & "f_MapName TEXT (255) NOT NULL DEFAULT 'Map' ," _
                    & "f_MapPageIndex INT NOT NULL DEFAULT 0 ," _
                    & "f_MapFile TEXT (255) NOT NULL DEFAULT '.\Photo' ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_d_maps PRIMARY KEY  (f_MapId))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    ' Places a door on a map with integer X and Y positions. f_MapId refers to
                    ' t_d_maps by value only; no foreign key is declared.
                    strSql = "CREATE TABLE t_d_mapdoors ( " _
                    & "f_MapDoorId AUTOINCREMENT NOT NULL ," _
                    & "f_DoorID INT NOT NULL   DEFAULT 0 ," _
                    & "f_MapId INT NOT NULL    DEFAULT 0 ," _
                    & "f_DoorLocationX INT NOT NULL    DEFAULT 0 ," _
                    & "f_DoorLocationY INT NOT NULL    DEFAULT 0 ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_d_mapdoors PRIMARY KEY  (f_MapDoorId))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                i = 35
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))

                i = 36
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))

            End If

            ' This block also runs for version 16, the one version whose backup copy was skipped
            ' at the top.
            If dbVer <= 16 Then


                Try

                    strSql = "Select * from t_s_Operator "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    rdPeople = cmdSql.ExecuteReader

                    Dim listId As New ArrayList
                    ' Here the loop starts at 0, so the 0 added first gets right 74 through the
                    ' same insert as the operators in the table.
                    listId.Add(0)
                    While rdPeople.Read
                        listId.Add(rdPeople.Item("f_OperatorID"))
                    End While
                    rdPeople.Close()
                    Dim j As Long
                    For j = 0 To listId.Count - 1
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        ' Serial 74, type 0, with read, write and full control all set.
                        strSql = strSql & " VALUES(" & listId(j) & ",'frmRemoteOpenDoor'," & PrepareStr(resStr.GetString("strPrivilege_frmRemoteOpenDoor"), False, "") & ",1,1,1,0,74,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Next
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                '----01.24 开门密码===开门密码问题
                '"开门密码管理"
                '   '----------密码不是卡的属性，所以需要单独处理！
                Try

                    ' Same layout as t_b_ControllerPassword, with f_ReaderID in place of
                    ' f_ControllerID.
                    strSql = "CREATE TABLE t_b_ReaderPassword ( " _
                    & "f_Id AUTOINCREMENT NOT NULL ," _
                    & "f_Password int default 0 ," _
                    & "f_BAll int DEFAULT 1 ," _
                    & "f_ReaderID int DEFAULT 0 ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_b_ReaderPassword PRIMARY KEY  (f_Id))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                i = 37
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))


            End If

            If dbVer <= 17 Then
                Try
                    ' On SQL Server the T-SQL form is used, then Exit Try skips the Jet DDL below.
                    If isSqlServer Then
                        ' T-SQL form: ADD without the COLUMN keyword, and the default written as
                        ' Default(0).
                        strSql = " ALTER TABLE t_b_door  ADD f_MoreCards_Option  [int]  NOT NULL Default(0) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " Update t_b_door "
                        strSql = strSql & " SET f_MoreCards_Option=0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        ' A SQL Server view written with SELECT * keeps the column list it had
                        ' when created. The view is redefined so that v_b_Door includes the newly
                        ' added f_MoreCards_Option.
                        strSql = " ALTER   VIEW v_b_Door " _
                                & " AS " _
                                & " SELECT t_b_Door.*, t_b_Controller.f_ControllerNO AS f_ControllerNO, " _
                                & " t_b_Controller.f_Enabled AS f_ControllerEnabled, " _
                                & " t_b_Door.f_DoorName AS f_DoorFullName " _
                                & " FROM t_b_Door INNER JOIN " _
                                & " t_b_Controller ON t_b_Door.f_ControllerID = t_b_Controller.f_ControllerID "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        ' f_MoreCards_Option is set to 0 a second time, after the view change.
                        strSql = " Update t_b_door "
                        strSql = strSql & " SET f_MoreCards_Option=0 "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        ' Exit Try skips the Access DDL below, which would fail on SQL Server.
                        Exit Try

                    End If


                    ' Access form of the same column. The add and the update share the Try with
                    ' the SQL Server branch above.
                    strSql = "ALTER TABLE t_b_door  ADD COLUMN  f_MoreCards_Option  int  NOT NULL  DEFAULT 0"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    strSql = " Update t_b_door "
                    strSql = strSql & " SET f_MoreCards_Option=0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

            End If
            ' From here on, most steps branch on isSqlServer and give each table both a T-SQL and
            ' a Jet definition.
            If dbVer <= 18 Then
                '照片修改: Base12:特别处理摄像头数据!

                '------Camera
                Try
                    If isSqlServer Then
                        ' IDENTITY (1, 1) numbers rows from 1 in steps of 1; it is the SQL Server
                        ' counterpart of AUTOINCREMENT. Every default matches the Jet form below.
                        strSql = "CREATE TABLE t_b_Camera ( " _
                        & "f_CameraId   [int] IDENTITY (1, 1) NOT NULL ," _
                        & "f_CameraName [nvarchar] (255)  NOT NULL DEFAULT ('Camera') ," _
                        & "f_CameraIP   [nvarchar] (255)  NOT NULL DEFAULT ('192.168.0.1') ," _
                        & "f_CameraPort [int]  NOT NULL Default(9001)  ," _
                        & "f_CameraNo   [int]  NOT NULL Default(1)  ," _
                        & "f_Enabled    [int]  NOT NULL Default(1)  ," _
                        & "f_Notes [ntext]  NULL  )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        ' The primary key is added as a separate statement after the table is
                        ' created.
                        strSql = " ALTER TABLE [t_b_Camera] WITH NOCHECK ADD " _
                        & vbTab & "CONSTRAINT [PK_t_b_Camera] PRIMARY KEY  CLUSTERED " _
                        & " ([f_CameraId])  "
                        ' Adds the clustered primary key on f_CameraId as a separate statement. If
                        ' it fails, the table stays without a key and the error is logged.
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        ' Leaves the Try so the Jet CREATE TABLE below is not run against SQL
                        ' Server.
                        Exit Try
                    End If
                    ' Jet form with the same columns and defaults; the key is declared inline.
                    strSql = "CREATE TABLE t_b_Camera ( " _
                    & "f_CameraId AUTOINCREMENT NOT NULL ," _
                    & "f_CameraName  TEXT (255) NOT NULL DEFAULT 'Camera' ," _
                    & "f_CameraIP TEXT (255) NOT NULL DEFAULT '192.168.0.1' ," _
                    & "f_CameraPort int  NOT NULL  DEFAULT 9001 ," _
                    & "f_CameraNo   int  NOT NULL  DEFAULT 1 ," _
                    & "f_Enabled   int  NOT NULL  DEFAULT 1 ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_b_Camera PRIMARY KEY  (f_CameraId))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)

                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                '-------CameraTriggerSource
                Try
                    If isSqlServer Then
                        ' Follows the t_b_Camera pattern: create the table, then add the clustered
                        ' key on f_Id, then Exit Try.
                        strSql = "CREATE TABLE t_b_CameraTriggerSource ( " _
                        & "f_Id         [int] IDENTITY (1, 1) NOT NULL  ," _
                        & "f_CameraId   [int]  NOT NULL Default(0) ," _
                        & "f_ReaderID   [int]  NOT NULL Default(0) ," _
                        & "f_Type       [int]  NOT NULL Default(0) ," _
                        & "f_Notes      [ntext]  NULL  )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " ALTER TABLE [t_b_CameraTriggerSource] WITH NOCHECK ADD " _
                        & vbTab & "CONSTRAINT [PK_t_b_CameraTriggerSource] PRIMARY KEY  CLUSTERED " _
                        & " ([f_Id])  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        Exit Try
                    End If
                    strSql = "CREATE TABLE t_b_CameraTriggerSource ( " _
                    & "f_Id AUTOINCREMENT NOT NULL ," _
                    & "f_CameraId int  NOT NULL  DEFAULT 0 ," _
                    & "f_ReaderID   int  NOT NULL  DEFAULT 0 ," _
                    & "f_Type   int  NOT NULL  DEFAULT 0 ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_b_CameraTriggerSource PRIMARY KEY  (f_Id))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                '--------------v_b_CameraTriggerSource

                Try
                    ' Because of the INNER JOIN, a trigger row whose camera is gone is hidden.
                    ' f_Type is not carried into the view.
                    strSql = "CREATE VIEW v_b_CameraTriggerSource AS  " _
                       & " SELECT t_b_CameraTriggerSource.f_Id, t_b_CameraTriggerSource.f_CameraId, t_b_CameraTriggerSource.f_ReaderID, t_b_Camera.f_CameraName" _
                       & " FROM t_b_CameraTriggerSource INNER JOIN t_b_Camera ON t_b_CameraTriggerSource.f_CameraId = t_b_Camera.f_CameraId "

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                i = 38
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))

                i = 41
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "", resStr.GetString("strParamNote" & i))
                i = 42
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "", resStr.GetString("strParamNote" & i))
                i = 43
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "", resStr.GetString("strParamNote" & i))
                i = 44
                ' Parameter 44 gets "3000" here. The version 26 step passes 44 again with "6000",
                ' and both calls run for a database at 18 or below.
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "3000", resStr.GetString("strParamNote" & i))
            End If
            ' Only SQL Server has work to do in this step. On Access the Try is entered and left
            ' at once.
            If dbVer <= 19 Then
                '//----20090828,

                Try
                    If isSqlServer Then
                        ' ALTER FUNCTION needs fun_wg_GetQueryGroupUser to exist already;
                        ' otherwise the error is only logged. The filters match the Jet procedure,
                        ' and a non-numeric userId makes Convert raise an error.
                        strSql = "    ALTER  FUNCTION fun_wg_GetQueryGroupUser ( @groupName nvarchar(255),  @userId  nvarchar(255))"
                        strSql = strSql & " RETURNS TABLE AS"
                        strSql = strSql & " RETURN (SELECT v_b_ConsumerIDCard.f_ConsumerID, v_b_ConsumerIDCard.f_ConsumerNO, "
                        strSql = strSql & " v_b_ConsumerIDCard.f_WorkNo, v_b_ConsumerIDCard.f_ConsumerName, v_b_ConsumerIDCard.f_AttendEnabled, v_b_ConsumerIDCard.f_GroupName "
                        strSql = strSql & " FROM v_b_ConsumerIDCard "
                        ' RTRIM drops trailing spaces before '\%' is appended, so a group name of
                        ' 'Sales  ' still matches 'Sales\East'.
                        strSql = strSql & " WHERE (@groupName='000' or ([f_GroupName]=@groupName) Or ([f_GroupName] Like (RTRIM(@groupName) + '\%'))) "
                        strSql = strSql & " AND (@userId='000' or [v_b_ConsumerIDCard].[f_ConsumerID]=Convert(integer,@userID))) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    End If


                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

                End Try
            End If

            If dbVer <= 20 Then
                i = 45
                ' Parameters 45 and 46 default to "00:00:00" and "0".
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "00:00:00", resStr.GetString("strParamNote" & i))

                i = 46
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "0", resStr.GetString("strParamNote" & i))

            End If
            If dbVer <= 21 Then
                i = 39
                ' Here 39 is a function option number. In the version 14 step the same number was
                ' a parameter.
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))
                 '---15-B14--INsertCard

                Try
                    If isSqlServer Then
                        ' f_WarnType is added to both the record table and the buffer table with
                        ' default '00'. Only t_d_CardRecord is then set explicitly.
                        strSql = " ALTER TABLE t_d_CardRecord  ADD f_WarnType  [nvarchar] (2)  NOT NULL DEFAULT ('00') "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        ' On SQL Server, adding a NOT NULL column with a default fills existing
                        ' rows with that default. That is why only t_d_CardRecord is updated
                        ' afterwards.
                        strSql = " ALTER TABLE t_d_CardRecordBuf  ADD f_WarnType  [nvarchar] (2)  NOT NULL DEFAULT ('00') "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " Update t_d_CardRecord "
                        strSql = strSql & " SET f_WarnType='00' "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        ' The full-table update gets 180 seconds instead of the default command
                        ' timeout of 30 seconds.
                        cmdSql.CommandTimeout = 180
                        cmdSql.ExecuteNonQuery()
                        Exit Try
                    End If
                    ' Jet form of the same two columns. The three statements share the Try, so a
                    ' failure on the first one skips the buffer table and the reset.
                    strSql = "ALTER TABLE t_d_CardRecord  ADD COLUMN  f_WarnType  TEXT (2) NOT NULL DEFAULT '00'"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                    strSql = "ALTER TABLE t_d_CardRecordBuf  ADD COLUMN  f_WarnType  TEXT (2) NOT NULL DEFAULT '00'"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                    strSql = " Update t_d_CardRecord "
                    strSql = strSql & " SET f_WarnType='00' "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.CommandTimeout = 180
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                ' Back-fills f_WarnType from notes of at least 40 characters. The four characters
                ' at positions 7 to 10 pick where the two-character code is read: characters
                ' 17–18, 41–42 or 25–26 of f_note.
                Try
                    If isSqlServer Then
                        strSql = " Update t_d_CardRecord  "
                        ' The three four-character markers differ, so a row matches at most one of
                        ' these UPDATEs, and rows matching none keep '00'. The twelve appended
                        ' zeros pad f_note before the four-character marker is cut from positions
                        ' 7 to 10.
                        strSql = strSql & " SET f_WarnType= (substring(f_note, 17, 2)) where (Not (f_Note is null)) And (len(f_note)>=40) and (substring(f_note + '000000000000' , 7, 4) = '8D10' ) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.CommandTimeout = 180
                        cmdSql.ExecuteNonQuery()
                        strSql = " Update t_d_CardRecord  "
                        ' For example, a note whose characters 7 to 10 are '8110' gets its
                        ' f_WarnType from characters 41 and 42.
                        strSql = strSql & " SET f_WarnType= (substring(f_note, 41, 2)) where (Not (f_Note is null)) And (len(f_note)>=40) and (substring(f_note + '000000000000' , 7, 4) = '8110' ) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.CommandTimeout = 180
                        cmdSql.ExecuteNonQuery()
                        strSql = " Update t_d_CardRecord  "
                        strSql = strSql & " SET f_WarnType= (substring(f_note, 25, 2)) where (Not (f_Note is null)) And (len(f_note)>=40) and (substring(f_note + '000000000000' , 7, 4) = 'F810' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.CommandTimeout = 180
                        cmdSql.ExecuteNonQuery()


                    Else

                        ' Access form of the same three updates: mid$ and & instead of substring
                        ' and +.
                        strSql = " Update t_d_CardRecord  "
                        ' mid$ counts from 1 like substring, and & joins the text where T-SQL uses
                        ' +.
                        strSql = strSql & " SET f_WarnType= (mid$(f_note, 17, 2)) where (Not (f_Note is null)) And (len(f_note)>=40) and (mid$(f_note & '000000000000' , 7, 4) = '8D10' ) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.CommandTimeout = 180
                        cmdSql.ExecuteNonQuery()
                        strSql = " Update t_d_CardRecord  "
                        strSql = strSql & " SET f_WarnType= (mid$(f_note, 41, 2)) where (Not (f_Note is null)) And (len(f_note)>=40) and (mid$(f_note & '000000000000' , 7, 4) = '8110' ) "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.CommandTimeout = 180
                        cmdSql.ExecuteNonQuery()
                        strSql = " Update t_d_CardRecord  "
                        strSql = strSql & " SET f_WarnType= (mid$(f_note, 25, 2)) where (Not (f_Note is null)) And (len(f_note)>=40) and (mid$(f_note & '000000000000' , 7, 4) = 'F810' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.CommandTimeout = 180
                        cmdSql.ExecuteNonQuery()
                    End If


                    Try
                        ' The card-record procedures are rebuilt so f_WarnType comes from the new
                        ' column instead of being cut from f_note. The column names stay the same,
                        ' so procedures that select from these keep working.
                        If isSqlServer Then


                            Try
                                strSql = "  DROP PROCEDURE sp_wg_GetCardRecordByTime "
                                cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                                cmdSql.ExecuteNonQuery()

                            Catch ex As Exception
                                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                            End Try
                            strSql = ""
                            ' Builds a T-SQL procedure whose body picks one of four SELECTs. Every
                            ' branch returns the same seven columns, with f_WarnType first.
                            strSql = strSql & " create proc sp_wg_GetCardRecordByTime" & vbTab & "  "
                            strSql = strSql & "         @startDateTime nvarchar(255),  "
                            strSql = strSql & "         @endDateTime nvarchar(255)  "
                            strSql = strSql & "           "
                            strSql = strSql & " as  "
                            ' Four branches cover which bounds are valid dates: start only, both,
                            ' neither, or end only. ISDATE returns 1 or 0.
                            strSql = strSql & " if isdate(@startDateTime)>0  "
                            strSql = strSql & " BEGIN  "
                            strSql = strSql & " if isdate(@endDateTime)=0  "
                            strSql = strSql & " BEGIN  "
                            strSql = strSql & " SELECT DISTINCT   "
                            strSql = strSql & " t_d_CardRecord.f_WarnType,   "
                            strSql = strSql & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID  "
                            strSql = strSql & " FROM t_d_CardRecord  "
                            ' Start only: the end bound is not a valid date, so only the lower
                            ' limit on f_ReadDate applies.
                            strSql = strSql & " WHERE ([f_ReadDate]>=Convert(datetime,@startDateTime))  "
                            strSql = strSql & " END  "
                            strSql = strSql & " else  "
                            strSql = strSql & " BEGIN  "
                            strSql = strSql & " SELECT DISTINCT   "
                            strSql = strSql & " t_d_CardRecord.f_WarnType,   "
                            strSql = strSql & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID  "
                            strSql = strSql & " FROM t_d_CardRecord  "
                            strSql = strSql & " WHERE ([f_ReadDate]>=Convert(datetime,@startDateTime))  "
                            ' Both bounds are valid dates, giving an inclusive range on
                            ' f_ReadDate.
                            strSql = strSql & " AND ([f_ReadDate]<=Convert(datetime,@endDateTime))  "
                            strSql = strSql & " END  "
                            strSql = strSql & " END  "
                            strSql = strSql & " else  "
                            strSql = strSql & " BEGIN  "
                            strSql = strSql & " if isdate(@endDateTime)=0  "
                            strSql = strSql & " BEGIN  "
                            strSql = strSql & " SELECT DISTINCT   "
                            strSql = strSql & " t_d_CardRecord.f_WarnType,   "
                            strSql = strSql & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID  "
                            ' Neither bound is a date, so every card record is returned.
                            strSql = strSql & " FROM t_d_CardRecord  "
                            strSql = strSql & " END  "
                            strSql = strSql & " else  "
                            strSql = strSql & " BEGIN  "
                            strSql = strSql & " SELECT DISTINCT   "
                            strSql = strSql & " t_d_CardRecord.f_WarnType,   "
                            strSql = strSql & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID  "
                            strSql = strSql & " FROM t_d_CardRecord  "
                            ' End only: the start bound is not a valid date, so only the upper
                            ' limit applies.
                            strSql = strSql & " WHERE  ([f_ReadDate]<=Convert(datetime,@endDateTime))  "
                            strSql = strSql & " END  "
                            strSql = strSql & "   "
                            strSql = strSql & " END  "

                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            ' If this CREATE fails, the inner Catch further down takes it, and
                            ' none of the three objects after it is rebuilt.
                            cmdSql.ExecuteNonQuery()

                            Try
                                strSql = "  DROP PROCEDURE sp_wg_GetCardRecordByTimeRecID "
                                cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                                cmdSql.ExecuteNonQuery()

                            Catch ex As Exception
                                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                            End Try
                            strSql = ""
                            ' Same four-branch shape as sp_wg_GetCardRecordByTime. Each branch
                            ' adds the inclusive record-id range.
                            strSql = strSql & " create proc sp_wg_GetCardRecordByTimeRecID "
                            strSql = strSql & " " & vbTab & "@startRecID integer,                     "
                            strSql = strSql & " " & vbTab & "@endRecID integer, "
                            strSql = strSql & "         @startDateTime nvarchar(255), "
                            strSql = strSql & "         @endDateTime nvarchar(255) "
                            strSql = strSql & "          "
                            strSql = strSql & " as "
                            strSql = strSql & " if isdate(@startDateTime)>0 "
                            strSql = strSql & " BEGIN "
                            strSql = strSql & " if isdate(@endDateTime)=0 "
                            strSql = strSql & " BEGIN "
                            strSql = strSql & " SELECT DISTINCT  "
                            strSql = strSql & " t_d_CardRecord.f_WarnType,  "
                            strSql = strSql & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID "
                            strSql = strSql & " FROM t_d_CardRecord "
                            strSql = strSql & " WHERE ((t_d_CardRecord.f_CardRecordID)>=(@startRecID) And (t_d_CardRecord.f_CardRecordID)<=(@endRecID))  "
                            strSql = strSql & " AND ([f_ReadDate]>=Convert(datetime,@startDateTime)) "
                            strSql = strSql & " END "
                            strSql = strSql & " else "
                            strSql = strSql & " BEGIN "
                            strSql = strSql & " SELECT DISTINCT  "
                            strSql = strSql & " t_d_CardRecord.f_WarnType,  "
                            strSql = strSql & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID "
                            strSql = strSql & " FROM t_d_CardRecord "
                            strSql = strSql & " WHERE ((t_d_CardRecord.f_CardRecordID)>=(@startRecID) And (t_d_CardRecord.f_CardRecordID)<=(@endRecID))  "
                            strSql = strSql & " AND ([f_ReadDate]>=Convert(datetime,@startDateTime)) "
                            strSql = strSql & " AND ([f_ReadDate]<=Convert(datetime,@endDateTime)) "
                            strSql = strSql & " END "
                            strSql = strSql & " END "
                            strSql = strSql & " else "
                            strSql = strSql & " BEGIN "
                            strSql = strSql & " if isdate(@endDateTime)=0 "
                            strSql = strSql & " BEGIN "
                            strSql = strSql & " SELECT DISTINCT  "
                            strSql = strSql & " t_d_CardRecord.f_WarnType,  "
                            strSql = strSql & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID "
                            strSql = strSql & " FROM t_d_CardRecord "
                            strSql = strSql & " WHERE ((t_d_CardRecord.f_CardRecordID)>=(@startRecID) And (t_d_CardRecord.f_CardRecordID)<=(@endRecID))  "
                            strSql = strSql & " END "
                            strSql = strSql & " else "
                            strSql = strSql & " BEGIN "
                            strSql = strSql & " SELECT DISTINCT  "
                            strSql = strSql & " t_d_CardRecord.f_WarnType,  "
                            strSql = strSql & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID "
                            strSql = strSql & " FROM t_d_CardRecord "
                            strSql = strSql & " WHERE ((t_d_CardRecord.f_CardRecordID)>=(@startRecID) And (t_d_CardRecord.f_CardRecordID)<=(@endRecID))  "
                            strSql = strSql & " AND ([f_ReadDate]<=Convert(datetime,@endDateTime)) "
                            strSql = strSql & " END "
                            strSql = strSql & "  "
                            strSql = strSql & " END "

                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()


                            ' The ALTER needs the function to exist already. A NULL bound falls
                            ' back to a wide fixed date through isnull. A non-date bound makes its
                            ' ISDATE test 0, so that side is not filtered.
                            strSql = "   ALTER  FUNCTION fun_wg_GetCardRecordByTime (    @startDateTime nvarchar(255),   @endDateTime nvarchar(255))  "
                            ' An inline table function, so callers select from it as from a table.
                            ' Unlike the procedure, it uses one SELECT with OR tests instead of
                            ' branches.
                            strSql = strSql & " RETURNS TABLE AS  "
                            strSql = strSql & " RETURN( "
                            strSql = strSql & "  Select  DISTINCT " _
                                   & " t_d_CardRecord.f_WarnType,  " _
                                   & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID " _
                                   & " FROM t_d_CardRecord   " _
                                   & " WHERE  (ISDATE(@startDateTime)=0 or t_d_CardRecord.[f_ReadDate]>=Convert(datetime,isnull(@startDateTime,'1990-1-1'))) " _
                                   & " AND (ISDATE(@endDateTime)=0 or t_d_CardRecord.[f_ReadDate]<=Convert(datetime,isnull(@endDateTime,'2099-1-1'))) " _
                                   & " ) "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            ' When the function does not exist, this ALTER fails. The failure
                            ' skips the record-id function below and lands in the inner Catch.
                            cmdSql.ExecuteNonQuery()


                            strSql = ""
                            ' Record-id form of the function above: an inclusive id range plus the
                            ' same two date tests.
                            strSql = strSql & " ALTER FUNCTION fun_wg_GetCardRecordByTimeRecID ( @startRecID integer,"
                            strSql = strSql & "  @endRecID integer,"
                            strSql = strSql & "         @startDateTime nvarchar(255),"
                            strSql = strSql & "         @endDateTime nvarchar(255))  "
                            strSql = strSql & " RETURNS TABLE "
                            strSql = strSql & " AS  "
                            strSql = strSql & " RETURN( "
                            strSql = strSql & " SELECT DISTINCT "
                            strSql = strSql & " t_d_CardRecord.f_WarnType, "
                            strSql = strSql & " t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID"
                            strSql = strSql & " FROM t_d_CardRecord "
                            strSql = strSql & " WHERE (t_d_CardRecord.f_CardRecordID>=@startRecID) And (t_d_CardRecord.f_CardRecordID<=@endRecID) "
                            strSql = strSql & " AND (ISDATE(@startDateTime)=0 or t_d_CardRecord.[f_ReadDate]>=Convert(datetime,isnull(@startDateTime,'1990-1-1')))"
                            strSql = strSql & " AND (ISDATE(@endDateTime)=0 or t_d_CardRecord.[f_ReadDate]<=Convert(datetime,isnull(@endDateTime,'2099-1-1')))"
                            strSql = strSql & " "
                            strSql = strSql & " )"

                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()


                            ' Leaves the inner Try, so the Jet procedure rebuild below runs only
                            ' for Access.
                            Exit Try

                        End If

                        ' The Access procedures are dropped and recreated with the same
                        ' parameters, now selecting the f_WarnType column.
                        Try
                            ' Access rebuild. The CREATE statements below have no Try of their
                            ' own, so a failure goes to the inner Catch and skips the rest of the
                            ' rebuild.
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecordByTime "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try
                        ' Same parameters and WHERE as the version 13 definition. Only the first
                        ' column changes, now reading t_d_CardRecord.f_WarnType.
                        strSql = "   CREATE PROCEDURE sp_wg_GetCardRecordByTime "
                        strSql = strSql & " ( @startDateTime TEXT(255), @endDateTime TEXT(255)) "
                        strSql = strSql & "  AS "
                        strSql = strSql & "   SELECT DISTINCT t_d_CardRecord.f_WarnType, t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID"
                        strSql = strSql & "   FROM(t_d_CardRecord) "
                        strSql = strSql & "   WHERE(IIf(IsDate(startDateTime), [f_ReadDate] >= CDate(startDateTime), 1) And IIf(IsDate(endDateTime), [f_ReadDate] <= CDate(endDateTime), 1))"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        Try
                            strSql = "  DROP PROCEDURE sp_wg_GetCardRecordByTimeRecID "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try

                        strSql = "   CREATE PROCEDURE sp_wg_GetCardRecordByTimeRecID "
                        strSql = strSql & " ( @startRecID LONG, @endRecID LONG, @startDateTime TEXT(255), @endDateTime TEXT(255)) "
                        strSql = strSql & "  AS "
                        strSql = strSql & "   SELECT DISTINCT t_d_CardRecord.f_WarnType, t_d_CardRecord.f_CardRecordID, t_d_CardRecord.f_CardNO, t_d_CardRecord.f_ReadDate, t_d_CardRecord.f_Character, t_d_CardRecord.f_ReaderID, t_d_CardRecord.f_ConsumerID"
                        strSql = strSql & "   FROM(t_d_CardRecord) "
                        strSql = strSql & "   WHERE((t_d_CardRecord.f_CardRecordID >=(startRecID)) AND (t_d_CardRecord.f_CardRecordID <= (endRecID)) ) "
                        strSql = strSql & "   AND (IIf(IsDate(startDateTime), [f_ReadDate] >= CDate(startDateTime), 1) And IIf(IsDate(endDateTime), [f_ReadDate] <= CDate(endDateTime), 1)) "

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    Catch ex As Exception
                        ' Catches failures from the procedure rebuild on either back end. The
                        ' UPDATEs above stay in effect.
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                Catch ex As Exception
                    ' Reached when one of the back-fill UPDATEs fails. The procedure rebuild in
                    ' the inner Try is then skipped entirely.
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

            End If

            If dbVer <= 22 Then
                '------V183,23---------------
                Try
                    If isSqlServer Then
                        ' SQL Server gets the unique constraint on f_ConsumerNO here. Access got a
                        ' unique index in the version 5 and 6 steps. Creation fails while
                        ' duplicates exist, and the error is only logged.
                        strSql = "   ALTER TABLE [t_b_Consumer] WITH NOCHECK ADD  " _
                        & vbTab & "CONSTRAINT [IX_t_b_Consumer] UNIQUE  NONCLUSTERED " _
                        & "(  [f_ConsumerNO] )  ON [PRIMARY] "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        Exit Try
                    End If
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                'Function Mode
                Try
                    ' Rights 75 to 81 go to operator 0 and to every operator in t_s_Operator,
                    ' since the loop below starts at index 0.
                    strSql = "Select * from t_s_Operator "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    rdPeople = cmdSql.ExecuteReader
                    Dim listId As New ArrayList
                    listId.Add(0)
                    While rdPeople.Read
                        listId.Add(rdPeople.Item("f_OperatorID"))
                    End While
                    rdPeople.Close()
                    Dim j As Long
                    For j = 0 To listId.Count - 1
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        ' Rights 75 to 81. f_Type is 1 or 2 here, unlike the type 0 rights added
                        ' earlier.
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmWarnSet'," & PrepareStr(resStr.GetString("strPrivilege_dfrmWarnSet"), False, "") & ",1,1,1,1,75,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        ' Serials 76 and 81 get type 2; the other serials in this loop get type 1.
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmControllerPassword'," & PrepareStr(resStr.GetString("strPrivilege_dfrmControllerPassword"), False, "") & ",1,1,1,2,76,'') "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmControllerOtherSet_1'," & PrepareStr(resStr.GetString("strPrivilege_dfrmControllerOtherSet_1"), False, "") & ",1,1,1,1,77,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmControllerOtherSet_2'," & PrepareStr(resStr.GetString("strPrivilege_dfrmControllerOtherSet_2"), False, "") & ",1,1,1,1,78,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmControllerOtherSet_3'," & PrepareStr(resStr.GetString("strPrivilege_dfrmControllerOtherSet_3"), False, "") & ",1,1,1,1,79,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmControllerOtherSet_4'," & PrepareStr(resStr.GetString("strPrivilege_dfrmControllerOtherSet_4"), False, "") & ",1,1,1,1,80,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmCameraManage'," & PrepareStr(resStr.GetString("strPrivilege_dfrmCameraManage"), False, "") & ",1,1,1,2,81,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    Next


                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
            End If


            If dbVer <= 23 Then
                i = 40
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))
                Try
                    If isSqlServer Then
                        ' The SQL Server and Jet forms hold the same columns: an identity key,
                        ' f_DoorID defaulting to 0, and a notes field.
                        strSql = "CREATE TABLE t_d_doors4switch ( " _
                       & "f_SwitchDoorId         [int] IDENTITY (1, 1) NOT NULL  ," _
                       & "f_DoorID   [int]  NOT NULL Default(0) ," _
                       & "f_Notes      [ntext]  NULL  )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " ALTER TABLE [t_d_doors4switch] WITH NOCHECK ADD " _
                        & vbTab & "CONSTRAINT [PK_t_d_doors4switch] PRIMARY KEY  CLUSTERED " _
                        & " ([f_SwitchDoorId])  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        Exit Try

                    End If
                    strSql = "CREATE TABLE t_d_doors4switch ( " _
                    & "f_SwitchDoorId AUTOINCREMENT NOT NULL ," _
                    & "f_DoorID INT NOT NULL   DEFAULT 0 ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_d_doors4switch PRIMARY KEY  (f_SwitchDoorId))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
            End If

            If dbVer <= 24 Then
                Try
                    If isSqlServer Then
                        ' Links doors to operators. As in the other link tables, the key is a
                        ' separate identity column.
                        strSql = "CREATE TABLE t_d_doors4Operator ( " _
                       & "f_OperatorDoorId         [int] IDENTITY (1, 1) NOT NULL  ," _
                       & "f_DoorID   [int]  NOT NULL Default(0) ," _
                       & "f_OperatorID   [int]  NOT NULL Default(0) ," _
                       & "f_Notes      [ntext]  NULL  )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " ALTER TABLE [t_d_doors4Operator] WITH NOCHECK ADD " _
                        & vbTab & "CONSTRAINT [PK_t_d_doors4Operator] PRIMARY KEY  CLUSTERED " _
                        & " ([f_OperatorDoorId])  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        Exit Try

                    End If
                    strSql = "CREATE TABLE t_d_doors4Operator ( " _
                    & "f_OperatorDoorId AUTOINCREMENT NOT NULL ," _
                    & "f_DoorID INT NOT NULL   DEFAULT 0 ," _
                    & "f_OperatorID INT NOT NULL   DEFAULT 0 ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_d_doors4Operator PRIMARY KEY  (f_OperatorDoorId))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    If isSqlServer Then
                        ' Links groups to operators in the same shape as t_d_doors4Operator. It
                        ' has its own Try, so it is attempted even if the door table failed.
                        strSql = "CREATE TABLE t_b_Group4Operator ( " _
                             & "f_OperatorGroupId         [int] IDENTITY (1, 1) NOT NULL  ," _
                             & "f_GroupID   [int]  NOT NULL Default(0) ," _
                             & "f_OperatorID   [int]  NOT NULL Default(0) ," _
                             & "f_Notes      [ntext]  NULL  )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " ALTER TABLE [t_b_Group4Operator] WITH NOCHECK ADD " _
                        & vbTab & "CONSTRAINT [PK_t_b_Group4Operator] PRIMARY KEY  CLUSTERED " _
                        & " ([f_OperatorGroupId])  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        Exit Try

                    End If
                    strSql = "CREATE TABLE t_b_Group4Operator ( " _
                    & "f_OperatorGroupId AUTOINCREMENT NOT NULL ," _
                    & "f_GroupID INT NOT NULL   DEFAULT 0 ," _
                    & "f_OperatorID INT NOT NULL   DEFAULT 0 ," _
                    & "f_Notes MEMO ," _
                    & "CONSTRAINT PK_t_b_Group4Operator PRIMARY KEY  (f_OperatorGroupId))"

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

            End If
            If dbVer <= 25 Then
                i = 41
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))

                i = 47
                ' Parameter 47 defaults to an empty string.
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "", resStr.GetString("strParamNote" & i))

                Try
                    ' A single nullable f_ReaderID column with no key. The bracketed names and INT
                    ' type are valid in both Jet and SQL Server, so no branch is needed.
                    strSql = "CREATE TABLE  [t_d_Reader4Meal] ( " _
                    & "[f_ReaderID] INT  NULL )"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                Try
                    ' Table and rows share one Try, so an existing table does not get a second set
                    ' of rows. Row 1 holds f_ParamVal 60. Rows 2 to 5 split the day into
                    ' 04:00–09:59, 10:00–15:59, 16:00–21:59 and 22:00–03:59.
                    strSql = "   CREATE TABLE  [t_b_MealSetup] "
                    ' f_ID is not declared as a key, and f_ParamVal keeps two decimal places.
                    strSql = strSql & "( [f_ID] INT NOT NULL , [f_Value] INT NULL , [f_BeginHMS] DATETIME NULL ,[f_EndHMS] DATETIME NULL , [f_ParamVal]   Numeric(10,2)   NULL ) "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    strSql = " INSERT INTO [t_b_MealSetup] ([f_ID], [f_Value], [f_BeginHMS] ,[f_EndHMS] , [f_ParamVal]) "
                    strSql = strSql & "VALUES (1, 0,NULL, NULL,60)"
                    ' The command from CREATE TABLE is reused with new text for each insert,
                    ' rather than a new one being built.
                    cmdSql.CommandText = strSql
                    cmdSql.ExecuteNonQuery()

                    strSql = " INSERT INTO [t_b_MealSetup] ([f_ID], [f_Value], [f_BeginHMS] ,[f_EndHMS] , [f_ParamVal]) "
                    ' Rows 2 to 5 all get 1 in f_Value and 0 in f_ParamVal. Row 1 is the only one
                    ' with 0 and 60.
                    strSql = strSql & "VALUES (2, 1," & PrepareStr("04:00", True, " HH:mm") & "," & PrepareStr("09:59", True, " HH:mm") & ",0)"
                    cmdSql.CommandText = strSql
                    cmdSql.ExecuteNonQuery()

                    strSql = " INSERT INTO [t_b_MealSetup] ([f_ID], [f_Value], [f_BeginHMS] ,[f_EndHMS] , [f_ParamVal]) "
                    strSql = strSql & "VALUES (3, 1," & PrepareStr("10:00", True, " HH:mm") & "," & PrepareStr("15:59", True, " HH:mm") & ",0)"
                    cmdSql.CommandText = strSql
                    cmdSql.ExecuteNonQuery()

                    strSql = " INSERT INTO [t_b_MealSetup] ([f_ID], [f_Value], [f_BeginHMS] ,[f_EndHMS] , [f_ParamVal]) "
                    strSql = strSql & "VALUES (4, 1," & PrepareStr("16:00", True, " HH:mm") & "," & PrepareStr("21:59", True, " HH:mm") & ",0)"
                    cmdSql.CommandText = strSql
                    cmdSql.ExecuteNonQuery()

                    strSql = " INSERT INTO [t_b_MealSetup] ([f_ID], [f_Value], [f_BeginHMS] ,[f_EndHMS] , [f_ParamVal]) "
                    ' The last window ends at 03:59, before it starts, so it runs past midnight.
                    strSql = strSql & "VALUES (5, 1," & PrepareStr("22:00", True, " HH:mm") & "," & PrepareStr("03:59", True, " HH:mm") & ",0)"
                    cmdSql.CommandText = strSql
                    cmdSql.ExecuteNonQuery()

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

            End If


            If dbVer <= 26 Then
                Try
                    ' If/Else is used instead of Exit Try because the next table is created in the
                    ' same Try. A failure on t_b_Arm skips t_b_group4PCCheckAccess as well.
                    If isSqlServer Then
                        strSql = "CREATE TABLE t_b_Arm ( " _
                        & "f_Id        [int] IDENTITY (1, 1) NOT NULL  ," _
                        & "f_ControllerID   [int]  NOT NULL Default(0) ," _
                        & "f_AlarmTimeout   [int]  NOT NULL Default(300) ," _
                        & "f_ArmTimeout   [int]  NOT NULL Default(30) ," _
                        & "f_DisarmTimeout   [int]  NOT NULL Default(30) ," _
                        & "f_ArmMode   [int]  NOT NULL Default(126) ," _
                        & "f_Notes      [ntext]  NULL  )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " ALTER TABLE [t_b_Arm] WITH NOCHECK ADD " _
                        & vbTab & "CONSTRAINT [PK_t_b_Arm] PRIMARY KEY  CLUSTERED " _
                        & " ([f_Id])  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Else

                        strSql = "CREATE TABLE t_b_Arm ( " _
                        & "f_Id AUTOINCREMENT NOT NULL ," _
                        & "f_ControllerID INT NOT NULL   DEFAULT 0 ," _
                        & "f_AlarmTimeout INT NOT NULL   DEFAULT 300 ," _
                        & "f_ArmTimeout INT NOT NULL   DEFAULT 30 ," _
                        & "f_DisarmTimeout INT NOT NULL   DEFAULT 30 ," _
                        & "f_ArmMode INT NOT NULL   DEFAULT 126 ," _
                        & "f_Notes MEMO ," _
                        & "CONSTRAINT PK_t_b_Arm PRIMARY KEY  (f_Id))"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    End If


                    If isSqlServer Then
                        ' f_MoreCards defaults to 1, and f_GroupType and f_CheckAccessActive to 0.
                        ' f_SoundFileName is nullable text.
                        strSql = "CREATE TABLE t_b_group4PCCheckAccess ( " _
                        & "f_Id        [int] IDENTITY (1, 1) NOT NULL  ," _
                        & "f_GroupID   [int]  NOT NULL Default(0) ," _
                        & "f_GroupType   [int]  NOT NULL Default(0) ," _
                        & "f_CheckAccessActive   [int]  NOT NULL Default(0) ," _
                        & "f_MoreCards   [int]  NOT NULL Default(1) ," _
                        & "f_SoundFileName   [nvarchar] (255)  NULL," _
                        & "f_Notes      [ntext]  NULL  )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " ALTER TABLE [t_b_group4PCCheckAccess] WITH NOCHECK ADD " _
                        & vbTab & "CONSTRAINT [PK_t_b_group4PCCheckAccess] PRIMARY KEY  CLUSTERED " _
                        & " ([f_Id])  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Else
                        strSql = "CREATE TABLE t_b_group4PCCheckAccess ( " _
                        & "f_Id AUTOINCREMENT NOT NULL ," _
                        & "f_GroupID INT NOT NULL   DEFAULT 0 ," _
                        & "f_GroupType INT NOT NULL   DEFAULT 0 ," _
                        & "f_CheckAccessActive INT NOT NULL   DEFAULT 0 ," _
                        & "f_MoreCards INT NOT NULL   DEFAULT 1 ," _
                        & "f_SoundFileName TEXT (255) NULL ," _
                        & "f_Notes MEMO ," _
                        & "CONSTRAINT PK_t_b_group4PCCheckAccess PRIMARY KEY  (f_Id))"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                Try
                    If isSqlServer Then
                        Try

                            ' SQL Server refuses to change a column's type while a default
                            ' constraint is bound to it. So the default is dropped, the column
                            ' altered, and the same default added back. The same three steps are
                            ' repeated for the buffer and record tables below.
                            strSql = "ALTER TABLE [t_b_IDCard] DROP CONSTRAINT [DF_t_b_IDCard_f_CardNO]"
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()
                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

                        End Try


                        ' Widens the card number to nvarchar(50). The same change is made to
                        ' t_d_CardRecordBuf and t_d_CardRecord below.
                        strSql = " ALTER TABLE t_b_IDCard  ALTER COLUMN f_CardNO [nvarchar] (50)  NOT NULL  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        ' NOT NULL is stated again because ALTER COLUMN replaces the whole column
                        ' definition.
                        cmdSql.ExecuteNonQuery()


                        strSql = "ALTER TABLE [t_b_IDCard] ADD CONSTRAINT [DF_t_b_IDCard_f_CardNO] DEFAULT (0) FOR [f_CardNO]"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        ' This re-add gets 180 seconds, while the ALTER COLUMN just above runs
                        ' with the command's default timeout.
                        cmdSql.CommandTimeout = 180
                        cmdSql.ExecuteNonQuery()

                        Try
                            ' All buffered records are deleted before the card number column of
                            ' the buffer table changes type. The Access branch does the same.
                            strSql = "DELETE FROM [t_d_CardRecordBuf] "
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            ' The DELETE and the DROP share this Try. If the DELETE fails, the
                            ' DROP is skipped too, and the ALTER below meets the default that is
                            ' still bound.
                            cmdSql.ExecuteNonQuery()

                            strSql = "ALTER TABLE [t_d_CardRecordBuf] DROP CONSTRAINT [DF_t_d_CardRecordBuf_f_CardNO]"
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                        End Try

                        strSql = " ALTER TABLE t_d_CardRecordBuf   ALTER COLUMN f_CardNO  [nvarchar] (50)  NULL "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = "ALTER TABLE [t_d_CardRecordBuf] ADD CONSTRAINT [DF_t_d_CardRecordBuf_f_CardNO] DEFAULT (0) FOR [f_CardNO]"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()


                        Try
                            strSql = "ALTER TABLE [t_d_CardRecord] DROP CONSTRAINT [DF_t_d_CardRecord_f_CardNO]"
                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.CommandTimeout = 180
                            ' Dropping the default on the record table also gets 180 seconds.
                            cmdSql.ExecuteNonQuery()


                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

                        End Try
                        strSql = " ALTER TABLE t_d_CardRecord  ALTER COLUMN f_CardNO [nvarchar] (50)  NOT NULL  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.CommandTimeout = 180
                        cmdSql.ExecuteNonQuery()

                        strSql = "ALTER TABLE [t_d_CardRecord] ADD CONSTRAINT [DF_t_d_CardRecord_f_CardNO] DEFAULT (0) FOR [f_CardNO]"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        ' Restores the same default of 0 on t_d_CardRecord before the branch
                        ' leaves.
                        cmdSql.ExecuteNonQuery()

                        Exit Try

                    End If
                    ' These four Access statements share the Try, so a failure on t_b_IDCard skips
                    ' the buffer delete and both later changes.
                    strSql = "ALTER TABLE t_b_IDCard  ALTER COLUMN  f_CardNO  TEXT (50) NOT NULL"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    ' Access form of the card-number change. The buffer is emptied first, as on
                    ' SQL Server.
                    strSql = "DELETE FROM [t_d_CardRecordBuf] "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    strSql = "ALTER TABLE t_d_CardRecordBuf  ALTER COLUMN  f_CardNO  TEXT (50)  NULL"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()


                    strSql = "ALTER TABLE t_d_CardRecord  ALTER COLUMN  f_CardNO  TEXT (50) NOT NULL"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.CommandTimeout = 180
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try


                Try
                    If isSqlServer Then
                        Try
                            ' Per consumer and controller, moves the control segment of doors 1 to
                            ' 4 into four columns. Example: door 1 with segment 3 and door 3 with
                            ' segment 7 gives 3, 0, 7, 0. Two privilege rows for the same door
                            ' would have their segments added.
                            strSql = "CREATE VIEW v_d_Privilege_V50 AS  " _
                        & " SELECT  DISTINCT b.f_ConsumerID, b.f_ControllerID, b.f_EndYMD,b.f_Password,b.f_CardNO, c.f_ControlSegID1,c.f_ControlSegID2, c.f_ControlSegID3,c.f_ControlSegID4 " _
                        & " from v_d_Privilege b, " _
                        & " (SELECT a.f_ConsumerID,a.f_ControllerID " _
                        & " , sum(case when a.f_DoorNO ='1' then a.f_ControlSegID else 0 end) AS f_ControlSegID1 " _
                        & " , sum(case when a.f_DoorNO ='2' then a.f_ControlSegID else 0 end) AS f_ControlSegID2 " _
                        & " , sum(case when a.f_DoorNO ='3' then a.f_ControlSegID else 0 end) AS f_ControlSegID3 " _
                        & " , sum(case when a.f_DoorNO ='4' then a.f_ControlSegID else 0 end) AS f_ControlSegID4 " _
                        & " FROM v_d_Privilege a group by f_ConsumerID,f_ControllerID) as c " _
                        & " where b.f_ConsumerID = c.f_ConsumerID and b.f_ControllerID=c.f_ControllerID "

                            cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                            cmdSql.ExecuteNonQuery()

                        Catch ex As Exception
                            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

                        End Try
                        Exit Try

                    End If
                    Try
                        ' Jet has no CASE, so IIf picks the segment for the matching door and 0
                        ' otherwise. The result is the same as the SQL Server form.
                        strSql = "CREATE VIEW v_d_Privilege_V50 AS  " _
                    & " SELECT  DISTINCT b.f_ConsumerID, b.f_ControllerID, b.f_EndYMD,b.f_Password,b.f_CardNO, c.f_ControlSegID1,c.f_ControlSegID2, c.f_ControlSegID3,c.f_ControlSegID4 " _
                    & " from v_d_Privilege b, " _
                    & " (SELECT a.f_ConsumerID,a.f_ControllerID " _
                    & " ,sum(IIf(a.f_DoorNO='1',a.f_ControlSegID,0)) AS f_ControlSegID1 " _
                    & " , sum(IIf(a.f_DoorNO='2',a.f_ControlSegID,0)) AS f_ControlSegID2 " _
                    & " , sum(IIf(a.f_DoorNO='3',a.f_ControlSegID,0)) AS f_ControlSegID3 " _
                    & " , sum(IIf(a.f_DoorNO='4',a.f_ControlSegID,0)) AS f_ControlSegID4 " _
                    & " FROM v_d_Privilege a group by f_ConsumerID,f_ControllerID) as c " _
                    & " where b.f_ConsumerID = c.f_ConsumerID and b.f_ControllerID=c.f_ControllerID "

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

                    End Try

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

                End Try

                'ValneviaV501 
                i = 42
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))

                i = 43
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))
                '---会议管理

                Try

                    If isSqlServer Then
                        ' All four meeting tables share this Try, in the order t_d_Reader4Meeting,
                        ' t_d_Meeting, t_d_MeetingAdr, t_d_MeetingConsumer. If an earlier CREATE
                        ' fails, the later ones are not attempted.
                        strSql = "CREATE TABLE  [t_d_Reader4Meeting] ( " _
                        & "f_MeetingNO   [nvarchar] (15)   NOT NULL," _
                        & "[f_ReaderID] INT  NULL )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Else
                        strSql = "CREATE TABLE  [t_d_Reader4Meeting] ( " _
                        & "f_MeetingNO TEXT (15) NOT NULL," _
                        & "[f_ReaderID] INT  NULL )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    End If


                    If isSqlServer Then
                        ' f_MeetingNO, up to 15 characters, is the key of t_d_Meeting.
                        ' t_d_Reader4Meeting and t_d_MeetingConsumer carry the same column.
                        strSql = "CREATE TABLE t_d_Meeting ( " _
                        & "f_MeetingNO   [nvarchar] (15)   NOT NULL," _
                        & "f_MeetingName   [nvarchar] (255)  NULL," _
                        & "f_MeetingAdr   [nvarchar] (255)  NULL," _
                        & "f_MeetingDateTime   DATETIME NOT NULL," _
                         & "f_SignStartTime   DATETIME NOT NULL," _
                          & "f_SignEndTime   DATETIME NOT NULL," _
                        & "f_Content   [nvarchar] (255)  NULL," _
                        & "f_Notes      [ntext]  NULL  )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                        strSql = " ALTER TABLE [t_d_Meeting] WITH NOCHECK ADD " _
                         & vbTab & "CONSTRAINT [PK_t_d_Meeting] PRIMARY KEY  CLUSTERED " _
                          & " ([f_MeetingNO])  "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    Else
                        strSql = "CREATE TABLE t_d_Meeting ( " _
                         & "f_MeetingNO TEXT (15) NOT NULL," _
                         & "f_MeetingName TEXT (255) NULL ," _
                        & "f_MeetingAdr TEXT (255) NULL ," _
                         & "f_MeetingDateTime   DATETIME NOT NULL," _
                         & "f_SignStartTime   DATETIME NOT NULL," _
                          & "f_SignEndTime   DATETIME NOT NULL," _
                        & "f_Content TEXT (255) NULL ," _
                        & "f_Notes MEMO ," _
                        & "CONSTRAINT PK_t_d_Meeting PRIMARY KEY  (f_MeetingNO))"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    End If
                    If isSqlServer Then
                        ' Neither form declares a key on t_d_MeetingAdr.
                        strSql = "CREATE TABLE t_d_MeetingAdr ( " _
                        & "f_MeetingAdr   [nvarchar] (255)  NOT NULL," _
                          & "f_ReaderID   INT   NOT NULL Default 0," _
                          & "f_Notes      [ntext]  NULL  )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()


                    Else
                        strSql = "CREATE TABLE t_d_MeetingAdr ( " _
                          & "f_MeetingAdr TEXT (255) NOT NULL ," _
                          & "f_ReaderID   INT   NOT NULL Default 0," _
                          & "f_Notes MEMO )"

                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    End If

                    If isSqlServer Then
                        ' f_MeetingIdentity defaults to -1, and f_SignWay and f_CardRecordID to 0.
                        ' f_SignRealTime stays Null until it is set. Neither form adds a key
                        ' constraint to this table.
                        strSql = "CREATE TABLE t_d_MeetingConsumer ( " _
                         & " f_Id        [int] IDENTITY (1, 1) NOT NULL  ," _
                         & " f_MeetingNO   [nvarchar] (15)   NOT NULL," _
                         & " f_ConsumerID   [int]  NOT NULL Default(0) ," _
                         & " f_MeetingIdentity    INT NOT NULL   DEFAULT -1," _
                         & " f_Seat   [nvarchar] (255)  NULL," _
                         & " f_SignWay   [int]  NOT NULL Default(0)," _
                         & " f_SignRealTime   DATETIME NULL," _
                         & " f_CardRecordID  INT NOT NULL   DEFAULT 0 ," _
                         & " f_Notes      [ntext]  NULL  )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    Else
                        strSql = "CREATE TABLE t_d_MeetingConsumer ( " _
                         & " f_Id AUTOINCREMENT NOT NULL ," _
                         & " f_MeetingNO   TEXT (15)   NOT NULL," _
                         & " f_ConsumerID    INT NOT NULL   DEFAULT 0 ," _
                         & " f_MeetingIdentity    INT NOT NULL   DEFAULT -1," _
                         & " f_Seat   TEXT (255) NULL," _
                         & " f_SignWay   int  NOT NULL Default 0," _
                         & " f_SignRealTime  DATETIME NULL," _
                         & " f_CardRecordID  INT NOT NULL   DEFAULT 0 ," _
                         & " f_Notes      MEMO  )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    End If
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                '-----------TaskPrivilege OK
                '会议管理
                '---任务操作权限配置
                Try
                    ' Skips this whole block when any dfrmGetRecordTaskList right exists, so
                    ' rights 82 and 83 are not inserted twice.
                    strSql = "SELECT * FROM t_s_OperatorMode WHERE f_FunctionEName = " & PrepareStr("dfrmGetRecordTaskList", False, "")
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    rdPeople = cmdSql.ExecuteReader
                    ' The reader is closed before leaving, because the connection is reused below.
                    If rdPeople.HasRows Then
                        ' HasRows is tested without Read. A matching row for any operator skips
                        ' the inserts for all operators.
                        rdPeople.Close()
                        Exit Try
                    End If
                    rdPeople.Close()

                    strSql = "Select * from t_s_Operator "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    rdPeople = cmdSql.ExecuteReader
                    Dim listId As New ArrayList
                    listId.Add(0)
                    While rdPeople.Read
                        listId.Add(rdPeople.Item("f_OperatorID"))
                    End While
                    rdPeople.Close()
                    Dim j As Long
                    For j = 0 To listId.Count - 1
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        ' Serials 82 and 83, both type 1 with full rights, for operator 0 and
                        ' every operator in the list.
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmGetRecordTaskList'," & PrepareStr(resStr.GetString("strPrivilege_dfrmGetRecordTaskList"), False, "") & ",1,1,1,1,82,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                        strSql = "INSERT INTO t_s_OperatorMode (f_OperatorID, f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Type, f_SerialNo, f_Note) "
                        strSql = strSql & " VALUES(" & listId(j) & ",'dfrmUploadPrivilegeTaskList'," & PrepareStr(resStr.GetString("strPrivilege_dfrmUploadPrivilegeTaskList"), False, "") & ",1,1,1,1,83,'' )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()

                    Next

                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try

                i = 44
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "6000", resStr.GetString("strParamNote" & i))
            End If

            If dbVer <= 27 Then
                'Base111102的已经加上
                i = 44
                ' Option 44 is added at "<= 27". Parameter 44 above is numbered in a separate
                ' series.
                updateNewFunctionOption(i, resStr.GetString("strFunctionName" & i), 0, "", resStr.GetString("strFunctionNote" & i))
            End If
            If dbVer <= 28 Then

                Try

                    ' The two forms differ only in the COLUMN keyword and the bracketed type with
                    ' a parenthesised default, so one command runs whichever text was chosen.
                    If isSqlServer Then
                        strSql = " ALTER TABLE t_d_shift_AttStatistic  ADD f_DayRealWork  [int]  NOT NULL Default(0)  "
                    Else
                        strSql = " ALTER TABLE t_d_shift_AttStatistic  ADD COLUMN f_DayRealWork INT  NOT NULL DEFAULT 0 "
                    End If

                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.ExecuteNonQuery()

                    If isSqlServer Then
                        ' Redefined for the same reason as v_b_Door: the SELECT * column list must
                        ' pick up f_DayRealWork.
                        strSql = " ALTER   VIEW v_d_Shift_AttStatistic " _
                        & " AS " _
                        & " SELECT t_d_shift_AttStatistic.*, v_b_ConsumerIDCard.f_GroupName AS f_GroupName, v_b_ConsumerIDCard.f_ConsumerName AS f_ConsumerName, " _
                        & " v_b_ConsumerIDCard.f_ConsumerNO AS f_ConsumerNO,    v_b_ConsumerIDCard.f_WorkNo AS f_WorkNo " _
                        & " FROM v_b_ConsumerIDCard RIGHT OUTER JOIN " _
                        & " t_d_shift_AttStatistic ON v_b_ConsumerIDCard.f_ConsumerID = t_d_shift_AttStatistic.f_ConsumerID "
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    End If

                    ' Runs for both back ends after the optional view change. It shares the Try,
                    ' so a failed ADD skips both the view change and this reset.
                    strSql = " Update t_d_shift_AttStatistic "
                    strSql = strSql & " SET f_DayRealWork=0 "
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    cmdSql.CommandTimeout = 180
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
            End If


            ' A second block with the same "<= 28" test that runs after the first. Its calls are
            ' outside any Try, so an exception here skips the later steps.
            If dbVer <= 28 Then
                ' Only replaced while the value is still exactly "18:00:00", so values the user
                ' edited stay. The new value is today's date followed by 18:00:00.
                If getSystemParam(34, "") = "18:00:00" Then
                    '默认为0, 否则大于18:00的访问会诊为下一天
                    updateNewParam(34, resStr.GetString("strParamName34"), resStr.GetString("strParamEName34"), Format(Now, "yyyy-MM-dd 18:00:00"), resStr.GetString("strParamNote34"))
                End If


            End If

            If dbVer <= 30 Then
                ' Only SQL Server gets the upload tables. Access databases pass through this step
                ' unchanged.
                If isSqlServer Then
                    Try
                        ' The card upload table has no key and keeps f_CardNO as nvarchar(50), the
                        ' width set in the version 26 step.
                        strSql = " CREATE TABLE [t_b_IDCard_Upload] ( " _
                            & "[f_CardID] [int] NOT NULL ," _
                            & "[f_CardNO] [nvarchar] (50)  NOT NULL CONSTRAINT [DF_t_b_IDCard_Upload_f_CardNO] DEFAULT (0)," _
                            & "[f_CardStatusDesc] [nvarchar] (50)  NOT NULL CONSTRAINT [DF_t_b_IDCard_Upload_f_CardStatusDesc] DEFAULT (0)," _
                            & "[f_ConsumerID] [int] NULL ," _
                            & "[f_IssueDate] [datetime] NULL ," _
                            & "[f_Deadline] [datetime] NULL ," _
                            & "[f_LostDate] [datetime] NULL ," _
                            & "[f_DeletedDate] [datetime] NULL ," _
                            & "[f_StatusChangeDate] [datetime] NULL )"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try

                    Try
                        ' Mirrors t_b_Consumer with the columns added in the version 8, 11 and 13
                        ' steps: f_PatrolEnabled, f_WorkNo through f_TechGrade, and f_bShift. Here
                        ' they are nvarchar(100), where the Access step used TEXT(50).
                        strSql = " CREATE TABLE [t_b_Consumer_Upload] (" _
                        & "[f_ConsumerID] [int] NOT NULL ," _
                        & "[f_ConsumerNO] [int] NULL CONSTRAINT [DF_t_b_Consumer_Upload_f_ConsumerNO] DEFAULT (0)," _
                        & "[f_ConsumerName] [nvarchar] (100)  NULL ," _
                        & "[f_ConsumerGrade] [nvarchar] (100)  NULL ," _
                        & "[f_GroupID] [int] NULL CONSTRAINT [DF_t_b_Consumer_Upload_f_GroupID] DEFAULT (0)," _
                        & "[f_AttendEnabled] [int] NULL CONSTRAINT [DF_t_b_Consumer_Upload_f_AttendEnabled] DEFAULT (1)," _
                        & "[f_DoorEnabled] [int] NULL CONSTRAINT [DF_t_b_Consumer_Upload_f_DoorEnabled] DEFAULT (1)," _
                        & "[f_BeginYMD] [datetime] NULL CONSTRAINT [DF_t_b_Consumer_Upload_f_BeginYMD] DEFAULT (convert(datetime,'2004 - 1 - 1'))," _
                        & "[f_EndYMD] [datetime] NULL CONSTRAINT [DF_t_b_Consumer_Upload_f_EndYMD] DEFAULT (convert(datetime,'2020-12-31'))," _
                        & "[f_Password] [nvarchar] (100)  NULL CONSTRAINT [DF_t_b_Consumer_Upload_f_Password] DEFAULT (123456)," _
                        & "[f_PhotoPath] [nvarchar] (100)  NULL ," _
                        & "[f_Note] [ntext]  NULL ," _
                        & "[f_PatrolEnabled] [int] NOT NULL CONSTRAINT [DF_t_b_Consumer_Upload_f_PatrolEnabled] DEFAULT (0)," _
                        & "[f_WorkNo] [nvarchar] (100)  NULL ," _
                        & "[f_Title] [nvarchar] (100)  NULL ," _
                        & "[f_Culture] [nvarchar] (100)  NULL ," _
                        & "[f_Hometown] [nvarchar] (100)  NULL ," _
                        & "[f_Birthday] [nvarchar] (100)  NULL ," _
                        & "[f_Marriage] [nvarchar] (100)  NULL ," _
                        & "[f_JoinDate] [nvarchar] (100)  NULL ," _
                        & "[f_LeaveDate] [nvarchar] (100)  NULL ," _
                        & "[f_CertificateType] [nvarchar] (100)  NULL ," _
                        & "[f_CertificateID] [nvarchar] (100)  NULL ," _
                        & "[f_SocialInsuranceNo] [nvarchar] (100)  NULL ," _
                        & "[f_Addr] [nvarchar] (100)  NULL ," _
                        & "[f_Postcode] [nvarchar] (100)  NULL ," _
                        & "[f_Sex] [nvarchar] (100)  NULL ," _
                        & "[f_Nationality] [nvarchar] (100)  NULL ," _
                        & "[f_Religion] [nvarchar] (100)  NULL ," _
                        & "[f_EnglishName] [nvarchar] (100)  NULL ," _
                        & "[f_Mobile] [nvarchar] (100)  NULL ," _
                        & "[f_HomePhone] [nvarchar] (100)  NULL ," _
                        & "[f_Telephone] [nvarchar] (100)  NULL ," _
                        & "[f_Email] [nvarchar] (100)  NULL ," _
                        & "[f_Political] [nvarchar] (100)  NULL ," _
                        & "[f_CorporationName] [nvarchar] (100)  NULL ," _
                        & "[f_TechGrade] [nvarchar] (100)  NULL ," _
                        & "[f_bShift] [int] NOT NULL CONSTRAINT [DF_t_b_Consumer_Upload_f_bShift] DEFAULT (0))"
                        cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                        cmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                    End Try
                End If
            End If
            'Release56256
            If dbVer <= 31 Then
                Try
                    ' Among card numbers held by more than one row, rows whose status is not '0'
                    ' are deleted. For example, a card with rows of status '0' and '1' keeps only
                    ' the '0' row, while two rows both with status '0' remain.
                    strSql = "DELETE FROM [t_b_IDCard] WHERE f_CardStatusDesc <>'0' AND f_CardNO IN( SELECT f_CardNO FROM [t_b_IDCard] group by f_CardNO having COUNT(f_CardNO)>1)"
                    cmdSql = New OleDb.OleDbCommand(strSql, cnData)
                    ' 300 seconds, the longest timeout set anywhere in this method.
                    cmdSql.CommandTimeout = 300
                    cmdSql.ExecuteNonQuery()
                Catch ex As Exception
                    wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                End Try
                ' Writes the value of parameter 35 into its notes. The backup step at the top of
                ' this method reads those notes as the second backup folder.
                setSystemParamNotes(35, getSystemParam(35, ""), "")
            End If
            If dbVer <= 32 Then
                ' Parameter 49 defaults to "0".
                i = 49
                updateNewParam(i, resStr.GetString("strParamName" & i), resStr.GetString("strParamEName" & i), "0", resStr.GetString("strParamNote" & i))
            End If
            ' Version 7 and later get the short note "V<old> => V<new>", for example "V12 => V33".
            ' Older databases get the longer note.
            If dbVer >= 7 Then
                ' Reached only when no exception escaped to the outer Catch. The next start then
                ' reads newVer from parameter 9 and skips every step.
                updateNewParam(9, "Database Version", "dbVersion", newVer, "V" & dbVer & " => V" & newVer)
            Else
                updateNewParam(9, "数据库版本", "dbVersion", newVer, "从V" & dbVer & "升级到V" & newVer & "--Access版本MJV98--版本4； 版本：报警V3--2004-4, Wgxf使用为V1， 增加巡更后为V2--2004-3")
            End If
            ' Passes the same "V<old> => V<new>" text with EventLogEntryType.Information,
            ' whichever note was written above.
            wgLog("V" & dbVer & " => V" & newVer, EventLogEntryType.Information, Nothing)
            End If

        Catch ex As Exception
            ' Logs the exception that ended the upgrade early. The steps after the failing
            ' statement and the version write did not run.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

        Finally
            ' Closes only if the connection is still open; a failure such as a failed reopen
            ' further up leaves it closed.
            If cnData.State <> ConnectionState.Closed Then
                cnData.Close()
            End If

        End Try

        ' Runs after the outer Try whatever happened there, unless End has already stopped the
        ' process.
        Try
            ' Restores MaxLocksPerFile only when this method raised it, the old value was read at
            ' the start, and the old value differs from the current one. This runs after the
            ' connection is closed.
            If restoreMaxLocks Then
                LocalMachineKey = Microsoft.Win32.Registry.LocalMachine
                ' Opened writable again. A missing key makes GetValue throw, and the Catch below
                ' logs it.
                LocalMachineKey = LocalMachineKey.OpenSubKey("SOFTWARE\Microsoft\Jet\4.0\Engines\Jet 4.0", True)
                '原来的值与当前值不同时才改回来
                If OldMaxLocksPerFile <> LocalMachineKey.GetValue("MaxLocksPerFile") AndAlso OldMaxLocksPerFile <> "" Then
                    ' Writes back the text read at the start of the method.
                    LocalMachineKey.SetValue("MaxLocksPerFile", OldMaxLocksPerFile)
                End If
                LocalMachineKey.Close()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        End Try
    End Sub

End Module
