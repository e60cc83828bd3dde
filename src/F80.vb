Public Class F80

End Class
