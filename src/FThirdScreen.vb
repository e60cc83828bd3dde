Public Class FThirdScreen

End Class
