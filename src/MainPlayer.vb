''' <summary>
''' The idle screen on the primary monitor while the room is closed: the promo movie, full screen.
''' </summary>
Public Class MainPlayer

    Private Sub MainPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim promo As String = System.Windows.Forms.Application.StartupPath & "\source\promo\promo.swf"

        ' "4:3" gives 1024x768; any other value gives 1280x720.
        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New System.Drawing.Size(1024, 768)
        Else
            Me.Size = New System.Drawing.Size(1280, 720)
        End If

        CenterToScreen()
        FlashMainPlayer.Movie = promo
        FlashMainPlayer.AllowFullScreen = True
        FlashMainPlayer.Play()
    End Sub
End Class
