Imports System.Data.OleDb

''' <summary>
''' Adds one access-control holiday (t_a_Holiday, f_Type '4') for dfrmHolidayControlSet, which
''' lists f_Value as the start and f_Value2 as the end.
''' </summary>
Public Class dfrmHolidayControlAdd
    Inherits System.Windows.Forms.Form

    Dim resStr As Resources.ResourceManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        resStr = New Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmHolidayControlAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The defaults cover one whole day, from 00:00 to 23:59 today.
            dtpStartDate.Value = CDate(Format(Today, "yyyy-MM-dd 00:00:00"))
            dtpEndDate.Value = CDate(Format(Today, "yyyy-MM-dd 23:59:00"))
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub

    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        Try
            ' The end can not lie before the start.
            dtpEndDate.MinDate = dtpStartDate.Value
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The trimmed name is written back, so a name made only of spaces counts as empty. 48 is
        ' the exclamation message style.
        txtHolidayName.Text = txtHolidayName.Text.Trim
        If txtHolidayName.Text = "" Then
            MsgBox(resStr.GetString("strNameIsNull"), 48, MSGTITLE)
            Exit Sub
        End If

        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            ' The type is always the literal '4'. The times are stored as "yyyy-MM-dd HH:mm" text,
            ' so the seconds are dropped, e.g. 08:30:45 is saved as 08:30.
            Dim cmd As New OleDbCommand("INSERT INTO [t_a_Holiday] ([f_Name], [f_Value], [f_Value2], [f_Type], [f_Note]) VALUES (?, ?, ?, '4', ?)", cn)
            cmd.Parameters.AddWithValue("@Name", txtHolidayName.Text)
            cmd.Parameters.AddWithValue("@Value", Format(dtpStartDate.Value, "yyyy-MM-dd HH:mm"))
            cmd.Parameters.AddWithValue("@Value2", Format(dtpEndDate.Value, "yyyy-MM-dd HH:mm"))
            cmd.Parameters.AddWithValue("@Note", txtf_Notes.Text)
            cn.Open()
            cmd.ExecuteNonQuery()
            enableNeedUpload()
            ' The form returns OK only after the insert succeeds. On an error it stays open, and
            ' the exception is only logged.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As System.Exception
            wgDebugWrite(ex.ToString, System.Diagnostics.EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is written to the database on this path.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
