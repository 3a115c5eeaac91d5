' Plays the door-bell sound of the PC access check.
Public Class SoundClass
    Private player As System.Media.SoundPlayer

    ''' <summary>Plays wavFile in a loop until the next call; Nothing or "" stops the sound.</summary>
    Public Sub PlaySoundFile(ByVal wavFile As String)
        Try
            If player IsNot Nothing Then
                player.Stop()
                player.Dispose()
                player = Nothing
            End If
            If wavFile Is Nothing OrElse wavFile = "" OrElse Not IO.File.Exists(wavFile) Then Exit Sub
            player = New System.Media.SoundPlayer(wavFile)
            player.PlayLooping()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
