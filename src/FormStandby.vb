''' <summary>
''' Promo standby form: on load it sizes itself and its Flash control to 1024x768 when
''' FLoading.lbl_resolusi is "4:3" and to 1280x720 for any other value, centres itself and loads
''' promo.swf from the startup folder; on close it returns focus to PlayerBody or PlayerDouble
''' according to FLoading.txtScreen.
''' </summary>
Public Class FormStandby

    Private Sub FormStandby_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.txtSearchSong.Focus()
        End If
        Me.Dispose()
    End Sub

    Private Sub FormStandby_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim promo As String = System.Windows.Forms.Application.StartupPath & "\source\promo\promo.swf"

        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New System.Drawing.Size(1024, 768)
            FlashMainStandby.Width = 1024
            FlashMainStandby.Height = 768
        Else
            Me.Size = New System.Drawing.Size(1280, 720)
            FlashMainStandby.Width = 1280
            FlashMainStandby.Height = 720
        End If

        ' Centring runs after the resize, so it uses the final size.
        CenterToScreen()
        FlashMainStandby.Movie = promo
        FlashMainStandby.AllowFullScreen = True


    End Sub
End Class
