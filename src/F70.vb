Public Class F70
    ''' <summary>
    ''' The end-of-song score screen for 70 to 79 (F80 and F90 are the higher bands), showing the
    ''' score the player has just drawn over the band's picture. The caller places it after Show and
    ''' closes it.
    ''' </summary>
    Protected Overridable ReadOnly Property Band As String
        Get
            Return "70"
        End Get
    End Property

    Private Sub F70_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim gambar As String = Application.StartupPath & ("\source\image\" & Band & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar)
        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New Size(1024, 768)
        Else
            Me.Size = New Size(1280, 720)
        End If
        Me.CenterToScreen()
        Me.BackgroundImage = Image.FromFile(gambar)
        If FLoading.txtScreen.Text = 1 Then
            Label1.Text = PlayerBody.txtRndScore.Text
        Else
            Label1.Text = PlayerDouble.txtRndScore2.Text
        End If
    End Sub
End Class
