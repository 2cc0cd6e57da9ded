' Plays notification sounds: a system beep, or the embedded warn and tick resources played
' asynchronously.
Imports System.Media

Public Module GlobalAudio

    Public Sub AudioBeep()
        Beep()
    End Sub

    Public Sub AudioWarn()
        Dim player As New SoundPlayer(My.Resources.warn)
        player.Play()
    End Sub

    Public Sub AudioTick()
        Dim player As New SoundPlayer(My.Resources.tick)
        player.Play()
    End Sub


End Module
