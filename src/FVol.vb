Public Class FVol

End Class
