' Provides a maintenance dialog for the Jet database. It can compact the database into a
' timestamped backup file and copy that file back over the live database. It can also delete every
' row of the tables picked by checkboxes, or reset picked settings tables to fixed default rows.
' The clear and restore handlers each build a status string by appending every SQL call's result,
' and they report failure if a "0" appears anywhere in it. The two compact handlers set the shared
' gbStopComm flag and pause briefly first. They create the JRO engine, registering msjro.dll from
' the startup folder when the first attempt fails.
Imports JRO

Partial Public Class dfrmDbmanage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one non-query statement on a new connection built from g_cnStrAcc. It returns "1" on
    ''' success and "0" on any exception, so callers can concatenate results and search the text for
    ''' "0". The command text is executed exactly as passed in.
    ''' </summary>
    Private Function runSql(ByVal strCommand As String) As String
        Dim cn As New OleDb.OleDbConnection(g_cnStrAcc)
        Dim cmd As OleDb.OleDbCommand
        Dim recordsValue, strSql As String
        strSql = strCommand
        ' Failure is the default, so any exception raised before the last statement of the Try
        ' leaves "0" as the result.
        runSql = "0"
        Try
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            End If
            cmd = New OleDb.OleDbCommand(strSql, cn)
            ' The affected-row count plays no part in the result. An UPDATE or DELETE that matches
            ' no rows still ends with "1".
            recordsValue = cmd.ExecuteNonQuery()
            runSql = "1"
        Catch ex As Exception
            ' The error is logged with its full trace and also shown to the user. The caller still
            ' gets "0" and carries on with its next statement, so a batch with several failures
            ' shows one message box per failure.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            ' Closing in Finally releases the connection whether the statement succeeded or threw.
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If

        End Try
    End Function

    '压缩数据
    Public Sub cmdCompactDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCompactDatabase.Click
        Dim CurCursor As Cursor
        Dim oJro As JetEngine
        Dim sDateFile As String
        Dim path As String
        ' The current cursor is saved here and restored in Finally, so the wait cursor never
        ' outlives the operation.
        CurCursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try

            ' Creating the engine throws when the JRO COM component is not registered. The
            ' fallback runs regsvr32 silently and hidden, waiting for it to finish, then tries
            ' once more. A second failure falls through to the outer Catch.
            Try
                oJro = New JRO.JetEngineClass()
            Catch ex As Exception

                Call Shell("regsvr32 /s """ & Application.StartupPath & "\msjro.dll" & """", vbHide, True)
                oJro = New JRO.JetEngineClass()
            End Try
            ' Sets the shared gbStopComm flag, then waits half a second before the database file
            ' is compacted and replaced.
            gbStopComm = True
            Threading.Thread.Sleep(500)
            ' The name is "iCCard", then the current time as yyyyMMdd_HHmmss, then ".bak". Two
            ' runs within the same second therefore target the same backup name.
            sDateFile = "iCCard" & Format(Now, "yyyyMMdd_HHmmss") & ".bak"

            ' Writes a compacted Jet 4 copy (engine type 5), protected by dbPassword(), into the
            ' backup folder relative to the current working directory. That folder must already
            ' exist; otherwise the exception reaches the outer Catch and the live database is left
            ' untouched.
            oJro.CompactDatabase(g_cnStrAcc, "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Data Source=.\backup\" & sDateFile & ";" & _
                    "User ID=admin;Password=;JET OLEDB:Database Password=" & dbPassword() & ";" & _
                    "Jet OLEDB:Engine Type=5")
            Dim fFile1, fFile2 As System.IO.FileInfo
            fFile1 = New System.IO.FileInfo(".\iCCard.mdb")
            fFile2 = New System.IO.FileInfo(".\backup\" & sDateFile)
            ' The compacted backup overwrites the live .\iCCard.mdb, so the live file becomes the
            ' compacted version while the .bak stays behind as a backup copy.
            fFile2.CopyTo(".\iCCard.mdb", True)
            ' Makes an optional extra copy into the folder held in the notes of system parameter
            ' 35. Errors here are only logged, so a missing or unwritable folder does not turn the
            ' finished compact into a failure.
            Try
                path = getSystemParamNotes(35, "")
                If path <> "" Then
                    ' Dir returns an empty string when the path is not an existing directory. Len
                    ' of that is 0, which is False, so the copy is skipped.
                    If Len(Dir(path, vbDirectory)) Then
                        fFile2.CopyTo(path & "\" & sDateFile, True)
                    End If
                End If
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            End Try
            MsgBox("OK!", MsgBoxStyle.OkOnly, MSGTITLE)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            ' Runs on success and on failure alike, putting back the cursor saved at the start.
            System.Windows.Forms.Cursor.Current = CurCursor
        End Try
    End Sub

    '清空
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' The cursor is reset to Default after the Try rather than in a Finally. Every exception
        ' is caught, though, so the reset still runs.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            Dim sRet As String
            sRet = ""

            ' Each checked box deletes every row of its table, while an unchecked box adds nothing
            ' to sRet. The deletes run in the order written here.
            If chkDepartment.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_b_Group] ")

            End If
            If chkPersonnel.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_b_Consumer] ")

            End If
            If chkCard.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_b_IDCard] ")

            End If
            If chkController.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_b_Controller] ")

            End If
            If chkDoor.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_b_Door] ")

            End If
            If chkReader.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_b_Reader] ")

            End If
            If chkTimeProfile.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_b_ControlSeg] ")

            End If
            If chkAccessPrivilege.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_d_Privilege] ")

            End If
            ' Card records clear both the main table and its buffer table, each adding its own
            ' result character.
            If chkCardRecords.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_d_CardRecord] ")
                sRet = sRet + runSql(" DELETE FROM [t_d_CardRecordBuf] ")
            End If
            If chkAttendanceData.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_d_AttendenceData] ")

            End If
            If chkAttendanceStat.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_d_AttStatistic] ")

            End If
            If chkSignIn.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_d_ManualCardRecord] ")

            End If
            If chkLeaveBusinessTrip.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_d_Leave] ")

            End If
            If chkSendBuffer.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_d_CommSend] ")

            End If
            ' The receive buffer likewise clears two tables, the live one and its backup.
            If chkReceiveBuffer.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_d_CommReceive] ")
                sRet = sRet + runSql(" DELETE FROM [t_d_CommReceiveBackup] ")
            End If
            If chkLog.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_s_wglog] ")

            End If
            If chkTaskList.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_b_TaskList] ")

            End If
            If chkOpenDoorPassword.Checked = True Then
                sRet = sRet + runSql(" DELETE FROM [t_b_ControllerPassword] ")
            End If
            ' Example: three boxes checked with the second delete failing gives sRet "101", which
            ' contains "0", so "Failed?" is shown. With no box checked, sRet stays empty, IndexOf
            ' returns -1, and the success messages appear.
            If sRet.IndexOf("0") >= 0 Then
                MsgBox("Failed?", MsgBoxStyle.Critical, MSGTITLE)
            Else
                MsgBox("清空完成！", MsgBoxStyle.OkOnly, MSGTITLE)
                MsgBox("OK!", MsgBoxStyle.OkOnly, MSGTITLE)
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, MSGTITLE)
        End Try
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    '恢复系统默认值
    Private Sub btnRestoreDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreDefault.Click
        ' Like the clear handler, it appends one result per statement and decides success by
        ' searching for "0".
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            Dim sRet As String
            sRet = ""
            Dim ck As CheckBox
            Dim ctrl As Control
            ' Only direct children of grpSet are visited. Each checked box is matched by
            ' substrings of its caption, so a caption containing several of the texts below runs
            ' every matching section, in the order written.
            For Each ctrl In grpSet.Controls
                If TypeOf ctrl Is CheckBox Then
                    ck = ctrl
                    If ck.Checked = True Then
                        ' Rewrites f_Value of rows 1 to 14 with fixed values and clears both the
                        ' value and the notes of row 15. If a row number is absent, its UPDATE
                        ' changes nothing and still counts as success.
                        If ck.Text.IndexOf("考勤参数设置") >= 0 Then
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='5' WHERE f_No=1")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='120' WHERE f_No=2")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='0.5' WHERE f_No=3")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='5' WHERE f_No=4")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='120' WHERE f_No=5")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='0.5' WHERE f_No=6")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='60' WHERE f_No=7")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='2004-07-18 08:30:00' WHERE f_No=8")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='2004-07-18 17:30:00' WHERE f_No=9")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='2004-07-18 08:30:00' WHERE f_No=10")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='2004-07-18 12:00:00' WHERE f_No=11")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='2004-07-18 13:30:00' WHERE f_No=12")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='2004-07-18 17:30:00' WHERE f_No=13")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]='2' WHERE f_No=14")
                            sRet = sRet + runSql(" UPDATE t_a_Attendence SET [f_Value]=NULL, [f_Notes]=NULL  WHERE f_No=15")
                        End If
                        ' Deletes every holiday row above 2, resets rows 1 and 2, and inserts
                        ' three fixed entries. Rows added by an earlier run are removed again by
                        ' the delete, provided their f_NO is above 2.
                        If ck.Text.IndexOf("节假日设置") >= 0 Then
                            sRet = sRet + runSql(" DELETE FROM [t_a_Holiday] WHERE [f_NO]>2")
                            sRet = sRet + runSql(" UPDATE t_a_Holiday SET [f_Name]='星期六', [f_EName]='Saturday',[f_Value]='0', [f_Type]='1' WHERE f_No=1")
                            sRet = sRet + runSql(" UPDATE t_a_Holiday SET [f_Name]='星期日', [f_EName]='Sunday',[f_Value]='0', [f_Type]='1' WHERE f_No=2")
                            sRet = sRet + runSql(" INSERT INTO [t_a_Holiday](f_Name,f_EName,f_Value,f_Value1,f_Value2,f_Value3, f_Type)  VALUES('元旦','NewYearDay','1-1','上午','1-1','下午','2') ")
                            sRet = sRet + runSql(" INSERT INTO [t_a_Holiday](f_Name,f_EName,f_Value,f_Value1,f_Value2,f_Value3, f_Type)  VALUES('五一劳动节','LaborDay','5-1','上午','5-3','下午','2') ")
                            sRet = sRet + runSql(" INSERT INTO [t_a_Holiday](f_Name,f_EName,f_Value,f_Value1,f_Value2,f_Value3, f_Type)  VALUES('国庆','NationalDay','10-1','上午','10-3','下午','2') ")
                        End If
                        ' The holiday-type table is emptied and refilled with four fixed entries.
                        If ck.Text.IndexOf("假期类别设置") >= 0 Then
                            sRet = sRet + runSql(" DELETE FROM [t_a_HolidayType] ")
                            sRet = sRet + runSql(" INSERT INTO [t_a_HolidayType](f_HolidayType) VALUES('出差') ")
                            sRet = sRet + runSql(" INSERT INTO [t_a_HolidayType](f_HolidayType) VALUES('病假') ")
                            sRet = sRet + runSql(" INSERT INTO [t_a_HolidayType](f_HolidayType) VALUES('事假') ")
                            sRet = sRet + runSql(" INSERT INTO [t_a_HolidayType](f_HolidayType) VALUES('年休假') ")
                        End If
                        ' These statements go through iCCardGlobal.runSql instead of this form's
                        ' runSql, and their results are appended to sRet in the same way.
                        If ck.Text.IndexOf("通信参数") >= 0 Then
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_a_SystemParam SET [f_Value]= '100'  WHERE [f_NO]= 10")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_a_SystemParam SET [f_Value]= '1000'  WHERE [f_NO]= 13")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_a_SystemParam SET [f_Value]= '2'  WHERE [f_NO]= 14")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_a_SystemParam SET [f_Value]= '500'  WHERE [f_NO]= 15")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_a_SystemParam SET [f_Value]= '500'  WHERE [f_NO]= 16")
                        End If
                        ' Sets f_Value of function options 1 to 8 to zero.
                        If ck.Text.IndexOf("扩展功能") >= 0 Then
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_s_FunctionOption SET [f_Value]= 0  WHERE [f_NO]= 1")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_s_FunctionOption SET [f_Value]= 0  WHERE [f_NO]= 2")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_s_FunctionOption SET [f_Value]= 0  WHERE [f_NO]= 3")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_s_FunctionOption SET [f_Value]= 0  WHERE [f_NO]= 4")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_s_FunctionOption SET [f_Value]= 0  WHERE [f_NO]= 5")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_s_FunctionOption SET [f_Value]= 0  WHERE [f_NO]= 6")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_s_FunctionOption SET [f_Value]= 0  WHERE [f_NO]= 7")
                            sRet = sRet + iCCardGlobal.runSql(" UPDATE t_s_FunctionOption SET [f_Value]= 0  WHERE [f_NO]= 8")
                        End If
                        ' Replaces the operator table with five fixed accounts. It then deletes
                        ' the permission rows of every operator with an ID above 0, keeping the
                        ' rows with ID 0 as a template.
                        If ck.Text.IndexOf("操作员") >= 0 Then
                            sRet = sRet + iCCardGlobal.runSql(" DELETE FROM t_s_Operator")
                            sRet = sRet + iCCardGlobal.runSql(" INSERT INTO t_s_Operator(f_OperatorName, f_Password, f_Privilege) Values('t1','123','操作员')")
                            sRet = sRet + iCCardGlobal.runSql(" INSERT INTO t_s_Operator(f_OperatorName, f_Password, f_Privilege) Values('t2','123','管理员')")
                            sRet = sRet + iCCardGlobal.runSql(" INSERT INTO t_s_Operator(f_OperatorName, f_Password, f_Privilege) Values('t3','123','高级管理员')")
                            sRet = sRet + iCCardGlobal.runSql(" INSERT INTO t_s_Operator(f_OperatorName, f_Password, f_Privilege) Values('abc','123','高级管理员')")
                            sRet = sRet + iCCardGlobal.runSql(" INSERT INTO t_s_Operator(f_OperatorName, f_Password, f_Privilege) Values('wg','1234','高级管理员')")
                            sRet = sRet + iCCardGlobal.runSql(" DELETE FROM t_s_OperatorMode WHERE [f_OperatorID]>0")
                            Dim sSql As String
                            ' The INSERT SELECT cross-joins the template rows (f_OperatorID = 0)
                            ' with every operator, copying each template row once per operator
                            ' under that operator's ID. For example, 10 template rows and 5
                            ' operators add 50 rows. The operators must be inserted and the old
                            ' rows deleted first, or rows would be missing or duplicated.
                            sSql = " INSERT INTO t_s_OperatorMode ( f_FunctionEName, f_FunctionName, f_Read, f_Write, f_FullControl, f_Note, f_Type,f_SerialNo, f_OperatorID ) "
                            sSql = sSql & " SELECT t_s_OperatorMode.f_FunctionEName, t_s_OperatorMode.f_FunctionName, t_s_OperatorMode.f_Read, t_s_OperatorMode.f_Write, t_s_OperatorMode.f_FullControl, t_s_OperatorMode.f_Note, t_s_OperatorMode.f_Type, t_s_OperatorMode.f_SerialNo, t_s_Operator.f_OperatorID AS f_OperatorID "
                            sSql = sSql & " FROM t_s_OperatorMode,t_s_Operator "
                            sSql = sSql & " WHERE (((t_s_OperatorMode.f_OperatorID)=0))"
                            sRet = sRet + iCCardGlobal.runSql(sSql)


                        End If
                    End If
                End If
            Next
            ' Same test as in the clear handler. When no box is checked, sRet is empty and the
            ' success message is shown.
            If sRet.IndexOf("0") >= 0 Then
                MsgBox("恢复默认值失败！", MsgBoxStyle.OkOnly, MSGTITLE)
            Else
                MsgBox("恢复默认值完成！", MsgBoxStyle.OkOnly, MSGTITLE)
            End If
        Catch ex As Exception
            ' Unexpected exceptions here are only logged, with no message box. Failures inside
            ' runSql have already been shown to the user.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing the form ends the dialog without any further database work.
        Me.Close()
    End Sub

    '导入
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' Runs the same compact-to-backup and copy-back sequence as cmdCompactDatabase_Click,
        ' without the extra copy to the parameter 35 folder.
        Dim CurCursor As Cursor
        Dim oJro As JetEngine
        CurCursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try

            Try
                oJro = New JRO.JetEngineClass()
            Catch ex As Exception

                Call Shell("regsvr32 /s """ & Application.StartupPath & "\msjro.dll" & """", vbHide, True)
                oJro = New JRO.JetEngineClass()
            End Try
            ' The same flag-and-pause step as in the compact handler, done before the file is
            ' compacted.
            gbStopComm = True
            Threading.Thread.Sleep(500)
            Dim sDateFile As String
            sDateFile = "iCCard" + Format(Now, "yyyyMMdd_HHmmss") + ".bak"
            oJro.CompactDatabase(g_cnStrAcc, "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                   "Data Source=.\backup\" & sDateFile & ";" & _
                   "User ID=admin;Password=;JET OLEDB:Database Password=" & dbPassword() & ";" & _
                   "Jet OLEDB:Engine Type=5")
            Dim fFile1, fFile2 As System.IO.FileInfo
            fFile1 = New System.IO.FileInfo(".\iCCard.mdb")
            fFile2 = New System.IO.FileInfo(".\backup\" & sDateFile)
            ' The live database is overwritten only after CompactDatabase succeeds. Any earlier
            ' exception skips this copy.
            fFile2.CopyTo(".\iCCard.mdb", True)
            MsgBox("数据库压缩成功!", MsgBoxStyle.OkOnly, MSGTITLE)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, MSGTITLE)
        Finally
            System.Windows.Forms.Cursor.Current = CurCursor
        End Try
    End Sub

    Private Sub dfrmDbmanage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Passes this form and True to replaceStr4Control when the form loads, before the user can
        ' click anything.
        replaceStr4Control(Me, True)
    End Sub

End Class
