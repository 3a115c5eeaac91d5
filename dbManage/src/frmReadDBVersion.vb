' Reads the t_a_SystemParam table through the connection string from GetKeyVal("dbConnection") and
' shows a version value and a registration state in two labels. Loading the form clears Label2 and
' then runs showDbVersion, which also decides whether btnRegister is enabled. btnRegister_Click
' asks for a code and, if it matches, writes the registered marker into the same table, first by
' update and then by insert. PrepareStr builds the quoted literals for that SQL text.
Imports System.Data.SqlClient
Public Class frmReadDBVersion

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    ''' <summary>
    ''' Set to True only by showDbVersion, when parameter row 12 holds "200405"; the register
    ''' handler neither reads nor sets it.
    ''' </summary>
    Dim bRegister As Boolean = False

    ''' <summary>
    ''' Scans every row. The first row read sets the label to the form caption plus ": 1" as a
    ''' default, and a row with f_No 9 then overwrites it with its f_Value. If the table is empty,
    ''' the label keeps its designer text.
    ''' </summary>
    Private Sub showDbVersion()
        Dim fULL_PATH_DBNAME As String
        Dim nSql As String
        nSql = "SELECT * FROM t_a_SystemParam "
        Dim strConn As String
        Dim conn As SqlConnection
        Dim myCmd As SqlCommand
        Dim rs As SqlDataReader

        Try
            fULL_PATH_DBNAME = GetKeyVal("dbConnection")
            strConn = fULL_PATH_DBNAME
            conn = New SqlConnection(strConn)
            conn.Open()
            myCmd = New SqlCommand(nSql, conn)
            rs = myCmd.ExecuteReader()
            ' Ensures the default is written only once, before any row is examined.
            Dim i As Boolean = False
            While rs.Read()
                If i = False Then
                    Label1.Text = Me.Text + ": " + "1"
                    i = True
                End If
                ' A version value of 3 or more, e.g. 3, enables registration, while 2 disables it.
                If rs("f_No") = 9 Then
                    Label1.Text = Me.Text + ": " & rs("f_Value")
                    If rs("f_Value") >= 3 Then
                        btnRegister.Enabled = True
                    Else
                        btnRegister.Enabled = False
                    End If
                End If
                ' Only the exact text "200405" in row 12 counts as registered.
                If rs("f_No") = 12 Then
                    If rs("f_Value") = "200405" Then
                        Label2.Text = "[已注册-Registered]"
                        bRegister = True
                    End If
                End If
            End While
            rs = Nothing
            myCmd = Nothing
            conn.Close()
            conn.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical)
        Finally
            If conn Is Nothing Then
            Else
                conn.Close()
            End If
        End Try

    End Sub

    Private Sub frmReadDBVersion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = ""
        showDbVersion()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns an empty string for a database NULL. Any other value is converted to text and
    ''' trimmed.
    ''' </summary>
    Function SetObjToStr(ByVal valA) As String
        If IsDBNull(valA) Then
            SetObjToStr = ""
        Else
            SetObjToStr = Trim(CStr(valA))
        End If
    End Function
    ''' <summary>
    ''' Blank or whitespace-only input becomes the keyword NULL. Other input becomes the trimmed
    ''' text in single quotes, so " 12 " gives '12'.
    ''' </summary>
    Function PrepareStr(ByVal strValue As String) As String
        If strValue.Trim = "" Then
            PrepareStr = "NULL"
        Else
            PrepareStr = "'" + strValue.Trim + "'"
        End If

    End Function

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim strRet As String
        Dim fULL_PATH_DBNAME As String
        Dim nSql As String
        Dim strConn As String
        Dim conn As SqlConnection
        Dim myCmd As SqlCommand
        Dim rs As SqlDataReader
        ' Only the exact entry "2004" proceeds. Any other entry, including the empty string that
        ' Cancel returns, does nothing.
        strRet = InputBox("请输入注册码：", "")

        If strRet = "2004" Then
            Try
                fULL_PATH_DBNAME = GetKeyVal("dbConnection")
                strConn = fULL_PATH_DBNAME
                conn = New SqlConnection(strConn)
                nSql = "SELECT * FROM t_a_SystemParam "
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
                Dim UpdateRows As Integer
                ' Updating first overwrites an existing row 12 rather than adding a duplicate.
                nSql = "UPDATE t_a_SystemParam "
                nSql = nSql + " SET [f_Value] = " + PrepareStr("200405")

                nSql = nSql + " WHERE [f_No] = 12 "
                myCmd = New SqlCommand(nSql, conn)
                UpdateRows = myCmd.ExecuteNonQuery()
                ' Zero affected rows means no f_No 12 row exists, so one is inserted. UpdateRows
                ' then holds the insert's count.
                If UpdateRows = 0 Then

                    nSql = "INSERT INTO [t_a_SystemParam]([f_No], [f_Name], [f_EName], [f_Value])"
                    nSql = nSql + " VALUES( " + PrepareStr("12")
                    nSql = nSql + " , " + PrepareStr("Pd")
                    nSql = nSql + " , " + PrepareStr("Pd")
                    nSql = nSql + " , " + PrepareStr("200405")
                    nSql = nSql + " ) "
                    myCmd = New SqlCommand(nSql, conn)
                    UpdateRows = myCmd.ExecuteNonQuery()

                End If
                rs = Nothing
                myCmd = Nothing
                conn.Close()
                conn.Dispose()
                ' Success updates Label2 but leaves bRegister unchanged.
                If UpdateRows > 0 Then
                    Label2.Text = "[已注册-Registered]"
                    MsgBox("注册成功！" & vbCrLf & "欢迎您使用注册版软件。", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information)
                Else
                    MsgBox("注册失败！", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical)
                End If
            Catch ex As Exception
                ' A connection or statement error is reported only as a failed registration,
                ' without the exception text.
                MsgBox("注册失败！", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical)
            Finally
                If conn Is Nothing Then
                Else
                    conn.Close()
                End If
            End Try
        End If
    End Sub
End Class
