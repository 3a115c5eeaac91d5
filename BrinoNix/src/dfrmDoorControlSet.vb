' Shows a dialog for editing a door's open delay and control mode. The constructor that takes a
' door ID first fills both controls from that door's row in t_b_door. OK copies the values into
' the public fields and returns DialogResult.OK, so the caller reads timeDelay and controlIndex
' after ShowDialog. Exit returns Cancel.
Imports System.Data.OleDb
Public Class dfrmDoorControlSet
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()
        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub
    Public Sub New(ByVal doorID As Int64)
        MyBase.New()
        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        '在 InitializeComponent() 调用之后添加任何初始化
        Dim myADOCn As New OleDbConnection(g_cnStrAcc)
        Dim myADOCmd As OleDbCommand
        Try
            If myADOCn.State = ConnectionState.Closed Then myADOCn.Open()
            Dim strSQL As String
            strSQL = " SELECT * FROM [t_b_door] WHERE [f_DoorID]= " & doorID
            myADOCmd = New OleDbCommand(strSQL, myADOCn)
            Dim dr As OleDbDataReader
            dr = myADOCmd.ExecuteReader()
            If dr.Read Then
                nudDoorDelay.Value = dr.Item("f_DoorDelay")
                ' A stored control value v selects list index v-1, but 0 selects index 2. For
                ' example, 1 gives index 0 and 0 gives index 2.
                cboControlStatus.SelectedIndex = IIf(dr.Item("f_DoorControl") = 0, 2, dr.Item("f_DoorControl") - 1)
            End If
            dr.Close()
        Catch ex As Exception
            ' Errors are only logged, so the controls keep their designer defaults.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If myADOCn.State = ConnectionState.Open Then myADOCn.Close()
        End Try
    End Sub

#End Region
    Public timeDelay As Integer, controlIndex As Integer
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.timeDelay = nudDoorDelay.Value
        ' Converts the list index back to a control value, so index 2 gives 3.
        Me.controlIndex = cboControlStatus.SelectedIndex + 1
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dfrmDoorControlSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iCCardGlobal.replaceStr4Control(Me, True)
    End Sub
End Class
