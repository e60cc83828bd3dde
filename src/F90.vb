Public Class F90

End Class
