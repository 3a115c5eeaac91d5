Imports System.Data.OleDb

''' <summary>
''' The sign-in statistics of a meeting (curMeetingNo): how many participants signed in, are on
''' leave or did not come, and each participant with identity, seat, how and when he signed in
''' (t_d_MeetingConsumer: f_SignRealTime set when signed, f_SignWay 0 by card, 1 manual, 2 leave).
''' dfrmMeetingSign shows the same list while the sign-in runs.
''' </summary>
Public Class dfrmMeetingStatDetail

    ''' <summary>
    ''' Must be set before the form is shown; Load reads the meeting header and the list with it.
    ''' </summary>
    Public curMeetingNo As String = ""
    Private resStr As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Shared methods have no instance resStr, so they open this form's resource set by its fixed
    ''' name. This is also what lets dfrmMeetingSign reuse the same texts.
    ''' </summary>
    Friend Shared Function statStr() As System.Resources.ResourceManager
        Dim rm As New System.Resources.ResourceManager("BrinoNix.dfrmMeetingStatDetailStr", System.Reflection.Assembly.GetExecutingAssembly)
        rm.IgnoreCase = True
        Return rm
    End Function

    ''' <summary>The participants of the meeting with their sign-in, f_Identity and f_SignState as text.</summary>
    Friend Shared Function meetingConsumers(ByVal meetingNo As String) As DataTable
        Dim rm As System.Resources.ResourceManager = statStr()
        ' The two '' columns create empty text fields that the loop below fills. The LEFT JOINs
        ' keep participants whose consumer or group row is missing, with null name and group.
        Dim cmd As New OleDbCommand("SELECT t_d_MeetingConsumer.f_ConsumerID, t_b_Consumer.f_ConsumerNO, t_b_Consumer.f_ConsumerName, t_b_Group.f_GroupName, '' AS f_Identity, " & _
            "t_d_MeetingConsumer.f_Seat, '' AS f_SignState, t_d_MeetingConsumer.f_SignRealTime, t_d_MeetingConsumer.f_MeetingIdentity, t_d_MeetingConsumer.f_SignWay " & _
            "FROM (t_d_MeetingConsumer LEFT JOIN t_b_Consumer ON t_d_MeetingConsumer.f_ConsumerID = t_b_Consumer.f_ConsumerID) " & _
            "LEFT JOIN t_b_Group ON t_b_Consumer.f_GroupID = t_b_Group.f_GroupID " & _
            "WHERE t_d_MeetingConsumer.f_MeetingNO = ? ORDER BY t_d_MeetingConsumer.f_MeetingIdentity, t_b_Consumer.f_ConsumerNO", New OleDbConnection(g_cnStrAcc))
        cmd.Parameters.AddWithValue("@f_MeetingNO", meetingNo)
        Dim ds As New DataSet
        Call New OleDbDataAdapter(cmd).Fill(ds, "t_d_MeetingConsumer")
        Dim dt As DataTable = ds.Tables("t_d_MeetingConsumer")
        For Each r As DataRow In dt.Rows
            ' The stored numeric identity is turned into its display text.
            r("f_Identity") = getStrMeetingIdentity(CLng(r("f_MeetingIdentity")))
            ' An unsigned row shows strNotSigned. A signed row looks up the key for its way, e.g.
            ' f_SignWay 2 gives "strSignWay2".
            r("f_SignState") = IIf(IsDBNull(r("f_SignRealTime")), rm.GetString("strNotSigned"), rm.GetString("strSignWay" & r("f_SignWay")))
        Next
        Return dt
    End Function

    ''' <summary>"Participants, signed, on leave, not signed" of the list.</summary>
    Friend Shared Function countText(ByVal dt As DataTable) As String
        ' Card and manual sign-ins count as signed, and way 2 counts as leave; the rest are not
        ' signed. Example: 10 rows with 6 signed and 1 on leave gives 10, 6, 1, 3.
        Dim signed As Integer = dt.Select("f_SignRealTime IS NOT NULL AND f_SignWay <> 2").Length
        Dim leave As Integer = dt.Select("f_SignRealTime IS NOT NULL AND f_SignWay = 2").Length
        Return String.Format(statStr().GetString("strCount"), dt.Rows.Count, signed, leave, dt.Rows.Count - signed - leave)
    End Function

    Friend Shared Sub styleGrid(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        Dim rm As System.Resources.ResourceManager = statStr()
        With grid.Splits(0)
            For i As Integer = 0 To .DisplayColumns.Count - 1
                ' The caption key is "str" plus the field name, e.g. "strf_ConsumerName". A
                ' missing resource returns Nothing, which VB compares equal to "", so that column
                ' is hidden.
                Dim caption As String = rm.GetString("str" & .DisplayColumns(i).DataColumn.DataField)
                If caption <> "" Then .DisplayColumns(i).DataColumn.Caption = caption
                .DisplayColumns(i).Visible = (caption <> "")
            Next
        End With
        ' The grid is display-only, so the bound DataTable is never edited through it.
        grid.AllowUpdate = False
    End Sub

    Private Sub dfrmMeetingStatDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim cmd As New OleDbCommand("SELECT f_MeetingName, f_MeetingDateTime FROM t_d_Meeting WHERE f_MeetingNO = ?", New OleDbConnection(g_cnStrAcc))
            cmd.Parameters.AddWithValue("@f_MeetingNO", curMeetingNo)
            cmd.Connection.Open()
            Dim rdr As OleDbDataReader = cmd.ExecuteReader()
            If rdr.Read() Then lblMeetingName.Text = curMeetingNo & "  " & SetObjToStr(rdr("f_MeetingName")) & "  " & Format(rdr("f_MeetingDateTime"), "yyyy-MM-dd HH:mm")
            rdr.Close()
            cmd.Connection.Close()
            Dim dt As DataTable = meetingConsumers(curMeetingNo)
            C1TDBMain.DataSource = New DataView(dt)
            styleGrid(C1TDBMain)
            ' The split caption repeats the header line, so the meeting shows as part of the grid
            ' itself.
            C1TDBMain.Splits(0).Caption = lblMeetingName.Text
            lblCount.Text = countText(dt)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            With C1TDBMain.PrintInfo
                .PageHeaderHeight = 40
                .RepeatColumnHeaders = True
                .ShowOptionsDialog = False
                ' The current directory is saved before the preview and put back after it, so
                ' later relative paths resolve as before.
                Dim sCurrentDirectory As String = Environment.CurrentDirectory
                .PrintPreview()
                Environment.CurrentDirectory = sCurrentDirectory
            End With
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
