Imports System.Data.OleDb
Imports System.Resources

''' <summary>
''' The PC second-card check (t_b_group4PCCheckAccess): per department whether a swipe must be
''' confirmed at the PC, how many cards and which sound (through dfrmCheckAccessSetup), and the
''' department whose members confirm (f_GroupType 1), as dfrmPCCheckAccess reads them.
''' </summary>
Public Class dfrmCheckAccessConfigure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up display strings by key, including the "None" entry of the checker list and the grid
    ''' column captions.
    ''' </summary>
    Private resStr As ResourceManager
    ''' <summary>
    ''' Holds one row per department from t_b_Group, with three columns added in memory. It is
    ''' filled on load, changed only through the setup dialog, and written back in full by OK.
    ''' </summary>
    Private dt As DataTable
    Private CM As CurrencyManager
    ''' <summary>
    ''' Runs parallel to the items of cbof_CheckerGroup: entry i is the group ID of list item i.
    ''' Entry 0 is 0 and stands for the "None" item.
    ''' </summary>
    Private arrGroupID As New ArrayList

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The resource name is built from the form's Name, so renaming the form also changes which
        ' resource set is loaded.
        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmCheckAccessConfigure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            Dim ds As New DataSet("PCCheckAccess")
            Dim da As New OleDbDataAdapter("SELECT f_GroupID, f_GroupName FROM t_b_Group ORDER BY f_GroupName ASC", cn)
            da.Fill(ds, "groups")
            dt = ds.Tables("groups")
            ' These columns are not in the SELECT. Every department starts unchecked with one card
            ' and no sound, and a saved row replaces those values below.
            dt.Columns.Add("f_CheckAccessActive", GetType(Integer))
            dt.Columns.Add("f_MoreCards", GetType(Integer))
            dt.Columns.Add("f_SoundFileName", GetType(String))
            For Each r As DataRow In dt.Rows
                r("f_CheckAccessActive") = 0
                r("f_MoreCards") = 1
                r("f_SoundFileName") = ""
            Next
            cbof_CheckerGroup.Items.Clear()
            arrGroupID.Clear()
            ' The "None" item goes first so that list index 0 means no checker department and the
            ' department indexes line up with arrGroupID.
            cbof_CheckerGroup.Items.Add(resStr.GetString("strNone"))
            arrGroupID.Add(0)
            For Each r As DataRow In dt.Rows
                cbof_CheckerGroup.Items.Add(wgTools.SetObjToStr(r("f_GroupName")))
                arrGroupID.Add(CInt(r("f_GroupID")))
            Next
            cbof_CheckerGroup.SelectedIndex = 0

            cn.Open()
            Dim cmd As New OleDbCommand("SELECT * FROM t_b_group4PCCheckAccess", cn)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                Dim groupID As Integer = CInt(dr("f_GroupID"))
                ' A type-1 row marks the confirming department and only moves the list selection.
                ' If its group is no longer listed, the selection stays on "None".
                If wgTools.SetObjToStr(dr("f_GroupType")) = "1" Then
                    If arrGroupID.IndexOf(groupID) >= 0 Then cbof_CheckerGroup.SelectedIndex = arrGroupID.IndexOf(groupID)
                Else
                    For Each r As DataRow In dt.Rows
                        If CInt(r("f_GroupID")) = groupID Then
                            ' Prefixing "0" turns an empty value into 0 and leaves digits
                            ' unchanged: "" becomes "0" (0) and "2" becomes "02" (2).
                            r("f_CheckAccessActive") = CInt("0" & wgTools.SetObjToStr(dr("f_CheckAccessActive")))
                            r("f_MoreCards") = CInt("0" & wgTools.SetObjToStr(dr("f_MoreCards")))
                            r("f_SoundFileName") = wgTools.SetObjToStr(dr("f_SoundFileName"))
                        End If
                    Next
                End If
            End While
            dr.Close()
            ' Marks the loaded values as unchanged, so the rows hold no pending edits before the
            ' user opens the setup dialog.
            dt.AcceptChanges()

            C1TDBMain.DataSource = dt
            CM = CType(C1TDBMain.BindingContext(dt), CurrencyManager)
            With C1TDBMain
                For ii As Integer = 0 To .Splits(0).DisplayColumns.Count - 1
                    Dim field As String = .Splits(0).DisplayColumns(ii).DataColumn.DataField
                    If field = "f_GroupID" Then .Splits(0).DisplayColumns(ii).Visible = False
                    ' A column keeps its field name as its caption unless a "str" plus field-name
                    ' resource string exists and is not empty.
                    If resStr.GetString("str" & field) <> "" Then .Splits(0).DisplayColumns(ii).DataColumn.Caption = resStr.GetString("str" & field)
                Next
                ' Editing in the grid is turned off, so values change only through
                ' dfrmCheckAccessSetup.
                .AllowUpdate = False
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            cn.Close()
        End Try
        replaceStr4Control(Me, True)
    End Sub

    ''' <summary>
    ''' Also handles a double-click on the grid and edits whichever row the CurrencyManager has as
    ''' current.
    ''' </summary>
    Private Sub btnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetup.Click, C1TDBMain.DoubleClick
        Try
            ' CM is Nothing if loading failed before the grid was bound. A count of 0 means there
            ' is no row to edit.
            If CM Is Nothing OrElse CM.Count <= 0 Then Exit Sub
            Dim r As DataRowView = CType(CM.Current, DataRowView)
            Dim dlg As New dfrmCheckAccessSetup
            dlg.groupname = wgTools.SetObjToStr(r("f_GroupName"))
            dlg.active = r("f_CheckAccessActive")
            dlg.morecards = r("f_MoreCards")
            dlg.soundfilename = wgTools.SetObjToStr(r("f_SoundFileName"))
            ' The row is changed only when the dialog returns OK. Cancelling leaves the earlier
            ' values in place.
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                r("f_CheckAccessActive") = dlg.active
                r("f_MoreCards") = dlg.morecards
                r("f_SoundFileName") = dlg.soundfilename
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            ' The table is emptied and then rebuilt from dt, so a department that is no longer
            ' active loses its saved sound and card count.
            Dim cmd As New OleDbCommand("DELETE FROM t_b_group4PCCheckAccess", cn)
            cmd.ExecuteNonQuery()
            Dim strInsert As String = "INSERT INTO t_b_group4PCCheckAccess (f_GroupID, f_GroupType, f_CheckAccessActive, f_MoreCards, f_SoundFileName) VALUES (?, ?, ?, ?, ?)"
            For Each r As DataRow In dt.Rows
                ' Only departments with an active value above 0 get a row. Inactive departments
                ' are not stored, and on load they fall back to the defaults.
                If CInt(r("f_CheckAccessActive")) > 0 Then
                    cmd = New OleDbCommand(strInsert, cn)
                    ' OleDb binds "?" placeholders by position, so these parameters must be added
                    ' in the same order as the columns in strInsert. Their names are not used for
                    ' matching.
                    cmd.Parameters.AddWithValue("@GroupID", CInt(r("f_GroupID")))
                    cmd.Parameters.AddWithValue("@GroupType", 0)
                    cmd.Parameters.AddWithValue("@CheckAccessActive", CInt(r("f_CheckAccessActive")))
                    cmd.Parameters.AddWithValue("@MoreCards", CInt(r("f_MoreCards")))
                    cmd.Parameters.AddWithValue("@SoundFileName", wgTools.SetObjToStr(r("f_SoundFileName")))
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' Index 0 is "None", so no type-1 row is written. Any other index is mapped to a group
            ' ID through arrGroupID.
            If cbof_CheckerGroup.SelectedIndex > 0 Then
                cmd = New OleDbCommand(strInsert, cn)
                cmd.Parameters.AddWithValue("@GroupID", arrGroupID(cbof_CheckerGroup.SelectedIndex))
                cmd.Parameters.AddWithValue("@GroupType", 1)
                cmd.Parameters.AddWithValue("@CheckAccessActive", 0)
                cmd.Parameters.AddWithValue("@MoreCards", 1)
                cmd.Parameters.AddWithValue("@SoundFileName", "")
                cmd.ExecuteNonQuery()
            End If
            wgLog(Me.Text, EventLogEntryType.Information, Nothing)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written to the database, because changes made through the setup dialog exist only
    ''' in dt.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
