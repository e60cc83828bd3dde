Public Class SplashScore
    ''' <summary>
    ''' Shows the score state the caller writes into txtScoreStatus after Show and closes itself
    ''' about two seconds after loading. The player disabled itself to show it and is enabled again
    ''' on close.
    ''' </summary>
    Dim gambar As String = Application.StartupPath & "\source\image\score.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Private Sub SplashScore_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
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
    Private Sub SplashScore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Image.FromFile(gambar)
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

    Private Sub txtScoreStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtScoreStatus.TextChanged
        If txtScoreStatus.Text = "scoreon" Then
            Label1.Text = "SCORE ON"
        ElseIf txtScoreStatus.Text = "scoreoff" Then
            Label1.Text = "SCORE OFF"
        End If
    End Sub
End Class
