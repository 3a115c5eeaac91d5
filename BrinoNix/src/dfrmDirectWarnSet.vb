' Lets the user edit door names and the f_DoorWarn3 value of every row in t_b_door through a grid,
' then saves only the changed rows. On load, the rows are read into two separate copies: dtDoor is
' bound to the grid and dtDoorBackUp keeps the original values. On OK, rows are paired by index
' and compared. The changed ones are written back inside one SQL-level transaction. After the
' commit, enableNeedUpload runs if any Warn3 value changed, and the form closes.
Option Explicit On

Imports System.Data.OleDb

Partial Public Class dfrmDirectWarnSet
  Private dtDoor As DataTable
  Private dtDoorBackUp As DataTable

  Private Sub _tdbDoorStyle()
    ' for grid
    Try
      With C1TDBDoor
        ' start grid style
        Dim xmlFileName As String = "lfDirectWarnSet"
        ' The culture-specific layout "Style\lfDirectWarnSet.<culture>.xml" is preferred, and the
        ' generic "Style\lfDirectWarnSet.xml" is loaded when it is absent.
        If FileIsExisted("Style\" & xmlFileName & "." & g_CultureInfoStr & ".xml") Then
          .LoadLayout("Style\" & xmlFileName & "." & g_CultureInfoStr & ".xml")
        Else
          .LoadLayout("Style\" & xmlFileName & ".xml")
        End If
        .AllowSort = False

        .Splits(0).HScrollBar.Height = 19
        .Splits(0).ExtendRightColumn = True
      End With
    Catch er As Exception
      wgDebugWrite(er.ToString, EventLogEntryType.Error)
    End Try
  End Sub

  Private Sub _loadData()
    Dim cnAccess As New OleDbConnection(g_cnStrAcc)
    Dim lngTemp As Long = 1

    Try
      Dim strSQL As String
      strSQL = "select * from t_b_door "

      Dim dadAcc As New OleDbDataAdapter(strSQL, cnAccess)
      Dim dstAcc As New DataSet("door")
      dadAcc.Fill(dstAcc, "doors")
      ' Two independent copies are kept so that grid edits reach only dtDoor, while dtDoorBackUp
      ' still holds the loaded values for comparison on save.
      dtDoor = dstAcc.Tables("doors").Copy
      dtDoorBackUp = dstAcc.Tables("doors").Copy
      C1TDBDoor.SetDataBinding(dtDoor, "", True)
    Catch er As Exception
      wgDebugWrite(er.ToString, EventLogEntryType.Error)
      ' If loading fails, OK is disabled so the save loop never runs without loaded tables.
      btnOK.Enabled = False
      MsgBox(er.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MSGTITLE)
    Finally
      If cnAccess.State <> ConnectionState.Closed Then
        cnAccess.Close()
      End If
    End Try
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Dim cnAccess As New OleDbConnection(g_cnStrAcc)
    Dim i As Integer
    Dim lineCount As Integer

    Dim strSQL As String
    Dim cmdAcc As OleDbCommand

    Dim bolNeedUpload As Boolean = False

    Try
      If cnAccess.State <> ConnectionState.Open Then
        cnAccess.Open()
      End If

      ' The transaction is opened as SQL text on this one connection, so every update below is
      ' either committed or rolled back as a group.
      strSQL = "BEGIN TRANSACTION"
      cmdAcc = New OleDbCommand(strSQL, cnAccess)
      cmdAcc.ExecuteNonQuery()

      Try
        ' Row i of dtDoor is compared with row i of dtDoorBackUp, so both tables must keep the
        ' same row order. If dtDoor has more rows than the backup, the indexing throws and the
        ' whole batch rolls back.
        For i = 0 To dtDoor.Rows.Count - 1
          If Trim(wgTools.SetObjToStr(dtDoor.Rows(i).Item("f_DoorName"))) <> Trim(wgTools.SetObjToStr(dtDoorBackUp.Rows(i).Item("f_DoorName"))) OrElse _
             dtDoor.Rows(i).Item("f_DoorWarn3") <> dtDoorBackUp.Rows(i).Item("f_DoorWarn3") Then
            If dtDoor.Rows(i).Item("f_DoorWarn3") <> dtDoorBackUp.Rows(i).Item("f_DoorWarn3") Then
              Dim intDoorEnabled As Integer = 0
              Dim intWarn3Value As Integer

              ' Only a Warn3 change flags an upload; a name-only edit takes the else branch and
              ' leaves the flag unchanged.
              bolNeedUpload = True

              intWarn3Value = dtDoor.Rows(i).Item("f_DoorWarn3")
              ' The door is enabled only when Warn3 is 0. For example, 0 gives f_DoorEnabled = 1,
              ' and any other value, such as 2, gives 0.
              If intWarn3Value = 0 Then
                intDoorEnabled = 1
              End If

              strSQL = " update [t_b_Door] "
              strSQL += "set  [f_DoorName]= " + wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i).Item("f_DoorName"))), False, "")
              strSQL += ", [f_DoorWarn3]= " + wgTools.PrepareStr(dtDoor.Rows(i).Item("f_DoorWarn3"), False, "")
              strSQL += ", [f_DoorEnabled]= " + wgTools.PrepareStr(intDoorEnabled, False, "")
              strSQL &= " WHERE [f_DoorID]=" & dtDoor.Rows(i).Item("f_DoorID")
              lineCount = New OleDbCommand(strSQL, cnAccess).ExecuteNonQuery
            Else
              strSQL = " update [t_b_Door] "
              strSQL += "set  [f_DoorName]= " + wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i).Item("f_DoorName"))), False, "")
              strSQL += ", [f_DoorWarn3]= " + wgTools.PrepareStr(dtDoor.Rows(i).Item("f_DoorWarn3"), False, "")
              strSQL &= " WHERE [f_DoorID]=" & dtDoor.Rows(i).Item("f_DoorID")
              lineCount = New OleDbCommand(strSQL, cnAccess).ExecuteNonQuery
            End If
          End If
        Next i

        strSQL = "COMMIT TRANSACTION"
        cmdAcc = New OleDbCommand(strSQL, cnAccess)
        cmdAcc.ExecuteNonQuery()
        If bolNeedUpload Then
          enableNeedUpload()
        End If
        ' The form closes only after a successful commit; on failure it stays open with the user's
        ' edits intact.
        Me.Close()
      Catch exc As Exception
        wgDebugWrite(exc.ToString, EventLogEntryType.Error)
        ' Undoes any updates already run in this batch before the error is shown.
        strSQL = "ROLLBACK TRANSACTION"
        cmdAcc = New OleDbCommand(strSQL, cnAccess)
        cmdAcc.ExecuteNonQuery()
        MsgBox(exc.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MSGTITLE)
      End Try
    Catch exc As Exception
      wgDebugWrite(exc.ToString, EventLogEntryType.Error)
      MsgBox(exc.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, MSGTITLE)
    Finally
      If cnAccess.State <> ConnectionState.Closed Then
        cnAccess.Close()
      End If
    End Try
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub


  Private Sub dfrmDirectWarnSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Data is loaded and bound to the grid before the stored layout is applied.
    _loadData()
    _tdbDoorStyle()
    Me.C1TDBDoor.AllowSort = False
    replaceStr4Control(Me, True)
  End Sub
End Class
