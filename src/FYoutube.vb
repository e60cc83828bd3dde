''' <summary>
''' Load shows youtube.png, writes 10 to FLoading.lbl_formmuncul and starts Timer1. The first tick
''' stops the timer, raises PlayerBody on one screen or FDgv3 and PlayerDouble otherwise, then
''' closes. FormClosed activates and enables that player, focuses its search box and writes 0 back;
''' unlike FMenu, it leaves FDgv3's Enabled alone.
''' </summary>
Public Class FYoutube
    ''' <summary>
    ''' The "opening YouTube" notice; it closes itself about two seconds after loading. A player
    ''' that disabled itself to show it is enabled again on close.
    ''' </summary>
    Dim gambar As String = Application.StartupPath & "\source\image\youtube.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Private Sub FYoutube_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.Enabled = True
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.Enabled = True
            PlayerDouble.txtSearchSong.Focus()
        End If
        FLoading.lbl_formmuncul.Text = 0
        Me.Dispose()
    End Sub
    Private Sub FYoutube_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Image.FromFile(gambar)
        FLoading.lbl_formmuncul.Text = 10
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        If FLoading.txtScreen.Text = "1" Then
            PlayerBody.TopMost = True
        Else
            FDgv3.TopMost = True
            PlayerDouble.Focus()
            PlayerDouble.Activate()
        End If
        ' Close raises FYoutube_FormClosed, which enables the player again; without it, a player
        ' disabled for this notice would stay locked.
        Close()
        Me.Dispose()
    End Sub
End Class
