Public Class FTime

End Class
