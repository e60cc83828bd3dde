Public Class FThirdPlaylist

End Class
