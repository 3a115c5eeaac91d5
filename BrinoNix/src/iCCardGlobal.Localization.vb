' Shared helpers for the global module. They check a role for administrator rights, translate
' leave types and holiday rows into the interface language through the resStr resource manager,
' and match a typed user name against a combo box. They also reuse a photo form, colour a toolbar
' according to the OS reported by WMI, and turn device communication return codes into resource
' text. The localization routines rewrite DataTable cells in place and then accept the changes.
' Most failures are swallowed or logged through wgDebugWrite, leaving the default result.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Management
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports C1.Win.C1TrueDBGrid
Imports C1.C1Excel
Imports System.Text
Imports BrinoNix.WgMIFARE
Imports WgTraceManager

Partial Friend Module iCCardGlobal

    '=== 提示标题
    Public MSGTITLE As String

    ''' <summary>检验是否有管理员权限</summary>
    ''' <param name="priority">权限</param>
    Public Function isManager(ByVal priority As String) As Boolean
        Try
            ' A missing role is never an administrator. The three literals cover the stored role
            ' in its Chinese and English spellings before falling back to the localized name.
            If (priority Is Nothing) Then Return False

            '== 管理员
            If (priority = "管理员") OrElse (priority = "Manager") OrElse (priority = "管理員") Then
                Return True
            Else
                Try
                    ' Matching the resource text lets a role saved in the current interface
                    ' language also pass. A failing lookup is ignored, and the function ends with
                    ' False.
                    If (priority = resStr.GetString("strManager")) Then
                        Return True
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception

        End Try
        Return False

    End Function

#Region " Localization "
    '=======================================================
    ''' <summary>本地化请假类型</summary>
    Public Sub localizedHolidayType(ByRef dt As DataTable)
        Try
            ' Each row's f_HolidayType is matched against its Chinese and English stored forms and
            ' overwritten with the resource text. Values that match none stay as they are.
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("f_HolidayType") = "出差" OrElse dt.Rows(i)("f_HolidayType") = "出差" OrElse dt.Rows(i)("f_HolidayType") = "Business Trip" Then
                    dt.Rows(i)("f_HolidayType") = resStr.GetString("strBusiness Trip")
                End If
                If dt.Rows(i)("f_HolidayType") = "病假" OrElse dt.Rows(i)("f_HolidayType") = "病假" OrElse dt.Rows(i)("f_HolidayType") = "Sick Leave" Then
                    dt.Rows(i)("f_HolidayType") = resStr.GetString("strSick Leave")
                End If
                If dt.Rows(i)("f_HolidayType") = "事假" OrElse dt.Rows(i)("f_HolidayType") = "事假" OrElse dt.Rows(i)("f_HolidayType") = "Private Leave" Then
                    dt.Rows(i)("f_HolidayType") = resStr.GetString("strPrivate Leave")
                End If
            Next
            ' Marks the rewritten rows unchanged, so the translated labels are not treated as
            ' pending edits. If a row throws first, this step is skipped and the earlier rows keep
            ' their modified state.
            dt.AcceptChanges()
        Catch localizedHExp As Exception

        End Try
    End Sub

    ''' <summary>本地化请假类型</summary>
    Public Function getlocalizedHolidayType(ByVal type As String) As String
        ' If an exception occurs, execution leaves the Catch without a Return, so the function
        ' yields Nothing rather than the input.
        Dim _type As String = ""
        Try
            If (IsDBNull(type)) Then Return type
            ' Starts from the input so that unknown types come back unchanged; for example,
            ' "Annual" returns "Annual".
            _type = type
            If type = "出差" OrElse type = "出差" OrElse type = "Business Trip" Then
                _type = resStr.GetString("strBusiness Trip")
            End If
            If type = "病假" OrElse type = "病假" OrElse type = "Sick Leave" Then
                _type = resStr.GetString("strSick Leave")
            End If
            If type = "事假" OrElse type = "事假" OrElse type = "Private Leave" Then
                _type = resStr.GetString("strPrivate Leave")
            End If
            Return _type
        Catch localizedHExp As Exception

        End Try
    End Function

    ''' <summary>
    ''' dt is late-bound, so any object exposing rows with f_EName, f_Name, f_Value1 and f_Value3
    ''' works. Mistakes surface only at run time and are swallowed below.
    ''' </summary>
    Public Sub localizedHoliday(ByRef dt)
        Try
            For i As Integer = 0 To dt.rows.count - 1
                ' The resource key is built from the English name; for example, f_EName "NewYear"
                ' looks up "strHoliday_NewYear". f_Name is replaced only when that lookup yields
                ' non-empty text; otherwise the stored name stays.
                If resStr.GetString("strHoliday_" & dt.rows(i)("f_EName")) <> "" Then
                    dt.rows(i)("f_Name") = resStr.GetString("strHoliday_" & dt.rows(i)("f_EName"))
                End If
                ' f_Value1 and f_Value3 hold a half-day marker. Each is checked for DBNull first,
                ' because comparing DBNull with a string throws and would end the whole loop.
                If Not IsDBNull(dt.rows(i)("f_Value1")) Then
                    If dt.rows(i)("f_Value1") = "A.M." OrElse dt.rows(i)("f_Value1") = "上午" OrElse dt.rows(i)("f_Value1") = "上午" Then
                        dt.rows(i)("f_Value1") = resStr.GetString("strHoliday_AM")
                    End If
                End If
                If Not IsDBNull(dt.rows(i)("f_Value3")) Then
                    If dt.rows(i)("f_Value3") = "A.M." OrElse dt.rows(i)("f_Value3") = "上午" OrElse dt.rows(i)("f_Value3") = "上午" Then
                        dt.rows(i)("f_Value3") = resStr.GetString("strHoliday_AM")
                    End If
                End If
                If Not IsDBNull(dt.rows(i)("f_Value1")) Then
                    If dt.rows(i)("f_Value1") = "P.M." OrElse dt.rows(i)("f_Value1") = "下午" OrElse dt.rows(i)("f_Value1") = "下午" Then
                        dt.rows(i)("f_Value1") = resStr.GetString("strHoliday_PM")
                    End If
                End If
                If Not IsDBNull(dt.rows(i)("f_Value3")) Then
                    If dt.rows(i)("f_Value3") = "P.M." OrElse dt.rows(i)("f_Value3") = "下午" OrElse dt.rows(i)("f_Value3") = "下午" Then
                        dt.rows(i)("f_Value3") = resStr.GetString("strHoliday_PM")
                    End If
                End If
            Next
            dt.AcceptChanges()
        Catch localizedHExp As Exception

        End Try
    End Sub
