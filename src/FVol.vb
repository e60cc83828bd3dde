Public Class FVol
    ''' <summary>
    ''' Shows the volume PlayerBody has just set (lblNoSound) and closes itself about two seconds
    ''' after loading.
    ''' </summary>
    Private WithEvents volume As Label
    Dim gambar As String = Application.StartupPath & "\source\image\vol.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Private Sub FVol_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.txtSearchSong.Focus()
        End If
        volume = Nothing
        Me.Dispose()
    End Sub
    Private Sub FVol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Image.FromFile(gambar)
        ' The number follows lblNoSound while the notice is open, so a second press shows too.
        volume = PlayerBody.lblNoSound
        Label1.Text = volume.Text
        Timer1.Start()
    End Sub

    Private Sub volume_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles volume.TextChanged
        Label1.Text = volume.Text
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
