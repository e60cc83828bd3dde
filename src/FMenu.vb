Public Class FMenu
    ''' <summary>
    ''' The food and drink menu as a picture. It closes on the keys FHelp closes on, and the player
    ''' (with FDgv3 on two or three screens), disabled by the caller, is enabled again.
    ''' </summary>
    Private Sub FMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.Enabled = True
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.Enabled = True
            FDgv3.Enabled = True
            PlayerDouble.txtSearchSong.Focus()
        End If
        FLoading.lbl_formmuncul.Text = 0
        Me.Dispose()
    End Sub

    Private Sub FMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.Close()
            Case Keys.K, Keys.Q, Keys.W, Keys.X
                If e.Control Then Me.Close()
        End Select
    End Sub

    Private Sub FMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim menu As String = Application.StartupPath & "\source\image\menu.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New Size(1024, 768)
        Else
            Me.Size = New Size(1280, 720)
        End If
        Me.CenterToScreen()
        FLoading.lbl_formmuncul.Text = 9
        Me.BackgroundImage = Image.FromFile(menu)
    End Sub
End Class
