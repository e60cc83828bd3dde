Public Class SplashVocal
    ''' <summary>
    ''' Shows the vocal state the player has just switched to and closes itself about two
    ''' seconds after loading. The player disabled itself to show it and is enabled again on close.
    ''' </summary>
    Dim gambar As String = Application.StartupPath & "\source\image\vocal.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Private Sub SplashVocal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.Enabled = True
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.Enabled = True
            PlayerDouble.txtSearchSong.Focus()
        End If
        Me.Dispose()
    End Sub
    Private Sub SplashVocal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Image.FromFile(gambar)
        ' txt_check holds the state vocal() has just switched to.
        If FLoading.txtScreen.Text = 1 Then
            Label1.Text = If(PlayerBody.txt_check.Text = "vocalnyaon", "VOCAL ON", "VOCAL OFF")
        Else
            Label1.Text = If(PlayerDouble.txt_check.Text = "vocalnyaon", "VOCAL ON", "VOCAL OFF")
        End If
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
        Close()
        Me.Dispose()
    End Sub
End Class
