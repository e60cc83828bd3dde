Imports System.IO
Imports System.Threading
Imports MainPLayer

''' <summary>
''' The exit prompt FClose (F12 in home mode) and close_load's undoing of the kiosk lock.
''' </summary>
Public Class ExitTests
    ''' <summary>
    ''' Full registry path of the task manager policy, read through WScript.Shell.Registry.
    ''' ClosePrompt expects 1 once screen 1 starts with the Windows 7 lock on, and the child process
    ''' logs its final value so the parent can look for 0.
    ''' </summary>
    Private Const Policy As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\System\DisableTaskMgr"

    ''' <summary>
    ''' Covers both ways of submitting a refused password: Button1 on screen 1, and Enter on screen
    ''' 2 through the private TextBox1_KeyPress. Each time the prompt must dispose itself and
    ''' re-enable the player rather than end the process, so this runs in-process, while accepted
    ''' passwords run in a child.
    ''' </summary>
    <Fact>
    Public Sub ARefusedPasswordClosesThePromptAndGivesThePlayerBack()
        Ui.Run(Sub()
                   Dim body As PlayerBody = Screen1()
                   Loader.lbl_sistem.Text = "home"
                   Key(body, Keys.F12)
                   Dim prompt As FClose = Open(Of FClose)()
                   ' While the prompt is up in home mode, lbl_formmuncul holds "7" and the body is
                   ' disabled. A refusal puts it back to "0".
                   Assert.Equal("7", Loader.lbl_formmuncul.Text)
                   Assert.False(body.Enabled)
                   prompt.TextBox1.Text = "wrong"
                   prompt.Button1.PerformClick()
                   Assert.True(prompt.IsDisposed And body.Enabled)
                   Assert.Equal("0", Loader.lbl_formmuncul.Text)

                   ' In outlet mode the default FClose instance is shown directly instead of
                   ' through F12. The text typed here is refused on the button, although
                   ' PasshomeOnEnter shows the same text accepted on Enter in home mode.
                   Loader.lbl_sistem.Text = "outlet"
                   prompt = Global.MainPLayer.My.MyProject.Forms.FClose
                   prompt.Show()
                   prompt.TextBox1.Text = "CHANGE_ME_PASSWORD"
                   prompt.Button1.PerformClick()
                   Assert.True(prompt.IsDisposed And body.Enabled)
               End Sub)
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   Loader.lbl_sistem.Text = "home"
                   Key(player, Keys.F12)
                   Dim prompt As FClose = Open(Of FClose)()
                   Assert.False(player.Enabled)
                   prompt.TextBox1.Text = "wrong"
                   ' Enter is simulated by invoking the private handler by name, with a
                   ' KeyPressEventArgs that carries the Return character.
                   CallPrivate(prompt, "TextBox1_KeyPress", prompt.TextBox1, New KeyPressEventArgs(ChrW(Keys.Return)))
                   Assert.True(prompt.IsDisposed And player.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' An accepted password ends the program, so each scenario runs in a child process chosen by
    ''' name. The log path reaches the child through MAINPLAYER_COMMAND_LOG, which is set before the
    ''' child starts.
    ''' </summary>
    <Fact>
    Public Sub AnAcceptedPasswordUndoesTheKioskLockAndEndsTheProgram()
        For Each scenario As String In {"HomePasswordOnTheButton", "SerialOnTheButton", "PasshomeOnEnter"}
            Dim log As String = Path.GetTempFileName()
            Environment.SetEnvironmentVariable("MAINPLAYER_COMMAND_LOG", log)
            Assert.Equal(0, RunInChild("ExitTests." & scenario))
            ' This line comes from the ProcessExit handler added in ClosePrompt and shows the
            ' policy was reset to 0 before the process ended.
            Assert.Contains("DisableTaskMgr 0", File.ReadAllLines(log))
            ' For the two button scenarios, the log must come to hold the net use delete command
            ' exactly twice, polled for up to 5000 ms. The Enter scenario is not checked for it.
            If scenario <> "PasshomeOnEnter" Then
                Assert.True(SpinWait.SpinUntil(Function() File.ReadAllLines(log).Count(Function(l) l = "net use * /delete /y") = 2, 5000))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The prompt opened on screen 1 in the given system, with the kiosk lock of Windows 7 on;
    ''' when the child process ends it logs the task manager policy that the lock left.
    ''' </summary>
    Private Shared Function ClosePrompt(ByVal system As String) As FClose
        ' Both settings are written before Screen1 starts. The sn value is what SerialOnTheButton
        ' later types, and the assertion confirms the lock turned the policy on.
        Setting("os", "7")
        Setting("sn", "SERIAL-1234")
        Dim body As PlayerBody = Screen1()
        Assert.Equal(1, WScript.Shell.Registry(Policy))
        Dim log As String = Environment.GetEnvironmentVariable("MAINPLAYER_COMMAND_LOG")
        ' Registered in the child, so however the process ends, the policy value left at that
        ' moment is appended to the shared log.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() File.AppendAllText(log, "DisableTaskMgr " & WScript.Shell.Registry(Policy) & vbLf)
        Loader.lbl_sistem.Text = system
        ' Home mode opens the prompt with F12 as a user would; any other mode shows the default
        ' FClose instance directly.
        If system = "home" Then
            Key(body, Keys.F12)
        Else
            Global.MainPLayer.My.MyProject.Forms.FClose.Show()
        End If
        Return Open(Of FClose)()
    End Function

    Private Shared Sub HomePasswordOnTheButton()
        ' passhome is set to exactly the text typed below, so the home-mode button accepts it.
        Setting("passhome", "HOME-5678")
        Dim prompt As FClose = ClosePrompt("home")
        prompt.TextBox1.Text = "HOME-5678"
        prompt.Button1.PerformClick()
    End Sub

    Private Shared Sub SerialOnTheButton()
        ' Outlet mode, with the sn value from ClosePrompt typed on the button.
        Dim prompt As FClose = ClosePrompt("outlet")
        prompt.TextBox1.Text = "SERIAL-1234"
        prompt.Button1.PerformClick()
    End Sub

    Private Shared Sub PasshomeOnEnter()
        ' No passhome setting is written here; the typed text is still accepted through Enter in
        ' home mode.
        Dim prompt As FClose = ClosePrompt("home")
        prompt.TextBox1.Text = "CHANGE_ME_PASSWORD"
        CallPrivate(prompt, "TextBox1_KeyPress", prompt.TextBox1, New KeyPressEventArgs(ChrW(Keys.Return)))
    End Sub
End Class
