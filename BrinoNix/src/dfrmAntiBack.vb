''' <summary>
''' Edits the anti-passback setting of one controller row in t_b_Controller, selected by
''' ControllerSN. On load it reads f_AntiBack and f_AntiBackOption4Reader, shows only the tab page
''' that matches the controller's door count, and ticks the checkboxes that match the stored pair.
''' While the user edits, the CheckedChanged handlers keep the boxes on each page consistent with
''' one another. On OK the ticked boxes are turned back into a mode and a reader code and written
''' with an UPDATE. The dialog result then tells the caller whether anti-passback ended up on or
''' off.
''' </summary>
Public Class dfrmAntiBack

    ''' <summary>
    ''' Serial of the controller being edited. It must be set before the form loads, because both
    ''' the load query and the save UPDATE filter on it.
    ''' </summary>
    Public ControllerSN As String = "0"

    ''' <summary>
    ''' Reader-option codes stored in f_AntiBackOption4Reader. btnOK_Click maps the ticked boxes to
    ''' one of these, and dfrmAntiBack_Load maps the stored code back to boxes.
    ''' </summary>
    Private Const RD1_2 As Integer = 58
    Private Const RD3_4 As Integer = 202
    Private Const RD13_24 As Integer = 250
    Private Const RD1_23 As Integer = 126
    Private Const RD1_234 As Integer = 254

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Leaves the database untouched and returns Cancel.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turning anti-passback on shows the tabs and ticks a default: the single-door box and the
    ''' first two boxes of the two- and four-door pages, which btnOK_Click turns into mode 1 with
    ''' RD13_24. Turning it off clears every box, so a save then writes mode 0.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActive.CheckedChanged
        If chkActive.Checked Then
            chkSingle1.Checked = True
            chkSingle1.Visible = True

            C1DockingTab1.Visible = True

            chkTwo1.Checked = True
            chkTwo2.Checked = True
            chkTwo3.Checked = False

            chkFour1.Checked = True
            chkFour2.Checked = True
            chkFour3.Checked = False
            chkFour4.Checked = False
            chkFour5.Checked = False

        Else
            chkSingle1.Checked = False
            C1DockingTab1.Visible = False

            chkTwo1.Checked = False
            chkTwo2.Checked = False
            chkTwo3.Checked = False

            chkFour1.Checked = False
            chkFour2.Checked = False
            chkFour3.Checked = False
            chkFour4.Checked = False
            chkFour5.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' chkTwo1 and chkTwo2 may be ticked together, but either one clears chkTwo3, because
    ''' btnOK_Click treats chkTwo3 as a separate mode.
    ''' </summary>
    Private Sub chkTwo1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTwo1.CheckedChanged
        If chkTwo1.Checked Then
            chkTwo3.Checked = False
        End If
    End Sub

    Private Sub chkTwo2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTwo2.CheckedChanged
        If chkTwo2.Checked Then
            chkTwo3.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' chkTwo3 stands alone and clears both pair boxes.
    ''' </summary>
    Private Sub chkTwo3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTwo3.CheckedChanged
        If chkTwo3.Checked Then
            chkTwo1.Checked = False
            chkTwo2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The four-door page follows the same scheme. chkFour1 and chkFour2 can be combined, while
    ''' chkFour3, chkFour4 and chkFour5 each clear every other box when ticked.
    ''' </summary>
    Private Sub chkFour1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFour1.CheckedChanged
        If chkFour1.Checked Then
            chkFour3.Checked = False
            chkFour4.Checked = False
            chkFour5.Checked = False
        End If
    End Sub

    Private Sub chkFour2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFour2.CheckedChanged
        If chkFour2.Checked Then
            chkFour3.Checked = False
            chkFour4.Checked = False
            chkFour5.Checked = False
        End If
    End Sub

    Private Sub chkFour3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFour3.CheckedChanged
        If chkFour3.Checked Then
            chkFour1.Checked = False
            chkFour2.Checked = False
            chkFour4.Checked = False
            chkFour5.Checked = False
        End If
    End Sub

    Private Sub chkFour4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFour4.CheckedChanged
        If chkFour4.Checked Then
            chkFour1.Checked = False
            chkFour2.Checked = False
            chkFour3.Checked = False
            chkFour5.Checked = False
        End If
    End Sub

    Private Sub chkFour5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFour5.CheckedChanged
        If chkFour5.Checked Then
            chkFour1.Checked = False
            chkFour2.Checked = False
            chkFour3.Checked = False
            chkFour4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. Setting Checked to False raises CheckedChanged only if the value was
    ''' True, so the handler is called directly to make sure every box starts cleared and the tabs
    ''' start hidden.
    ''' </summary>
    Private Sub dfrmAntiBack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkActive.Checked = False
        chkActive_CheckedChanged(Nothing, Nothing)
        Try
            Dim oledbConn As New OleDb.OleDbConnection(g_cnStrAcc)

            ' Only the first matching row is read. If there is none, the form stays with
            ' everything cleared.
            Dim strSql As String = "SELECT * FROM t_b_Controller Where f_ControllerSN = " + wgTools.PrepareStr(ControllerSN, False, "")
            If oledbConn.State = ConnectionState.Closed Then
                oledbConn.Open()
            End If
            Dim objCmd As New OleDb.OleDbCommand(strSql, oledbConn)
            Dim reader As OleDb.OleDbDataReader
            reader = objCmd.ExecuteReader

            C1DockingTab1.Visible = False
            If reader.Read() = True Then

                ' All three pages are hidden first so that only the page matching the door count
                ' is shown.
                C1DockingTab1.TabPages(0).TabVisible = False
                C1DockingTab1.TabPages(1).TabVisible = False
                C1DockingTab1.TabPages(2).TabVisible = False

                ' A door count of 1, 2 or 4 picks page 0, 1 or 2. Any other count falls back to
                ' the four-door page.
                Select Case wgTools.GetDoorNumberBySN(reader.Item("f_ControllerSN"))
                    Case 1
                        C1DockingTab1.TabPages(0).TabVisible = True
                        C1DockingTab1.SelectedTab = C1DockingTab1.TabPages(0)
                    Case 2
                        C1DockingTab1.TabPages(1).TabVisible = True
                        C1DockingTab1.SelectedTab = C1DockingTab1.TabPages(1)
                    Case 4
                        C1DockingTab1.TabPages(2).TabVisible = True
                        C1DockingTab1.SelectedTab = C1DockingTab1.TabPages(2)
                    Case Else
                        C1DockingTab1.TabPages(2).TabVisible = True
                        C1DockingTab1.SelectedTab = C1DockingTab1.TabPages(2)
                End Select

                ' The tab control stays hidden unless the stored mode is above zero.
                C1DockingTab1.Visible = False

                ' Ticking chkActive fires its handler, which ticks the default boxes. They are all
                ' cleared right after, so only the stored setting shows.
                If (reader.Item("f_AntiBack") > 0) Then
                    chkActive.Checked = True
                    C1DockingTab1.Visible = True
                    chkSingle1.Checked = False
                    chkTwo1.Checked = False
                    chkTwo2.Checked = False
                    chkTwo3.Checked = False

                    chkFour1.Checked = False
                    chkFour2.Checked = False
                    chkFour3.Checked = False
                    chkFour4.Checked = False
                    chkFour5.Checked = False


                    ' Example: f_AntiBack 1 with option RD1_2 (58) ticks chkSingle1, chkTwo1 and
                    ' chkFour1, so whichever page is visible shows the first-pair setting. A mode
                    ' and option pair not listed here leaves every box cleared, even though
                    ' chkActive stays ticked.
                    Select Case reader.Item("f_AntiBack")
                        Case 1
                            If (reader.Item("f_AntiBackOption4Reader") = RD13_24) Then
                                chkSingle1.Checked = True
                                chkTwo1.Checked = True
                                chkTwo2.Checked = True

                                chkFour1.Checked = True
                                chkFour2.Checked = True

                            End If
                            If (reader.Item("f_AntiBackOption4Reader") = RD1_2) Then
                                chkSingle1.Checked = True
                                chkTwo1.Checked = True

                                chkFour1.Checked = True

                            End If
                            If (reader.Item("f_AntiBackOption4Reader") = RD3_4) Then
                                chkSingle1.Checked = True
                                chkTwo2.Checked = True

                                chkFour2.Checked = True

                            End If
                        Case 2
                            If (reader.Item("f_AntiBackOption4Reader") = RD13_24) Then
                                chkTwo3.Checked = True

                                chkFour3.Checked = True

                            End If
                        Case 3
                            If (reader.Item("f_AntiBackOption4Reader") = RD1_23) Then
                                chkFour4.Checked = True
                            End If
                        Case 4
                            If (reader.Item("f_AntiBackOption4Reader") = RD1_234) Then
                                chkFour5.Checked = True

                            End If
                    End Select

                End If

            End If


            reader.Close()
            If (oledbConn.State = ConnectionState.Open) Then
                oledbConn.Close()
            End If

        Catch ex As Exception
            ' Errors are only logged, and the form still opens with whatever state was set before
            ' the failure.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the mode and reader code from the boxes on the visible pages, saves them and reports
    ''' the outcome through DialogResult. Both values start at 0, so with nothing ticked the row is
    ''' written as mode 0, option 0.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim lAntiBackMode As Long = 0
        Dim lOptionReader As Long = 0

        Try

            Dim iAntiBackOn As Long = 0
            Dim oledbConn As New OleDb.OleDbConnection(g_cnStrAcc)
            If oledbConn.State = ConnectionState.Closed Then
                oledbConn.Open()
            End If

            ' Pages are checked in order, and a later page overrides the values set by an earlier
            ' one. Within a page, later If blocks likewise override earlier ones, so the last
            ' ticked box in code order wins.
            If C1DockingTab1.TabPages(0).Visible Then
                If (chkSingle1.Checked) Then
                    lAntiBackMode = 1
                    lOptionReader = RD13_24
                End If
            End If

            If C1DockingTab1.TabPages(1).Visible Then
                ' Both pair boxes together give mode 1 with RD13_24, and a single pair box gives
                ' RD1_2 or RD3_4. For example, ticking only chkTwo2 gives mode 1, option 202.
                If (chkTwo1.Checked And chkTwo2.Checked) Then
                    lAntiBackMode = 1
                    lOptionReader = RD13_24
                Else
                    If (chkTwo1.Checked) Then
                        lAntiBackMode = 1
                        lOptionReader = RD1_2
                    End If

                    If (chkTwo2.Checked) Then
                        lAntiBackMode = 1
                        lOptionReader = RD3_4
                    End If

                    ' The CheckedChanged handlers keep chkTwo3 from being ticked alongside the
                    ' pair boxes, so it yields mode 2 on its own.
                    If (chkTwo3.Checked) Then
                        lAntiBackMode = 2
                        lOptionReader = RD13_24
                    End If
                End If
            End If

            ' The four-door page adds mode 3 (RD1_23) for chkFour4 and mode 4 (RD1_234) for
            ' chkFour5. These are the values that dfrmAntiBack_Load matches in its Case 3 and Case
            ' 4.
            If C1DockingTab1.TabPages(2).Visible Then
                If (chkFour1.Checked And chkFour2.Checked) Then
                    lAntiBackMode = 1
                    lOptionReader = RD13_24
                Else
                    If (chkFour1.Checked) Then
                        lAntiBackMode = 1
                        lOptionReader = RD1_2
                    End If

                    If chkFour2.Checked Then
                        lAntiBackMode = 1
                        lOptionReader = RD3_4
                    End If

                    If (chkFour3.Checked) Then
                        lAntiBackMode = 2
                        lOptionReader = RD13_24
                    End If

                    If chkFour4.Checked Then
                        lAntiBackMode = 3
                        lOptionReader = RD1_23
                    End If

                    If (chkFour5.Checked) Then
                        lAntiBackMode = 4
                        lOptionReader = RD1_234
                    End If

                End If
            End If

            ' The WHERE clause uses the same serial expression as the load query, so the row that
            ' was read is the row that gets updated.
            Dim strSql As String = "UPDATE t_b_Controller  SET f_AntiBack =" & lAntiBackMode & ", f_AntiBackOption4Reader = " & lOptionReader & " Where f_ControllerSN = " + wgTools.PrepareStr(ControllerSN, False, "")


            ' 1 only when a nonzero mode was chosen.
            If lAntiBackMode = 0 Then

                iAntiBackOn = 0
            Else
                iAntiBackOn = 1
            End If

            Dim objCmd As New OleDb.OleDbCommand(strSql, oledbConn)
            objCmd.ExecuteNonQuery()
            If (oledbConn.State = ConnectionState.Open) Then
                oledbConn.Close()
            End If

            ' Yes is returned when a nonzero mode was saved, and No when mode 0 was saved.
            If (iAntiBackOn > 0) Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No

            End If
        Catch ex As Exception
            ' Any failure, including opening the connection or running the UPDATE, is logged and
            ' reported as Cancel.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        End Try
        ' The form closes in every case, whether the save succeeded or failed.
        Me.Close()

    End Sub
End Class
