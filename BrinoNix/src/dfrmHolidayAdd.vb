' Dialog that adds one holiday row to t_a_Holiday. Load sets both date pickers to today and picks
' default half-day entries in the two combo boxes. Changing the start date keeps the end picker
' from going earlier than it. OK checks the name, builds an INSERT from the name, both dates, both
' combo texts, holidayType and the note, runs it, and closes with OK only when runSql returns "1".
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class dfrmHolidayAdd
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stored in f_Type of the inserted row; defaults to "2" and is public so the caller can set it
    ''' before showing the form.
    ''' </summary>
    Public holidayType As String = "2"

    Dim resStr As Resources.ResourceManager
    Dim dtOptionalDoors As DataTable
    Dim dtSelectedDoors As DataTable
    Dim arrGroupID As New ArrayList
    Dim curControlSegID As Integer = 1

    Dim dtOptionalUsers As DataTable
    Dim dtSelectedUsers As DataTable
    Dim dvOptionalUsers As DataView
    Dim dvSelectedUsers As DataView

    Dim ds As DataSet
    Dim dsSelectedUser As DataSet

    Dim daOptionalDoor As OleDbDataAdapter
    Dim daSelectedDoor As OleDbDataAdapter
    Dim daOptionalUser As OleDbDataAdapter
    Dim daSelectedUser As OleDbDataAdapter

    Private usersNum As Integer

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmHolidayAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Formatting to a midnight string and parsing back drops the time part, so both
            ' pickers start at the same instant and end is not before start.
            dtpStartDate.Value = CDate(Format(Today, "yyyy-MM-dd 00:00:00"))
            dtpEndDate.Value = CDate(Format(Today, "yyyy-MM-dd 00:00:00"))
            cboStart.SelectedIndex = 0
            ' The start half defaults to the first list entry and the end half to the second.
            cboEnd.SelectedIndex = 1
            Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub


    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        Try
            If dtpStartDate.Value > dtpEndDate.Value Then
                ' This check runs before MinDate moves, so it compares against the old end date;
                ' moving start from today to tomorrow sets the end half to the "strPM" text.
                cboEnd.Text = resStr.GetString("strPM")
            End If
            dtpEndDate.MinDate = dtpStartDate.Value
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' 验证
        txtHolidayName.Text = txtHolidayName.Text.Trim
        ' Trimming first means a name of only spaces is rejected as empty.
        If txtHolidayName.Text = "" Then
            MsgBox(resStr.GetString("strNameIsNull"), 48, MSGTITLE)
            Exit Sub
        End If

        Dim strSql As String
        Try
            ' 加入Holiday
            strSql = "INSERT INTO [t_a_Holiday] ([f_Name], [f_Value], [f_Value1], [f_Value2],[f_Value3], [f_Type], [f_Note])"
            strSql += " Values( " & wgTools.PrepareStr(txtHolidayName.Text, False, "")
            strSql += ", " & wgTools.PrepareStr(Format(dtpStartDate.Value, "yyyy-MM-dd"), True, "")
            strSql += ", " & wgTools.PrepareStr(cboStart.Text, False, "") & ""
            strSql += ", " & wgTools.PrepareStr(Format(dtpEndDate.Value, "yyyy-MM-dd"), True, "")
            strSql += ", " & wgTools.PrepareStr(cboEnd.Text, False, "")
            strSql += ", " & wgTools.PrepareStr(holidayType, False, "")
            strSql += ", " & wgTools.PrepareStr(txtf_Notes.Text, False, "")
            strSql += " )"
            ' Any result other than "1" leaves the dialog open with nothing shown; exceptions are
            ' only logged.
            If runSql(strSql) = "1" Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without writing anything.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
