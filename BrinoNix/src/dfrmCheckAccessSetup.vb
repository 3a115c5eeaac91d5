''' <summary>
''' Dialog for editing a group's check-access settings: whether it is active, a count of more cards,
''' and a sound file. The caller sets the public fields before showing the form. Load copies those
''' fields into the controls, and OK writes the controls back into the same fields for the caller to
''' read. Picking a file remembers its full path and shows only its name. OK then copies that file
''' into the gPath4Sound folder under the shown name.
''' </summary>
Public Class dfrmCheckAccessSetup
    Inherits System.Windows.Forms.Form

    Public groupname As String
    ''' <summary>
    ''' Any value above zero counts as active on load, but OK only ever writes back 0 or 1.
    ''' </summary>
    Public active As Long = 0
    Public morecards As Long = 1
    Public soundfilename As String
    ''' <summary>
    ''' Full path picked during this session. While it is empty, OK copies no file.
    ''' </summary>
    Dim newSoundFile As String = ""

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The public fields are only rewritten in btnOk_Click, so cancelling leaves the caller's
        ' values as they were.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub dfrmCheckAccessSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.txtGroupName.Text = groupname
            If active > 0 Then
                chkActive.Checked = True
                GroupBox1.Enabled = True
            Else
                chkActive.Checked = False
                GroupBox1.Enabled = False
            End If
            ' A NumericUpDown throws if morecards is outside its Minimum..Maximum. The catch then
            ' logs it, and txtFileName is left unfilled.
            nudMoreCards.Value = morecards
            txtFileName.Text = soundfilename
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub chkActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActive.CheckedChanged
        GroupBox1.Enabled = chkActive.Checked
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            Try
                OpenFileDialog1.InitialDirectory = System.Environment.CurrentDirectory() & "\Sound\"
            Catch ex As Exception
            End Try
            OpenFileDialog1.Filter = "(*.wav)|*.wav|(*.*)|*.*"
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.RestoreDirectory = True
            If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                newSoundFile = OpenFileDialog1.FileName()
                Dim newFI As New IO.FileInfo(newSoundFile)
                txtFileName.Text = newFI.Name
            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        Finally
            ' Puts the working directory back at the startup folder, whatever folder the user
            ' browsed to.
            System.IO.Directory.SetCurrentDirectory(System.Windows.Forms.Application.StartupPath)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Try
            If newSoundFile <> "" Then
                Dim fi As New IO.FileInfo(newSoundFile)
                Dim soundFI As New IO.FileInfo(gPath4Sound & Me.txtFileName.Text)
                ' Case-insensitive path comparison, e.g. C:\App\Sound\beep.wav equals
                ' c:\app\sound\BEEP.WAV. If the picked file already is the target, the delete and
                ' copy are skipped, so the source is not removed.
                If soundFI.FullName.ToUpper <> newSoundFile.ToUpper Then
                    Try
                        If soundFI.Exists Then
                            soundFI.Delete()
                        End If
                    Catch exp As Exception
                        wgDebugWrite(exp.ToString, EventLogEntryType.Error)
                    End Try
                    fi.CopyTo(gPath4Sound & Me.txtFileName.Text, True)
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        Try
            If chkActive.Checked Then
                active = 1
                ' nudMoreCards.Value is a Decimal and is converted implicitly to Long.
                morecards = nudMoreCards.Value
                soundfilename = txtFileName.Text
            Else
                active = 0
                morecards = 1
                soundfilename = ""
            End If
            ' If the code above throws, the result is not set and the modal dialog stays open.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

End Class
