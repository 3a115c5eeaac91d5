' Lets the user choose a photo directory and a captured directory, kept as system parameters 42
' and 43. On load, every row of t_a_SystemParam is read, and the two text boxes are filled from
' the rows whose f_No is 42 or 43. OK trims both paths and rejects them if they are equal. It then
' probes each non-empty path by creating and deleting a file, and only then writes both parameters
' and closes. Default writes empty strings to both parameters instead, and the browse buttons only
' edit the text boxes.
Option Strict Off
Option Explicit On
Imports System
Imports System.IO
Imports System.Data.OleDb
Public Class dfrmDirectory
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True only if a file can be written into dirname and then deleted again. Any
    ''' exception, such as a missing folder or denied access, leaves the result False.
    ''' </summary>
    Private Function checkAddDelFunc(ByVal dirname As String) As Boolean
        Dim str As String
        Dim fi As FileInfo
        Try

            checkAddDelFunc = False
            ' Uses the current tick count as the file name, so the probe is unlikely to overwrite
            ' an existing file.
            str = dirname & "\" & Now.Ticks.ToString
            wgTools.WriteTextFile(str, Now.ToString)
            fi = New FileInfo(str)
            If fi.Exists Then
                fi.Delete()
                ' FileInfo caches Exists, so without Refresh the check below would still report
                ' the deleted file and return False.
                fi.Refresh()
                If Not fi.Exists Then
                    checkAddDelFunc = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Function

    Private Sub btnBrowsePhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowsePhoto.Click
        Try
            ' A starting path the dialog refuses is ignored so that the dialog still opens.
            Try
                FolderBrowserDialog1.SelectedPath = txtPhotoDir.Text
            Catch ex As Exception
            End Try

            FolderBrowserDialog1.ShowNewFolderButton = False

            If FolderBrowserDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtPhotoDir.Text = FolderBrowserDialog1.SelectedPath
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            txtPhotoDir.Text = txtPhotoDir.Text.Trim
            txtCapturedDir.Text = txtCapturedDir.Text.Trim
            ' Compares after trimming, with case-sensitive matching. Two empty boxes are equal and
            ' are rejected here, so at least one directory must be given.
            If txtCapturedDir.Text = txtPhotoDir.Text Then
                MsgBox(lblNotSame.Text, , iCCardGlobal.MSGTITLE)
                Exit Sub
            End If
            ' An empty path skips the probe and is saved as empty.
            If txtPhotoDir.Text <> "" Then
                If Not checkAddDelFunc(txtPhotoDir.Text) Then
                    MsgBox(txtPhotoDir.Text & vbCrLf & lblDirErr.Text, , iCCardGlobal.MSGTITLE)
                    Exit Sub
                End If
            End If
            If txtCapturedDir.Text <> "" Then
                If Not checkAddDelFunc(txtCapturedDir.Text) Then
                    MsgBox(txtCapturedDir.Text & vbCrLf & lblDirErr.Text, , iCCardGlobal.MSGTITLE)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' If validation itself throws, the error is only logged, and execution continues to
            ' the save below.
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

        Try
            ' Both parameters are written even if only one path changed.
            iCCardGlobal.setSystemParam(42, txtPhotoDir.Text, "")
            iCCardGlobal.setSystemParam(43, txtCapturedDir.Text, "")

            MsgBox(lblUpdate.Text, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, iCCardGlobal.MSGTITLE)
            Me.Close()

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Resets the cursor on every exit path of the save, including failures.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub dfrmDirectory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As OleDbCommand
        Dim rstSQL As OleDbDataReader
        Dim cnSQLTest As New OleDbConnection(iCCardGlobal.g_cnStrAcc)
        Dim strSQL As String

        Try
            strSQL = " Select * from t_a_SystemParam "
            ' The connection string comes from iCCardGlobal.g_cnStrAcc, and the whole parameter
            ' table is read rather than just the two rows.
            If cnSQLTest.State = ConnectionState.Closed Then cnSQLTest.Open()
            cmd = New OleDbCommand(strSQL, cnSQLTest)
            rstSQL = cmd.ExecuteReader()
            Do While rstSQL.Read
                ' Under Option Strict Off the field value is compared to 42 loosely. If several
                ' rows match, the last one read wins.
                If rstSQL("f_No") = 42 Then
                    txtPhotoDir.Text = wgTools.SetObjToStr(rstSQL("f_Value"))
                End If
                If rstSQL("f_No") = 43 Then
                    txtCapturedDir.Text = wgTools.SetObjToStr(rstSQL("f_Value"))
                End If
            Loop
            rstSQL.Close()
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            ' Closes the connection whether or not reading succeeded, so a failed load leaves the
            ' boxes empty but no connection open.
            If cnSQLTest.State = ConnectionState.Open Then cnSQLTest.Close()
        End Try
    End Sub

    Private Sub btnBroweCaptured_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBroweCaptured.Click
        Try
            Try
                FolderBrowserDialog1.SelectedPath = txtCapturedDir.Text
            Catch ex As Exception
            End Try

            FolderBrowserDialog1.ShowNewFolderButton = False

            If FolderBrowserDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtCapturedDir.Text = FolderBrowserDialog1.SelectedPath
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        Try
            ' Clears both stored paths without touching the text boxes, then closes the form.
            iCCardGlobal.setSystemParam(42, "", "")
            iCCardGlobal.setSystemParam(43, "", "")

            MsgBox(lblUpdate.Text, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, iCCardGlobal.MSGTITLE)
            Me.Close()

        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
