Public Class FTeknisi

End Class
