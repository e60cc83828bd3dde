''' <summary>
''' Lets the user pick preset 1 to 3 with the arrow keys or the Flash movie, then confirm it. Each
''' arrow change goes to the local box, to the movie's txt_effect.text variable and to
''' FLoading.txtPreset, which keeps the choice for the rest of the program. Confirming, by Enter or
''' by a movie command, hands control back to the player form for the current screen mode and closes
''' this form.
''' </summary>
Public Class FPreset
    Dim _msg As String
    Dim write As Boolean = True

    Public Sub micdown()
        ' Text + 1 adds numerically, so "2" becomes 3; 3 + 1 = 4 passes the top and is clamped
        ' back to "3".
        txtPreset.Text = txtPreset.Text + 1
        If txtPreset.Text >= 3 Then
            txtPreset.Text = "3"
        End If
        FlashPreset.SetVariable("txt_effect.text", txtPreset.Text)
        FLoading.txtPreset.Text = txtPreset.Text
    End Sub

    Public Sub micup()
        ' Mirror of micdown, clamped at "1", so the value stays within 1 to 3.
        txtPreset.Text = txtPreset.Text - 1
        If txtPreset.Text <= 1 Then
            txtPreset.Text = "1"
        End If
        FlashPreset.SetVariable("txt_effect.text", txtPreset.Text)
        FLoading.txtPreset.Text = txtPreset.Text
    End Sub

    Public Sub mic_enter()
        Try
            ' FLoading.preset runs only when a port other than COM0 is set.
            If Not FLoading.txtCom.Text = "COM0" Then
                FLoading.preset()
            End If
            If FLoading.txtScreen.Text = "1" Then
                PlayerBody.Enabled = True
                PlayerBody.TopMost = True
            Else
                PlayerDouble.Enabled = True
                FDgv3.TopMost = True
            End If
            FLoading.txtpreset_form.Text = "1"
            Me.Close()
            Me.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FPreset_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Down
                micdown()
            Case Keys.Up
                micup()
            Case Keys.Enter
                mic_enter()
        End Select
    End Sub

    Private Sub FPreset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPreset.Text = FLoading.txtPreset.Text
        FlashPreset.Movie = Application.StartupPath + "\source\animation\effect"
        FlashPreset.Play()
        FlashPreset.SetVariable("txt_effect.text", txtPreset.Text)
        Me.TopMost = True
        Me.BringToFront()
    End Sub

    Private Sub FlashPreset_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles FlashPreset.FSCommand
        ' A movie click sets FLoading.txtPreset directly, without touching the local box, and then
        ' confirms at once.
        If e.command = "preset1" Then
            FLoading.txtPreset.Text = "1"
            mic_enter()
        End If
        If e.command = "preset2" Then
            FLoading.txtPreset.Text = "2"
            mic_enter()
        End If
        If e.command = "preset3" Then
            FLoading.txtPreset.Text = "3"
            mic_enter()
        End If
    End Sub
End Class
