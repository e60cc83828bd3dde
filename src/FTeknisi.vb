''' <summary>
''' The "technician called" notice: FCall with its own picture.
''' </summary>
Public Class FTeknisi
    Inherits FCall

    Protected Overrides ReadOnly Property Picture As String
        Get
            Return "teknisi.png"
        End Get
    End Property
End Class
