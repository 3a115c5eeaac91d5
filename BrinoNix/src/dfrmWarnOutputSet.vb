' A settings form lists every row of t_b_door in a grid and writes back the rows whose name or
' f_DoorWarn4 was edited. The load handler fills two copies of the table. One copy is bound to the
' grid for editing, and the other is kept untouched as a baseline. On OK, the two copies are
' compared row by row by index, and the changed rows are updated inside one transaction on a
' single open connection.
Imports System.Data.OleDb

Public Partial Class dfrmWarnOutputSet
    Inherits System.Windows.Forms.Form
    Dim resStr As System.Resources.ResourceManager
    Dim dtDoor As DataTable
    ''' <summary>
    ''' Baseline copy from the same Fill as dtDoor, so row i of both tables refers to the same door
    ''' when btnOK_Click compares them.
    ''' </summary>
    Dim dtDoorBackUp As DataTable
    Public Sub New()
        MyBase.New()

        '该调用对于 Windows 窗体设计器是必需的。
        InitializeComponent()
        ' The resource base name is built from the form's Name plus "Str", so renaming the form
        ' changes which resources are found; lookups ignore case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True

    End Sub


    Private Sub _tdbDoorStyle()
        Dim MyGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Dim newStr As String
        Try
            MyGrid = C1TDBDoor
            newStr = "lfWarnOutputSet"
            ' A culture-specific layout is preferred, with the neutral file as fallback. For
            ' example, with g_CultureInfoStr "en" it tries Style\lfWarnOutputSet.en.xml first.
            If FileIsExisted("Style\" & newStr & "." & g_CultureInfoStr & ".xml") Then
                MyGrid.LoadLayout("Style\" & newStr & "." & g_CultureInfoStr & ".xml")
            Else
                MyGrid.LoadLayout("Style\" & newStr & ".xml")
            End If

            ' Set after LoadLayout so these values override whatever the layout file holds.
            With MyGrid
                .AllowSort = False
                .Splits(0).HScrollBar.Height = 19
                .Splits(0).ExtendRightColumn = True
            End With


        Catch ex As Exception
            ' Failures are only logged, so the form still opens with the grid's default layout.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)

        End Try
    End Sub

    Private Sub _loadData()
        Dim myAccConn As New OleDbConnection(g_cnStrAcc)
        Dim intTotalDoorCount As Long = 1
        Try
            Dim adoDataAdapter As OleDbDataAdapter
            Dim adoDataSet As DataSet
            Dim strCmd As String = "select * from t_b_door "
            adoDataAdapter = New OleDbDataAdapter(strCmd, myAccConn)
            adoDataSet = New DataSet("door")
            adoDataAdapter.Fill(adoDataSet, "doors")

            ' Two separate copies are made so grid edits change dtDoor without touching
            ' dtDoorBackUp.
            dtDoor = adoDataSet.Tables("doors").Copy()
            dtDoorBackUp = adoDataSet.Tables("doors").Copy()
            C1TDBDoor.SetDataBinding(dtDoor, "", True)

        Catch ex As Exception
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
        Finally
            If myAccConn.State <> ConnectionState.Closed Then
                myAccConn.Close()
            End If
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim myAccCmd As OleDbCommand
        Dim myAccConn As New OleDbConnection(g_cnStrAcc)
        Dim i, intRows As Integer
        Dim strCmd As String
        Dim blNeedUpload As Boolean = False

        Try
            Dim nDoorEnabled, nDoorMJOpt As Integer
            If myAccConn.State <> ConnectionState.Open Then
                myAccConn.Open()
            End If

            ' The transaction is started with plain SQL on the already opened connection, so every
            ' later update and the commit or rollback must reuse myAccConn.
            strCmd = "BEGIN TRANSACTION"
            myAccCmd = New OleDbCommand(strCmd, myAccConn)
            myAccCmd.ExecuteNonQuery()
            Try
                For i = 0 To dtDoor.Rows.Count - 1 Step 1
                    ' A row is written only when its trimmed name or its f_DoorWarn4 differs from
                    ' the baseline, so edits that add only surrounding spaces cause no update.
                    If Trim(wgTools.SetObjToStr(dtDoor.Rows(i).Item("f_DoorName"))) <> Trim(wgTools.SetObjToStr(dtDoorBackUp.Rows(i).Item("f_DoorName"))) OrElse (dtDoor.Rows(i).Item("f_DoorWarn4") <> dtDoorBackUp.Rows(i).Item("f_DoorWarn4")) Then
                        If dtDoor.Rows(i).Item("f_DoorWarn4") <> dtDoorBackUp.Rows(i).Item("f_DoorWarn4") Then
                            ' When f_DoorWarn4 changes, f_DoorEnabled is recomputed: a new value
                            ' of 0 gives 1, and any other value, such as 2, gives 0. The change
                            ' also flags an upload.
                            nDoorEnabled = 0
                            blNeedUpload = True
                            nDoorMJOpt = CInt(dtDoor.Rows(i).Item("f_DoorWarn4"))
                            If nDoorMJOpt = 0 Then
                                nDoorEnabled = 1
                            End If
                            strCmd = " update [t_b_Door] "
                            strCmd &= "set  [f_DoorName]= " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i).Item("f_DoorName"))), False, "")
                            strCmd &= ", [f_DoorWarn4]= " & wgTools.PrepareStr(dtDoor.Rows(i).Item("f_DoorWarn4"), False, "")
                            strCmd &= ", [f_DoorEnabled]= " & wgTools.PrepareStr(nDoorEnabled, False, "")
                            strCmd &= " WHERE [f_DoorID]=" & dtDoor.Rows(i).Item("f_DoorID")
                            myAccCmd = New OleDbCommand(strCmd, myAccConn)
                            intRows = myAccCmd.ExecuteNonQuery()
                        Else
                            ' A name-only change leaves f_DoorEnabled as stored and does not flag
                            ' an upload.
                            strCmd = " update [t_b_Door] "
                            strCmd &= "set  [f_DoorName]= " & wgTools.PrepareStr(Trim(wgTools.SetObjToStr(dtDoor.Rows(i).Item("f_DoorName"))), False, "")
                            strCmd &= ", [f_DoorWarn4]= " & wgTools.PrepareStr(dtDoor.Rows(i).Item("f_DoorWarn4"), False, "")
                            strCmd &= " WHERE [f_DoorID]=" & dtDoor.Rows(i).Item("f_DoorID")
                            myAccCmd = New OleDbCommand(strCmd, myAccConn)
                            intRows = myAccCmd.ExecuteNonQuery()
                        End If


                    End If
                Next
                strCmd = "COMMIT TRANSACTION"
                myAccCmd = New OleDbCommand(strCmd, myAccConn)
                myAccCmd.ExecuteNonQuery()

                ' enableNeedUpload runs only after a successful commit and only if some
                ' f_DoorWarn4 value changed.
                If blNeedUpload = True Then
                    enableNeedUpload()
                End If
                ' The form closes only after the commit succeeds.
                Me.Close()
            Catch ex As Exception
                wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
                ' Any failing update rolls back all rows written so far. The form stays open, so
                ' the user can correct the entries and press OK again.
                strCmd = "ROLLBACK TRANSACTION"
                myAccCmd = New OleDbCommand(strCmd, myAccConn)
                myAccCmd.ExecuteNonQuery()
                MsgBox(resStr.GetString("strRequireName"), MsgBoxStyle.Critical, MSGTITLE)
            End Try

        Catch ex As Exception
            ' Reached when opening the connection or starting the transaction fails, before any
            ' update runs.
            wgDebugWrite(ex.ToString(), EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If myAccConn.State <> ConnectionState.Closed Then
                myAccConn.Close()
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub dfrmWarnOutputSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data is bound before the layout and localized strings are applied to the form.
        _loadData()
        _tdbDoorStyle()
        C1TDBDoor.AllowSort = False
        replaceStr4Control(Me, True)
    End Sub
End Class
