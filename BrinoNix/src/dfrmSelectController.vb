' Shows a dialog that lists enabled controllers from an OLE DB database and returns the chosen
' one's serial number, COM port, IP address and port through public fields. On load, each row of
' t_b_Controller with f_Enabled=1 adds one combo box entry and one value to each of four lists. A
' combo index then finds that row's values. OK copies the values at the selected index into the
' public fields and sets DialogResult to OK. Cancel sets it to Cancel.
Imports System.Data.OleDb
Public Class dfrmSelectController
    Inherits System.Windows.Forms.Form
    Public gcurIDDeviceSN As String
    Public gcurComPort As String
    ''' <summary>
    ''' Starts as an empty string. If reading the IP throws in OK, this field keeps its earlier
    ''' value.
    ''' </summary>
    Public gcurIPAddr As String = ""
    Public gcurPort As String

    ''' <summary>
    ''' The four lists are filled together in Load, one entry per row read.
    ''' </summary>
    Private arrIDDeviceSN As New ArrayList
    Private arrComPort As New ArrayList
    Private arrIPAddr As New ArrayList
    Private arrPort As New ArrayList

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()

        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

		' The base name is built from Me.Name plus "Str". IgnoreCase lets keys such as
		' strNoController match whatever their case.
		resStr = New Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
		resStr.IgnoreCase = True

	End Sub

#End Region

    Private resStr As System.Resources.ResourceManager

#Region "变量定义"

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.DialogResult = DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With no selection, DialogResult keeps the None set in Load and the form just closes.
        If Me.cboController.SelectedIndex >= 0 Then
            Dim lngNO As Integer
            lngNO = cboController.SelectedIndex
            gcurIDDeviceSN = CStr(arrIDDeviceSN(lngNO))
            gcurComPort = CStr(arrComPort(lngNO))
            ' A failed IP or port lookup is swallowed, so the result is still OK with those fields
            ' unchanged.
            Try
                gcurIPAddr = CStr(arrIPAddr(lngNO))
                gcurPort = CStr(arrPort(lngNO))
            Catch ex As Exception
            End Try
            Me.DialogResult = DialogResult.OK
        End If
        Me.Close()
    End Sub

#End Region

#Region "辅助函数"

    ''' <summary>
    ''' 读取ComPort
    ''' </summary>
    Public Function getDefaultComPort() As Integer
        Dim m_cnHK As OleDbConnection = Nothing
        Dim m_rd As OleDbDataReader
        Dim strSql As String = ""
        Dim m_strCnHK As String
        Dim m_cmdHK As OleDbCommand
        Dim lngComPort As Integer = 1
        Try
            m_strCnHK = g_cnStrAcc
            ' Rows come in f_NO order, so if several have f_No = 11, the last one's f_value wins.
            ' The result stays 1 if no row matches.
            strSql = "SELECT * FROM t_a_SystemParam ORDER BY f_NO ASC "
            m_cnHK = New System.Data.OleDb.OleDbConnection(m_strCnHK)
            m_cnHK.Open()
            m_cmdHK = New OleDbCommand(strSql, m_cnHK)
            m_rd = m_cmdHK.ExecuteReader()
            While m_rd.Read
                If m_rd("f_No") = 11 Then
                    lngComPort = CInt(m_rd("f_value"))
                End If
            End While
            m_rd.Close()
        Catch ex As Exception
            ' Any failure, including an open error or a non-numeric f_value, gives COM port 1.
            lngComPort = 1
        Finally
            ' The connection closes here even when reading fails. The reader is closed only on the
            ' normal path.
            If m_cnHK IsNot Nothing Then m_cnHK.Close()
        End Try
        Return lngComPort
    End Function

#End Region

    Private Sub dfrmSelectController_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset so that a close from the empty-list path below reports None.
        Me.DialogResult = DialogResult.None
        Try
            Me.cboController.Items.Clear()
            Dim cnDB As OleDbConnection
            cnDB = New OleDbConnection(g_cnStrAcc)
            Dim sCmd As New OleDbCommand("SELECT *  from  t_b_Controller where f_Enabled=1", cnDB)
            Dim sreadDB As OleDbDataReader
            Dim strLstView As String
            Try
                cnDB.Open()
                sreadDB = sCmd.ExecuteReader()
                While sreadDB.Read()
                    '生成List文本
                    strLstView = wgTools.SetObjToStr(sreadDB.Item("f_ControllerNO")) & "-" & _
                                 wgTools.SetObjToStr(sreadDB.Item("f_ControllerSN")) & "-" & _
                                 wgTools.SetObjToStr(sreadDB.Item("f_ControllerName")) & "-" & _
                                 wgTools.SetObjToStr(sreadDB.Item("f_ComPort"))
                    arrIDDeviceSN.Add(sreadDB.Item("f_ControllerSN"))
                    arrComPort.Add(sreadDB.Item("f_ComPort"))
                    ' If f_IP or f_PORT cannot be read, those two adds are skipped but the combo
                    ' entry is still added.
                    Try
                        arrIPAddr.Add(wgTools.SetObjToStr(sreadDB.Item("f_IP")))
                        arrPort.Add(wgTools.SetObjToStr(sreadDB.Item("f_PORT")))
                    Catch ex As Exception
                    End Try

                    Me.cboController.Items.Add(strLstView)
                End While
            Catch ex As Exception
                wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            Finally
                cnDB.Close()
            End Try

        Catch exErr As Exception
            wgDebugWrite(exErr.ToString, EventLogEntryType.Error)
        End Try
        ' No entries, including after a database error, means a warning and an immediate close.
        If Me.cboController.Items.Count <= 0 Then
            MsgBox(resStr.GetString("strNoController"), MsgBoxStyle.Exclamation, MSGTITLE)
            Me.Close()
        Else
            ' Preselecting the first entry lets OK work without the user choosing.
            Me.cboController.SelectedIndex = 0
        End If

        replaceStr4Control(Me, True)

    End Sub

    Private Sub cboController_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboController.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Double-clicking an entry acts as pressing OK.
    ''' </summary>
    Private Sub cboController_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboController.DoubleClick
        btnOK.PerformClick()
    End Sub
End Class
