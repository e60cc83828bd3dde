''' <summary>
''' Declares the FDgv3 class with an empty body, adding no behaviour.
''' </summary>
Public Class FDgv3

End Class
