' Lets the user move consumers between an optional list and a target list, then either copy one
' source consumer's door privileges onto every target or delete privileges for chosen users and
' doors. All three lists are DataViews over the single table dtOptionalUsers, told apart by the
' bSelected column: 1 for targets, 2 for the copy source, and getOptionUserRowfilter for the rest.
' Moving a user is therefore only a rewrite of that column between _unbindConsumer and
' _bindConsumer. The copy and delete handlers build comma-separated ID lists ending in 0, run
' their SQL inside a BEGIN/COMMIT issued as plain commands on one connection, roll back on error,
' and call enableNeedUpload after success. A last routine loads communication settings from
' t_a_SystemParam into shared fields and pushes them onto wgCommOp.
Imports System.Resources
Imports System.Text
Imports System.Data.OleDb
Imports BrinoNix.iCCardGlobal
Partial Public Class dfrmPrivilegeCopy
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Marks each selected optional user as a target by setting its bSelected to 1; the views
	''' filter on that column, so rows change lists without being copied.
	''' </summary>
	Private Sub btnAddOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOneUser.Click
		Try
			If lstOptionalUsers.SelectedIndices.Count <= 0 Then
				Exit Sub
			End If
			Dim cs As Cursor = Cursor.Current
			Cursor.Current = Cursors.WaitCursor

			Dim nSel As Integer = lstOptionalUsers.SelectedIndices.Count

			' IDs are read up front, starting from the last selected index, because the list
			' contents change once bSelected is rewritten.
			Dim nSelectID(nSel - 1) As Integer
			Dim i As Integer
			For i = 0 To nSel - 1
				nSelectID(i) = CInt(lstOptionalUsers.Items(lstOptionalUsers.SelectedIndices(nSel - 1 - i))("f_ConsumerID"))
			Next
			Dim nID As Integer = -1

			' Every bSelected edit in this handler happens between _unbindConsumer and
			' _bindConsumer.
			_unbindConsumer()
			' When the target view is empty, the three views are disposed and rebuilt after the
			' edits with the same filters and f_ConsumerNO sort; otherwise the existing views pick
			' up the changed rows themselves, since a DataView tracks its table.
			If dvSelectedUsers.Count = 0 Then
				dvOptionalUsers.Dispose()
				dvSelectedUsers.Dispose()
				dvSelectedUsers4Copy.Dispose()
				For i = 0 To nSel - 1
					nID = nSelectID(i)
					If nID >= 0 Then
						' Rows.Find searches by the table's primary key, so dtOptionalUsers must
						' have one, matching the f_ConsumerID values used here.
						Dim drs As DataRow = dtOptionalUsers.Rows.Find(nID)
						drs("bSelected") = 1
					End If
				Next
				dvOptionalUsers = New DataView(dtOptionalUsers, getOptionUserRowfilter, " f_ConsumerNO ", DataViewRowState.CurrentRows)
				dvSelectedUsers = New DataView(dtOptionalUsers, "bSelected = 1", " f_ConsumerNO ", DataViewRowState.CurrentRows)
				dvSelectedUsers4Copy = New DataView(dtOptionalUsers, "bSelected = 2", " f_ConsumerNO ", DataViewRowState.CurrentRows)

			Else
				For i = 0 To nSel - 1
					nID = nSelectID(i)
					If nID >= 0 Then
						Dim drs As DataRow = dtOptionalUsers.Rows.Find(nID)
						drs("bSelected") = 1
					End If
				Next
			End If
			_bindConsumer()
			' A copy needs at least one target and a source user, so the copy buttons are enabled
			' only when both lists have items; this handler never disables them.
			If lstSelectedUsers.Items.Count > 0 And lstSelectedUsers4Copy.Items.Count > 0 Then
				btnCopyPassAndUpload.Enabled = True
				btnCopyPass.Enabled = True
			End If
			Cursor.Current = cs
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		End Try
	End Sub
	''' <summary>
	''' Reverse of the add handler: sets bSelected back to 0 for the selected targets, returning
	''' them to the optional list, and rebuilds the views when the optional view was empty.
	''' </summary>
	Private Sub btnDeleteOneUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOneUser.Click
		Try
			If lstSelectedUsers.SelectedIndices.Count <= 0 Then
				Exit Sub
			End If
			Dim cs As Cursor = Cursor.Current
			Cursor.Current = Cursors.WaitCursor
			Dim nSel As Integer = lstSelectedUsers.SelectedIndices.Count

			Dim nSelectID(nSel - 1) As Integer
			Dim i As Integer
			For i = 0 To nSel - 1
				nSelectID(i) = CInt(lstSelectedUsers.Items(lstSelectedUsers.SelectedIndices(nSel - 1 - i))("f_ConsumerID"))
			Next
			Dim nID As Integer = -1

			_unbindConsumer()
			If dvOptionalUsers.Count = 0 Then
				dvOptionalUsers.Dispose()
				dvSelectedUsers.Dispose()
				dvSelectedUsers4Copy.Dispose()
				For i = 0 To nSel - 1
					nID = nSelectID(i)
					If nID >= 0 Then
						Dim drs As DataRow = dtOptionalUsers.Rows.Find(nSelectID(i))
						drs("bSelected") = 0
					End If
				Next
				dvOptionalUsers = New DataView(dtOptionalUsers, getOptionUserRowfilter, " f_ConsumerNO ", DataViewRowState.CurrentRows)
				dvSelectedUsers = New DataView(dtOptionalUsers, "bSelected = 1", " f_ConsumerNO ", DataViewRowState.CurrentRows)
				dvSelectedUsers4Copy = New DataView(dtOptionalUsers, "bSelected = 2", " f_ConsumerNO ", DataViewRowState.CurrentRows)
			Else
				For i = 0 To nSel - 1
					nID = nSelectID(i)
					If nID >= 0 Then
						Dim drs As DataRow = dtOptionalUsers.Rows.Find(nSelectID(i))
						drs("bSelected") = 0
					End If
				Next
			End If
			_bindConsumer()
			' Removing users can empty the target list, so the copy buttons are disabled as soon
			' as either list is empty.
			If lstSelectedUsers.Items.Count <= 0 OrElse lstSelectedUsers4Copy.Items.Count <= 0 Then
				btnCopyPassAndUpload.Enabled = False
				btnCopyPass.Enabled = False
			End If
			Cursor.Current = cs
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		End Try
	End Sub

	''' <summary>
	''' Same steps as removing one user, but it takes every row in the target list rather than only
	''' the selected ones.
	''' </summary>
	Private Sub btnDeleteAllUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAllUsers.Click
		Try
			If lstSelectedUsers.Items.Count <= 0 Then
				Exit Sub
			End If
			Dim cs As Cursor = Cursor.Current
			Cursor.Current = Cursors.WaitCursor
			Dim nSel As Integer = lstSelectedUsers.Items.Count

			Dim nSelectID(nSel - 1) As Integer
			Dim i As Integer
			For i = 0 To nSel - 1
				nSelectID(i) = CInt(lstSelectedUsers.Items(nSel - 1 - i)("f_ConsumerID"))
			Next
			Dim nID As Integer = -1

			_unbindConsumer()
			If dvOptionalUsers.Count = 0 Then
				dvOptionalUsers.Dispose()
				dvSelectedUsers.Dispose()
				dvSelectedUsers4Copy.Dispose()
				For i = 0 To nSel - 1
					nID = nSelectID(i)
					If nID >= 0 Then
						Dim drs As DataRow = dtOptionalUsers.Rows.Find(nSelectID(i))
						drs("bSelected") = 0
					End If
				Next
				dvOptionalUsers = New DataView(dtOptionalUsers, getOptionUserRowfilter, " f_ConsumerNO ", DataViewRowState.CurrentRows)
				dvSelectedUsers = New DataView(dtOptionalUsers, "bSelected = 1", " f_ConsumerNO ", DataViewRowState.CurrentRows)
				dvSelectedUsers4Copy = New DataView(dtOptionalUsers, "bSelected = 2", " f_ConsumerNO ", DataViewRowState.CurrentRows)

			Else
				For i = 0 To nSel - 1
					nID = nSelectID(i)
					If nID >= 0 Then
						Dim drs As DataRow = dtOptionalUsers.Rows.Find(nSelectID(i))
						drs("bSelected") = 0
					End If
				Next
			End If
			_bindConsumer()
			Cursor.Current = cs
			If lstSelectedUsers.Items.Count <= 0 OrElse lstSelectedUsers4Copy.Items.Count <= 0 Then
				btnCopyPassAndUpload.Enabled = False
				btnCopyPass.Enabled = False
			End If
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		End Try
	End Sub

	Private Sub lstOptionalUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstOptionalUsers.DoubleClick
		btnAddOneUser.PerformClick()
	End Sub

	Private Sub lstSelectedUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSelectedUsers.DoubleClick
		btnDeleteOneUser.PerformClick()
	End Sub
	''' <summary>
	''' Replaces every target's privileges with those of the source user after a yes/no prompt
	''' worded from the button's own text.
	''' </summary>
	Private Sub btnCopyPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPass.Click
		Dim num As Integer
		Dim r As MsgBoxResult = MsgBox(CType(sender, System.Windows.Forms.Button).Text & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MSGTITLE)

		If r = MsgBoxResult.No Then
			Exit Sub
		End If
		Dim cnAccess As OleDbConnection = New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
		Dim bCopySuccess As Boolean = False
		Dim cmm As OleDbCommand
		Dim sSql As String

		Dim str As String
		Try
			str = ""
			' Target IDs become a list such as "5,8,0" for IDs 5 and 8; the appended 0 closes the
			' last comma and keeps IN () valid when there are no targets.
			For i As Integer = 0 To dvSelectedUsers.Count - 1
				str = str & CInt(dvSelectedUsers(i)("f_ConsumerID")) & ","
			Next
			str = str & 0
			If cnAccess.State <> ConnectionState.Open Then
				cnAccess.Open()
			End If

			' The transaction is opened by an SQL statement on this connection, so the delete and
			' insert below share it and the catch can roll both back.
			sSql = "BEGIN TRANSACTION"
			cmm = New OleDbCommand(sSql, cnAccess)
			cmm.ExecuteNonQuery()

			Try

				' The targets' existing privileges are removed first, so after the insert each
				' target holds exactly the source's set. The source row has bSelected 2 and is
				' therefore never in this list, which matters because its privileges must still
				' exist when the insert reads them.
				sSql = "DELETE FROM  " & "[t_d_Privilege]" & " "
				sSql = sSql & " WHERE " & "[f_ConsumerID]" & " IN ("
				sSql = sSql & str
				sSql = sSql & " ) "

				cmm = New OleDbCommand(sSql, cnAccess)
				num = cmm.ExecuteNonQuery()

				' The cross join pairs each target consumer with each privilege row of the source
				' (first row of dvSelectedUsers4Copy) and keeps only doors that are enabled on an
				' enabled controller. Example: a source with 3 such doors and 4 targets inserts 12
				' rows, so num becomes 12, the count shown to the user; the delete count is
				' overwritten.
				sSql = "INSERT INTO [t_d_Privilege] (f_ConsumerID, f_DoorID ,f_ControlSegID)"
				sSql = sSql & " SELECT t_b_Consumer.f_ConsumerID, t_d_Privilege.f_DoorID,t_d_Privilege.[f_ControlSegID]  "
				sSql = sSql & " FROM t_d_Privilege, t_b_Consumer,v_b_door "
				sSql = sSql & " WHERE " & "[t_b_Consumer].[f_ConsumerID]" & " IN ("
				sSql = sSql & str
				sSql = sSql & " ) "
				sSql = sSql & " AND (t_d_Privilege.f_ConsumerID)= " & CInt(dvSelectedUsers4Copy(0)("f_ConsumerID"))
				sSql = sSql & " AND v_b_door.f_doorEnabled=1 AND v_b_door.f_ControllerEnabled=1 "
				sSql = sSql & " AND t_d_Privilege.f_DoorID = v_b_door.f_DoorID "

				cmm = New OleDbCommand(sSql, cnAccess)
				num = cmm.ExecuteNonQuery()

				sSql = "COMMIT TRANSACTION"
				cmm = New OleDbCommand(sSql, cnAccess)
				cmm.ExecuteNonQuery()
				bCopySuccess = True
				' Logs at most 10 target names and then the total; for example, 12 targets give
				' ten names followed by ......(12). A failure while logging is swallowed, so it
				' cannot turn the committed copy into a failure.
				Try
					str = ""
					Dim i As Integer
					For i = 0 To Math.Min(10, dvSelectedUsers.Count) - 1
						str = str & dvSelectedUsers(i)("f_UserFullName") & ","

					Next
					If dvSelectedUsers.Count > 10 Then
						str = str & "......(" & dvSelectedUsers.Count & ")"
					Else
						str = str & "(" & dvSelectedUsers.Count & ")"
					End If


					wgLog(Me.Text & "{" & dvSelectedUsers.Count & "}  :" & dvSelectedUsers4Copy(0)("f_UserFullName") & "=>" & str, EventLogEntryType.Information, Nothing)
				Catch ex As Exception

				End Try
			Catch ex As Exception
				wgDebugWrite(ex.ToString, EventLogEntryType.Error)
				' Any failure in the delete, insert or commit rolls back and leaves bCopySuccess
				' False; if the rollback itself throws, the outer catch shows the message.
				sSql = "ROLLBACK TRANSACTION"
				cmm = New OleDbCommand(sSql, cnAccess)
				cmm.ExecuteNonQuery()

			End Try
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
			MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
		Finally
			If cnAccess.State <> ConnectionState.Closed Then
				cnAccess.Close()
			End If
		End Try
		' Results are reported after the connection is closed; success marks data as needing
		' upload and closes the form, while failure leaves the form open.
		If bCopySuccess Then
			enableNeedUpload()
			MsgBox(resStr.GetString("strAdd") & "  " & num & "  " & resStr.GetString("strUnit") & ".", MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))

			wgLog(resStr.GetString("strAdd") & "  " & num & "  " & resStr.GetString("strUnit") & ".", EventLogEntryType.Information, Nothing)
			Me.Close()
		Else
			MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.Critical, MSGTITLE)

		End If
	End Sub

	''' <summary>
	''' Deletes privileges on the doors in dtSelectedDoors, either for the chosen users or for every
	''' user.
	''' </summary>
	Private Sub btnDeletePass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim condStr As String
		Dim num As Integer
		Dim r As MsgBoxResult = MsgBox(CType(sender, System.Windows.Forms.Button).Text & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MSGTITLE)


		If r = MsgBoxResult.No Then
			Exit Sub
		End If
		Dim cnAccess As OleDbConnection = New System.Data.OleDb.OleDbConnection(g_cnStrAcc)
		Dim bDeleteSuccess As Boolean = False
		Dim cmm As OleDbCommand
		Dim sSql As String

		Dim str As String
		Try
			str = ""
			' A user filter is built only when some but not all users are chosen, that is when the
			' count differs from usersNum and is non-zero; otherwise str stays empty.
			If dtSelectedUsers.Rows.Count <> usersNum And dtSelectedUsers.Rows.Count <> 0 Then
				For i As Integer = 0 To dtSelectedUsers.Rows.Count - 1
					str = str & CInt(dtSelectedUsers.Rows(i)("f_ConsumerID")) & ","
				Next
				str = str & 0
			End If
			condStr = ""
			For i As Integer = 0 To dtSelectedDoors.Rows.Count - 1
				condStr = condStr & CInt(dtSelectedDoors.Rows(i)("f_DoorID")) & ","
			Next
			condStr = condStr & 0
			If cnAccess.State <> ConnectionState.Open Then
				cnAccess.Open()
			End If

			sSql = "BEGIN TRANSACTION"
			cmm = New OleDbCommand(sSql, cnAccess)
			cmm.ExecuteNonQuery()

			Try
				' With no user filter, every privilege on the listed doors is deleted, whoever
				' holds it.
				If str = "" Then
					sSql = "DELETE FROM  " & "[t_d_Privilege]" & " "

					sSql = sSql & " WHERE " & " [f_DoorID] IN ( "
					sSql = sSql & condStr
					sSql = sSql & ")"

				Else
					sSql = "DELETE FROM  " & "[t_d_Privilege]" & " "
					sSql = sSql & " WHERE " & "[f_ConsumerID]" & " IN ("
					sSql = sSql & str
					sSql = sSql & " ) "
					sSql = sSql & " AND [f_DoorID] IN ( "
					sSql = sSql & condStr
					sSql = sSql & ")"
				End If


				cmm = New OleDbCommand(sSql, cnAccess)
				' num is the number of privilege rows deleted, shown and logged after the
				' connection closes.
				num = cmm.ExecuteNonQuery()

				sSql = "COMMIT TRANSACTION"
				cmm = New OleDbCommand(sSql, cnAccess)
				cmm.ExecuteNonQuery()
				bDeleteSuccess = True
			Catch ex As Exception
				wgDebugWrite(ex.ToString, EventLogEntryType.Error)
				sSql = "ROLLBACK TRANSACTION"
				cmm = New OleDbCommand(sSql, cnAccess)
				cmm.ExecuteNonQuery()

			End Try
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
			MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
		Finally
			If cnAccess.State <> ConnectionState.Closed Then
				cnAccess.Close()
			End If
		End Try
		If bDeleteSuccess Then
			enableNeedUpload()
			MsgBox(resStr.GetString("strDelete") & "  " & num & "  " & resStr.GetString("strUnit") & ".", MsgBoxStyle.Information, resStr.GetString("strOperateSuccess"))
			wgLog(resStr.GetString("strDelete") & "  " & num & "  " & resStr.GetString("strUnit") & ".", EventLogEntryType.Information, Nothing)
		Else
			MsgBox(resStr.GetString("strOperateFailed"), MsgBoxStyle.Critical, MSGTITLE)
		End If
	End Sub

	Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	'Get interval comport for client
	Private Sub getIntervalComport4SingleClient()
		Dim conLocal As OleDbConnection
		Dim r As String = DefaultComPort
		Try
			Dim scnString As String = g_cnStrAcc
			Dim scmString As String
			' Rows come in ascending f_NO, so entries 19 to 21 are read after 13 to 15 and
			' override the watch values those set; if 19 to 21 are absent, the watch values stay
			' equal to the general ones.
			scmString = "SELECT * FROM t_a_SystemParam ORDER BY f_NO ASC "
			conLocal = New OleDbConnection(scnString)
			Dim r1 As OleDbDataReader
			conLocal.Open()

			Dim cmmLocal As OleDbCommand = New OleDbCommand(scmString, conLocal)
			r1 = cmmLocal.ExecuteReader()
			While r1.Read
				' bDataServer becomes True as soon as the table yields any row.
				bDataServer = True
				If r1("f_No") = 11 Then
					DefaultComPort = r1("f_value")

				End If
				If r1("f_No") = 13 Then
					commTimeOut = r1("f_value")
					watchTimeout = r1("f_value")
				End If
				If r1("f_No") = 14 Then
					triesMax = r1("f_value")
					watchTries = r1("f_value")
				End If
				If r1("f_No") = 15 Then
					tryInterval = r1("f_value")
					watchTryInterval = r1("f_value")
				End If
				If r1("f_No") = 19 Then
					watchTimeout = r1("f_value")
				End If
				If r1("f_No") = 20 Then
					watchTries = r1("f_value")
				End If
				If r1("f_No") = 21 Then
					watchTryInterval = r1("f_value")
				End If

			End While
			r1.Close()
		Catch ex As Exception
			' -1 marks a failed read; the other fields keep whatever values they already held.
			DefaultComPort = -1

		Finally
			If Not conLocal Is Nothing Then
				conLocal.Close()
			End If
		End Try
		' Runs even after a failure, so wgCommOp receives the current field values either way.
		wgCommOp.bTCPIP = gbTCPIP
		wgCommOp.tryInterval = tryInterval
		wgCommOp.watchTimeout = watchTimeout
		wgCommOp.watchTries = watchTries
		wgCommOp.triesMax = triesMax
		wgCommOp.watchTryInterval = watchTryInterval

	End Sub

End Class
