Imports System.IO
Imports MainPLayer
Imports WMPLib
Imports Tests.SongTests

''' <summary>
''' Sound in both screen modes: the master volume, key and tempo, the vocal track, the score, the
''' audio processor's keys without a port and the blackbox relay, through the players' own keys and
''' Flash commands and the stand-ins' state.
''' </summary>
Public Class SoundTests

    ''' <summary>
    ''' The CoreAudio default render endpoint gives its master level as a scalar from 0.0 to 1.0, so
    ''' a player level of 90 reads as 0.9 here.
    ''' </summary>
    Private Shared ReadOnly Property Master As Double
        Get
            Return New CoreAudio.MMDeviceEnumerator().GetDefaultAudioEndpoint(CoreAudio.EDataFlow.eRender, CoreAudio.ERole.eMultimedia).AudioEndpointVolume.MasterVolumeLevelScalar
        End Get
    End Property

    ''' <summary>
    ''' The video player of screen 2, read from My.Forms on every call.
    ''' </summary>
    Private Shared ReadOnly Property Video2 As formVideoPlayer
        Get
            Return Global.MainPLayer.My.MyProject.Forms.formVideoPlayer
        End Get
    End Property

    ''' <summary>
    ''' Queues the songs of the given lagu_ids on screen 2 through FLoading.add_playlist and starts
    ''' the first with the Flash "stop" command (which moves the queue on).
    ''' </summary>
    Private Shared Sub PlayQueue(ByVal player As PlayerDouble, ParamArray ids() As Integer)
        ' Each id is handed over through Loader.id_lagu.Text before add_playlist is called, so the
        ' order of ids is the queue order and the first id plays first.
        For Each id As Integer In ids
            Loader.id_lagu.Text = id
            Loader.add_playlist()
        Next
        player.AxShockwaveFlash1.RaiseFSCommand("stop", "")
        ' Callers rely on the first queued song already playing when this returns.
        Assert.True(Pump(Function() Video2.AxWMPvideo.playState = WMPPlayState.wmppsPlaying))
    End Sub

    ''' <summary>
    ''' A fresh file for the relay stand-in's reports ("usb_relay channel 1 on").
    ''' </summary>
    Private Shared Function RelayLog() As String
        ' GetTempFileName creates an empty file, and its path is set in this process's environment
        ' as MAINPLAYER_COMMAND_LOG before any screen opens.
        Dim log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("MAINPLAYER_COMMAND_LOG", log)
        Return log
    End Function

    Private Shared Function LastSwitch(ByVal log As String) As String
        ' LastOrDefault returns Nothing for an empty file, so a check made before any switch fails
        ' its comparison instead of throwing.
        Return File.ReadAllLines(log).LastOrDefault()
    End Function

    ''' <summary>
    ''' From the configured 90, three Alt+A presses stop at 100 (90, 95, 100, 100), and Alt+B steps
    ''' down 5 to 95.
    ''' </summary>
    <Fact>
    Public Sub VolumeStartsAtTheConfiguredLevelAndStepsWithinZeroToHundred()
        Ui.Run(Sub()
                   Setting("VolumeMaster", "90")
                   Dim body As PlayerBody = Screen1()
                   Assert.Equal(0.9, Master, 3)
                   Assert.Equal("90", body.lblNoSound.Text)
                   For i As Integer = 1 To 3
                       Key(body, Keys.Alt Or Keys.A)
                   Next
                   Assert.Equal("100", body.lblNoSound.Text)
                   Assert.Equal(1.0, Master, 3)
                   Key(body, Keys.Alt Or Keys.B)
                   Assert.Equal(0.95, Master, 3)
                   ' What FLoading's remote command 19 does on screen 1: mute, then the level back.
                   body.vol_mute()
                   Assert.Equal("0", body.lblNoSound.Text)
                   Assert.Equal(0.0, Master, 3)
                   body.vol_mute()
                   Assert.Equal("95", body.lblNoSound.Text)
                   Assert.Equal(0.95, Master, 3)
                   ' Mute with the category picker open keeps the category within 1 to 8.
                   Key(body, Keys.Control Or Keys.I)
                   ' Eight Right presses step the open picker's category, and after the mute
                   ' Loader.txtcategory reads "8", the top of its 1 to 8 range.
                   For i As Integer = 1 To 8
                       Key(body, Keys.Right)
                   Next
                   body.vol_mute()
                   Assert.Equal("8", Loader.txtcategory.Text)
               End Sub)
        ' Screen 2 starts at 50; naik raises it by 5 to 55, mute sets the player's mute flag and
        ' shows 0, and turun clears the mute and lands on 50 (55 minus 5).
        Ui.Run(Sub()
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = Screen2().AxShockwaveFlash1
                   Assert.Equal("50", flash.GetVariable("txt_vol.text"))
                   flash.RaiseFSCommand("naik", "")
                   Assert.Equal("55", flash.GetVariable("txt_vol.text"))
                   Assert.Equal(0.55, Master, 3)
                   flash.RaiseFSCommand("mute", "")
                   Assert.True(Video2.AxWMPvideo.settings.mute)
                   Assert.Equal("0", flash.GetVariable("txt_vol.text"))
                   flash.RaiseFSCommand("turun", "")
                   Assert.False(Video2.AxWMPvideo.settings.mute)
                   Assert.Equal("50", flash.GetVariable("txt_vol.text"))
                   Assert.Equal(0.5, Master, 3)
               End Sub)
    End Sub

    ''' <summary>
    ''' Six presses of each key stop at the limits, key 5 (pitch 1.5) and tempo 2.0; eleven presses
    ''' down from 5 would reach -6 but stop at -5 (pitch 0.5, tempo 0.75).
    ''' </summary>
    <Fact>
    Public Sub KeyAndTempoReachThePlayerWithinTheirLimitsAndANewSongStartsNeutral()
        Ui.Run(Sub()
                   AddSong("Satu", "Ari", "\pop\satu.wav", 30)
                   AddSong("Dua", "Ari", "\pop\dua.wav", 30)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 2))
                   PlayNow(body)
                   Dim shown As Func(Of String) = Function() Global.MainPLayer.My.MyProject.Forms.FKey.txt_key.Text
                   For i As Integer = 1 To 6
                       Key(body, Keys.Alt Or Keys.C)
                       Key(body, Keys.Alt Or Keys.E)
                   Next
                   Assert.Equal("5", shown())
                   Assert.Equal(1.5, Video.acc.API.Pitch, 3)
                   Assert.Equal(2.0, Video.acc.API.Tempo, 3)
                   For i As Integer = 1 To 11
                       Key(body, Keys.Alt Or Keys.D)
                       Key(body, Keys.Alt Or Keys.F)
                   Next
                   Assert.Equal("-5", shown())
                   Assert.Equal(0.5, Video.acc.API.Pitch, 3)
                   Assert.Equal(0.75, Video.acc.API.Tempo, 3)

                   ' Starting dua with F10 resets both pitch and tempo to 1.0, even though the
                   ' last key and tempo steps were at their lower limits.
                   Key(body, Keys.Down)
                   Key(body, Keys.F10)
                   Assert.Equal("\\localhost\lagu\pop\dua.wav", Video.wmpKaraoke.URL)
                   Assert.Equal(1.0, Video.acc.API.Pitch, 3)
                   Assert.Equal(1.0, Video.acc.API.Tempo, 3)
               End Sub)
        ' On screen 2 the Flash key+ and tempo+ commands reach the same limits through
        ' formVideoPlayer's acc; only key is stepped down there.
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   For i As Integer = 1 To 6
                       player.AxShockwaveFlash1.RaiseFSCommand("key+", "")
                       player.AxShockwaveFlash1.RaiseFSCommand("tempo+", "")
                   Next
                   Assert.Equal("5", player.AxShockwaveFlash1.GetVariable("txt_key.text"))
                   Assert.Equal(1.5, Video2.acc.API.Pitch, 3)
                   Assert.Equal(2.0, Video2.acc.API.Tempo, 3)
                   For i As Integer = 1 To 11
                       player.AxShockwaveFlash1.RaiseFSCommand("key-", "")
                   Next
                   Assert.Equal("-5", player.AxShockwaveFlash1.GetVariable("txt_key.text"))
                   Assert.Equal(0.5, Video2.acc.API.Pitch, 3)
               End Sub)
    End Sub

    ''' <summary>
    ''' Both songs are added with "L", and each starts on audio track 2; the vocal key moves it to 3
    ''' and sets txt_check to "vocalnyaon".
    ''' </summary>
    <Fact>
    Public Sub EachSongStartsOnItsEntrysVocalTrackAndTheVocalKeySwapsIt()
        Ui.Run(Sub()
                   AddSong("Kiri", "Ari", "\pop\kiri.wav", 30, "L")
                   AddSong("Kiri lagi", "Ari", "\pop\kiri2.wav", 30, "L")
                   Dim body As PlayerBody = Screen1()
                   Dim track As Func(Of Integer) = Function() Video.wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 2))
                   PlayNow(body)
                   Assert.Equal(2, track())
                   Key(body, Keys.Tab)
                   Assert.Equal(3, track())
                   Assert.Equal("vocalnyaon", body.txt_check.Text)
                   ' After the vocal key the body is disabled for a while, so the next key waits
                   ' until it is enabled again.
                   Assert.True(Pump(Function() body.Enabled, 3000))
                   ' vocalnya 1: every song starts with the vocal off.
                   Key(body, Keys.Down)
                   Key(body, Keys.F10)
                   Assert.True(Pump(Function() track() = 2))
                   Assert.Equal("vocalnyaoff", body.txt_check.Text)
               End Sub)
        Ui.Run(Sub()
                   ' vocalnya 2: the vocal stays as the guest left it for the next song.
                   Setting("vocalnya", "2")
                   Dim player As PlayerDouble = Screen2()
                   ' Both ids are queued, and the first starts at once.
                   PlayQueue(player, AddSong("Kiri", "Ari", "\pop\kiri.wav", 30, "L"), AddSong("Kiri lagi", "Ari", "\pop\kiri2.wav", 30, "L"))
                   Dim track As Func(Of Integer) = Function() Video2.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex
                   Assert.True(Pump(Function() track() = 2))
                   player.AxShockwaveFlash1.RaiseFSCommand("vocal", "")
                   Assert.Equal(3, track())
                   Assert.True(Pump(Function() player.Enabled, 3000))
                   player.AxShockwaveFlash1.RaiseFSCommand("stop", "")
                   ' The new song's clock runs once it plays, after its media change.
                   Assert.True(Pump(Function() Video2.AxWMPvideo.URL.EndsWith("kiri2.wav") And Video2.AxWMPvideo.Ctlcontrols.currentPosition > 0))
                   Assert.Equal(3, track())
                   Assert.Equal("vocalnyaon", player.txt_check.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The open end-of-song score screen (F70, F80 or F90), if any.
    ''' </summary>
    Private Shared Function ScoreScreen() As Form
        ' Looks only for open F70 forms and returns Nothing when none is open.
        Return Application.OpenForms.OfType(Of F70)().FirstOrDefault()
    End Function

    ''' <summary>
    ''' With ScoreState false, the wait ends when either a score screen opens or playback stops, and
    ''' the next line then requires that no score screen opened.
    ''' </summary>
    <Fact>
    Public Sub ScoreSetOffDrawsNoScoreAndTheScoreKeyTurnsItOnAtTheFirstPress()
        Ui.Run(Sub()
                   Setting("ScoreState", "false")
                   AddSong("Love Song", "Adele", "\pop\love.wav", 5)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 1))
                   PlayNow(body)
                   Assert.True(Pump(Function() ScoreScreen() IsNot Nothing Or Video.wmpKaraoke.playState = WMPPlayState.wmppsStopped, 8000))
                   Assert.Null(ScoreScreen())

                   ' F11 turns the score on at its first press, shows "SCORE ON" on SplashScore
                   ' and sets scorestatus on PlayerSingle.
                   Key(body, Keys.F11)
                   Assert.Equal("SCORE ON", Open(Of SplashScore)().Label1.Text)
                   Assert.True(Video.scorestatus)
               End Sub)
        Ui.Run(Sub()
                   Setting("ScoreState", "false")
                   Dim player As PlayerDouble = Screen2()
                   ' The Flash score command sets txt_score to "1" and disables the player for a
                   ' while, so queuing waits until it is enabled again.
                   player.AxShockwaveFlash1.RaiseFSCommand("score", "")
                   Assert.Equal("1", player.AxShockwaveFlash1.GetVariable("txt_score.text"))
                   Assert.True(Pump(Function() player.Enabled, 3000))
                   PlayQueue(player, AddSong("Love Song", "Adele", "\pop\love.wav", 6))
                   Assert.True(Pump(Function() ScoreScreen() IsNot Nothing, 8000))
                   ' The score screen's Label1 shows the same text as txtRndScore2, and the screen
                   ' sits at x 1280 or beyond.
                   Assert.Equal(player.txtRndScore2.Text, ScoreScreen().Controls("Label1").Text)
                   Assert.True(ScoreScreen().Left >= 1280)
               End Sub)
    End Sub

    ''' <summary>
    ''' With the remote setting at 2, Loader.txtCom reads "COM0" and the effect key opens no FPreset
    ''' panel.
    ''' </summary>
    <Fact>
    Public Sub WithoutAnAudioProcessorTheEffectKeysOpenNoPanelAndSendNothing()
        Ui.Run(Sub()
                   Setting("remote", "2")
                   Dim body As PlayerBody = Screen1()
                   Assert.Equal("COM0", Loader.txtCom.Text)
                   Key(body, Keys.Alt Or Keys.G)
                   Assert.Null(Open(Of FPreset)())
                   ' Alt+K hands preset 1 to FLoading.preset() whatever txtCom says.
                   Loader.txtPreset.Text = "3"
                   Key(body, Keys.Alt Or Keys.K)
                   Assert.Equal("1", Loader.txtPreset.Text)
               End Sub)
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   player.AxShockwaveFlash1.RaiseFSCommand("effect", "")
                   Assert.Null(Open(Of FPreset)())
                   ' On screen 2 preset3 still shows "3" in txt_effect, though no panel opens.
                   player.AxShockwaveFlash1.RaiseFSCommand("preset3", "")
                   Assert.Equal("3", player.AxShockwaveFlash1.GetVariable("txt_effect.text"))
               End Sub)
    End Sub

    ''' <summary>
    ''' One relay log serves both Ui.Run blocks, and each check reads only its last line, so the
    ''' order of switches matters, not how many lines there are.
    ''' </summary>
    <Fact>
    Public Sub TheBlackboxIsOnWhileASongPlaysAndItsKeySwitchesItAtOnce()
        Dim log As String = RelayLog()
        Ui.Run(Sub()
                   Setting("remote", "2")
                   AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 1))
                   ' Here Enter starts the song at once, and the relay's last report is channel 1
                   ' on.
                   Key(body, Keys.Enter)
                   Assert.True(Pump(Function() Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying))
                   Assert.Equal("usb_relay channel 1 on", LastSwitch(log))
                   Key(body, Keys.F9)
                   Assert.Equal("usb_relay channel 1 off", LastSwitch(log))
                   Key(body, Keys.F9)
                   Assert.Equal("usb_relay channel 1 on", LastSwitch(log))
                   ' Ctrl+P stops the only song, and the relay goes off without F9.
                   Key(body, Keys.Control Or Keys.P)
                   Assert.True(Pump(Function() LastSwitch(log) = "usb_relay channel 1 off"))
               End Sub)
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   PlayQueue(player, AddSong("Love Song", "Adele", "\pop\love.wav", 30))
                   Assert.Equal("usb_relay channel 1 on", LastSwitch(log))
                   ' blackbox toggles the relay; while it is off, txt_light reads "2".
                   player.AxShockwaveFlash1.RaiseFSCommand("blackbox", "")
                   Assert.Equal("usb_relay channel 1 off", LastSwitch(log))
                   Assert.Equal("2", player.AxShockwaveFlash1.GetVariable("txt_light.text"))
                   player.AxShockwaveFlash1.RaiseFSCommand("blackbox", "")
                   Assert.Equal("usb_relay channel 1 on", LastSwitch(log))
                   ' With nothing left in the queue, stop ends playback and switches the relay
                   ' off.
                   player.AxShockwaveFlash1.RaiseFSCommand("stop", "")
                   Assert.True(Pump(Function() LastSwitch(log) = "usb_relay channel 1 off"))
               End Sub)
    End Sub
End Class
