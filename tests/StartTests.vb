Imports System.IO
Imports System.Threading

Public Class StartTests

    <Fact>
    Public Sub TheStartMapsTheSharesAndEndsInTheLicenceRefusal()
        Dim log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("MAINPLAYER_COMMAND_LOG", log)
        Dim message As String = Nothing
        WScript.Shell.Registry.Clear()
        Ui.Run(Sub()
                   Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
                   AddHandler closer.Tick, Sub()
                                               For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                   If open.GetType().Name = "MessageBoxForm" Then
                                                       message = GetPrivate(open, "msgbox_text")
                                                       open.Close()
                                                   End If
                                               Next
                                           End Sub
                   closer.Start()
                   Dim f As Global.MainPLayer.FLoading = Loader
                   f.Show()
                   Assert.True(Pump(Function() f.IsDisposed, 10000))
                   closer.Dispose()
               End Sub)
        Assert.Equal("PLEASE CONTACT ADMINISTRATOR", message)
        Assert.True(SpinWait.SpinUntil(Function() File.ReadAllLines(log).Count(Function(l) l = "net use * /delete /y") = 2, 5000))
        Assert.Equal({"net time \\localhost /set /yes", "net use \\localhost\lagu"}, File.ReadAllLines(log).Take(2))
        Assert.Equal(0, WScript.Shell.Registry("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\System\DisableTaskMgr"))
    End Sub
End Class
