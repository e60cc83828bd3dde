''' <summary>
''' The third monitor's face: one Flash movie showing the guest, the time, the song now playing and
''' the next one.
''' </summary>
Public Class FThirdScreen

    Private Sub FThirdScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' "4:3" gives 1024x768; any other value gives 1280x720.
        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New System.Drawing.Size(1024, 768)
        Else
            Me.Size = New System.Drawing.Size(1280, 720)
        End If
    End Sub
End Class
