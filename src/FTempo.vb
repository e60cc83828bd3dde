Public Class FTempo

End Class
