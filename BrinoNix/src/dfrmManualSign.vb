' Lets an operator mark one meeting attendee as manually signed in or on leave, or reset them to
' unsigned. On load it reads every named consumer into one table, then copies each attendee's
' identity and seat from t_d_MeetingConsumer for curMeetingNo onto the matching row. Two views
' share that table: one keeps non-attendees (identity -1), the other attendees, and only the
' attendee view is bound to lstSelectedUsers. The OK and Delete handlers update the row at the
' list's current position and close once runSql returns 1. The caller must set curMeetingNo before
' the form loads, or it closes at once.
Imports QuavaNor.iCCardComponent
Public Class dfrmManualSign
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public curMeetingNo As String = ""
    ''' <summary>
    ''' An empty value or "ManualSign" (any case) records a sign-in and "Leave" records leave; any
    ''' other value makes OK do nothing.
    ''' </summary>
    Public curMode As String = ""

#End Region

    ''' <summary>
    ''' Holds the single "Consumers" table; both views below share its rows, so values written
    ''' through one view show in the other.
    ''' </summary>
    Private ds As New System.Data.DataSet
    Private dtConsumers As DataTable
    ''' <summary>
    ''' View of consumers not attending this meeting, selected by the -1 placeholder identity.
    ''' </summary>
    Private dvOptionConsumers As DataView
    Private cmOptionConsumers As CurrencyManager

    Private dvGroupedConsumers As DataView
    Private cmGroupedConsumers As CurrencyManager

    Private bNeedUpdateMeetingConsumer As Boolean = False

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dfrmManualSign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim preCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Me.KeyPreview = True

        Dim cnAcc As OleDb.OleDbConnection = Nothing
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try

            ' Exit Sub still runs the Finally block, where cnAcc and dr are still Nothing.
            If curMeetingNo = "" Then
                Me.Close()
                Exit Sub
            End If

            dtpMeetingDate.Value = Now.Date
            ' Formatting and parsing back drops any fraction of a second from the current time.
            dtpMeetingTime.Value = CDate(Format(Now, "yyyy-MM-dd HH:mm:ss"))


            cnAcc = New OleDb.OleDbConnection(g_cnStrAcc)
            If cnAcc.State = ConnectionState.Closed Then
                cnAcc.Open()
            End If

            Dim strSQL As String

            '-- f_UserFullName
            If wgTools.isSqlServer Then
                ' Every consumer starts with identity -1 and an empty seat, and attendees are
                ' overwritten below; CONVERT is used for SQL Server and CStr otherwise.
                strSQL = " SELECT v_b_ConsumerIDCard.f_ConsumerID,v_b_ConsumerIDCard.f_ConsumerNo, CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullName], -1 as f_MeetingIdentity, '' as f_Seat "
            Else
                strSQL = " SELECT v_b_ConsumerIDCard.f_ConsumerID,v_b_ConsumerIDCard.f_ConsumerNo, CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullName], -1 as f_MeetingIdentity, '' as f_Seat  "
            End If

            '-- f_UserFullNameWithGroup
            If wgTools.isSqlServer Then
                ' "[0]" is only a default label; attendee rows get their real group label in the
                ' read loop.
                strSQL &= " ,'[0]  ' +  CONVERT(nvarchar(50),([f_ConsumerNo])) +'- '+ [f_ConsumerName] as [f_UserFullNameWithGroup] "
            Else
                strSQL &= " ,'[0]  ' +  CStr([f_ConsumerNo]) +'- '+ [f_ConsumerName] as [f_UserFullNameWithGroup] "
            End If

            strSQL &= "    FROM [v_b_ConsumerIDCard]  WHERE  [f_ConsumerName] is not null"

            Dim cmd As New OleDb.OleDbCommand(strSQL, cnAcc)
            Dim da As New OleDb.OleDbDataAdapter(cmd)
            da.Fill(ds, "Consumers")
            dtConsumers = ds.Tables("Consumers")

            dvOptionConsumers = New DataView(dtConsumers)
            dvGroupedConsumers = New DataView(dtConsumers)

            strSQL = " SELECT * FROM t_d_MeetingConsumer "
            strSQL &= " WHERE f_MeetingNO = " & wgTools.PrepareStr(curMeetingNo, False, "")
            cmd = New OleDb.OleDbCommand(strSQL, cnAcc)
            dr = cmd.ExecuteReader
            While dr.Read
                ' The filter is reused as a per-row lookup; an attendee with no matching row (for
                ' example, a null name excluded above) is skipped. For identity 2, seat "A3" and
                ' full name "1001- X", the label becomes "[" & getStrMeetingIdentity(2) & "] 1001-
                ' X--A3".
                dvGroupedConsumers.RowFilter = "f_ConsumerID = " & dr("f_ConsumerID")
                If dvGroupedConsumers.Count > 0 Then
                    dvGroupedConsumers(0)("f_MeetingIdentity") = dr("f_MeetingIdentity")
                    dvGroupedConsumers(0)("f_Seat") = dr("f_Seat")
                    dvGroupedConsumers(0)("f_UserFullNameWithGroup") = "[" & getStrMeetingIdentity(CType(dr("f_MeetingIdentity"), Long)) & "] " & dvGroupedConsumers(0)("f_UserFullName") & "--" & wgTools.SetObjToStr(dr("f_Seat"))
                End If
            End While
            dr.Close()


            ' The filters are applied only after the loop, because they depend on the identities
            ' written during it. Sorting by identity keeps each group together in the list.
            dvOptionConsumers.RowFilter = "f_MeetingIdentity < 0 "
            dvGroupedConsumers.RowFilter = "f_MeetingIdentity >= 0 "
            dvGroupedConsumers.Sort = "f_MeetingIdentity ASC, f_ConsumerNo ASC "

            lstSelectedUsers.DisplayMember = "f_UserFullNameWithGroup"
            lstSelectedUsers.DataSource = dvGroupedConsumers
            ' The manager's Position indexes dvGroupedConsumers in its sorted, filtered order; the
            ' button handlers rely on this to find the selected consumer.
            cmGroupedConsumers = CType(lstSelectedUsers.BindingContext.Item(dvGroupedConsumers), CurrencyManager)

            If cnAcc.State = ConnectionState.Open Then
                cnAcc.Close()
            End If
        Catch ex As Exception
            ' On failure the error is logged and shown, and the dialog closes.
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        Finally
            If Not dr Is Nothing AndAlso Not dr.IsClosed Then
                dr.Close()
            End If
            If Not cnAcc Is Nothing Then
                cnAcc.Dispose()
            End If
        End Try

        Cursor.Current = preCursor

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Try

            Dim strSQL As String

            Dim strResult As String

            ' Position is -1 when no attendee is listed, so nothing is updated.
            If cmGroupedConsumers.Position >= 0 Then

                ' This branch and the Leave branch differ only in the f_SignWay value written: 1
                ' here, 2 for leave.
                If curMode = "" Or curMode.ToUpper = "ManualSign".ToUpper Then
                    strSQL = " UPDATE t_d_MeetingConsumer "
                    strSQL &= "SET f_SignWay = 1 "
                    ' The sign time is the two pickers' displayed text joined by a space, so its
                    ' form follows their display format.
                    strSQL &= " , f_SignRealTime = " & wgTools.PrepareStr(Me.dtpMeetingDate.Text & " " & Me.dtpMeetingTime.Text, True, "")
                    strSQL &= " , f_CardRecordID = 0 "
                    strSQL &= " WHERE  f_MeetingNO = " & wgTools.PrepareStr(Me.curMeetingNo, False, "")
                    strSQL &= " AND f_ConsumerID = " & dvGroupedConsumers(cmGroupedConsumers.Position)("f_ConsumerID")
                    strResult = iCCardGlobal.runSql(strSQL)
                    ' A result that cannot convert to Double throws and is handled by the Catch;
                    ' any result other than 1 leaves the dialog open.
                    If CType(strResult, Double) = 1 Then
                        Me.Close()
                        Me.DialogResult = DialogResult.OK
                    End If
                End If

                If curMode.ToUpper = "Leave".ToUpper Then
                    strSQL = " UPDATE t_d_MeetingConsumer "
                    strSQL &= "SET f_SignWay = 2 "
                    strSQL &= " , f_SignRealTime = " & wgTools.PrepareStr(Me.dtpMeetingDate.Text & " " & Me.dtpMeetingTime.Text, True, "")
                    strSQL &= " , f_CardRecordID = 0 "
                    strSQL &= " WHERE  f_MeetingNO = " & wgTools.PrepareStr(Me.curMeetingNo, False, "")
                    strSQL &= " AND f_ConsumerID = " & dvGroupedConsumers(cmGroupedConsumers.Position)("f_ConsumerID")
                    strResult = iCCardGlobal.runSql(strSQL)
                    If CType(strResult, Double) = 1 Then
                        Me.Close()
                        Me.DialogResult = DialogResult.OK
                    End If
                End If

            End If

        Catch ex As Exception
            ' Errors are only logged here, with no message shown, and the dialog stays open.
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try

            Dim strSQL As String

            Dim strResult As String

            If cmGroupedConsumers.Position >= 0 Then

                strSQL = " UPDATE t_d_MeetingConsumer "
                ' Reset ignores curMode: the state goes back to 0 and the sign time is cleared.
                strSQL &= "SET f_SignWay = 0 "
                strSQL &= " , f_SignRealTime = NULL "
                strSQL &= " , f_CardRecordID = 0 "
                strSQL &= " WHERE  f_MeetingNO = " & wgTools.PrepareStr(Me.curMeetingNo, False, "")
                strSQL &= " AND f_ConsumerID = " & dvGroupedConsumers(cmGroupedConsumers.Position)("f_ConsumerID")
                strResult = iCCardGlobal.runSql(strSQL)
                If CType(strResult, Double) = 1 Then
                    Me.Close()
                    Me.DialogResult = DialogResult.OK
                End If

            End If

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

End Class
