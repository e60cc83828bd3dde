Public Class MainPlayer

End Class
