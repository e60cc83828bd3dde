''' <summary>
''' The room's queue on the third monitor, over FThirdScreen; FLoading.refresh_playlist fills it.
''' </summary>
Public Class FThirdPlaylist

End Class
