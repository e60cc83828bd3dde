Imports System.IO
Imports System.Net
Imports System.Threading

Public Class StartTests

    <Fact>
    Public Sub TheStartMapsTheSharesAndEndsInTheLicenceRefusal()
        ' The commands the start runs are read back from this temporary file, whose path is given
        ' to the program through MAINPLAYER_COMMAND_LOG.
        Dim log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("MAINPLAYER_COMMAND_LOG", log)
        ' The registry is emptied so that the DisableTaskMgr check below sees only what this start
        ' wrote.
        WScript.Shell.Registry.Clear()
        Assert.Equal("PLEASE CONTACT ADMINISTRATOR", Start())
        ' The two share deletions can be logged after Start returns, so this polls for up to 5000
        ' ms; SpinUntil gives False on timeout and the assert fails.
        Assert.True(SpinWait.SpinUntil(Function() File.ReadAllLines(log).Count(Function(l) l = "net use * /delete /y") = 2, 5000))
        ' The first two logged commands must be the time sync and then the share mapping, in that
        ' order.
        Assert.Equal({"net time \\localhost /set /yes", "net use \\localhost\lagu"}, File.ReadAllLines(log).Take(2))
        Assert.Equal(0, WScript.Shell.Registry("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\System\DisableTaskMgr"))
    End Sub

    <Fact>
    Public Sub TheShippedSerialRefusesABrandThatComputesNone()
        ' Only the brand changes, so the shipped serial no longer matches anything the brand
        ' computes.
        Assert.Equal("PLEASE CONTACT ADMINISTRATOR", Start(Sub() Setting("brand", "Unknown")))
    End Sub

    <Fact>
    Public Sub HomeModeComputesTheSerialOfThisMachineAndEndsInTheRefusal()
        ' The look callback fills this from lbl_info while the refusal box is still open.
        Dim serial As String = Nothing
        Assert.Equal("PLEASE CONTACT ADMINISTRATOR", Start(Sub() Setting("sistem", "home"), Sub(f) serial = f.lbl_info.Text))
        ' serial_number shifts each character of processor id, host name, maker, volume serial and
        ' clock speed by 25 - 17.
        Assert.Contains(Dns.GetHostName(), Global.MainPLayer.Function2.AsciiSwitch(serial, -8))
    End Sub

    ''' <summary>
    ''' The program's start with the shipped settings (changed by the given one), until FLoading
    ''' closes; answers the message that it showed. The form is handed to the look when it shows it.
    ''' </summary>
    Private Shared Function Start(Optional ByVal settings As Action = Nothing, Optional ByVal look As Action(Of Global.MainPLayer.FLoading) = Nothing) As String
        Dim message As String = Nothing
        Ui.Run(Sub()
                   If settings IsNot Nothing Then settings()
                   Dim f As Global.MainPLayer.FLoading = Loader
                   ' The timer ticks only while Pump below runs the message loop, so it can close
                   ' a box that would otherwise block the test.
                   Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
                   AddHandler closer.Tick, Sub()
                                               For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                   If open.GetType().Name = "MessageBoxForm" Then
                                                       ' If more than one box shows, the last one's text
                                                       ' wins.
                                                       message = GetPrivate(open, "msgbox_text")
                                                       ' The look runs before Close, while the form still
                                                       ' holds its on-screen state.
                                                       If look IsNot Nothing Then look(f)
                                                       open.Close()
                                                   End If
                                               Next
                                           End Sub
                   closer.Start()
                   f.Show()
                   ' Pumping lets FLoading's own timers run until it disposes itself; 10000 ms is
                   ' the limit.
                   Assert.True(Pump(Function() f.IsDisposed, 10000))
                   closer.Dispose()
               End Sub)
        ' Nothing comes back if no message box appeared.
        Return message
    End Function
End Class
