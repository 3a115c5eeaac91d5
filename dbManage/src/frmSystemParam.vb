' Loads two settings from t_a_SystemParam, the cycle value in row f_No 10 and the COM port number
' in row 11, into a spinner and a port list, and writes them back when OK is clicked. Load first
' swaps in the connection string returned by GetKeyVal, then reads the rows, because every
' database method opens its own connection from strCn. Pressing Ctrl+Shift+W shows a hidden script
' picker. When a script path is set, OK also runs that file's text through goSQLServer.
Imports System.Data.SqlClient

Public Class frmSystemParam

    ''' <summary>
    ''' This is the fallback connection string. Load replaces it before any query whenever GetKeyVal
    ''' returns a non-empty value.
    ''' </summary>
    Dim strCn As String = "data source=LOCALHOST;initial catalog=valnevia;integrated security=SSPI;persist security info=False;workstation id=LOCALHOST;packet size=4096"
    Sub New()
        MyBase.New()
        Me.InitializeComponent()

        Dim i As Integer
        ' Fills the list with COM1 to COM255, so list index i always means port i+1; both the load
        ' and the save rely on that offset.
        With cbof_ComPort
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Items.Clear()
            For i = 1 To 255
                .Items.Add("COM" & i.ToString)
            Next i
            .Text = "COM1"
        End With

    End Sub
    ''' <summary>
    ''' Returns an empty string for DBNull and the trimmed text for any other value.
    ''' </summary>
    Public Function SetObjToStr(ByVal valA As Object) As String
        If IsDBNull(valA) Then
            Return ""
        Else
            Return Trim(CStr(valA))
        End If
    End Function

    ''' <summary>
    ''' Builds a SQL literal from the text. Blank or whitespace-only input becomes the keyword NULL,
    ''' and anything else is trimmed and quoted, so " 5 " becomes '5'.
    ''' </summary>
    Public Function PrepareStr(ByVal strValue As String) As String

        If strValue.Trim = "" Then
            Return "NULL"
        Else
            Return "'" + strValue.Trim + "'"
        End If

    End Function
    Private Sub showSystemParam()
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim cn As SqlConnection
        Dim strSql As String

        Try
            strSql = "SELECT * FROM t_a_SystemParam ORDER BY f_No "
            cn = New SqlConnection(strCn)
            If cn.State <> ConnectionState.Open Then
                cn.Open()

            End If

            cmd = New SqlCommand(strSql, cn)
            dr = cmd.ExecuteReader
            While dr.Read()

                ' Row 10 stores the cycle as text, which is converted to Decimal for the spinner.
                If dr.Item("f_No") = 10 Then
                    Dim tmpVal As String = dr.Item("f_Value")
                    nudCycle.Value = CType(tmpVal, Decimal)
                End If
                If dr.Item("f_No") = 11 Then
                    Dim tmpVal As String = dr.Item("f_Value")
                    ' Row 11 stores a 1-based port number, so "3" gives index 2, which is COM3.
                    cbof_ComPort.SelectedIndex = CType(tmpVal, Double) - 1
                    ' Reading stops at row 11; rows come in f_No order, so row 10 is applied
                    ' before it.
                    Exit While
                End If
            End While

            dr.Close()
        Catch excpt As Exception
            MsgBox("failed to load: " + excpt.Message, MsgBoxStyle.Critical)

        Finally

            ' The connection is closed even when opening or reading throws.
            If Not (cn Is Nothing) Then
                cn.Close()
            End If
        End Try
    End Sub

    Private Sub frmSystemParam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strCn As Object

        strCn = GetKeyVal("dbConnection")
        If strCn <> "" Then
            Me.strCn = CStr(strCn)

        End If

        ' Starts on COM1 so the list still has a selection if row 11 is missing or the read fails.
        cbof_ComPort.SelectedIndex = 0


        showSystemParam()
        ' Lets the form see key presses before the focused control does, which the Ctrl+Shift+W
        ' handler needs.
        Me.KeyPreview = True


    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        Dim cmd As SqlCommand
        Dim cn As SqlConnection
        Dim strSql As String

        Try

            cn = New SqlConnection(strCn)
            If cn.State <> ConnectionState.Open Then
                cn.Open()

            End If


            strSql = "UPDATE t_a_SystemParam "
            ' The spinner value is turned into text and quoted by PrepareStr before it goes into
            ' the statement.
            strSql = strSql & " SET [f_Value] = " & PrepareStr(nudCycle.Value)
            strSql = strSql & " WHERE [f_No] = 10 "
            cmd = New SqlCommand(strSql, cn)
            cmd.ExecuteNonQuery()


            strSql = "UPDATE t_a_SystemParam "
            ' Turns the index back into a port number, so index 2 is stored as '3'.
            strSql = strSql & " SET [f_Value] = " & PrepareStr(CType(cbof_ComPort.SelectedIndex + 1, String))
            strSql = strSql & " WHERE [f_No] = 11 "
            cmd = New SqlCommand(strSql, cn)
            cmd.ExecuteNonQuery()

            ' The script runs only after both updates succeed, because an exception from either
            ' one jumps straight to the Catch.
            If Me.txtDataFileName.Text <> "" Then
                runSql()
            End If


            MsgBox("设置成功!")

        Catch excpt As Exception
            MsgBox("failed to save: " + excpt.Message, MsgBoxStyle.Critical)

        Finally

            If Not (cn Is Nothing) Then
                cn.Close()
            End If
        End Try
    End Sub

    Private Sub runSql()
        Dim strSql As String
        Dim Path As String
        Dim curCursor As Cursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor

        Try
            Path = Me.txtDataFileName.Text

            ' Dir returns an empty string when no matching file exists, so a non-zero length means
            ' the path names an existing file.
            If Len(Dir(Path, FileAttribute.Normal)) > 0 Then
                strSql = ReadTextFile(Path)

                ' The whole file is sent as a single batch.
                goSQLServer.ExecuteImmediate(strSql, SQLDMO.SQLDMO_EXEC_TYPE.SQLDMOExec_Default)
            Else
                MsgBox("failed  ", MsgBoxStyle.Critical)
            End If

        Catch ex As Exception
            MsgBox("failed to run: " + ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Puts back the cursor saved on entry, whether or not the script ran.
            Cursor.Current = curCursor
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmSystemParam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The script controls stay hidden until this key combination is pressed.
        If e.Shift And e.Control And e.KeyCode = System.Windows.Forms.Keys.W Then
            Label2.Visible = True
            Me.btnBrowse.Visible = True
            Me.txtDataFileName.Visible = True

        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim openFileDlg As New OpenFileDialog

        openFileDlg.InitialDirectory = "."
        openFileDlg.Filter = "All Files (*.*)|*.*|SQL Files (*.sql)|*.sql"
        ' Selects the first filter, All Files.
        openFileDlg.FilterIndex = 1
        openFileDlg.RestoreDirectory = True
        If openFileDlg.ShowDialog() = DialogResult.OK Then
            Me.txtDataFileName.Text = openFileDlg.FileName
        End If
    End Sub
End Class
