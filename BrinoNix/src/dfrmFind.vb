''' <summary>
''' Runs a find dialog that searches, case-insensitively, for the typed text in whichever grid,
''' list, combo box or list view was last handed to setObjtoFind. The Find button steps from one
''' matching row to the next. Mark All, offered only for the two C1 controls, selects every matching
''' row in one pass. Between clicks, the previous target and text plus the resume position curRow
''' are kept, so repeated Find clicks continue where the last match left off. Changing the target or
''' the text, or pressing Mark All, restarts the scan at row 0.
''' </summary>
Public Class dfrmFind
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Looks up the localized strFindComplete and strNotFind messages. Its base name is built from
    ''' the form's Name, giving BrinoNix.&lt;Name&gt;Str.
    ''' </summary>
    Private resStr As System.Resources.ResourceManager
    Public Sub New()
        MyBase.New()

        '此呼叫為 Windows 窗體設計工具所需的。
        InitializeComponent()

        '在 InitializeComponent() 呼叫後加入任何建構函式程式碼。
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' The previous and current target and search text. btnFind_Click compares them to decide
    ''' whether to resume from curRow or restart from the top.
    ''' </summary>
    Private prevObjtofind As Object
    Private curObjtofind As Object
    Private prevTexttofind As String = ""
    Private curTexttofind As String = ""
    Private startRow As Long     'found start row index in column
    Private startCol As Long     'found start column index
    ''' <summary>
    ''' Next row to examine. It is set to one past the last match, so the next Find skips the row
    ''' just found. It goes back to 0 after a full pass.
    ''' </summary>
    Private curRow As Long      'found start row index in column
    Private curCol As Long      'found start column index
    Private directionDown As Boolean = True
    ''' <summary>
    ''' cntFound counts matches since the last restart. bFound records whether any match occurred
    ''' since then, and it survives a pass that reaches the end.
    ''' </summary>
    Private cntFound As Long
    Private bFound As Boolean = False

    ''' <summary>
    ''' Sets the control later searches run against. The count is cleared here, but the scan
    ''' position is reset only when the next click sees a different target.
    ''' </summary>
    Public Sub setObjtoFind(ByVal obj As Object)
        Try
            curObjtofind = obj
            ' Mark All is shown and enabled only for a C1TrueDBGrid or C1List. The combo box, list
            ' box and list view branches never multi-select from this button.
            If TypeOf curObjtofind Is C1.Win.C1TrueDBGrid.C1TrueDBGrid OrElse TypeOf curObjtofind Is C1.Win.C1List.C1List Then

                btnMarkAll.Enabled = True
                btnMarkAll.Visible = True
            Else
                btnMarkAll.Enabled = False
                btnMarkAll.Visible = False
            End If
            cntFound = 0
            lblCount.Text = cntFound
            selectTxtFind()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Focuses the search box and selects its whole text, so the user can type over the previous
    ''' term at once.
    ''' </summary>
    Private Sub selectTxtFind()
        Try
            Me.ActiveControl = txtFind
            If txtFind.Text.Length > 0 Then
                txtFind.SelectionStart = 0
                txtFind.SelectionLength = txtFind.Text.Length
            End If

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Hides instead of closing, so the form and its remembered target, text and position stay
    ''' alive for the next time it is shown.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    Private WithEvents dv As DataView

    ''' <summary>
    ''' Both buttons are handled here, and sender decides whether to stop at the first match (Find)
    ''' or keep going (Mark All).
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click, btnMarkAll.Click
        Dim x As Long
        Try
            curTexttofind = UCase(txtFind.Text.Trim)

            If curTexttofind = "" Then Exit Sub

            ' An 8 or 10 character all-digit term with a leading zero loses its leading zeros, and
            ' the box is updated to match. For example, 00012345 parses to 12345 and the term
            ' becomes 12345. An all-zero term parses to 0 and is left unchanged.
            If curTexttofind.Length = 8 OrElse curTexttofind.Length = 10 Then
                If curTexttofind.Substring(0, 1) = "0" AndAlso IsNumeric(curTexttofind) Then
                    Try
                        x = Long.Parse(curTexttofind)
                        If x > 0 Then
                            curTexttofind = x.ToString
                            txtFind.Text = curTexttofind
                        End If
                    Catch ex As Exception
                        '正常不會有錯
                    End Try
                End If
            End If

            ' Any Mark All click restarts the scan, as do a new target or a changed term. Only a
            ' repeated Find on the same target and term resumes from curRow.
            If prevObjtofind IsNot curObjtofind OrElse UCase(SetObjToStr(curTexttofind)) <> UCase(SetObjToStr(prevTexttofind)) OrElse sender IsNot btnFind Then
                startRow = 0
                startCol = 0
                curRow = 0
                curCol = 0
                cntFound = 0
                prevObjtofind = curObjtofind
                prevTexttofind = curTexttofind
                bFound = False
            End If
            If TypeOf curObjtofind Is C1.Win.C1TrueDBGrid.C1TrueDBGrid Then
                Dim grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid = CType(curObjtofind, C1.Win.C1TrueDBGrid.C1TrueDBGrid)
                Dim i As Integer = curRow
                Dim j As Integer = curCol
                Dim objVal As Object
                Dim sText As String

                ' Each click replaces the previous highlight, so only the current match, or the
                ' current Mark All set, stays selected.
                grid.SelectedRows.Clear()
                For i = curRow To grid.Splits(0).Rows.Count - 1
                    For j = curCol To grid.Splits(0).DisplayColumns.Count - 1
                        ' Hidden columns are skipped, so text held only in invisible columns is
                        ' never matched.
                        If grid.Splits(0).DisplayColumns(j).Visible = True Then
                            objVal = grid.Item(i, j)
                            sText = UCase(SetObjToStr(objVal))
                            If sText.IndexOf(curTexttofind) >= 0 Then
                                grid.RowBookmark(i)
                                grid.Row = i

                                grid.SelectedRows.Add(i)
                                bFound = True
                                ' Resumes at the next row, so a row with several matching cells is
                                ' counted once.
                                curRow = i + 1
                                curCol = 0
                                cntFound += 1
                                If sender Is btnFind Then
                                    lblCount.Text = cntFound
                                    Exit Sub
                                ElseIf sender Is btnMarkAll Then
                                    lblCount.Text = cntFound
                                    ' Leaves only the column loop, so Mark All moves to the next
                                    ' row and goes on collecting matches.
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    j = 0
                Next
                ' The end of the rows was reached. The position wraps to the top, so the next Find
                ' starts over. Because bFound is not cleared, the pass after three single-step
                ' matches reports strFindComplete rather than strNotFind.
                curRow = 0
                curCol = 0
                ' The final count shows while the modal message box is open. It is then reset to 0
                ' below.
                lblCount.Text = cntFound
                If bFound Then
                    MsgBox(resStr.GetString("strFindComplete"), MsgBoxStyle.Information, MSGTITLE)
                Else
                    cntFound = 0
                    lblCount.Text = cntFound
                    MsgBox(resStr.GetString("strNotFind"), MsgBoxStyle.Information, MSGTITLE)
                End If
                cntFound = 0
                lblCount.Text = cntFound
                selectTxtFind()
            ElseIf TypeOf curObjtofind Is System.Windows.Forms.ComboBox Then
                Dim combo As System.Windows.Forms.ComboBox = CType(curObjtofind, System.Windows.Forms.ComboBox)
                Dim i As Integer = curRow
                Dim j As Integer = curCol
                Dim objVal As Object
                Dim sText As String

                ' Each Find selects the next matching item. Mark All is hidden for combo boxes, so
                ' sender is not checked.
                For i = curRow To combo.Items.Count - 1
                    objVal = combo.Items(i)
                    sText = UCase(SetObjToStr(objVal))
                    If sText.IndexOf(curTexttofind) >= 0 Then
                        combo.SelectedItem = combo.Items.Item(i)
                        combo.SelectedIndex = i
                        bFound = True
                        curRow = i + 1
                        curCol = 0
                        cntFound += 1
                        lblCount.Text = cntFound
                        Exit Sub
                    End If
                    j = 0
                Next
                curRow = 0
                curCol = 0
                lblCount.Text = cntFound
                If bFound Then
                    MsgBox(resStr.GetString("strFindComplete"), MsgBoxStyle.Information, MSGTITLE)
                Else
                    cntFound = 0
                    lblCount.Text = cntFound
                    MsgBox(resStr.GetString("strNotFind"), MsgBoxStyle.Information, MSGTITLE)
                End If
                cntFound = 0
                selectTxtFind()
                lblCount.Text = cntFound
            ElseIf TypeOf curObjtofind Is System.Windows.Forms.ListBox Then
                Dim lstBox As System.Windows.Forms.ListBox = CType(curObjtofind, System.Windows.Forms.ListBox)
                Dim i As Integer = curRow
                Dim j As Integer = curCol
                Dim objVal As Object

                Dim sText As String

                lstBox.ClearSelected()
                lstBox.ClearSelected()
                For i = curRow To lstBox.Items.Count - 1
                    ' With no DisplayMember the item itself is matched. Otherwise the late-bound
                    ' item is indexed by that member name, and the named field's value is
                    ' searched.
                    If lstBox.DisplayMember = "" Then
                        objVal = lstBox.Items.Item(i)
                    Else
                        objVal = lstBox.Items.Item(i)(lstBox.DisplayMember)
                    End If
                    sText = UCase(SetObjToStr(objVal))
                    If sText.IndexOf(curTexttofind) >= 0 Then
                        lstBox.SetSelected(i, True)
                        bFound = True
                        curRow = i + 1
                        curCol = 0
                        cntFound += 1
                        ' With Mark All the loop carries on and SetSelected adds each further
                        ' matching item.
                        If sender Is btnFind Then
                            lblCount.Text = cntFound
                            Exit Sub
                        ElseIf sender Is btnMarkAll Then
                        End If
                    End If
                    j = 0
                Next
                curRow = 0
                curCol = 0
                lblCount.Text = cntFound
                If bFound Then
                    MsgBox(resStr.GetString("strFindComplete"), MsgBoxStyle.Information, MSGTITLE)
                Else
                    cntFound = 0
                    lblCount.Text = cntFound
                    MsgBox(resStr.GetString("strNotFind"), MsgBoxStyle.Information, MSGTITLE)
                End If
                cntFound = 0
                lblCount.Text = cntFound
                selectTxtFind()
            ElseIf TypeOf curObjtofind Is C1.Win.C1List.C1List Then
                Dim c1ListCtl As C1.Win.C1List.C1List = CType(curObjtofind, C1.Win.C1List.C1List)
                Dim i As Integer = curRow
                Dim j As Integer = curCol
                Dim objVal As Object
                Dim sText As String

                c1ListCtl.SelectedIndices.Clear()
                For i = curRow To c1ListCtl.ListCount - 1
                    For j = curCol To c1ListCtl.Splits(0).DisplayColumns.Count - 1
                        If c1ListCtl.Splits(0).DisplayColumns(j).Visible = True Then
                            ' Uses each visible column's cell text for row i, so matching runs
                            ' against what the list shows.
                            objVal = c1ListCtl.Splits(0).DisplayColumns(j).DataColumn.CellText(i)
                            sText = UCase(SetObjToStr(objVal))
                            If sText.IndexOf(curTexttofind) >= 0 Then
                                c1ListCtl.SelectedIndices.Add(i)  'mark row
                                bFound = True
                                curRow = i + 1
                                curCol = 0
                                cntFound += 1
                                ' Find moves the current row to the match. Mark All moves it only
                                ' for the first match (cntFound = 1), so the view sits at the
                                ' first marked row.
                                If sender Is btnFind Then
                                    'found first occurrence
                                    c1ListCtl.Row = i
                                    lblCount.Text = cntFound
                                    Exit Sub
                                ElseIf sender Is btnMarkAll Then
                                    'mark all
                                    If cntFound = 1 Then
                                        c1ListCtl.Row = i
                                    End If
                                    lblCount.Text = cntFound
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    j = 0
                Next
                curRow = 0
                curCol = 0
                lblCount.Text = cntFound
                If bFound Then
                    MsgBox(resStr.GetString("strFindComplete"), MsgBoxStyle.Information, MSGTITLE)
                Else
                    cntFound = 0
                    lblCount.Text = cntFound
                    MsgBox(resStr.GetString("strNotFind"), MsgBoxStyle.Information, MSGTITLE)
                End If
                cntFound = 0
                lblCount.Text = cntFound
                selectTxtFind()
            ElseIf TypeOf curObjtofind Is System.Windows.Forms.ListView Then
                Dim lstView As System.Windows.Forms.ListView = CType(curObjtofind, System.Windows.Forms.ListView)
                Dim i As Integer = curRow
                Dim j As Integer = curCol
                Dim objVal As Object
                Dim sText As String

                lstView.SelectedItems.Clear()
                For i = curRow To lstView.Items.Count - 1
                    ' In Details view, every subitem is joined with a CRLF before each one, so a
                    ' term found in any column matches the row. Other views match only the item's
                    ' main text.
                    If lstView.View = View.Details Then
                        objVal = ""
                        For j = 0 To lstView.Items(i).SubItems.Count - 1
                            objVal &= vbCrLf & lstView.Items(i).SubItems(j).Text
                        Next
                    Else
                        objVal = lstView.Items(i).Text
                    End If
                    sText = UCase(SetObjToStr(objVal))
                    If sText.IndexOf(curTexttofind) >= 0 Then
                        lstView.Items(i).Selected = True
                        ' Scrolls the list view so the selected match is on screen.
                        lstView.Items(i).EnsureVisible()
                        bFound = True
                        curRow = i + 1
                        curCol = 0
                        cntFound += 1
                        If sender Is btnFind Then
                            lblCount.Text = cntFound
                            Exit Sub
                        ElseIf sender Is btnMarkAll Then
                        End If

                    End If
                    j = 0
                Next
                curRow = 0
                curCol = 0
                lblCount.Text = cntFound
                If bFound Then
                    MsgBox(resStr.GetString("strFindComplete"), MsgBoxStyle.Information, MSGTITLE)
                Else
                    cntFound = 0
                    lblCount.Text = cntFound
                    MsgBox(resStr.GetString("strNotFind"), MsgBoxStyle.Information, MSGTITLE)
                End If
                cntFound = 0
                lblCount.Text = cntFound
                selectTxtFind()
            End If
        Catch ex As Exception
            ' Exceptions from any branch are handed to wgDebugWrite as Error entries and are not
            ' shown to the user.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub



    ''' <summary>
    ''' Find is enabled only while the box has text. A term of spaces still enables it, but the
    ''' click then exits because the trimmed term is empty.
    ''' </summary>
    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        If txtFind.Text.Length = 0 Then
            btnFind.Enabled = False
        Else
            btnFind.Enabled = True
        End If
    End Sub

End Class
