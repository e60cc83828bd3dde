''' <summary>
''' The warning that the room's time is nearly up, shown by FLoading.tm_muncul; it closes itself.
''' </summary>
Public Class FTime
    Dim BgTime As String = Application.StartupPath & "\source\image\time.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Private Sub FTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Image.FromFile(BgTime)
        ' The interval is 5000 ms, so the warning closes itself about five seconds after loading.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Close()
    End Sub
End Class
