Public Class frmDBBackupRest
    Inherits System.Windows.Forms.Form
    Private gbConnected As Boolean
    Private gDatabaseName As String
    Private gBkupRstrFileName As String
    Private gBkupRstrFilePath As String

#Region " Windows Form 디자이너에서 생성한 코드 "

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너 지원에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        gBkupRstrFilePath = CurDir()
        gDatabaseName = txtDbName.Text
        ' Default target is the current directory, the database name and a stamp, e.g. database
        ' "pubs" gives "...\pubsyyyyMMdd_HHmmss.bak" with the digits filled in.
        txtDataFileName.Text = gBkupRstrFilePath & "\" & txtDbName.Text & Format(Now, "yyyyMMdd_HHmmss") & ".bak"
    End Sub

#End Region

    Private Sub btnDBBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBBackup.Click
        Dim oBack As SQLDMO.Backup
        Try
            'Initialize new backup object
            oBack = New SQLDMO.Backup

            'Set properties necessary to backup a database

            'Database name
            oBack.Database = gDatabaseName

            'Name of backup location
            'use full path of the backup
            gBkupRstrFileName = "[" & txtDataFileName.Text & "]"
            ' SQL-DMO reads a name in square brackets as an operating system file path rather than
            ' a named backup device.
            oBack.Files = gBkupRstrFileName

            If Len(Dir(txtDataFileName.Text)) > 0 Then
                Kill(txtDataFileName.Text)
            End If

            'Perform Backup of the database
            Dim saveCur As System.Windows.Forms.Cursor

            saveCur = System.Windows.Forms.Cursor.Current
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' Uses the shared server connection goSQLServer; nothing in this form opens it.
            oBack.SQLBackup(goSQLServer)
            System.Windows.Forms.Cursor.Current = saveCur

            ' Clean up
            oBack = Nothing
            ' The title is taken late-bound from the clicked button's text.
            MsgBox("OK", MsgBoxStyle.Information, sender.text)
        Catch Exp As Exception
            MsgBox(Exp.Message)
        Finally
            If Not oBack Is Nothing Then oBack = Nothing
        End Try
    End Sub
    '버튼 이벤트가 아니라 직접 호출 시 처리용임.
    Public Sub backupWithoutNotice()
        Dim oBack As SQLDMO.Backup
        Try
            'Initialize new backup object
            oBack = New SQLDMO.Backup

            'Set properties necessary to backup a database

            'Database name
            oBack.Database = gDatabaseName

            'Name of backup location
            'use full path of the backup
            gBkupRstrFileName = "[" & txtDataFileName.Text & "]"
            oBack.Files = gBkupRstrFileName

            If Len(Dir(txtDataFileName.Text)) > 0 Then
                Kill(txtDataFileName.Text)
            End If

            'Perform Backup of the database
            Dim saveCur As System.Windows.Forms.Cursor

            saveCur = System.Windows.Forms.Cursor.Current
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            oBack.SQLBackup(goSQLServer)
            System.Windows.Forms.Cursor.Current = saveCur

            ' Clean up
            oBack = Nothing
        Catch Exp As Exception
            Throw
        Finally
            If Not oBack Is Nothing Then oBack = Nothing
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim objOpenFileDialog As New OpenFileDialog
        With objOpenFileDialog
            .InitialDirectory = "."
            .Filter = "All Files (*.*)|*.*|Backup Files" & _
            " (*.bak)|*.bak"
            ' FilterIndex is one-based, so 1 selects "All Files".
            .FilterIndex = 1
            ' Keeps the process's current directory unchanged after the dialog closes.
            .RestoreDirectory = True
            If .ShowDialog() = DialogResult.OK Then
                txtDataFileName.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the constructor's set-up, so the stamp reflects when the form is loaded.
    ''' </summary>
    Private Sub frmDBBackupRest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gBkupRstrFilePath = CurDir()
        gDatabaseName = txtDbName.Text
        txtDataFileName.Text = gBkupRstrFilePath & "\" & txtDbName.Text & Format(Now, "yyyyMMdd_HHmmss") & ".bak"
    End Sub


    Private Sub btnDBRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBRestore.Click
        Dim oResR As SQLDMO.Restore
        Try
            'Initialize new Restore object
            oResR = New SQLDMO.Restore

            'Set properties necessary to Restore a database

            'Database name
            oResR.Database = gDatabaseName

            'Name of Restore location
            'use full path of the Restore
            gBkupRstrFileName = "[" & txtDataFileName.Text & "]"
            oResR.Files = gBkupRstrFileName

            If Len(Dir(gBkupRstrFileName)) > 0 Then
                Kill(gBkupRstrFileName)
            End If

            'Perform Restore of the database
            Dim saveCur As System.Windows.Forms.Cursor

            saveCur = System.Windows.Forms.Cursor.Current
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            oResR.SQLRestore(goSQLServer)
            System.Windows.Forms.Cursor.Current = saveCur


            ' Clean up
            oResR = Nothing
            MsgBox("OK", MsgBoxStyle.Information, sender.text)
        Catch Exp As Exception
            MsgBox(Exp.Message)
        Finally
            If Not oResR Is Nothing Then oResR = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Every edit to the database name replaces any path picked with Browse by a fresh time-stamped
    ''' name in the start-up directory.
    ''' </summary>
    Private Sub txtDbName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDbName.TextChanged
        gDatabaseName = txtDbName.Text
        txtDataFileName.Text = gBkupRstrFilePath & "\" & txtDbName.Text & Format(Now, "yyyyMMdd_HHmmss") & ".bak"
    End Sub
End Class
