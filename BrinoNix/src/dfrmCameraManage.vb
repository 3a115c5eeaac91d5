' Lets the user manage cameras and link them to readers. One grid lists the cameras in t_b_Camera,
' and a second lists readers alongside any camera linked to them through t_b_CameraTriggerSource.
' The two fill methods rebuild the grids and replace the shared table, view and CurrencyManager
' fields. Each button handler reads its selected row through those fields, changes data either
' through a dialog or through runSql, and then refills the grids. Load must run both fills before
' any handler can use the fields, and resStr must be created in the constructor because the fills
' read captions from it.
Imports System.Data.OleDb
Imports C1.Win.C1TrueDBGrid
Public Class dfrmCameraManage

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' The resource base name is built from the form's Name plus "Str", so renaming the form
		' changes which resource set supplies the captions and messages. IgnoreCase lets key
		' lookups match regardless of letter case.
		resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
		resStr.IgnoreCase = True
		'Add any initialization after the InitializeComponent() call

	End Sub

	Private resStr As System.Resources.ResourceManager

	''' <summary>
	''' Replaced on every _fillCameraGrid call. Handlers index dvCamera by cmCamera.Position, so the
	''' view and the manager must always come from the same fill.
	''' </summary>
	Private dtCamera As DataTable
	Private dvCamera As DataView
	Private cmCamera As CurrencyManager

	''' <summary>
	''' Same pairing rule as the camera fields, kept by _fillReaderCameraGrid and read by
	''' btnSelectCamera_Click.
	''' </summary>
	Private dtReader As DataTable
	Private dvReader As DataView
	Private cmReader As CurrencyManager
	''' <summary>
	''' Created with the form. KeyDown recreates it only when it is Nothing and otherwise reuses the
	''' same window.
	''' </summary>
	Private dfrmFind1 As New dfrmFind

	''' <summary>
	''' Grid indexes follow the SELECT order: 0 name, 1 IP, 2 port, 3 number, 4 enabled, 5 notes, 6
	''' id. Adding or reordering fields in the query shifts every index below. Any error is logged,
	''' and the grid is left in whatever state it had reached.
	''' </summary>
	Private Sub _fillCameraGrid()

		Dim cn As New OleDbConnection(g_cnStrAcc)
		Dim cmd As New OleDbCommand
		Dim ds As DataSet
		With C1TDBCamera
			Try

				Dim sSql As String
				sSql = " SELECT "
				sSql += " t_b_Camera.f_CameraName "
				sSql += ", t_b_Camera.f_CameraIP "
				sSql += ", t_b_Camera.f_CameraPort "
				sSql += ", t_b_Camera.f_CameraNo "
				sSql += ", t_b_Camera.f_Enabled "
				sSql += ", f_Notes, f_CameraId "
				sSql += " FROM t_b_Camera  ORDER BY f_CameraName "
				' ds is a local with no initial value, so every call builds a new DataSet and
				' binds a new view.
				If ds Is Nothing Then ds = New DataSet("Info")
				ds.Clear()
				cmd.CommandType = CommandType.Text
				cmd.CommandText = sSql
				cmd.Connection = cn
				' Fill opens the closed connection itself and closes it again afterwards.
				Dim da As OleDbDataAdapter = New OleDbDataAdapter(cmd)
				da.Fill(ds, "t_b_Camera")
				dtCamera = ds.Tables("t_b_Camera")
				dvCamera = New DataView(dtCamera)
				.DataSource = dvCamera

				' The manager is taken from the grid's BindingContext for this exact view, so its
				' Position follows the selected row. It must be fetched again after each rebind
				' because the old manager belongs to the previous view.
				cmCamera = CType(.BindingContext(dvCamera), CurrencyManager)
				.Splits(0).ColumnCaptionHeight = 18
				' Gives every column a default width of 70 before the per-column widths below
				' override it.
				For idx As Integer = 0 To .Splits(0).DisplayColumns.Count - 1
					.Splits(0).DisplayColumns(idx).Width = 70
				Next
				.Splits(0).DisplayColumns(0).DataColumn.Caption = resStr.GetString("strCameraName")
				.Splits(0).DisplayColumns(1).DataColumn.Caption = resStr.GetString("strCameraIP")
				.Splits(0).DisplayColumns(2).DataColumn.Caption = resStr.GetString("strCameraPort")
				.Splits(0).DisplayColumns(3).DataColumn.Caption = resStr.GetString("strCameraNo")
				.Splits(0).DisplayColumns(4).DataColumn.Caption = resStr.GetString("strEnabled")
				.Splits(0).DisplayColumns(5).DataColumn.Caption = resStr.GetString("strNote")

				' All columns are locked and greyed, so rows change only through the dialogs and
				' SQL in the handlers.
				.Splits(0).DisplayColumns(0).Locked = True
				.Splits(0).DisplayColumns(0).Style.BackColor = Color.LightGray
				.Splits(0).DisplayColumns(0).Width = 160
				.Splits(0).DisplayColumns(1).Locked = True
				.Splits(0).DisplayColumns(1).Style.BackColor = Color.LightGray
				.Splits(0).DisplayColumns(1).Width = 120
				.Splits(0).DisplayColumns(2).Locked = True
				.Splits(0).DisplayColumns(2).Style.BackColor = Color.LightGray

				.Splits(0).DisplayColumns(3).Locked = True
				.Splits(0).DisplayColumns(3).Style.BackColor = Color.LightGray
				.Splits(0).DisplayColumns(3).Width = 70
				.Splits(0).DisplayColumns(4).Locked = True
				.Splits(0).DisplayColumns(4).Style.BackColor = Color.LightGray
				.Splits(0).DisplayColumns(4).Width = 70
				.Splits(0).DisplayColumns(5).Locked = True
				.Splits(0).DisplayColumns(5).Style.BackColor = Color.LightGray
				.Splits(0).DisplayColumns(5).Width = 70


				' The one-index loop targets column 3. With Translate on, a stored f_CameraNo of 2
				' is displayed as "B". The column is hidden below, so this only shows if it is
				' made visible.
				For idx As Integer = 3 To 3
					.Splits(0).DisplayColumns(idx).DataColumn.ValueItems.Translate = True
					.Splits(0).DisplayColumns(idx).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
					.Splits(0).DisplayColumns(idx).DataColumn.ValueItems.Values.Add(New C1.Win.C1TrueDBGrid.ValueItem("1", "A"))
					.Splits(0).DisplayColumns(idx).DataColumn.ValueItems.Values.Add(New C1.Win.C1TrueDBGrid.ValueItem("2", "B"))
					.Splits(0).DisplayColumns(idx).Width = 70
				Next

				' Column 4 is drawn as a checkbox, with 0 mapped to False and 1 to True.
				For idx As Integer = 4 To 4
					.Splits(0).DisplayColumns(idx).DataColumn.ValueItems.Presentation = PresentationEnum.CheckBox
					.Splits(0).DisplayColumns(idx).DataColumn.ValueItems.Translate = True
					.Splits(0).DisplayColumns(idx).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
					.Splits(0).DisplayColumns(idx).DataColumn.ValueItems.Values.Add(New C1.Win.C1TrueDBGrid.ValueItem("0", "False"))
					.Splits(0).DisplayColumns(idx).DataColumn.ValueItems.Values.Add(New C1.Win.C1TrueDBGrid.ValueItem("1", "True"))
					.Splits(0).DisplayColumns(idx).Width = 70
				Next


				' Only name and IP stay visible. The hidden fields remain in dvCamera, so handlers
				' can still read them by field name.
				.Splits(0).DisplayColumns(2).Visible = False
				.Splits(0).DisplayColumns(3).Visible = False
				.Splits(0).DisplayColumns(4).Visible = False
				.Splits(0).DisplayColumns(5).Visible = False
				.Splits(0).DisplayColumns(6).Visible = False

				' The last visible column stretches to fill the grid. Sorting and column moves are
				' disabled, so rows keep the query's name order.
				.Splits(0).ExtendRightColumn = True
				.AllowSort = False
				.AllowColMove = False

			Catch ex As Exception
				wgDebugWrite(ex.ToString, EventLogEntryType.Error)
			Finally
			End Try
		End With
	End Sub

	''' <summary>
	''' The LEFT JOIN keeps readers that have no camera link; for them the camera name and id come
	''' back empty. Only readers with f_ControllerID below 600000 are listed. Columns are 0 reader
	''' name, 1 camera name, 2 reader id, 3 camera id, and "t_b_Reader" is only the DataSet table
	''' name.
	''' </summary>
	Private Sub _fillReaderCameraGrid()

		Dim cn As New OleDbConnection(g_cnStrAcc)
		Dim cmd As New OleDbCommand
		Dim ds As DataSet
		With C1TDBReaderCamera
			Try
				Dim sSql As String
				sSql = " SELECT  v_b_Reader.f_ReaderName, v_b_CameraTriggerSource.f_CameraName, v_b_Reader.f_ReaderID, v_b_CameraTriggerSource.f_CameraId "
				sSql += " FROM v_b_Reader LEFT JOIN v_b_CameraTriggerSource ON v_b_Reader.f_ReaderID = v_b_CameraTriggerSource.f_ReaderID "
				sSql += " WHERE v_b_Reader.f_ControllerID < 600000"
				If ds Is Nothing Then ds = New DataSet("Info2")
				ds.Clear()
				cmd.CommandType = CommandType.Text
				cmd.CommandText = sSql
				cmd.Connection = cn
				Dim da As OleDbDataAdapter = New OleDbDataAdapter(cmd)
				da.Fill(ds, "t_b_Reader")
				dtReader = ds.Tables("t_b_Reader")
				dvReader = New DataView(dtReader)
				.DataSource = dvReader
				' Must be fetched after each rebind. btnSelectCamera_Click restores its row on
				' this new manager.
				cmReader = CType(.BindingContext(dvReader), CurrencyManager)
				.Splits(0).ColumnCaptionHeight = 36
				For idx As Integer = 0 To .Splits(0).DisplayColumns.Count - 1
					.Splits(0).DisplayColumns(idx).Width = 70
				Next
				.Splits(0).DisplayColumns(0).DataColumn.Caption = resStr.GetString("strReaderName")
				.Splits(0).DisplayColumns(1).DataColumn.Caption = resStr.GetString("strCameraName")
				' This caption is fixed text rather than a resource string, and the column is
				' hidden below anyway.
				.Splits(0).DisplayColumns(2).DataColumn.Caption = "Reader ID"

				.Splits(0).DisplayColumns(0).Locked = True
				.Splits(0).DisplayColumns(0).Style.BackColor = Color.LightGray
				.Splits(0).DisplayColumns(0).Width = 160
				.Splits(0).DisplayColumns(1).Locked = True
				.Splits(0).DisplayColumns(1).Style.BackColor = Color.LightGray
				.Splits(0).DisplayColumns(1).Width = 120
				.Splits(0).DisplayColumns(2).Locked = True
				.Splits(0).DisplayColumns(2).Style.BackColor = Color.LightGray
				.Splits(0).DisplayColumns(2).Width = 70

				' The ids are hidden but still read by field name from dvReader when a camera is
				' assigned.
				.Splits(0).DisplayColumns(2).Visible = False
				.Splits(0).DisplayColumns(3).Visible = False
				.Splits(0).ExtendRightColumn = True
				.AllowSort = False
				.AllowColMove = False
			Catch ex As Exception
				wgDebugWrite(ex.ToString, EventLogEntryType.Error)
			Finally
			End Try
		End With
	End Sub

	''' <summary>
	''' Fills both grids, then halves each grid's height and doubles it back with a Refresh in
	''' between, so each grid resizes after binding.
	''' </summary>
	Private Sub dfrmCameraManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		_fillCameraGrid()
		_fillReaderCameraGrid()
		Try
			With Me.C1TDBCamera
				' Height is an Integer, so an odd height such as 301 becomes 150 and then 300
				' after doubling.
				.Height /= 2
			End With
			With Me.C1TDBReaderCamera
				.Height /= 2
			End With
			Me.Refresh()
			With Me.C1TDBCamera
				.Height *= 2
			End With
			With Me.C1TDBReaderCamera
				.Height *= 2
			End With
			' CameraRatio is stored as a fraction, so 1.5 shows as "150%". If the key is
			' missing or not numeric, CDbl throws and only the label is left unset; the
			' border style and OnlyCapturePhoto steps below still run.
			Try
				lblRatio.Text = CDbl(GetKeyVal("CameraRatio")) * 100 & "%"
			Catch ex As Exception
				wgDebugWrite(ex.ToString, EventLogEntryType.Error)
			End Try
			' Set at runtime, so the user cannot resize the form whatever the designer border
			' style is.
			Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
			' The checkbox is revealed and checked only when the stored text is exactly "1"; for
			' any other value it keeps its designer state.
			If GetKeyVal("OnlyCapturePhoto") = "1" Then
				Me.chkOnlyCapturePhoto.Visible = True
				Me.chkOnlyCapturePhoto.Checked = True
			End If
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		End Try
	End Sub

	''' <summary>
	''' Reads f_Value from the t_a_SystemParam row where f_NO is 23. Only when that value is 300 is
	''' it rewritten to 100. The function returns the value read before any update, so it returns
	''' 300 even after writing 100. It returns 0 if no row exists or an error occurs before the
	''' read. The Finally block closes the connection on every path.
	''' </summary>
	Private Function updateWatchDoorDelay4Camera() As Integer
		Dim cmd As OleDbCommand
		Dim sSql As String
		Dim dr As OleDbDataReader
		Dim watchDoorDelay As Integer = 0
		Dim cn As New OleDbConnection(g_cnStrAcc)
		Try
			sSql = " SELECT * FROM t_a_SystemParam  WHERE [f_NO]=23 "
			cmd = New OleDbCommand(sSql, cn)
			If cn.State <> ConnectionState.Open Then cn.Open()
			' SingleRow means only the first matching row is read.
			dr = cmd.ExecuteReader(CommandBehavior.SingleRow)
			If dr.Read Then
				watchDoorDelay = CInt(dr.Item("f_Value"))
			End If
			dr.Close()
			If watchDoorDelay = 300 Then
				sSql = " update t_a_SystemParam set f_Value= " & PrepareStr(100, False, "") & " WHERE [f_NO]=23 "
				cmd = New OleDbCommand(sSql, cn)
				cmd.ExecuteNonQuery()
			End If
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		Finally
			If cn.State <> ConnectionState.Closed Then cn.Close()
		End Try

		Return watchDoorDelay
	End Function

	''' <summary>
	''' Opens the configure dialog in new mode. Only on OK does it run the parameter update and
	''' reload both grids.
	''' </summary>
	Private Sub btnNewCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCamera.Click
		Try

			Dim dfrmWebCameraConfigure1 As dfrmWebCameraConfigure = New dfrmWebCameraConfigure
			dfrmWebCameraConfigure1.bNew = True
			If dfrmWebCameraConfigure1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				updateWatchDoorDelay4Camera()
				_fillCameraGrid()
				_fillReaderCameraGrid()
			End If

		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		Finally

		End Try
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		' The value is saved whether or not the checkbox is visible. Closing the form without this
		' button skips the save.
		UpdateKeyVal("OnlyCapturePhoto", IIf(chkOnlyCapturePhoto.Checked, 1, 0))
		Me.Close()
	End Sub

	''' <summary>
	''' Exits when no reader row is selected. A retId of 0 from the dialog removes the reader's
	''' camera links; any other id updates the existing link or inserts one with f_Type 0.
	''' </summary>
	Private Sub btnSelectCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectCamera.Click
		Try
			If cmReader.Position < 0 Then Exit Sub
			Dim dfrmSelectWebCamera1 As dfrmSelectWebCamera = New dfrmSelectWebCamera
			' The refill replaces cmReader with a new manager, so the old row index is saved here
			' and reapplied afterwards. Any error from reapplying it is ignored.
			Dim oldPos As Integer = cmReader.Position
			Dim sSql As String
			If dfrmSelectWebCamera1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				If dfrmSelectWebCamera1.retId = 0 Then
					sSql = "Delete from t_b_CameraTriggerSource where f_ReaderID = " & dvReader(cmReader.Position)("f_ReaderID")
					runSql(sSql)
					_fillReaderCameraGrid()
				Else
					' Prefixing "0" turns empty text into "0", giving 0 and the insert branch. A
					' camera id of 5 gives "05", which is 5, and takes the update branch.
					If CDbl("0" & SetObjToStr(dvReader(cmReader.Position)("f_CameraId"))) > 0 Then
						sSql = "Update t_b_CameraTriggerSource SET "
						sSql += " f_CameraId = " & CStr(dfrmSelectWebCamera1.retId)
						sSql = sSql & " WHERE f_ReaderID= " & dvReader(cmReader.Position)("f_ReaderID")
					Else
						sSql = "Insert Into t_b_CameraTriggerSource(f_CameraId,f_ReaderID,f_Type) "
						sSql += " Values( " & CStr(dfrmSelectWebCamera1.retId)
						sSql = sSql & "," & dvReader(cmReader.Position)("f_ReaderID")
						sSql = sSql & ",0"
						sSql += ")"
					End If

					runSql(sSql)
					_fillReaderCameraGrid()

				End If

			End If
			Try
				cmReader.Position = oldPos
			Catch ex As Exception

			End Try

			dfrmSelectWebCamera1 = Nothing
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		Finally

		End Try

	End Sub

	''' <summary>
	''' Exits when no camera row is selected. The dialog is preloaded from the current row, and both
	''' grids are reloaded only on OK.
	''' </summary>
	Private Sub btnEditCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditCamera.Click
		Try
			If cmCamera.Position < 0 Then Exit Sub

			Dim dfrmWebCameraConfigure1 As dfrmWebCameraConfigure = New dfrmWebCameraConfigure
			dfrmWebCameraConfigure1.bNew = False
			dfrmWebCameraConfigure1.txtName.Text = dvCamera(cmCamera.Position)("f_CameraName")
			dfrmWebCameraConfigure1.txtIP.Text = dvCamera(cmCamera.Position)("f_CameraIP")
			dfrmWebCameraConfigure1.txtPort.Text = dvCamera(cmCamera.Position)("f_CameraPort")

			' An f_CameraNo of 1 selects RadioButton1; any other value selects RadioButton2.
			If dvCamera(cmCamera.Position)("f_CameraNo") = 1 Then
				dfrmWebCameraConfigure1.RadioButton1.Checked = True
				dfrmWebCameraConfigure1.RadioButton2.Checked = False
			Else
				dfrmWebCameraConfigure1.RadioButton1.Checked = False
				dfrmWebCameraConfigure1.RadioButton2.Checked = True
			End If
			dfrmWebCameraConfigure1.txtNotes.Text = SetObjToStr(dvCamera(cmCamera.Position)("f_Notes"))
			dfrmWebCameraConfigure1.cameraId = CLng(dvCamera(cmCamera.Position)("f_CameraId"))
			If dfrmWebCameraConfigure1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				_fillCameraGrid()
				_fillReaderCameraGrid()
			End If

		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		Finally

		End Try
	End Sub

	''' <summary>
	''' Both deletes read f_CameraId from the current row, so the grids must be reloaded only after
	''' both have run. Removing the trigger-source rows leaves no reader linked to the deleted id.
	''' </summary>
	Private Sub btnDeleteCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCamera.Click
		Dim sMsg As String
		Dim sSql As String
		Try
			If cmCamera.Position < 0 Then Exit Sub
			sMsg = btnDeleteCamera.Text & vbCrLf & dvCamera(cmCamera.Position)("f_CameraName") & "?"
			If MsgBox(sMsg, MsgBoxStyle.YesNo, MSGTITLE) = MsgBoxResult.Yes Then
				sSql = "Delete From t_b_Camera Where f_CameraId = " & dvCamera(cmCamera.Position)("f_CameraId")
				runSql(sSql)
				sSql = "Delete From t_b_CameraTriggerSource Where f_CameraId = " & dvCamera(cmCamera.Position)("f_CameraId")
				runSql(sSql)
				_fillCameraGrid()
				_fillReaderCameraGrid()

			End If

		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		Finally
		End Try

	End Sub

	''' <summary>
	''' Opens the record-deletion dialog in AVI/JPG mode with a resource title, owned by this form.
	''' Neither grid is reloaded afterwards.
	''' </summary>
	Private Sub btnDeleteJpgAvi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteJpgAvi.Click
		Try
			Dim dfrmDbDelCardRecord1 As dfrmDbDelCardRecord
			dfrmDbDelCardRecord1 = New dfrmDbDelCardRecord
			dfrmDbDelCardRecord1.bDeleteAVIJPG = True
			dfrmDbDelCardRecord1.Text = resStr.GetString("strDeleteAVIJPGTitle")
			dfrmDbDelCardRecord1.ShowDialog(Me)
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		End Try
	End Sub

	Private Sub btnCameraServerSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCameraServerSearch.Click
		Try
			' The path is built from the executable's folder, not the current directory. The
			' quotes keep paths with spaces intact.
			Call Shell(Chr(34) & Application.StartupPath & "\" & "IPCammeraSearch.exe" & Chr(34), AppWinStyle.NormalFocus)
		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		Finally
		End Try
	End Sub

	''' <summary>
	''' Accepts a ratio from 0.3 to 4 inclusive and stores the trimmed text as typed. Entering 1.25
	''' stores "1.25" and shows "125%". A cancelled prompt returns "" and does nothing. Non-numeric
	''' text makes CDbl throw, which is logged without a message to the user. In-range numbers are
	''' saved; others show the invalid-input message.
	''' </summary>
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		Try
			Dim result As String = InputBox(resStr.GetString("strInputRatio") & ":", MSGTITLE)
			If Not IsDBNull(result) AndAlso result <> "" Then
				result = (result.Trim)
				If CDbl(result) >= 0.3 AndAlso CDbl(result) <= 4 Then
					UpdateKeyVal("CameraRatio", result)
					lblRatio.Text = CDbl(result) * 100 & "%"
				Else
					MsgBox(resStr.GetString("strInputInvalid"), MsgBoxStyle.Exclamation, MSGTITLE)
				End If
			End If

		Catch ex As Exception
			wgDebugWrite(ex.ToString, EventLogEntryType.Error)
		End Try
	End Sub

	''' <summary>
	''' Delegates to the edit button, so its empty-selection check applies here too.
	''' </summary>
	Private Sub C1TDBCamera_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBCamera.DoubleClick
		btnEditCamera.PerformClick()
	End Sub

	''' <summary>
	''' Delegates to the assign button, so the same reader-row checks apply.
	''' </summary>
	Private Sub C1TDBReaderCamera_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TDBReaderCamera.DoubleClick
		btnSelectCamera.PerformClick()
	End Sub

	''' <summary>
	''' Any error from the dialog is discarded without logging.
	''' </summary>
	Private Sub btnSetVideoIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetVideoIP.Click
		Try
			Dim dfrmVideoTCPIPEdit1 As New dfrmVideoTCPIPEdit
			dfrmVideoTCPIPEdit1.ShowDialog(Me)
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Ctrl+Shift+Q reveals the directory button and the capture checkbox.
	''' </summary>
	Private Sub dfrmCameraManage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Try
			If e.Shift And e.Control And e.KeyCode = Keys.Q Then
				btnSetDirectory.Visible = True
				chkOnlyCapturePhoto.Visible = True
			End If
			Try
				' And binds tighter than OrElse, so the test is (Ctrl and F) or F3, and F3 alone
				' also opens Find. Find opens only for a ListBox or a grid, and does nothing while
				' the window is already visible.
				If e.Control And e.KeyCode = Keys.F OrElse e.KeyCode = Keys.F3 Then
					If dfrmFind1 Is Nothing Then
						dfrmFind1 = New dfrmFind
					ElseIf dfrmFind1.Visible = True Then
						Exit Sub
					End If
					If TypeOf Me.ActiveControl Is ListBox Then
						dfrmFind1.setObjtoFind(Me.ActiveControl)
						dfrmFind1.Show()
					End If
					If TypeOf Me.ActiveControl Is C1.Win.C1TrueDBGrid.C1TrueDBGrid Then
						dfrmFind1.setObjtoFind(Me.ActiveControl)
						dfrmFind1.Show()
					End If
				End If
			Catch ex As Exception
				wgDebugWrite(ex.ToString, EventLogEntryType.Error)
			End Try

		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Errors from the directory dialog are discarded without logging.
	''' </summary>
	Private Sub btnSetDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDirectory.Click
		Try
			Dim dfrmDirectory1 As New dfrmDirectory
			dfrmDirectory1.ShowDialog(Me)
		Catch ex As Exception
		End Try
	End Sub

End Class
