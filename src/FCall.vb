Public Class FCall

End Class
