Imports System.IO
Imports System.Threading
Imports MainPLayer

''' <summary>
''' The room's states (t_room, polled by tm_db in outlet mode and by tm_home in home mode), the
''' pushed song, billing (mst_trxroom, tm_abis_waktu) and the checkout warning (tm_muncul).
''' </summary>
Public Class RoomTests

    Private Shared ReadOnly Property Forms As Global.MainPLayer.My.MyProject.MyForms
        Get
            ' This is a shortcut to the program's My.Forms instances.
            Return Global.MainPLayer.My.MyProject.Forms
        End Get
    End Property

    Private Shared Function Shown(Of T As Form)() As Boolean
        ' Only a visible open form of type T counts; a form that is open but hidden gives False.
        Return Application.OpenForms.OfType(Of T)().Any(Function(open) open.Visible)
    End Function

    <Fact>
    Public Sub ActiveOpensThePlayersAndWelcomeBringsBackTheIdleScreenWithTheQueueEmptied()
        Ui.Run(Sub()
                   AddRoom("tutup")
                   Dim f As FLoading = BehindCheck()
                   Assert.True(Pump(Function() Shown(Of Global.MainPLayer.MainPlayer)()))
                   ' A closed room shows MainPlayer playing the promo movie from the program's
                   ' startup folder.
                   Assert.Equal(System.Windows.Forms.Application.StartupPath & "\source\promo\promo.swf", Forms.MainPlayer.FlashMainPlayer.Movie)

                   Sql(Db1, "UPDATE t_room SET room_condition = 'active'")
                   Assert.True(Pump(Function() f.txt_kondisi.Text = "10", 8000))
                   Assert.True(Shown(Of PlayerBody)() AndAlso Shown(Of PlayerSingle)() AndAlso Shown(Of BackgroundPlayer)())
                   Assert.False(Shown(Of Global.MainPLayer.MainPlayer)())

                   ' One queue row belongs to room 1 and one to room 2. After 'welcome' only B is
                   ' left, so only this room's queue is emptied.
                   Sql(Db1, "INSERT INTO t_playlist (title1, path, lagu_id, room_id) VALUES ('A', 'x', 1, 1), ('B', 'x', 2, 2)")
                   Sql(Db1, "UPDATE t_room SET room_condition = 'welcome'")
                   Assert.True(Pump(Function() Shown(Of Global.MainPLayer.MainPlayer)()))
                   Assert.False(Shown(Of PlayerBody)() OrElse Shown(Of PlayerSingle)() OrElse Shown(Of BackgroundPlayer)())
                   Assert.Equal("B", Scalar(Db1, "SELECT GROUP_CONCAT(title1) FROM t_playlist"))
               End Sub)
    End Sub

    <Fact>
    Public Sub APushedSongPlaysOnceAndASongPlayingAtTheCloseIsFinishedBeforeTheIdleScreen()
        Ui.Run(Sub()
                   AddRoom("active")
                   AddSong("Lagu", "Penyanyi", "\pop\a.wav", 3)
                   Dim f As FLoading = BehindCheck()
                   Assert.True(Pump(Function() f.txt_kondisi.Text = "10", 8000))
                   Dim karaoke As PlayerSingle = Forms.PlayerSingle

                   ' A path written to kirim_lagu is played from the \\localhost\lagu share, and
                   ' the field is cleared once the song has started.
                   Sql(Db1, "UPDATE t_room SET kirim_lagu = @p0", "\pop\a.wav")
                   Assert.True(Pump(Function() karaoke.wmpKaraoke.playState = WMPLib.WMPPlayState.wmppsPlaying))
                   Assert.Equal("\\localhost\lagu\pop\a.wav", karaoke.wmpKaraoke.URL)
                   Assert.Equal("", Scalar(Db1, "SELECT kirim_lagu FROM t_room"))
                   ' Started once, the song runs on: later ticks do not start it again.
                   Pump(1200)
                   Assert.True(karaoke.wmpKaraoke.Ctlcontrols.currentPosition >= 1)

                   Sql(Db1, "UPDATE t_room SET room_condition = 'tutup'")
                   ' The song is 3 seconds long. At 700 ms after 'tutup' PlayerSingle is still
                   ' visible, and MainPlayer appears only after the song has run, by which time
                   ' PlayerSingle is disposed.
                   Pump(700)
                   Assert.True(karaoke.Visible)
                   Assert.False(Shown(Of Global.MainPLayer.MainPlayer)())
                   Assert.True(Pump(Function() Shown(Of Global.MainPLayer.MainPlayer)()))
                   Assert.True(karaoke.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub ARoomMarkedJualStaysOnTheIdleScreenThoughActive()
        Ui.Run(Sub()
                   AddRoom("active")
                   ' While jual is 1, an active room keeps MainPlayer on screen and PlayerBody is
                   ' not shown. Setting jual back to 0 brings PlayerBody up.
                   Sql(Db1, "UPDATE t_room SET jual = 1")
                   BehindCheck()
                   Pump(1500)
                   Assert.True(Shown(Of Global.MainPLayer.MainPlayer)())
                   Assert.False(Shown(Of PlayerBody)())

                   Sql(Db1, "UPDATE t_room SET jual = 0")
                   Assert.True(Pump(Function() Shown(Of PlayerBody)()))

                   ' Sold again once the player is up and steady.
                   Assert.True(Pump(Function() Loader.txt_kondisi.Text = "10", 8000))
                   Sql(Db1, "UPDATE t_room SET jual = 1")
                   ' Setting jual to 1 on a running player sends it back to MainPlayer and hides
                   ' PlayerBody.
                   Assert.True(Pump(Function() Shown(Of Global.MainPLayer.MainPlayer)() AndAlso Not Shown(Of PlayerBody)()))
               End Sub)
    End Sub

    <Fact>
    Public Sub DesktopRestartAndShutdownEmptyTheQueueAndEndTheProgram()
        Dim log As String = Path.GetTempFileName()
        ' The variable is set before the children start, so each child inherits it.
        Environment.SetEnvironmentVariable("MAINPLAYER_COMMAND_LOG", log)
        For Each condition As String In {"desktop", "restart", "shutdown"}
            ' The room and one queued row are set up in this process. Each condition then runs in
            ' its own child, because these conditions end the program.
            Ui.Run(Sub()
                       AddRoom(condition)
                       Sql(Db1, "INSERT INTO t_playlist (title1, path, lagu_id, room_id) VALUES ('A', 'x', 1, 1)")
                   End Sub)
            ' Exit code 0 means the program ended the child. The queue row is gone afterwards, so
            ' it was deleted before the end.
            Assert.Equal(0, Program.RunInChild("RoomTests.RoomPolled"))
            Assert.Equal(0L, Scalar(Db1, "SELECT COUNT(*) FROM t_playlist"))
        Next
        ' Across the three runs, the log must hold exactly two "net use * /delete /y" lines, and
        ' the test waits up to 5 seconds for them.
        Assert.True(SpinWait.SpinUntil(Function() File.ReadAllLines(log).Count(Function(l) l = "net use * /delete /y") = 2, 5000))
        ' The shutdown lines appear in run order, restart (/r) before shutdown (/s); desktop adds
        ' none.
        Assert.Equal({"shutdown /r /t 0", "shutdown /s /t 0"}, File.ReadAllLines(log).Where(Function(l) l.StartsWith("shutdown")))
    End Sub

    ''' <summary>
    ''' In a child process: outlet mode behind the check, polling the room for a few seconds.
    ''' </summary>
    Public Shared Sub RoomPolled()
        ' There are no assertions here. If polling lets this return, Main answers 3, so the
        ' parent's check for 0 fails.
        BehindCheck()
        Pump(5000)
    End Sub

    <Fact>
    Public Sub AnActiveRoomNotCheckedInGoesBackToTutupAfterFifteenMinutes()
        Ui.Run(Sub()
                   AddRoom("active")
                   ' lcheckin 0 marks a booking that is not checked in. The loader then arms a
                   ' deadline 15 minutes ahead in txt_control, and PlayerBody shows CHECK with
                   ' Unlimited time.
                   Sql(Db2, "INSERT INTO mst_trxroom (croom_name, lcheckin) VALUES (@p0, 0)", Environment.MachineName)
                   Dim f As FLoading = BehindCheck()
                   Assert.True(Pump(Function() f.txt_control.Text <> "0"))
                   Assert.InRange(CDate(f.txt_control.Text), Now.AddMinutes(14.9), Now.AddMinutes(15))
                   Assert.True(Pump(Function() Forms.PlayerBody.txt_guest.Text = "CHECK"))
                   Assert.Equal("Unlimited", Forms.PlayerBody.txt_time.Text)

                   ' A deadline armed before midnight on New Year's Eve is still ahead.
                   f.txt_control.Text = New Date(Now.Year + 1, 1, 1, 0, 5, 0)
                   Pump(1500)
                   Assert.Equal("active", Scalar(Db1, "SELECT room_condition FROM t_room"))

                   ' Fifteen minutes on: the deadline is passed.
                   f.txt_control.Text = Now.AddSeconds(-1)
                   Assert.True(Pump(Function() Shown(Of Global.MainPLayer.MainPlayer)()))
                   Assert.Equal("tutup", Scalar(Db1, "SELECT room_condition FROM t_room"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ACheckedInRoomShowsGuestAndTimeAndWarnsThreeTimesFromFifteenMinutesBeforeCheckout()
        Ui.Run(Sub()
                   AddRoom("active")
                   ' The string round trip drops fractions of a second, so the value written to
                   ' the database and the expected checkout text match exactly.
                   Dim start As Date = CDate(Now.AddMinutes(-50).ToString("yyyy-MM-dd HH:mm:ss"))
                   ' Checkout at start + 1 hour, ten minutes from now: the warning time is passed.
                   Sql(Db2, "INSERT INTO mst_trxroom (croom_name, cguest_name, dstart_time, cbooking_time, lcheckin) VALUES (@p0, 'BUDI', @p1, 1, 1)", Environment.MachineName, start)
                   Dim f As FLoading = BehindCheck()
                   Assert.True(Pump(Function() Forms.PlayerBody.txt_guest.Text = "BUDI"))
                   ' The elapsed time shows about 50 minutes, and checkout is start plus
                   ' cbooking_time, here 1 hour.
                   Assert.StartsWith("0:50:", Forms.PlayerBody.txt_time.Text)
                   Assert.Equal(start.AddHours(1).ToString("yyyy-MM-dd HH:mm:ss"), CDate(f.txt_checkout.Text).ToString("yyyy-MM-dd HH:mm:ss"))
                   Assert.True(f.tm_muncul.Enabled)

                   ' tm_muncul's ticks, five minutes apart.
                   CallPrivate(f, "tm_muncul_Tick", f.tm_muncul, EventArgs.Empty)
                   Assert.True(Shown(Of FTime)())
                   CallPrivate(f, "tm_muncul_Tick", f.tm_muncul, EventArgs.Empty)
                   Assert.True(f.tm_muncul.Enabled)
                   CallPrivate(f, "tm_muncul_Tick", f.tm_muncul, EventArgs.Empty)
                   Assert.False(f.tm_muncul.Enabled)
                   ' FTime closes by itself within 7 seconds after the third warning.
                   Assert.True(Pump(Function() Not Shown(Of FTime)(), 7000))
               End Sub)
    End Sub

    <Fact>
    Public Sub HomeModeOpensThePlayerAtOnceAndFollowsTheRoom()
        Ui.Run(Sub()
                   AddRoom("active")
                   ' Home mode's Load stops at its serial (WMI), which is the licence's part: the
                   ' loader comes up as an outlet and then goes on as a home terminal.
                   Loader.Show()
                   ' The mode label is switched after Show, so BehindCheck runs in home mode.
                   Loader.lbl_sistem.Text = "home"
                   BehindCheck()
                   Assert.True(Shown(Of PlayerBody)())
                   ' Home mode shows HOME and UNLIMITED and hides the billing panel.
                   Assert.Equal("HOME", Forms.PlayerBody.txt_guest.Text)
                   Assert.Equal("UNLIMITED", Forms.PlayerBody.txt_time.Text)
                   Assert.False(Forms.PlayerBody.pnlTimerBilling.Visible)

                   Sql(Db1, "UPDATE t_room SET room_condition = 'tutup'")
                   ' In home mode, too, a closed room brings back MainPlayer and hides PlayerBody.
                   Assert.True(Pump(Function() Shown(Of Global.MainPLayer.MainPlayer)()))
                   Assert.False(Shown(Of PlayerBody)())
               End Sub)
    End Sub

    <Fact>
    Public Sub OnThreeScreensTheThirdShowsGuestAndTimeWhileActiveAndThePromoWhenClosed()
        Ui.Run(Sub()
                   Setting("screentype", "3")
                   AddRoom("active")
                   Sql(Db2, "INSERT INTO mst_trxroom (croom_name, cguest_name, dstart_time, cbooking_time, lcheckin) VALUES (@p0, 'BUDI', @p1, 2, 1)", Environment.MachineName, Now.AddMinutes(-20))
                   Dim f As FLoading = BehindCheck()
                   Assert.True(Pump(Function() f.txt_kondisi.Text = "10", 10000))
                   Dim third As FThirdScreen = Forms.FThirdScreen
                   ' The third screen's Flash movie receives the guest and elapsed time as
                   ' variables; here 20 minutes have passed.
                   Assert.True(Pump(Function() third.AxShockwaveFlash1.GetVariable("txt_guest.text") = "BUDI"))
                   Assert.StartsWith("0:20:", third.AxShockwaveFlash1.GetVariable("txt_time.text"))
                   ' The third screen opens at x 2560 and its playlist at (2600, 192).
                   Assert.Equal(New System.Drawing.Point(2560, 0), third.Location)
                   Assert.True(third.Visible)
                   Assert.True(Shown(Of FThirdPlaylist)())
                   Assert.Equal(New System.Drawing.Point(2600, 192), Forms.FThirdPlaylist.Location)

                   Sql(Db1, "UPDATE t_room SET room_condition = 'tutup'")
                   Assert.True(Pump(Function() Shown(Of Global.MainPLayer.MainPlayer)() AndAlso Not Shown(Of FThirdPlaylist)()))
                   ' Closing the room loads the promo movie on the third screen and keeps that
                   ' screen visible, while its playlist is hidden.
                   Assert.True(Pump(Function() third.AxShockwaveFlash1.Movie = System.Windows.Forms.Application.StartupPath & "\source\promo\promo.swf"))
                   Assert.True(third.Visible)
                   ' The idle second screen is laid out again, as on two screens.
                   Assert.True(Pump(Function() Shown(Of FlashTransparent)() AndAlso Shown(Of formDisplay)()))
                   ' The idle second screen's display form is placed at x 1280 or further right.
                   Assert.True(Forms.formDisplay.Left >= 1280)
               End Sub)
    End Sub
End Class
