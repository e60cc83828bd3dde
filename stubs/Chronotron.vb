' Stand-in for the Chronotron pitch and tempo DSP (Chronotron.CChronotronAccess). It is not the
' real thing: it changes no sound. Its API keeps the Pitch and Tempo set on it (1.0, unchanged,
' at start).

Namespace Chronotron

    Public Class CChronotronAccess
        Private ReadOnly _api As New ChronotronApi()

        Public ReadOnly Property API As ChronotronApi
            Get
                Return _api
            End Get
        End Property
    End Class

    Public Class ChronotronApi
        Public Property Pitch As Single = 1.0F
        Public Property Tempo As Single = 1.0F
    End Class

End Namespace
