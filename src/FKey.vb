''' <summary>
''' Shows the key.png picture on top for one Timer1 interval and then closes itself. Load sets
''' lbl_formmuncul to 4 and starts the timer. The tick makes PlayerBody TopMost when txtScreen is
''' "1"; otherwise it makes FDgv3 TopMost and activates PlayerDouble. It then closes the form, and
''' FormClosed refocuses the player's search box and resets lbl_formmuncul to 0.
''' </summary>
Public Class FKey
    Dim key As String = Application.StartupPath & "\source\image\key.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Private Sub FKey_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.txtSearchSong.Focus()

        Else
            PlayerDouble.Activate()
            PlayerDouble.txtSearchSong.Focus()
        End If
        FLoading.lbl_formmuncul.Text = 0
        Me.BackgroundImage.Dispose()
        Me.Dispose()
    End Sub
    Private Sub FKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Image.FromFile(key)
        Me.TopMost = True
        FLoading.lbl_formmuncul.Text = 4
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopped first so the timer fires only once.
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
