''' <summary>
''' Shows a full-window help or about picture above the player, and closes on Enter, Ctrl+K, Ctrl+Q,
''' Ctrl+W or Ctrl+X. Load sizes and centres the form from lbl_resolusi, sets lbl_formmuncul to 2
''' and picks the picture from txthelp_about. Each closing key goes through tutup, which re-enables
''' PlayerBody or PlayerDouble according to txtScreen. FormClosed then activates that same player,
''' focuses its search box, resets lbl_formmuncul to 0 and frees the picture.
''' </summary>
Public Class FHelp
    Private Sub FHelp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.txtSearchSong.Focus()
        End If
        FLoading.lbl_formmuncul.Text = 0
        ' Image.FromFile keeps the file locked until the image is disposed; the Nothing check
        ' covers a txthelp_about value that loaded no picture.
        If Me.BackgroundImage IsNot Nothing Then Me.BackgroundImage.Dispose()
        Me.Dispose()

    End Sub

    Private Sub FHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only Enter acts in this Select; every other listed key has an empty case and is ignored.
        Select Case e.KeyCode

            Case Keys.F11
            Case Keys.F1
            Case Keys.F2
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
            Case Keys.F6
            Case Keys.F7
            Case Keys.F8
            Case Keys.F9
            Case Keys.F10

            Case Keys.Delete
            Case Keys.Down
            Case Keys.Up
            Case Keys.Left
            Case Keys.Right
            Case Keys.Enter
                Call tutup()
            Case Keys.Back
            Case Keys.Tab
            Case Keys.LineFeed
            ' The Or is bitwise: LButton (1) Or RButton (2) Or Back (8) gives one key code, 11,
            ' not three alternatives.
            Case Keys.LButton Or Keys.RButton Or Keys.Back
            Case Keys.Clear

        End Select

        ' And is Boolean here because = binds tighter. Only Ctrl+K, Ctrl+Q, Ctrl+W and Ctrl+X
        ' reach tutup; the other letters have empty branches.
        If e.Control And e.KeyCode = Keys.A Then
        ElseIf e.Control And e.KeyCode = Keys.B Then
        ElseIf e.Control And e.KeyCode = Keys.C Then
        ElseIf e.Control And e.KeyCode = Keys.D Then
        ElseIf e.Control And e.KeyCode = Keys.E Then
        ElseIf e.Control And e.KeyCode = Keys.F Then
        ElseIf e.Control And e.KeyCode = Keys.G Then
        ElseIf e.Control And e.KeyCode = Keys.H Then
        ElseIf e.Control And e.KeyCode = Keys.I Then
        ElseIf e.Control And e.KeyCode = Keys.J Then
        ElseIf e.Control And e.KeyCode = Keys.K Then
            Call tutup()
        ElseIf e.Control And e.KeyCode = Keys.M Then
        ElseIf e.Control And e.KeyCode = Keys.N Then
        ElseIf e.Control And e.KeyCode = Keys.O Then
        ElseIf e.Control And e.KeyCode = Keys.P Then
        ElseIf e.Control And e.KeyCode = Keys.Q Then

            Call tutup()

        ElseIf e.Control And e.KeyCode = Keys.R Then
        ElseIf e.Control And e.KeyCode = Keys.S Then
        ElseIf e.Control And e.KeyCode = Keys.T Then
        ElseIf e.Control And e.KeyCode = Keys.U Then
        ElseIf e.Control And e.KeyCode = Keys.V Then
        ElseIf e.Control And e.KeyCode = Keys.W Then

            Call tutup()

        ElseIf e.Control And e.KeyCode = Keys.X Then

            Call tutup()

        ElseIf e.Control And e.KeyCode = Keys.Y Then
        ElseIf e.Control And e.KeyCode = Keys.Z Then
        End If
        ' No Alt combination does anything; every branch is empty.
        If e.Alt And e.KeyCode = Keys.A Then
        ElseIf e.Alt And e.KeyCode = Keys.B Then
        ElseIf e.Alt And e.KeyCode = Keys.C Then
        ElseIf e.Alt And e.KeyCode = Keys.D Then
        ElseIf e.Alt And e.KeyCode = Keys.E Then
        ElseIf e.Alt And e.KeyCode = Keys.F Then
        ElseIf e.Alt And e.KeyCode = Keys.G Then
        ElseIf e.Alt And e.KeyCode = Keys.H Then
        ElseIf e.Alt And e.KeyCode = Keys.I Then
        ElseIf e.Alt And e.KeyCode = Keys.J Then
        ElseIf e.Alt And e.KeyCode = Keys.K Then
        ElseIf e.Alt And e.KeyCode = Keys.L Then
        ElseIf e.Alt And e.KeyCode = Keys.M Then
        ElseIf e.Alt And e.KeyCode = Keys.N Then
        ElseIf e.Alt And e.KeyCode = Keys.O Then
        ElseIf e.Alt And e.KeyCode = Keys.P Then
        ElseIf e.Alt And e.KeyCode = Keys.Q Then
        ElseIf e.Alt And e.KeyCode = Keys.R Then
        ElseIf e.Alt And e.KeyCode = Keys.S Then
        ElseIf e.Alt And e.KeyCode = Keys.T Then
        ElseIf e.Alt And e.KeyCode = Keys.U Then
        ElseIf e.Alt And e.KeyCode = Keys.V Then
        ElseIf e.Alt And e.KeyCode = Keys.W Then
        ElseIf e.Alt And e.KeyCode = Keys.X Then
        ElseIf e.Alt And e.KeyCode = Keys.Y Then
        ElseIf e.Alt And e.KeyCode = Keys.Z Then
        End If
    End Sub
    ''' <summary>
    ''' Re-enables the player chosen by txtScreen before closing; Close raises FHelp_FormClosed,
    ''' which activates that player.
    ''' </summary>
    Private Sub tutup()
        If FLoading.txtScreen.Text = "1" Then
            PlayerBody.Enabled = True
            Me.Close()
            Me.Dispose()
        Else
            PlayerDouble.Enabled = True
            Me.Close()
            Me.Dispose()
        End If
       
    End Sub

    Private Sub FHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pictures are looked up under the source\image folder beside the executable.
        Dim help As String = Application.StartupPath & "\source\image\help.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
        Dim about As String = Application.StartupPath & "\source\image\about.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
        ' Any lbl_resolusi other than "4:3" gives the 1280x720 size.
        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New Size(1024, 768)
        Else
            Me.Size = New Size(1280, 720)
        End If
        Me.CenterToScreen()
        FLoading.lbl_formmuncul.Text = 2
        ' Any other txthelp_about value leaves BackgroundImage as Nothing, so the form shows no
        ' picture.
        If FLoading.txthelp_about.Text = "help" Then
            Me.BackgroundImage = Image.FromFile(help)
        ElseIf FLoading.txthelp_about.Text = "about" Then
            Me.BackgroundImage = Image.FromFile(about)
        End If

        ' TopMost keeps the picture above the player windows while it is open.
        Me.TopMost = True
    End Sub
End Class
