''' <summary>
''' Asks for a code before shutting the whole application down. Button1 and Enter compare TextBox1
''' with passhome or lbl_sn according to lbl_sistem. On a match they run FLoading.close_load, launch
''' cmd twice to remove every mapped network connection, and end the process; otherwise they only
''' close the form, as Button2 does. Closing runs FClose_FormClosed, which re-enables PlayerBody
''' when txtScreen is 1, or PlayerDouble otherwise, focuses its search box, and resets
''' lbl_formmuncul from the 7 set in Load to 0.
''' </summary>
Public Class FClose

    Private Sub FClose_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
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

    Private Sub FClose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FLoading.lbl_formmuncul.Text = 7
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' "home" accepts the passhome setting and "outlet" the text of lbl_sn; End stops the
        ' process, so Exit Sub never runs.
        If FLoading.lbl_sistem.Text = "home" And Me.TextBox1.Text = FLoading.passhome Then
            FLoading.close_load()
            ' Process.Start returns as soon as cmd is launched, so End can stop this process
            ' before the deletions finish.
            Process.Start("cmd", "/c net use * /delete /y")
            Process.Start("cmd", "/c net use * /delete /y")
            Me.Close()
            End
            Exit Sub
        ElseIf FLoading.lbl_sistem.Text = "outlet" And Me.TextBox1.Text = FLoading.lbl_sn.Text Then
            FLoading.close_load()
            Process.Start("cmd", "/c net use * /delete /y")
            Process.Start("cmd", "/c net use * /delete /y")
            Me.Close()
            End
            Exit Sub
        End If
        ' A wrong code, or a mode other than home and outlet, lands here and only closes the
        ' prompt.
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ' passhome, or the serial in "outlet", ends the application here as the button does;
            ' any other text just closes the prompt.
            If Me.TextBox1.Text = FLoading.passhome Or (FLoading.lbl_sistem.Text = "outlet" And Me.TextBox1.Text = FLoading.lbl_sn.Text) Then
                FLoading.close_load()
                Process.Start("cmd", "/c net use * /delete /y")
                Process.Start("cmd", "/c net use * /delete /y")
                End
                Exit Sub
            End If
            Me.Close()
            Me.Dispose()
        End If
    End Sub
End Class
