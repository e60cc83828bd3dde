Public Class SplashVocal

End Class
