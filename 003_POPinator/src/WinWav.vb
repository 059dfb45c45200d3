Namespace myWav

    ''' <summary>
    ''' Plays a WAV sound embedded in the program.
    ''' </summary>
    Public Class WinWav

        Public Shared Sub PlayWavResource(ByVal ResourceName As String)
            Dim asm As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly
            ' The resource name is prefixed with this assembly's name. A missing resource returns
            ' silently, with no sound.
            Dim stream As IO.Stream = asm.GetManifestResourceStream(asm.GetName.Name & "." & ResourceName)
            If stream Is Nothing Then Return
            Dim player As New System.Media.SoundPlayer(stream)
            ' SoundPlayer.Play plays without blocking the caller.
            player.Play()
        End Sub

    End Class

End Namespace
