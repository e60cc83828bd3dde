Imports System.IO
Imports MainPLayer
Imports WMPLib

''' <summary>
''' The Android remote: the command that the phone puts in this room's t_room row (id_remote,
''' lagu_id), which FLoading.android() carries out on the open player and clears; and the QR
''' pairing (qcard, FQCode).
''' </summary>
Public Class RemoteTests

    ''' <summary>
    ''' The room active with the remote on, polled by tm_db until the player runs.
    ''' </summary>
    Private Shared Function ActiveRoom() As PlayerBody
        Setting("remote_android", "1")
        AddRoom("active")
        Dim f As FLoading = BehindCheck()
        ' The test waits up to 8 seconds for txt_kondisi to read "10", the value the other tests
        ' also treat as the player being up.
        Assert.True(Pump(Function() f.txt_kondisi.Text = "10", 8000))
        ' Only screen type 1 returns PlayerBody; on other screen types the result is Nothing, and
        ' the two-screen test ignores it.
        Return If(f.txtScreen.Text = "1", Global.MainPLayer.My.MyProject.Forms.PlayerBody, Nothing)
    End Function

    ''' <summary>
    ''' Puts the command in the room's row as the phone does and waits until android() has
    ''' carried it out and cleared it.
    ''' </summary>
    Private Shared Sub Remote(ByVal code As Integer, Optional ByVal song As Integer = 0)
        ' There is no WHERE clause, so every t_room row is updated; here that is the single room
        ' that ActiveRoom added.
        Sql(Db1, "UPDATE t_room SET id_remote = @p0, lagu_id = @p1", code, song)
        ' The sum is zero only once both id_remote and lagu_id have been set back to 0.
        Assert.True(Pump(Function() CLng(Scalar(Db1, "SELECT id_remote + lagu_id FROM t_room")) = 0))
    End Sub

    Private Shared ReadOnly Property Video As AxWMPLib.AxWindowsMediaPlayer
        Get
            ' On screen 1, commands act on PlayerSingle's player, so the checks read it through
            ' this property.
            Return Global.MainPLayer.My.MyProject.Forms.PlayerSingle.wmpKaraoke
        End Get
    End Property

    <Fact>
    Public Sub ThePlaybackCommandsActOnThePlayerOnce()
        Ui.Run(Sub()
                   Dim one As Integer = AddSong("One", "A", "\pop\one.wav", 30, "L")
                   Dim two As Integer = AddSong("Two", "B", "\pop\two.wav", 30)
                   Dim body As PlayerBody = ActiveRoom()

                   ' 4: the phone queued a song while nothing plays, so it starts.
                   Sql(Db1, "INSERT INTO t_playlist (singer1, title1, path, vocal, lagu_id, room_id) VALUES ('A', 'One', @p0, 'L', @p1, 1)", "\pop\one.wav", one)
                   Remote(4)
                   ' Code 4 starts the queued song. Its vocal 'L' selects audio language 2, and
                   ' the song leaves t_playlist.
                   Assert.True(Pump(Function() Video.URL.EndsWith("one.wav") And Video.playState = WMPPlayState.wmppsPlaying))
                   Assert.Equal(2, Video.Ctlcontrols.currentAudioLanguageIndex)
                   Assert.Equal(0L, Scalar(Db1, "SELECT COUNT(*) FROM t_playlist"))

                   ' Code 5 plays the song whose id is sent in lagu_id, and its title shows as now
                   ' playing.
                   Remote(5, two)
                   Assert.True(Pump(Function() Video.URL.EndsWith("two.wav") And Video.playState = WMPPlayState.wmppsPlaying))
                   Assert.Equal("Two", Global.MainPLayer.My.MyProject.Forms.PlayerSingle.txtLblNowPlaying.Text)

                   Remote(6)
                   ' Code 6 toggles: the first send pauses and the second resumes.
                   Assert.True(Pump(Function() Video.playState = WMPPlayState.wmppsPaused))
                   Remote(6)
                   Assert.True(Pump(Function() Video.playState = WMPPlayState.wmppsPlaying))

                   ' Playing for 1.2 seconds puts the position past 1 second. A position below 1
                   ' after code 21 therefore shows that playback went back to the start.
                   Pump(1200)
                   Remote(21)
                   Assert.True(Video.Ctlcontrols.currentPosition < 1)

                   Remote(7)
                   ' Code 7 stops the player.
                   Assert.True(Pump(Function() Video.playState = WMPPlayState.wmppsStopped))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSoundAndCallCommandsActOnThePlayerOnce()
        Ui.Run(Sub()
                   Dim body As PlayerBody = ActiveRoom()
                   Dim forms As Global.MainPLayer.My.MyProject.MyForms = Global.MainPLayer.My.MyProject.Forms
                   Dim volume As Integer = CInt(body.lblNoSound.Text)

                   Remote(12)
                   ' Code 12 raises lblNoSound by 5 and opens FVol; code 13 lowers it by 5. The
                   ' first code 19 sets it to 0, and the second restores the earlier value, for
                   ' example 50 → 0 → 50.
                   Assert.Equal((volume + 5).ToString(), body.lblNoSound.Text)
                   Assert.NotNull(Open(Of FVol)())
                   Remote(13)
                   Assert.Equal(volume.ToString(), body.lblNoSound.Text)
                   Remote(19)
                   Assert.Equal("0", body.lblNoSound.Text)
                   Remote(19)
                   Assert.Equal(volume.ToString(), body.lblNoSound.Text)

                   Remote(16)
                   ' Codes 16 and 17 move the key shown in FKey up to 1 and back to 0.
                   Assert.Equal("1", forms.FKey.txt_key.Text)
                   Remote(17)
                   Assert.Equal("0", forms.FKey.txt_key.Text)

                   Dim vocal As String = body.txt_check.Text
                   Remote(8)
                   ' Code 8 changes txt_check and shows SplashVocal. The test then waits up to 4
                   ' seconds for PlayerBody to be enabled again before sending the next command.
                   Assert.NotEqual(vocal, body.txt_check.Text)
                   Assert.NotNull(Open(Of SplashVocal)())
                   Assert.True(Pump(Function() body.Enabled, 4000))

                   Remote(18)
                   Assert.NotNull(Open(Of SplashScore)())
                   Assert.True(Pump(Function() body.Enabled, 4000))

                   ' The mic commands go to the audio processor, which this machine lacks (COM0).
                   Remote(14)
                   ' Codes 14 and 15 have no assertion of their own; Remote's wait only requires
                   ' that they are cleared.
                   Remote(15)

                   Remote(20)
                   Assert.NotNull(Open(Of FCall)())
                   ' Code 20 opens FCall and records this machine's name in t_call_waiter in the
                   ' second database.
                   Assert.Equal(Environment.MachineName, Scalar(Db2, "SELECT room_name FROM t_call_waiter"))
               End Sub)
    End Sub

    <Fact>
    Public Sub OnTwoScreensTheQueuedSongPlaysOnItsVocalTrackAndASentSongAtTheNormalKey()
        Ui.Run(Sub()
                   Dim one As Integer = AddSong("One", "A", "\pop\one.wav", 30, "R")
                   Dim two As Integer = AddSong("Two", "B", "\pop\two.wav", 30)
                   Setting("screentype", "2")
                   ActiveRoom()
                   Dim video As formVideoPlayer = Global.MainPLayer.My.MyProject.Forms.formVideoPlayer

                   Sql(Db1, "INSERT INTO t_playlist (singer1, title1, path, vocal, lagu_id, room_id) VALUES ('A', 'One', @p0, 'R', @p1, 1)", "\pop\one.wav", one)
                   Remote(4)
                   Assert.True(Pump(Function() video.AxWMPvideo.URL.EndsWith("one.wav") And video.AxWMPvideo.playState = WMPPlayState.wmppsPlaying))
                   ' On two screens, vocal 'R' selects audio language 3 on formVideoPlayer's
                   ' player.
                   Assert.Equal(3, video.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex)

                   Remote(16)
                   Assert.Equal(1.1F, video.acc.API.Pitch)
                   Remote(5, two)
                   Assert.True(Pump(Function() video.AxWMPvideo.URL.EndsWith("two.wav")))
                   ' Code 16 raises the pitch to 1.1, and playing a sent song sets it back to 1.0.
                   Assert.Equal(1.0F, video.acc.API.Pitch)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnActiveRoomGetsAQrPasswordAndAClosedRoomDropsIt()
        Ui.Run(Sub()
                   ActiveRoom()
                   Dim first As String = Scalar(Db1, "SELECT qr_pass FROM t_room")
                   ' The password has six digits and never starts with 0.
                   Assert.Matches("^[1-9][0-9]{5}$", first)
                   Pump(1000)
                   ' One second later the password is unchanged, so it is not regenerated on every
                   ' poll.
                   Assert.Equal(first, Scalar(Db1, "SELECT qr_pass FROM t_room"))

                   Sql(Db1, "UPDATE t_room SET room_condition = 'tutup'")
                   Assert.True(Pump(Function() Scalar(Db1, "SELECT qr_pass FROM t_room") = "0"))
                   Sql(Db1, "UPDATE t_room SET room_condition = 'active'")
                   Assert.True(Pump(Function() Scalar(Db1, "SELECT qr_pass FROM t_room") <> "0"))
                   ' Closing the room sets qr_pass to "0", and reopening it stores a new value.
                   Assert.NotEqual(first, Scalar(Db1, "SELECT qr_pass FROM t_room"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheQrCodeCarriesTheRoomServerAndPassword()
        Ui.Run(Sub()
                   Dim body As PlayerBody = ActiveRoom()
                   ' The file is deleted first, so the wait below can only be satisfied by a file
                   ' that FQCode writes after F8.
                   File.Delete("QRCode.jpg")
                   Key(body, Keys.F8)
                   Dim qr As FQCode = Open(Of FQCode)()
                   Assert.True(Pump(Function() File.Exists("QRCode.jpg")))
                   Dim reader As New ZXing.BarcodeReader()
                   Using picture As New System.Drawing.Bitmap("QRCode.jpg")
                       ' ZXing decodes the saved image to the JSON that carries room 1, category
                       ' 2, the server localhost and the room's current qr_pass.
                       Assert.Equal("{""roomid"":""1"",""roomcatid"":""2"",""ipaddress"":""localhost"",""qrpassword"":""" & Scalar(Db1, "SELECT qr_pass FROM t_room") & """}", reader.Decode(picture).Text)
                   End Using
                   ' FQCode closes itself, and the test allows it up to 8 seconds.
                   Assert.True(Pump(Function() qr.IsDisposed, 8000))
               End Sub)
    End Sub
End Class
