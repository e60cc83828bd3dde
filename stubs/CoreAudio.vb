' Stand-in for the CoreAudio wrapper of the Windows Core Audio API (default device's master
' volume). It is not the real thing: it drives no sound device. There is one stand-in default
' device, shared by every enumerator, which keeps the master volume set on it (1.0 at start), so a
' test can read what the program set.

Namespace CoreAudio

    Public Enum EDataFlow
        eRender = 0
    End Enum

    Public Enum ERole
        eMultimedia = 1
    End Enum

    Public Class MMDeviceEnumerator
        Private Shared ReadOnly _default As New MMDevice()

        Public Function GetDefaultAudioEndpoint(ByVal dataFlow As EDataFlow, ByVal role As ERole) As MMDevice
            Return _default
        End Function
    End Class

    Public Class MMDevice
        Private ReadOnly _volume As New AudioEndpointVolume()

        Public ReadOnly Property AudioEndpointVolume As AudioEndpointVolume
            Get
                Return _volume
            End Get
        End Property
    End Class

    Public Class AudioEndpointVolume
        ' 0.0 (silent) to 1.0 (full).
        Public Property MasterVolumeLevelScalar As Single = 1.0F
    End Class

End Namespace