#End Region

    Public Function checkUserValid(ByRef cbo As ComboBox) As Boolean
        Try
            ' Upper-casing both sides makes the search case-insensitive. An empty entry matches
            ' the first item, since IndexOf of an empty string returns 0.
            Dim searchText As String = UCase(cbo.Text)
            Dim intIdx As Long = cbo.SelectedIndex
            ' A selection whose item text equals the typed text exactly needs no search.
            If intIdx >= 0 AndAlso cbo.Text = cbo.Items(intIdx) Then
                Return True
            End If

            intIdx = -1         '=== 默认为 -1(找不到)
            With cbo
                For idx As Integer = 0 To .Items.Count - 1
                    Dim ls_Name As Object = .Items(idx)
                    ' The first item containing the text wins; typing "ann" with items "Joanna"
                    ' then "Ann" selects "Joanna".
                    If UCase(wgTools.SetObjToStr(ls_Name)).IndexOf(searchText) >= 0 Then
                        .SelectedItem = .Items(idx)
                        .SelectedIndex = idx
                        intIdx = idx
                        Exit For
                    End If
                Next
            End With


            If intIdx >= 0 Then
                cbo.SelectedIndex = intIdx
            Else
                ' No item contains the text, so the user is warned with MSGTITLE as the caption
                ' and False tells the caller not to proceed.
                MsgBox(resStr.GetString("strUserNonexisted"), MsgBoxStyle.Exclamation, MSGTITLE)
                Return False
            End If
            Return True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return False
    End Function

    ''' <remarks>2007-07-02</remarks>
    Public Sub startPhotoAvi(ByRef photoavi)
        ' ByRef hands the new form back to the caller's variable. A closed form is disposed and
        ' cannot be shown again, so it is recreated.
        If photoavi Is Nothing OrElse photoavi.IsDisposed Then
            photoavi = New dfrmPhotoAvi
        End If
        photoavi.Show()
    End Sub

    ''' <summary>获取操作系统的版本</summary>
    ''' <returns>0: Win2000
    '''          1: WinXP
    '''          2: WinVista
    ''' </returns>
    Public Function getOSVersion() As Long
        Dim result As Long = 0
        Dim os_name As String = ""
        Try
            ' Only the Caption of the first Win32_OperatingSystem instance returned is used.
            Dim objWMIService As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            For Each mo As ManagementObject In objWMIService.Get
                os_name = mo("Caption")
                Exit For
            Next
            ' The spaces around XP keep it from matching those letters inside other words. For
            ' example, "Microsoft Windows XP Professional" gives 1, while any other caption or a
            ' failed query gives 0.
            If UCase(os_name).IndexOf(" XP ") >= 0 Then
                result = 1
            End If
            If UCase(os_name).IndexOf(" VISTA") >= 0 Then
                result = 2
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Return result
    End Function

    ''' <summary>更新 menu 的颜色</summary>
    Public Sub updateColorOfC1ToolBar(ByRef mainControl)
        Try
            If TypeOf mainControl Is C1.Win.C1Command.C1ToolBar Then
                Try
                    ' Each call reruns the WMI query. When the result is 0 the toolbar keeps its
                    ' current colour, and controls that are not C1ToolBar are left untouched.
                    If (getOSVersion() = 1) Then
                        CType(mainControl, C1.Win.C1Command.C1ToolBar).BackColor = Color.FromArgb(232, 228, 207)
                    End If
                    If (getOSVersion() = 2) Then
                        CType(mainControl, C1.Win.C1Command.C1ToolBar).BackColor = Color.FromArgb(237, 237, 237)
                    End If
                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>下载到机器的状态描述信息</summary>
    Public Function getCommStatusDesc(ByVal ret As Long) As String
        getCommStatusDesc = ""
        ' Known codes are looked up as "strComm" plus the number, so -13 reads "strComm-13". Any
        ' other code, such as -99, comes back as its digits, "-99".
        Select Case ret
            Case 0
                getCommStatusDesc = resStr.GetString("strComm" & ret.ToString)

            Case -56, -55, -54, -53, _
                  -45, -42, -41, -17, _
                  -15, -14, -13, -12, _
                  -8, -7, -5, -1
                getCommStatusDesc = resStr.GetString("strComm" & ret.ToString)

            Case Else
                getCommStatusDesc = ret.ToString
        End Select
    End Function

End Module
