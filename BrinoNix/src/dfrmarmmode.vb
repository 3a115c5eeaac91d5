' Edits the arming settings of one controller, stored as one row in t_b_Arm. The caller sets
' ControllerNO before the form loads. Load turns that number into ControllerID, creates a default
' row if none exists, and unpacks the f_ArmMode bitmask into the option buttons and checkboxes. OK
' packs the controls back into the same bitmask, updates t_b_Arm, and copies the alarm timeout to
' an extension board row. ControllerID is the only state shared between Load and OK.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Public Class dfrmArmMode
    ''' <summary>
    ''' The caller must set this before the form is shown, because Load looks up ControllerID with
    ''' it.
    ''' </summary>
    Public ControllerNO As Long = 0
    ''' <summary>
    ''' Stays 0 when no controller row matches, and then the queries and updates in Load and OK use
    ''' ControllerID 0.
    ''' </summary>
    Dim ControllerID As Long = 0
    Private resStr As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub dfrmArmMode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ExtensionBoardCnn As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Try
            If (ExtensionBoardCnn.State = ConnectionState.Closed) Then
                ExtensionBoardCnn.Open()
            End If
            Dim SQLstr As String
            Dim myComm As OleDbCommand
            Dim myReader As OleDbDataReader
            ' Only the first row returned is read.
            SQLstr = " SELECT t_b_Controller.f_ControllerID from t_b_Controller where t_b_Controller.f_ControllerNO = " & wgTools.PrepareStr(ControllerNO, False, "")
            myComm = New OleDbCommand(SQLstr, ExtensionBoardCnn)
            myReader = myComm.ExecuteReader()
            If myReader.Read Then
                ControllerID = CType(myReader(0), Long)
            End If
            myReader.Close()

            SQLstr = " SELECT t_b_Arm.* from t_b_Arm where t_b_Arm.f_ControllerID = " & ControllerID
            myComm = New OleDbCommand(SQLstr, ExtensionBoardCnn)
            myReader = myComm.ExecuteReader()
            ' When no arm row exists, a default row is inserted and read back, so the controls
            ' always show stored values.
            If Not myReader.Read Then
                myReader.Close()
                ' Defaults: 5 minutes, 30 seconds, 30 seconds, pulse
                SQLstr = "INSERT INTO t_b_Arm  ([f_ControllerID], [f_AlarmTimeout], [f_ArmTimeout], [f_DisarmTimeout], [f_ArmMode])"
                ' Traced through the bit tests below, 126 = 2+4+8+16+32+64: bit 1 is clear so the
                ' mode is pulse, and inputs A1 to A3 are all enabled and NC.
                SQLstr = SQLstr & "VALUES(" & ControllerID & ", 300, 30, 30, 126 )"
                myComm = New OleDbCommand(SQLstr, ExtensionBoardCnn)
                myComm.ExecuteNonQuery()

                SQLstr = " SELECT t_b_Arm.* from t_b_Arm where t_b_Arm.f_ControllerID = " & ControllerID
                myComm = New OleDbCommand(SQLstr, ExtensionBoardCnn)
                myReader = myComm.ExecuteReader()

                ' If the row still can't be read, the error is logged and the controls keep their
                ' designer values.
                If Not myReader.Read Then
                    myReader.Close()
                    wgDebugWrite("t_b_Arm Not exist???", EventLogEntryType.Error)
                    Exit Sub
                End If


            End If

            ' The stored numbers are assigned as Text to the numeric up-down controls.
            Me.nudAlarmOutput.Text = myReader("f_AlarmTimeout")
            Me.nudArmDelay.Text = myReader("f_ArmTimeout")
            Me.nudDisarmDelay.Text = myReader("f_DisarmTimeout")

            ' Bit layout of f_ArmMode: 1 selects status mode, otherwise pulse; 2, 4 and 8 enable
            ' inputs A1, A2 and A3; 16, 32 and 64 mark each of those inputs as NC, otherwise NO.
            If myReader("f_ArmMode") And (1) Then
                Me.optArmModeStatus.Checked = True
            Else
                Me.optArmModePulse.Checked = True
            End If

            If myReader("f_ArmMode") And (2) Then
                Me.chkA1.Checked = True
                Me.grpA1.Visible = True
            Else
                Me.chkA1.Checked = False
                Me.grpA1.Visible = False
            End If

            If myReader("f_ArmMode") And (4) Then
                Me.chkA2.Checked = True
                Me.grpA2.Visible = True
            Else
                Me.chkA2.Checked = False
                Me.grpA2.Visible = False
            End If

            If myReader("f_ArmMode") And (8) Then
                Me.chkA3.Checked = True
                Me.grpA3.Visible = True
            Else
                Me.chkA3.Checked = False
                Me.grpA3.Visible = False
            End If

            If myReader("f_ArmMode") And (16) Then
                Me.optA1NC.Checked = True
            Else
                Me.optA1NO.Checked = True
            End If

            If myReader("f_ArmMode") And (32) Then
                Me.optA2NC.Checked = True
            Else
                Me.optA2NO.Checked = True
            End If

            If myReader("f_ArmMode") And (64) Then
                Me.optA3NC.Checked = True
            Else
                Me.optA3NO.Checked = True
            End If

            myReader.Close()

            ' Raises a stored disarm delay below 1 to 1 (for example 0 becomes 1), and the new
            ' Minimum stops the user from going lower.
            Me.nudDisarmDelay.Text = CStr(Math.Max(CLng(nudDisarmDelay.Text), 1L))
            Me.nudDisarmDelay.Minimum = New Decimal(1)


        Catch ex As Exception
            ' Errors are only logged, so the form still opens with whatever was filled in.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        Finally
            ' Runs on every path, including the early Exit Sub after the failed reread.
            If ExtensionBoardCnn.State = ConnectionState.Open Then
                ExtensionBoardCnn.Close()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' One handler serves all three checkboxes and resyncs every group, not just the sender's.
    ''' </summary>
    Private Sub CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkA3.CheckedChanged, chkA2.CheckedChanged, chkA1.CheckedChanged
        Me.grpA1.Visible = Me.chkA1.Checked
        Me.grpA2.Visible = Me.chkA2.Checked
        Me.grpA3.Visible = Me.chkA3.Checked

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim CardReaderCnn As OleDbConnection = New OleDbConnection(g_cnStrAcc)
        Try
            If (CardReaderCnn.State = ConnectionState.Closed) Then
                CardReaderCnn.Open()
            End If

            Dim ArmMode As Long
            ' Builds the same bitmask that Load decodes.
            ArmMode = 0 ' This is the pulse mode
            If Not Me.optArmModePulse.Checked Then ArmMode = ArmMode + 1
            If Me.chkA1.Checked Then
                ArmMode = ArmMode + 2

                If Me.optA1NC.Checked Then ArmMode = ArmMode + 16
            Else
                ' A disabled input still gets its NC bit. Example: status mode, A1 enabled and NO,
                ' A2 and A3 disabled gives 1+2+32+64 = 99.
                ArmMode = ArmMode + 16
            End If

            If Me.chkA2.Checked Then
                ArmMode = ArmMode + 4
                If Me.optA2NC.Checked Then ArmMode = ArmMode + 32
            Else
                ArmMode = ArmMode + 32
            End If

            If Me.chkA3.Checked Then
                ArmMode = ArmMode + 8
                If Me.optA3NC.Checked Then ArmMode = ArmMode + 64
            Else
                ArmMode = ArmMode + 64
            End If

            Dim SQLstr As String
            Dim myComm As OleDbCommand
            SQLstr = "UPDATE t_b_Arm  "

            ' The control text goes into the SQL directly as numeric literals.
            SQLstr = SQLstr & "SET [f_AlarmTimeout]=" & Me.nudAlarmOutput.Text
            SQLstr = SQLstr & ", [f_ArmTimeout] = " & Me.nudArmDelay.Text
            SQLstr = SQLstr & ", [f_DisarmTimeout] =" & Me.nudDisarmDelay.Text
            SQLstr = SQLstr & ", [f_ArmMode] =" & ArmMode
            SQLstr = SQLstr & " WHERE f_ControllerID=" & ControllerID

            myComm = New OleDbCommand(SQLstr, CardReaderCnn)
            myComm.ExecuteNonQuery()


            'Copying the alarm output timeout to the extension board
            SQLstr = " UPDATE [t_b_ControllerExtensionBoard] "
            SQLstr = SQLstr & " SET  f_Timeout = " & Me.nudAlarmOutput.Text
            ' Only the board-1 row with trigger source 16 for this controller gets the timeout. If
            ' there is no such row, zero rows change and no error is raised.
            SQLstr = SQLstr & "   WHERE  f_ExtensionBoardNo = 1 AND f_ControllerID= " & ControllerID & " AND f_TriggerSource = " & CStr(16L)

            myComm = New OleDbCommand(SQLstr, CardReaderCnn)
            myComm.ExecuteNonQuery()

            ' The form closes only after both updates succeed. On an exception it stays open and
            ' the error is logged.
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        Finally
            If (CardReaderCnn.State = ConnectionState.Open) Then
                CardReaderCnn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Closes without writing anything.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
