''' <summary>
''' Load shows tempo.png, keeps the pop-up TopMost, writes 5 to FLoading.lbl_formmuncul and starts
''' Timer1. The first tick stops the timer, raises PlayerBody on one screen or FDgv3 and
''' PlayerDouble otherwise, then closes. FormClosed then activates that player, focuses its search
''' box and writes 0 back. Unlike FYoutube, it never enables the player again.
''' </summary>
Public Class FTempo
    ''' <summary>
    ''' FKey's twin for the tempo: the caller sets txt_tempo to "-5".."5" after Show, and the
    ''' pop-up closes itself about two seconds after loading.
    ''' </summary>
    Dim tempo As String = Application.StartupPath & "\source\image\tempo.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Private Sub FTempo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.txtSearchSong.Focus()
        End If
        FLoading.lbl_formmuncul.Text = 0
        Me.Dispose()
    End Sub
    Private Sub FTempo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Image.FromFile(tempo)
        Me.TopMost = True
        FLoading.lbl_formmuncul.Text = 5
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopped first so the tick runs just once.
        Timer1.Stop()
        If FLoading.txtScreen.Text = "1" Then
            PlayerBody.TopMost = True
        Else
            FDgv3.TopMost = True
            PlayerDouble.Focus()
            PlayerDouble.Activate()
        End If
        Close()
        Me.Dispose()
    End Sub
End Class
