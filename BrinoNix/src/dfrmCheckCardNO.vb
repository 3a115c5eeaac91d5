''' <summary>
''' Finds card numbers in a C1TrueDBGrid that fail a validity check and selects those rows. A caller
''' must first pass the grid to setObjtoFind; otherwise the button handler does nothing, because the
''' target is not a grid. btnMark8 and btnMark10 share one handler, and the sender decides whether
''' wgTools.isValidWg26Card or isValidWg10Card is applied. The handler and setObjtoFind both reset
''' the shared counter cntFound and show it in lblCount. The form is hidden rather than closed, so
''' it can be reused with the same target.
''' </summary>
Public Class dfrmCheckCardNO

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' The resource name is built from the form name plus "Str", giving
        ' "BrinoNix.dfrmCheckCardNOStr". IgnoreCase lets keys such as strFindComplete match
        ' regardless of case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Private resStr As System.Resources.ResourceManager

    ''' <summary>
    ''' Stores the search target and clears the count, but does not reset the row position.
    ''' </summary>
    Public Sub setObjtoFind(ByVal obj As Object)
        Try

            curObjtofind = obj
            cntFound = 0
            lblCount.Text = cntFound
            selectTxtFind()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Dim prevObjtofind, curObjtofind As Object
    Dim prevTexttofind As String = ""
    Dim curTexttofind As String = ""
    Dim startRow, startCol As Long
    Dim curRow, curCol As Long
    Dim directionDown As Boolean = True
    Dim cntFound As Long

    ''' <summary>
    ''' Focuses the search box and selects all of its text, so typing replaces the old entry.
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

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Hides instead of closing, so the form instance and its target stay available.
        Me.Hide()
    End Sub

    Private WithEvents dv As DataView

    Dim bFound As Boolean = False
    ''' <summary>
    ''' Each click resets the position and count, so every run scans the whole grid from row 0.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMark10.Click, btnMark8.Click
        Try

            cntFound = 0
            lblCount.Text = cntFound

            startRow = 0
            startCol = 0
            curRow = 0
            curCol = 0
            cntFound = 0
            prevObjtofind = curObjtofind
            prevTexttofind = curTexttofind
            bFound = False
            If TypeOf (curObjtofind) Is C1.Win.C1TrueDBGrid.C1TrueDBGrid Then
                Dim grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid = curObjtofind
                Dim i, j As Integer
                Dim whichCol As Integer
                Dim val As Object
                i = curRow
                j = curCol
                ' Clears earlier marks so only rows failing this run's check stay selected.
                grd.SelectedRows.Clear()
                Do While i < grd.Splits(0).Rows.Count()

                    whichCol = 3
                    val = grd(i)("f_CardNO")

                    ' Empty or non-numeric values are skipped, so CLng is only reached for numeric
                    ' text.
                    If IsNumeric(wgTools.SetObjToStr(val)) Then
                        If sender Is btnMark8 Then
                            ' Example: five rows where rows 1 and 3 fail are both selected,
                            ' leaving cntFound 2, grd.Row 3 and curRow 4.
                            If Not wgTools.isValidWg26Card(CLng(val)) Then
                                grd.RowBookmark(i)
                                grd.Row = i
                                grd.SelectedRows.Add(i)
                                bFound = True
                                curRow = i + 1
                                cntFound = cntFound + 1
                            End If
                        ElseIf sender Is btnMark10 Then
                            If Not wgTools.isValidWg10Card(CLng(val)) Then
                                grd.RowBookmark(i)
                                grd.Row = i
                                grd.SelectedRows.Add(i)
                                bFound = True
                                curRow = i + 1
                                cntFound = cntFound + 1
                            End If
                        End If
                    End If

                    i = i + 1
                    lblCount.Text = cntFound
                Loop
                ' loop through entire datasource 
                curRow = 0
                ' The position is reset after the scan, so the next run starts at the top again.
                curCol = 0
                lblCount.Text = cntFound


                ' The message depends only on whether at least one row failed the check.
                If bFound Then
                    MsgBox(resStr.GetString("strFindComplete"), MsgBoxStyle.OKOnly + MsgBoxStyle.Information, iCCardGlobal.MSGTITLE)

                Else
                    cntFound = 0
                    lblCount.Text = cntFound
                    MsgBox(resStr.GetString("strNotFind"), MsgBoxStyle.OKOnly + MsgBoxStyle.Information, iCCardGlobal.MSGTITLE)

                End If

            End If

        Catch ex As Exception
            ' On any error, the partial selection and counters are cleared before the error text
            ' is shown.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            If TypeOf (curObjtofind) Is C1.Win.C1TrueDBGrid.C1TrueDBGrid Then
                CType(curObjtofind, C1.Win.C1TrueDBGrid.C1TrueDBGrid).SelectedRows.Clear()
            End If
            cntFound = 0
            lblCount.Text = cntFound
            curRow = 0
            curCol = 0
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, iCCardGlobal.MSGTITLE)
        End Try
    End Sub

End Class
