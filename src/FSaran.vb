Public Class FSaran

End Class
