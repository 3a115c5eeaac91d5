Imports System.Data.OleDb

''' <summary>
''' Door-open passwords (t_b_ControllerPassword) and keypad passwords (t_b_ReaderPassword): a
''' password is valid on every controller or reader (f_BAll = 1) or on the one chosen. Each change
''' is marked for upload, as the other settings screens do.
''' </summary>
Public Class dfrmControllerPassword
    Inherits System.Windows.Forms.Form

    Private resStr As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The resource base name is built from the form's Name, read after InitializeComponent, so
        ' renaming the form changes which "…Str" resources are looked up; IgnoreCase lets keys
        ' such as "strAll" match in any case.
        resStr = New System.Resources.ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmControllerPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The controllers and the readers of the controllers in use (a deleted controller's readers
        ' are moved above 600000).
        _fillCombo(cboController, "SELECT f_ControllerID AS f_ID, f_ControllerNO, f_ControllerSN FROM t_b_Controller ORDER BY f_ControllerID")
        ' This is an inner join, so a reader whose f_ControllerID has no row in t_b_Controller is
        ' not offered in the list.
        _fillCombo(cboReader, "SELECT t_b_Reader.f_ReaderID AS f_ID, t_b_Reader.f_ReaderName, t_b_Controller.f_ControllerSN FROM t_b_Reader, t_b_Controller WHERE t_b_Reader.f_ControllerID = t_b_Controller.f_ControllerID ORDER BY t_b_Reader.f_ReaderID")
        ' The grids are filled after both combos and use resStr for captions and the "(All)" text,
        ' so this must stay after the constructor has set resStr.
        _fillGrids()
        replaceStr4Control(Me, True)
    End Sub

    ' Items "name [SN]" with the row's f_ID as the value.
    Private Sub _fillCombo(ByVal cbo As ComboBox, ByVal strSql As String)
        Try
            Dim ds As New DataSet
            ' Fill opens and closes the connection itself, so no explicit Open or Close is needed
            ' here.
            Dim da As New OleDbDataAdapter(New OleDbCommand(strSql, New OleDbConnection(g_cnStrAcc)))
            da.Fill(ds, "t")
            Dim dt As DataTable = ds.Tables("t")
            dt.Columns.Add("f_Text", GetType(String))
            For Each dr As DataRow In dt.Rows
                ' Columns are read by position, so each query passed in must keep the name at
                ' index 1 and the serial number at index 2; for example, name "Front" and SN 12345
                ' give "Front [12345]".
                dr("f_Text") = wgTools.SetObjToStr(dr(1)) & " [" & wgTools.SetObjToStr(dr(2)) & "]"
            Next
            cbo.DisplayMember = "f_Text"
            cbo.ValueMember = "f_ID"
            cbo.DataSource = dt
            ' Nothing starts selected, so _addPassword refuses a single-target password until the
            ' user picks an item or checks All.
            cbo.SelectedIndex = -1
        Catch ex As Exception
            ' On failure the error is only logged and the combo keeps whatever binding it had
            ' before.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub _fillGrids()
        ' LEFT JOIN keeps rows stored with ID 0 for "all", whose f_Name comes back empty and is
        ' then replaced in _fillGrid.
        _fillGrid(C1TDBController, "SELECT t_b_ControllerPassword.f_Id, t_b_ControllerPassword.f_Password, t_b_ControllerPassword.f_BAll, t_b_Controller.f_ControllerSN AS f_Name, t_b_ControllerPassword.f_Notes FROM t_b_ControllerPassword LEFT JOIN t_b_Controller ON t_b_ControllerPassword.f_ControllerID = t_b_Controller.f_ControllerID ORDER BY t_b_ControllerPassword.f_Id", resStr.GetString("strController"))
        _fillGrid(C1TDBReader, "SELECT t_b_ReaderPassword.f_Id, t_b_ReaderPassword.f_Password, t_b_ReaderPassword.f_BAll, t_b_Reader.f_ReaderName AS f_Name, t_b_ReaderPassword.f_Notes FROM t_b_ReaderPassword LEFT JOIN t_b_Reader ON t_b_ReaderPassword.f_ReaderID = t_b_Reader.f_ReaderID ORDER BY t_b_ReaderPassword.f_Id", resStr.GetString("strReader"))
    End Sub

    ' Columns f_Id (hidden), f_Password, f_BAll (hidden: shown as "(All)" in the name column),
    ' f_Name, f_Notes.
    Private Sub _fillGrid(ByVal aGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal strSql As String, ByVal nameCaption As String)
        Try
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter(New OleDbCommand(strSql, New OleDbConnection(g_cnStrAcc)))
            da.Fill(ds, "t")
            Dim dt As DataTable = ds.Tables("t")
            ' The column is made writable first so the loop can overwrite it with the "(All)"
            ' text.
            dt.Columns("f_Name").ReadOnly = False
            For Each dr As DataRow In dt.Rows
                ' f_BAll is compared as text, so only a value that converts to "1" counts as all.
                If wgTools.SetObjToStr(dr("f_BAll")) = "1" Then dr("f_Name") = resStr.GetString("strAll")
            Next
            ' Accepting the changes leaves the "(All)" replacements as the rows' original values
            ' rather than pending edits.
            dt.AcceptChanges()
            aGrid.DataSource = New DataView(dt)
            aGrid.AllowUpdate = False
            ' Display columns are indexed by position, so 0 to 4 must stay in the SELECT order:
            ' f_Id, f_Password, f_BAll, f_Name, f_Notes.
            aGrid.Splits(0).DisplayColumns(0).Visible = False
            aGrid.Splits(0).DisplayColumns(2).Visible = False
            aGrid.Splits(0).DisplayColumns(1).DataColumn.Caption = resStr.GetString("strPassword")
            aGrid.Splits(0).DisplayColumns(3).DataColumn.Caption = nameCaption
            aGrid.Splits(0).DisplayColumns(4).DataColumn.Caption = resStr.GetString("strNotes")
            aGrid.Splits(0).DisplayColumns(3).Width = 160
            aGrid.Splits(0).DisplayColumns(4).Width = 240
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one password (up to 6 digits, as the keypad takes it) for every controller or reader,
    ''' or for the one chosen in cbo. Returns False when the entry is refused or fails.
    ''' </summary>
    Private Function _addPassword(ByVal tableName As String, ByVal idField As String, ByVal txtPassword As TextBox, ByVal chkAll As CheckBox, ByVal cbo As ComboBox, ByVal txtNotes As TextBox, ByVal strSelect As String) As Boolean
        txtPassword.Text = Trim(txtPassword.Text)
        ' Trimming runs first, so " 42 " passes as "42", while "1234567" or "12a" is refused; six
        ' digits at most (999999) always fit CInt below.
        If Not System.Text.RegularExpressions.Regex.IsMatch(txtPassword.Text, "^[0-9]{1,6}$") Then
            MsgBox(resStr.GetString("strPasswordWarn"), MsgBoxStyle.Exclamation, MSGTITLE)
            Return False
        End If
        If Not chkAll.Checked AndAlso cbo.SelectedIndex < 0 Then
            MsgBox(strSelect, MsgBoxStyle.Exclamation, MSGTITLE)
            Return False
        End If
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim cmd As New OleDbCommand("INSERT INTO [" & tableName & "] ([f_Password], [f_BAll], [" & idField & "], [f_Notes]) VALUES (?, ?, ?, ?)", cn)
            ' CInt drops leading zeros, so an entry of "007" is stored as 7.
            cmd.Parameters.AddWithValue("f_Password", CInt(txtPassword.Text))
            ' OleDb parameters bind by position to the ? marks, so the order of these AddWithValue
            ' calls must match the column list; the names are not used for binding.
            cmd.Parameters.AddWithValue("f_BAll", IIf(chkAll.Checked, 1, 0))
            ' An all-targets row stores ID 0; otherwise the ID is the selected row's f_ID, the
            ' combo's ValueMember.
            cmd.Parameters.AddWithValue(idField, IIf(chkAll.Checked, 0, CInt(IIf(cbo.SelectedIndex < 0, 0, cbo.SelectedValue))))
            cmd.Parameters.AddWithValue("f_Notes", Trim(txtNotes.Text))
            cmd.ExecuteNonQuery()
            ' Upload is flagged only after the insert succeeds.
            enableNeedUpload()
            ' The inputs are cleared only on success, so after a failure the user can correct the
            ' entry and retry.
            txtPassword.Text = ""
            txtNotes.Text = ""
            Return True
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
            Return False
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
    End Function

    ' Deletes the password on the grid's current row, after the user confirms.
    Private Sub _deletePassword(ByVal tableName As String, ByVal aGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        ' This is the DataView set in _fillGrid; it is Nothing if that fill failed before binding.
        Dim dv As DataView = aGrid.DataSource
        If dv Is Nothing Then Exit Sub
        Dim cm As CurrencyManager = aGrid.BindingContext(dv)
        ' The current row must exist in the view, so an empty grid does nothing.
        If cm.Position < 0 OrElse cm.Position >= dv.Count Then Exit Sub
        If MsgBox(resStr.GetString("strDeleteQuestion"), MsgBoxStyle.OkCancel + MsgBoxStyle.Question, MSGTITLE) <> MsgBoxResult.Ok Then Exit Sub
        Dim cn As New OleDbConnection(g_cnStrAcc)
        Try
            cn.Open()
            Dim cmd As New OleDbCommand("DELETE FROM [" & tableName & "] WHERE [f_Id] = ?", cn)
            ' The key is taken from the hidden f_Id column of the current row, not from any
            ' displayed text.
            cmd.Parameters.AddWithValue("f_Id", dv(cm.Position)("f_Id"))
            cmd.ExecuteNonQuery()
            enableNeedUpload()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
            MsgBox(ex.Message, MsgBoxStyle.Critical, MSGTITLE)
        Finally
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End Try
        ' Both grids are reloaded even when the delete failed, so the screen shows the table's
        ' actual state.
        _fillGrids()
    End Sub

    Private Sub btnAddController_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddController.Click
        ' On success both grids are reloaded, not only the controller grid.
        If _addPassword("t_b_ControllerPassword", "f_ControllerID", txtControllerPassword, chkAllControllers, cboController, txtControllerNotes, resStr.GetString("strSelectController")) Then _fillGrids()
    End Sub

    Private Sub btnAddReader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddReader.Click
        If _addPassword("t_b_ReaderPassword", "f_ReaderID", txtReaderPassword, chkAllReaders, cboReader, txtReaderNotes, resStr.GetString("strSelectReader")) Then _fillGrids()
    End Sub

    Private Sub btnDeleteController_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteController.Click
        _deletePassword("t_b_ControllerPassword", C1TDBController)
    End Sub

    Private Sub btnDeleteReader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteReader.Click
        _deletePassword("t_b_ReaderPassword", C1TDBReader)
    End Sub

    ' The list is only needed for a password of one controller or reader.
    Private Sub chkAllControllers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllControllers.CheckedChanged
        ' A disabled combo keeps its selection, but _addPassword ignores it and writes ID 0 while
        ' All is checked.
        cboController.Enabled = Not chkAllControllers.Checked
    End Sub

    Private Sub chkAllReaders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllReaders.CheckedChanged
        cboReader.Enabled = Not chkAllReaders.Checked
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
