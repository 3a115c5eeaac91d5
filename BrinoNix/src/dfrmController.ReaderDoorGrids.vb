' Builds the reader and door tables that back two grids on the controller form, styles those grids
' from layout files, and shows only the special-function check boxes that fit the door count
' implied by the controller serial number. It also reads a stored controller, with its doors and
' readers, from the database into the form, and finds the highest controller number in use.
' _fillReaderGrid and _fillDoorGrid create dtReader and dtDoor from doorNo, readerNo and resStr,
' so those fields must be set first. _loadData clears and refills those same tables, so it must
' run after the fill methods. Each database method opens its own connection and closes it in
' Finally.
Imports System.Data.OleDb
Partial Public Class dfrmController
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbof_ComPort As System.Windows.Forms.ComboBox
    Friend WithEvents chkProductEnable As System.Windows.Forms.CheckBox
    Friend WithEvents txtf_ControllerSN As System.Windows.Forms.TextBox
    Friend WithEvents txtf_ControllerNO As System.Windows.Forms.TextBox
    Friend WithEvents txtf_ControllerName As System.Windows.Forms.TextBox
    Friend WithEvents C1TDBReader As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents C1TDBDoor As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents chkAntiBack As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterLock12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterLock34 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoorInvalidOpen As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoorOpenTooLong As System.Windows.Forms.CheckBox
    Friend WithEvents chkForceWarn As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoreCardRead As System.Windows.Forms.CheckBox
    Friend WithEvents nudCards As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtIPAddr As System.Windows.Forms.TextBox
    Friend WithEvents nudPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents optTCPIP As System.Windows.Forms.RadioButton
    Friend WithEvents chkInvalidCardWarn As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoreDoorInterLock2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoreDoorInterLock1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoreDoorInterLock3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoreDoorInterLock4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDayNoPassword As System.Windows.Forms.CheckBox
    Friend WithEvents grbMoreDoorsInterlock As System.Windows.Forms.GroupBox
    Friend WithEvents chkInterLock123 As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterLock1234 As System.Windows.Forms.CheckBox
    Friend WithEvents optUDP As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Read by _tdbReaderStyle: an empty value or "Property", together with the keypad flag, keeps
    ''' the fourth reader column visible.
    ''' </summary>
    Public operateMode As String
    ''' <summary>
    ''' All four columns are strings, so the numeric defaults written into them are stored as text
    ''' such as "0" and "1". It is bound to C1TDBReader.
    ''' </summary>
    Public dtReader As DataTable
    ''' <summary>
    ''' Its DoorControl column is the only Int32 column. It is bound to C1TDBDoor.
    ''' </summary>
    Public dtDoor As DataTable
    ''' <summary>
    ''' Door count. It sets how many door rows are made and chooses which reader layout
    ''' _fillReaderGrid builds.
    ''' </summary>
    Dim doorNo As Integer
    ''' <summary>
    ''' Reader count. For 1- or 2-door controllers it only matters whether it exceeds 2. For 4-door
    ''' controllers it is the number of reader rows.
    ''' </summary>
    Dim readerNo As Integer
    ''' <summary>
    ''' Source of the localized reader and door names. It must be assigned before either fill method
    ''' runs.
    ''' </summary>
    Dim resStr As System.Resources.ResourceManager

    ''' <summary>
    ''' Replaces dtReader with a new table and binds it. For example, doorNo 2 with readerNo 4 gives
    ''' R1-A, R1-B, R2-A and R2-B. doorNo 4 with readerNo 4 gives R1-A through R4-A, all with the
    ''' entry name.
    ''' </summary>
    Private Sub _fillReaderGrid()

        Dim dc As DataColumn
        Dim r1 As DataRow
        Dim r2 As DataRow

        Dim readerNum As Integer = 5
        dtReader = New DataTable("t_b_Reader")

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "ReaderNo"
        dtReader.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "ReaderName"
        dtReader.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "Password"
        dtReader.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "Attend"
        dtReader.Columns.Add(dc)

        ' Any doorNo other than 1, 2 or 4 (for example 0 or 3) matches no case, and an empty table
        ' is bound.
        Select Case doorNo
            Case 1, 2
                r1 = dtReader.NewRow()
                r1.Item("ReaderNo") = "R1-A"
                r1.Item("ReaderName") = resStr.GetString("strComeIn")
                r1.Item("Password") = 0
                r1.Item("Attend") = 1
                dtReader.Rows.Add(r1)

                r2 = dtReader.NewRow()
                r2.Item("ReaderNo") = "R1-B"
                r2.Item("ReaderName") = resStr.GetString("strGoOut")
                r2.Item("Password") = 0
                r2.Item("Attend") = 1
                dtReader.Rows.Add(r2)

                ' A second pair of entry and exit readers is added only when there are more than
                ' two readers. readerNo 2 therefore yields just R1-A and R1-B.
                If readerNo > 2 Then

                    r1 = dtReader.NewRow()
                    r1.Item("ReaderNo") = "R2-A"
                    r1.Item("ReaderName") = resStr.GetString("strComeIn")
                    r1.Item("Password") = 0
                    r1.Item("Attend") = 1
                    dtReader.Rows.Add(r1)

                    r2 = dtReader.NewRow()
                    r2.Item("ReaderNo") = "R2-B"
                    r2.Item("ReaderName") = resStr.GetString("strGoOut")
                    r2.Item("Password") = 0
                    r2.Item("Attend") = 1
                    dtReader.Rows.Add(r2)
                End If

            ' Four-door controllers get a single entry reader per door, with no B side. readerNo 0
            ' leaves the table empty.
            Case 4
                Dim i As Integer
                For i = 1 To readerNo
                    r1 = dtReader.NewRow()
                    r1.Item("ReaderNo") = "R" & CStr(i) & "-A"
                    r1.Item("ReaderName") = resStr.GetString("strComeIn")
                    r1.Item("Password") = 0
                    r1.Item("Attend") = 1
                    dtReader.Rows.Add(r1)
                Next
        End Select
        ' A new table object is created on every call, so the grid is rebound to it each time
        ' rather than kept on an old table.
        C1TDBReader.DataSource = dtReader

    End Sub

    ''' <summary>
    ''' Creates a fresh door table with one default row per door, from 1 to doorNo, and binds it to
    ''' C1TDBDoor. doorNo 0 produces no rows.
    ''' </summary>
    Private Sub _fillDoorGrid()

        Dim dcDoor As DataColumn
        Dim rDoor As DataRow
        Dim i As Integer


        dtDoor = New DataTable("t_b_Door")

        dcDoor = New DataColumn
        dcDoor.DataType = System.Type.GetType("System.String")
        dcDoor.ColumnName = "DoorNo"
        dtDoor.Columns.Add(dcDoor)

        dcDoor = New DataColumn
        dcDoor.DataType = System.Type.GetType("System.String")
        dcDoor.ColumnName = "DoorName"
        dtDoor.Columns.Add(dcDoor)

        dcDoor = New DataColumn
        dcDoor.DataType = System.Type.GetType("System.Int32")
        dcDoor.ColumnName = "DoorControl"
        dtDoor.Columns.Add(dcDoor)

        dcDoor = New DataColumn
        dcDoor.DataType = System.Type.GetType("System.String")
        dcDoor.ColumnName = "DoorDelay"
        dtDoor.Columns.Add(dcDoor)

        dcDoor = New DataColumn
        dcDoor.DataType = System.Type.GetType("System.String")
        dcDoor.ColumnName = "DoorEnabled"
        dtDoor.Columns.Add(dcDoor)


        For i = 1 To doorNo
            rDoor = dtDoor.NewRow()
            rDoor.Item("DoorNo") = i
            ' The name joins the controller number text, a dash, the door index and a localized
            ' suffix. With controller number "12", door 3 becomes "12-3" followed by that suffix.
            rDoor.Item("DoorName") = txtf_ControllerNO.Text & "-" & CStr(i) & resStr.GetString("strDoorNumer")
            rDoor.Item("DoorControl") = 3
            rDoor.Item("DoorDelay") = 3  'field  "开门延时"
            rDoor.Item("DoorEnabled") = 1
            dtDoor.Rows.Add(rDoor)
        Next

        ' Binds the table itself, since the data member is empty. The reader grid is bound through
        ' its DataSource property instead.
        C1TDBDoor.SetDataBinding(dtDoor, "", True)

    End Sub

    'Show or hide the special function check boxes according to the hardware
    Private Sub _specialFunctionDisplay()

        ' These three alarm options are made visible before the Select, and no case hides them
        ' again. They therefore show for every door count.
        chkDoorInvalidOpen.Visible = True
        chkDoorOpenTooLong.Visible = True
        chkForceWarn.Visible = True
        ' The door count comes from the serial number text, not from the doorNo field, so this
        ' display can differ from the grid contents if the two disagree.
        Dim doorNumber As Integer = wgTools.GetDoorNumberBySN(txtf_ControllerSN.Text)
        ' Runs before every visibility pass, ahead of the door-count cases.
        ReenableTwoDoorInterLock()
        ' One door shows anti-passback and invalid-card warning. Two doors add the 1-2 interlock.
        ' Four doors show everything, including the multi-door interlock group. Any other count
        ' hides everything except the three alarm boxes.
        Select Case doorNumber
            Case 1
                chkAntiBack.Visible = True
                chkInterLock12.Visible = False
                chkInterLock34.Visible = False
                ' For the supported door counts, this box appears only when the global
                ' special-time flag allows it.
                chkDayNoPassword.Visible = iCCardGlobal.gbNotNeedPasswordForSpecialTime
                chkInvalidCardWarn.Visible = True

                grbMoreDoorsInterlock.Visible = False
                chkMoreDoorInterLock1.Visible = False
                chkMoreDoorInterLock2.Visible = False
                chkMoreDoorInterLock3.Visible = False
                chkMoreDoorInterLock4.Visible = False
                chkInterLock123.Visible = False
                chkInterLock1234.Visible = False
            Case 2
                chkAntiBack.Visible = True
                chkInterLock12.Visible = True
                chkInterLock34.Visible = False
                chkDayNoPassword.Visible = iCCardGlobal.gbNotNeedPasswordForSpecialTime
                chkInvalidCardWarn.Visible = True

                grbMoreDoorsInterlock.Visible = False
                chkMoreDoorInterLock1.Visible = False
                chkMoreDoorInterLock2.Visible = False
                chkMoreDoorInterLock3.Visible = False
                chkMoreDoorInterLock4.Visible = False
                chkInterLock123.Visible = False
                chkInterLock1234.Visible = False
            Case 4
                chkAntiBack.Visible = True
                chkInterLock12.Visible = True
                chkInterLock34.Visible = True
                chkDayNoPassword.Visible = iCCardGlobal.gbNotNeedPasswordForSpecialTime
                chkInvalidCardWarn.Visible = True

                grbMoreDoorsInterlock.Visible = True
                chkMoreDoorInterLock1.Visible = True
                chkMoreDoorInterLock2.Visible = True
                chkMoreDoorInterLock3.Visible = True
                chkMoreDoorInterLock4.Visible = True
                chkInterLock123.Visible = True
                chkInterLock1234.Visible = True
            Case Else
                chkAntiBack.Visible = False
                chkInterLock12.Visible = False
                chkInterLock34.Visible = False
                chkDayNoPassword.Visible = False
                chkInvalidCardWarn.Visible = False

                grbMoreDoorsInterlock.Visible = False
                chkMoreDoorInterLock1.Visible = False
                chkMoreDoorInterLock2.Visible = False
                chkMoreDoorInterLock3.Visible = False
                chkMoreDoorInterLock4.Visible = False
                chkInterLock123.Visible = False
                chkInterLock1234.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Loads the reader grid layout, locks the first column and, depending on mode, hides the
    ''' fourth display column.
    ''' </summary>
    Private Sub _tdbReaderStyle()
        With Me.C1TDBReader
            Try
                Dim lfTDBGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
                Dim lfModuleName As String
                lfTDBGrid = Me.C1TDBReader
                lfModuleName = "lfReaderConfigure"
                ' A culture-specific layout file is preferred. If the culture string were "en", it
                ' would try Style\lfReaderConfigure.en.xml and fall back to
                ' Style\lfReaderConfigure.xml.
                If iCCardGlobal.FileIsExisted("Style\" & lfModuleName & "." & iCCardGlobal.g_CultureInfoStr & ".xml") Then
                    lfTDBGrid.LoadLayout("Style\" & lfModuleName & "." & iCCardGlobal.g_CultureInfoStr & ".xml")
                Else
                    lfTDBGrid.LoadLayout("Style\" & lfModuleName & ".xml")
                End If

                lfTDBGrid.AllowSort = False
                lfTDBGrid.Splits(0).HScrollBar.Height = 19

                ' The first display column is locked and greyed so it cannot be edited in the
                ' grid.
                lfTDBGrid.Splits(0).DisplayColumns(0).Locked = True
                lfTDBGrid.Splits(0).DisplayColumns(0).Style.BackColor = Color.LightGray

                lfTDBGrid.Splits(0).ExtendRightColumn = True
                ' The fourth display column stays visible only when the keypad flag is on and
                ' operateMode is empty or "Property". In every other case it is hidden.
                If iCCardGlobal.gbPasswordKeypad = True And (operateMode = "" Or operateMode = "Property") Then Return
                lfTDBGrid.Splits(0).DisplayColumns(3).Visible = False
            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Applies the same layout-file fallback and first-column lock as the reader grid, but hides no
    ''' columns.
    ''' </summary>
    Private Sub _tdbDoorStyle()
        With Me.C1TDBDoor
            Try
                Dim lfTDBGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
                Dim lfModuleName As String
                lfTDBGrid = Me.C1TDBDoor
                lfModuleName = "lfDoorConfigure"
                If iCCardGlobal.FileIsExisted("Style\" & lfModuleName & "." & iCCardGlobal.g_CultureInfoStr & ".xml") Then
                    lfTDBGrid.LoadLayout("Style\" & lfModuleName & "." & iCCardGlobal.g_CultureInfoStr & ".xml")
                Else
                    lfTDBGrid.LoadLayout("Style\" & lfModuleName & ".xml")
                End If

                lfTDBGrid.AllowSort = False
                lfTDBGrid.Splits(0).HScrollBar.Height = 19

                lfTDBGrid.Splits(0).DisplayColumns(0).Locked = True
                lfTDBGrid.Splits(0).DisplayColumns(0).Style.BackColor = Color.LightGray

                lfTDBGrid.Splits(0).ExtendRightColumn = True

            Catch ex As Exception
                iCCardGlobal.wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Returns the highest controller number, or 0 if the table is empty or the query fails.
    ''' controllerSn is reset to 10000 first, so it keeps that value unless the serial lookup
    ''' succeeds.
    ''' </summary>
    Private Function _getMaxControllerNO(Optional ByRef controllerSn As Long = 10000) As Long
        Dim lfCn As New OleDb.OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim lfStrCom As String
        Dim lfComm As OleDbCommand
        Dim result As Long = 0
        controllerSn = 10000
        Try
            If lfCn.State <> ConnectionState.Open Then lfCn.Open()

            Dim maxControllerNO As Object
            If wgTools.isSqlServer Then
                ' On SQL Server, NULL numbers count as 0 and are converted to integers, so the
                ' maximum is numeric rather than a text comparison.
                lfStrCom = "SELECT MAX(convert(Integer , ISNULL(f_ControllerNO,0))) from t_b_Controller"
            Else
                ' Putting "0" in front of the field makes an empty value read as 0. For example,
                ' "" becomes "0" and then 0, and "12" becomes "012" and then 12.
                lfStrCom = "select max(CLNG(0 & [f_ControllerNO])) from t_b_Controller"
            End If
            lfComm = New OleDbCommand(lfStrCom, lfCn)
            maxControllerNO = lfComm.ExecuteScalar
            ' MAX over no rows returns DBNull, which is treated as no controllers, and the serial
            ' lookup is skipped.
            If IsDBNull(maxControllerNO) Then
                result = 0
            Else
                result = CLng(maxControllerNO)


                ' result is already set at this point, so a failure in this serial lookup still
                ' returns the maximum number while controllerSn stays 10000.
                lfStrCom = "select [f_ControllerSN] from t_b_Controller WHERE f_ControllerNO=" & wgTools.PrepareStr(result, False, "")
                lfComm = New OleDbCommand(lfStrCom, lfCn)
                controllerSn = CLng(lfComm.ExecuteScalar)

            End If
        Catch Ex As Exception
            iCCardGlobal.wgDebugWrite(Ex.ToString(), EventLogEntryType.Error)
        Finally
            ' Assigned in Finally so the return value is set on success and after a logged
            ' exception alike.
            _getMaxControllerNO = result
            If lfCn.State <> ConnectionState.Closed Then lfCn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads the controller row with the given id into the form controls, then replaces the rows of
    ''' dtDoor and dtReader with the stored doors and readers of that controller.
    ''' </summary>
    Private Sub _loadData(ByVal id As Long)
        Dim lfCn As OleDbConnection
        Dim lfStrCom As String
        Dim lfComm As OleDbCommand
        Dim lfDr As OleDbDataReader
        Dim newRow As DataRow
        Dim controllerId As Long = 1
        lfCn = New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Try
            If lfCn.State <> ConnectionState.Open Then lfCn.Open()             'for Access

            lfStrCom = "select * from t_b_Controller where [f_ControllerID]= " & CStr(id)
            lfComm = New OleDbCommand(lfStrCom, lfCn)
            lfDr = lfComm.ExecuteReader()

            ' Only the first matching row is used. If none matches, the controls keep their
            ' current values, but the door and reader tables are still cleared and reloaded.
            If lfDr.Read() Then
                txtf_ControllerNO.Text = wgTools.SetObjToStr(lfDr("f_ControllerNO"))
                txtf_ControllerSN.Text = wgTools.SetObjToStr(lfDr("f_ControllerSN"))
                ' The value is converted to text before CBool, so it must read as a Boolean or a
                ' number.
                chkProductEnable.Checked = CBool(wgTools.SetObjToStr(lfDr("f_Enabled")))
                txtf_ControllerName.Text = wgTools.SetObjToStr(lfDr("f_ControllerName"))
                cbof_ComPort.Text = wgTools.SetObjToStr(lfDr("f_ComPort"))

                ' A NULL in any of these flag fields makes CBool throw. The outer Catch then logs
                ' it, and the door and reader loading below is skipped.
                chkAntiBack.Checked = CBool(lfDr("f_AntiBack"))
                chkInterLock12.Checked = CBool(lfDr("f_InterLock12"))
                chkInterLock34.Checked = CBool(lfDr("f_InterLock34"))
                chkDoorInvalidOpen.Checked = CBool(lfDr("f_DoorInvalidOpen"))
                chkDoorOpenTooLong.Checked = CBool(lfDr("f_DoorOpenTooLong"))

                chkForceWarn.Checked = CBool(lfDr("f_ForceWarn"))
                ' A stored count above 1 turns multi-card reading on. For example, 1 leaves it
                ' unchecked with nudCards disabled, while 3 checks it and enables nudCards with
                ' the value 3.
                chkMoreCardRead.Checked = lfDr("f_MoreCards") > 1
                nudCards.Enabled = chkMoreCardRead.Checked
                nudCards.Value = CDec(lfDr("f_MoreCards"))


                ' Failures in reading the connection mode are swallowed here, so the interlock
                ' fields and the door and reader loads still run.
                Try
                    Dim comPort As String = wgTools.SetObjToStr(lfDr("f_ComPort"))
                    ' Matching ignores case, and "SMALL" is tested before "IP", so a value
                    ' containing both selects UDP. Any other non-empty value leaves the radio
                    ' buttons and port combo as they are.
                    If comPort = "" Then
                        'maybe some error or didn't setup com port, do nothing
                    ElseIf UCase(comPort).IndexOf("SMALL") >= 0 Then
                        optUDP.Checked = True
                        cbof_ComPort.Enabled = False

                    ElseIf UCase(comPort).IndexOf("IP") >= 0 Then
                        txtIPAddr.Text = wgTools.SetObjToStr(lfDr("f_IP"))
                        optTCPIP.Checked = True
                        cbof_ComPort.Enabled = False
                        nudPort.Value = CDec(lfDr("f_Port"))

                    End If
                Catch ex As Exception

                End Try

                'more doors interlock
                Try
                    ' Bits 4 to 7 of the stored value map to doors 1 to 4. For example, with 112,
                    ' 112/16 gives 7 (odd), 112/32 gives 3 (odd), 112/64 gives 1 (odd) and 112/128
                    ' gives 0. Doors 1 to 3 are checked and door 4 is not.
                    chkMoreDoorInterLock1.Checked = CBool(Int(lfDr("f_MoreDoorsInterlock") / 16) Mod 2)
                    chkMoreDoorInterLock2.Checked = CBool(Int(lfDr("f_MoreDoorsInterlock") / 32) Mod 2)
                    chkMoreDoorInterLock3.Checked = CBool(Int(lfDr("f_MoreDoorsInterlock") / 64) Mod 2)
                    chkMoreDoorInterLock4.Checked = CBool(Int(lfDr("f_MoreDoorsInterlock") / 128) Mod 2)
                    chkInvalidCardWarn.Checked = CBool(lfDr("f_InvalidCardWarn"))
                    chkDayNoPassword.Checked = CBool(lfDr("f_DayNoPassword"))


                    ' Whole upper-part values 7 and 15 mark the three-door and four-door groups.
                    ' For example, 112 gives Int(7), which checks the 1-2-3 box, and 240 gives 15,
                    ' which checks the 1-2-3-4 box.
                    chkInterLock123.Checked = CBool(IIf(Int(lfDr("f_MoreDoorsInterlock") / 16) = 7, True, False))
                    chkInterLock1234.Checked = CBool(IIf(Int(lfDr("f_MoreDoorsInterlock") / 16) = 15, True, False))
                Catch ex As Exception

                End Try

            End If

            ' The reader is closed before the next ExecuteReader on the same connection.
            lfDr.Close()

            lfStrCom = "select * from t_b_door where [f_ControllerID]= " & CStr(id)
            lfComm = New OleDbCommand(lfStrCom, lfCn)
            lfDr = lfComm.ExecuteReader()

            ' Removes the default rows made by _fillDoorGrid but keeps the columns and the grid
            ' binding.
            dtDoor.Clear()

            Do While lfDr.Read()
                newRow = dtDoor.NewRow()
                newRow.Item("DoorNo") = wgTools.SetObjToStr(lfDr("f_DoorNo"))              'field  "编号"
                newRow.Item("DoorName") = wgTools.SetObjToStr(lfDr("f_DoorName"))
                ' The Int32 column parses this text. An empty value throws, and the load ends in
                ' the outer Catch.
                newRow.Item("DoorControl") = wgTools.SetObjToStr(lfDr("f_DoorControl"))    'field  "门条件"        
                newRow.Item("DoorDelay") = wgTools.SetObjToStr(lfDr("f_DoorDelay"))    'field  "开门延时"
                newRow.Item("DoorEnabled") = wgTools.SetObjToStr(lfDr("f_DoorEnabled"))
                dtDoor.Rows.Add(newRow)
            Loop
            lfDr.Close()

            lfStrCom = "select * from t_b_reader where [f_ControllerID]= " & CStr(id)
            lfComm = New OleDbCommand(lfStrCom, lfCn)
            lfDr = lfComm.ExecuteReader()

            ' As with doors, the default reader rows are dropped so that only stored readers
            ' remain.
            dtReader.Clear()

            Do While lfDr.Read()
                newRow = dtReader.NewRow()
                newRow.Item("ReaderNo") = wgTools.SetObjToStr(lfDr("f_ReaderNo"))              'field  "编号"
                newRow.Item("ReaderName") = wgTools.SetObjToStr(lfDr("f_ReaderName"))
                newRow.Item("Password") = wgTools.SetObjToStr(lfDr("f_PasswordEnabled"))
                newRow.Item("Attend") = wgTools.SetObjToStr(lfDr("f_Attend"))
                dtReader.Rows.Add(newRow)
            Loop
            lfDr.Close()
        Catch Ex As Exception
            ' A failure leaves whatever fields and rows were already loaded in place.
            iCCardGlobal.wgDebugWrite(Ex.ToString(), EventLogEntryType.Error)
        Finally
            If lfCn.State <> ConnectionState.Closed Then lfCn.Close()
        End Try
    End Sub

End Class
