' A dialog that collects a map name and a map image file, copies that file into the folder in
' gPath4Photo, and returns the name and bare file name through public fields. Browse fills the
' file box. OK trims and checks both boxes, copies the file unless it is already at its target,
' then sets the fields and closes with OK. Cancel closes with Cancel, and the fields are set only
' on the OK path.
Option Strict Off
Option Explicit On

Imports System.IO

Public Class dfrmMapInfo

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

        ' This must follow InitializeComponent, which sets Name; the resource set read is
        ' "BrinoNix.dfrmMapInfoStr".
        resStr = New System.Resources.ResourceManager("BrinoNix." & Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True

	End Sub

    ''' <summary>
    ''' mapFile holds only the file name, so it is relative to gPath4Photo.
    ''' </summary>
    Public mapName As String
    Public mapFile As String

    Private resStr As System.Resources.ResourceManager


    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            Try
                ' A path that cannot be parsed is ignored, so the dialog still opens.
                If txtMapFileName.Text <> "" Then OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(txtMapFileName.Text)
            Catch ex As Exception

            End Try
            OpenFileDialog1.FilterIndex = 1
            If OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                txtMapFileName.Text = OpenFileDialog1.FileName

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Resets the working directory to the startup folder after the file dialog.
            System.IO.Directory.SetCurrentDirectory(System.Windows.Forms.Application.StartupPath)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            txtMapName.Text = txtMapName.Text.Trim
            txtMapFileName.Text = txtMapFileName.Text.Trim
            If txtMapName.Text = "" Then
                MsgBox(resStr.GetString("strMapNameNull"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If
            If txtMapFileName.Text = "" Then
                MsgBox(resStr.GetString("strMapFileNull"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            Dim sFilename As String = txtMapFileName.Text
            Dim fi As New System.IO.FileInfo(sFilename)

            If Not fi.Exists Then
                MsgBox(resStr.GetString("strMapFileNotExist"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            End If

            Dim fi2 As New System.IO.FileInfo(gPath4Photo & fi.Name)
            ' Case-insensitive path match skips copying a file onto itself, e.g. gPath4Photo
            ' "C:\App\Photo\" and a chosen "c:\app\photo\a.jpg" compare equal, so no copy happens.
            If fi2.FullName.ToUpper <> sFilename.ToUpper Then
                Try
                    ' A failed delete is only logged; CopyTo with overwrite True still replaces
                    ' the file.
                    If fi2.Exists Then
                        fi2.Delete()
                    End If

                Catch ex As Exception
                    wgDebugWrite(ex.ToString, EventLogEntryType.Error)
                End Try
                fi.CopyTo(gPath4Photo & fi.Name, True)
            End If

            mapName = txtMapName.Text
            mapFile = fi.Name

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' On any failure the error is logged and the dialog stays open with no result.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
