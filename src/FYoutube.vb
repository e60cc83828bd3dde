Public Class FYoutube

End Class
