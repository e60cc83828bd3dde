' Stand-in for the Windows Media Player type library (WMPLib, from wmp.dll). It is not the real
' thing: it holds the play-state numbers and the small objects that the stand-in player control
' (AxWMPLib.vb) hands out, and it plays nothing.

Namespace WMPLib

    ' The player's states, numbered as src/formVideoPlayer.vb reads them.
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsScanForward = 4
        wmppsScanReverse = 5
        wmppsBuffering = 6
        wmppsWaiting = 7
        wmppsMediaEnded = 8
        wmppsTransitioning = 9
        wmppsReady = 10
        wmppsReconnecting = 11
        wmppsLast = 12
    End Enum

    ' A loaded media file. duration is in seconds; 0 when the stand-in cannot tell the length.
    Public Class WMPMedia
        Private ReadOnly _duration As Double

        Friend Sub New(ByVal duration As Double)
            _duration = duration
        End Sub

        Public ReadOnly Property duration As Double
            Get
                Return _duration
            End Get
        End Property
    End Class

    ' The player's audio settings; the stand-in only keeps them.
    Public Class WMPSettings
        Public Property volume As Integer = 100
        Public Property mute As Boolean
        Public Property balance As Integer
    End Class

    ' The player's transport buttons (Ctlcontrols); each call goes to the owning control.
    Public Class WMPControls
        Private ReadOnly _player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            _player = player
        End Sub

        Public Sub play()
            _player.DoPlay()
        End Sub

        Public Sub pause()
            _player.DoPause()
        End Sub

        Public Sub [stop]()
            _player.DoStop()
        End Sub

        ' Seconds from the start of the media.
        Public Property currentPosition As Double
            Get
                Return _player.Position
            End Get
            Set(ByVal value As Double)
                _player.Seek(value)
            End Set
        End Property

        ' Kept only: the stand-in has no audio tracks to switch.
        Public Property currentAudioLanguageIndex As Integer
    End Class

    ' The player's playlist; clear() unloads the current media.
    Public Class WMPPlaylist
        Private ReadOnly _player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            _player = player
        End Sub

        Public Sub clear()
            _player.Unload()
        End Sub
    End Class

End Namespace
