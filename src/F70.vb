Public Class F70

End Class
