''' <summary>
''' The end-of-song score screen for 90 to 99: F70 with its band's picture.
''' </summary>
Public Class F90
    Inherits F70

    Protected Overrides ReadOnly Property Band As String
        Get
            Return "90"
        End Get
    End Property
End Class
