''' <summary>
''' The end-of-song score screen for 80 to 89: F70 with its band's picture.
''' </summary>
Public Class F80
    Inherits F70

    Protected Overrides ReadOnly Property Band As String
        Get
            Return "80"
        End Get
    End Property
End Class
