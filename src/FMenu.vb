Public Class FMenu

End Class
