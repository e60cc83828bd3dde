Public Class SplashScore

End Class
