' Shows a dialog listing every camera row from t_b_Camera, sorted by name, after a leading "none"
' entry, and hands back the chosen camera's id in retId. The Load handler fills cboCamera and
' arrID in step, so a combo index and the same arrID position refer to one camera. OK reads that
' pairing and Cancel returns 0. Errors are logged through wgDebugWrite, not raised.
Imports System.Data.OleDb
Public Class dfrmSelectWebCamera
    Private resStr As Resources.ResourceManager
    ''' <summary>
    ''' Holds camera ids in the same order as cboCamera.Items, starting with 0 for the "none" entry.
    ''' </summary>
    Private arrID As New ArrayList
    ''' <summary>
    ''' Stays 0 when "none" is chosen or the dialog is cancelled.
    ''' </summary>
    Public retId As Long = 0

    Public Sub New()
        MyBase.New()
        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        ' Lets resource keys such as "strNone" match whatever their case.
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmSelectWebCamera_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cnLoc As New OleDbConnection(g_cnStrAcc)
        Dim cmdLoc As New OleDbCommand
        Dim strSql As String

        Try
            strSql = " SELECT "
            strSql += " t_b_Camera.f_CameraId, t_b_Camera.f_CameraName "
            strSql += ", t_b_Camera.f_CameraIP "
            strSql += ", t_b_Camera.f_CameraPort "
            strSql += ", t_b_Camera.f_CameraNo "
            strSql += ", t_b_Camera.f_Enabled "
            strSql += ", f_Notes "
            strSql += " FROM t_b_Camera ORDER BY f_CameraName "
            If cnLoc.State = ConnectionState.Closed Then
                cnLoc.Open()
            End If
            cmdLoc = New OleDbCommand(strSql, cnLoc)
            Dim DR As OleDbDataReader
            DR = cmdLoc.ExecuteReader
            cboCamera.Items.Clear()
            cboCamera.Items.Add(resStr.GetString("strNone"))
            cboCamera.Text = resStr.GetString("strNone")
            ' Id 0 pairs with the "none" item at index 0. For example, the second camera by name
            ' sits at combo index 2 and at arrID(2).
            arrID.Add(0)
            While (DR.Read)
                cboCamera.Items.Add(DR("f_CameraName"))
                arrID.Add(DR("f_CameraId"))
            End While
            DR.Close()
            cnLoc.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Uses the shared index, so picking "none" gives 0.
            retId = arrID(cboCamera.SelectedIndex)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            retId = 0
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

End Class
