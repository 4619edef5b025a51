' 効果音（wave ファイル）の再生
Public Class Sound
    Private player As System.Media.SoundPlayer

    Public Sub New(ByVal fileName As String)
        player = New System.Media.SoundPlayer(fileName)
    End Sub

    Public Sub Play()
        ' SoundPlayer.Play returns at once and plays the wave on another thread.
        player.Play()
    End Sub
End Class
