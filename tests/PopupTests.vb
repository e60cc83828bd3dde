Imports System.Reflection
Imports MainPLayer

''' <summary>
''' Pop-up forms opened from the player's keys and Flash commands. Most tests check that the form is
''' found through Open and that lbl_formmuncul and the player's Enabled state change while it is up.
''' They then check that both revert when the form closes itself or is closed by a key.
''' </summary>
Public Class PopupTests

    <Fact>
    Public Sub TheSplashesShowTheNewStateAndEnableThePlayerWhenTheyCloseThemselves()
        Ui.Run(Sub()
                   Dim body As PlayerBody = Screen1()
                   Key(body, Keys.Tab)
                   Dim vocal As SplashVocal = Open(Of SplashVocal)()
                   Assert.Equal("VOCAL ON", vocal.Label1.Text)
                   Assert.False(body.Enabled)
                   Assert.True(Pump(Function() vocal.IsDisposed, 3000))
                   Assert.True(body.Enabled)

                   Key(body, Keys.F11)
                   Dim score As SplashScore = Open(Of SplashScore)()
                   Assert.Equal("SCORE OFF", score.Label1.Text)
                   Assert.False(body.Enabled)
                   Assert.True(Pump(Function() score.IsDisposed, 3000))
                   Assert.True(body.Enabled)

                   ' Chrome is not on this machine, so Shell throws once the notice is up; tm_close,
                   ' which would end the program, is stopped either way.
                   Try
                       Key(body, Keys.F2)
                   Catch ex As TargetInvocationException
                   End Try
                   body.tm_close.Stop()
                   ' FYoutube stays up with lbl_formmuncul at "10" even though Shell failed, and
                   ' it still closes itself and gives the player back.
                   Dim youtube As FYoutube = Open(Of FYoutube)()
                   Assert.NotNull(youtube.BackgroundImage)
                   Assert.Equal("10", Loader.lbl_formmuncul.Text)
                   Assert.False(body.Enabled)
                   Assert.True(Pump(Function() youtube.IsDisposed, 3000))
                   Assert.True(body.Enabled)
                   Assert.Equal("0", Loader.lbl_formmuncul.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheTempoCallAndVolumeNoticesShowAndCloseThemselves()
        Ui.Run(Sub()
                   Dim body As PlayerBody = Screen1()
                   Key(body, Keys.Alt Or Keys.E)
                   Key(body, Keys.Control Or Keys.X)
                   ' What FLoading's remote command 12 does on screen 1.
                   body.vol_up()
                   Global.MainPLayer.My.MyProject.Forms.FVol.Show()
                   Dim tempo As FTempo = Open(Of FTempo)(), waiter As FCall = Open(Of FCall)(), vol As FVol = Open(Of FVol)()
                   Assert.Equal("5", Loader.lbl_formmuncul.Text)
                   Assert.NotNull(tempo.BackgroundImage)
                   Assert.NotNull(waiter.BackgroundImage)
                   ' Each vol_up adds 5: the first gives 55 and the second 60. FVol's Label1
                   ' follows the volume while the notice is open.
                   Assert.Equal("55", vol.Label1.Text)
                   body.vol_up()
                   Assert.Equal("60", vol.Label1.Text)
                   Assert.True(Pump(Function() tempo.IsDisposed And waiter.IsDisposed And vol.IsDisposed, 3000))
                   Assert.Equal("0", Loader.lbl_formmuncul.Text)
                   ' Once all three notices have closed, the body is TopMost again.
                   Assert.True(body.TopMost)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheScoreScreenOfTheBandShowsTheDrawnScoreUntilThePlayerClosesIt()
        Ui.Run(Sub()
                   AddSong("Diam", "Ari", "\pop\diam.wav", 6)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount > 0))
                   Key(body, Keys.Enter)
                   Dim screen As Form = Nothing
                   Assert.True(Pump(Function()
                                        screen = Application.OpenForms.OfType(Of F70)().FirstOrDefault()
                                        Return screen IsNot Nothing
                                    End Function, 8000))
                   ' The score screen's class name is "F", the first character of txtRndScore,
                   ' then "0"; a score of 75 gives F70. Its Label1 carries the full score text.
                   Assert.Equal("F" & body.txtRndScore.Text.Substring(0, 1) & "0", screen.GetType().Name)
                   Assert.Equal(body.txtRndScore.Text, screen.Controls("Label1").Text)
                   Assert.NotNull(screen.BackgroundImage)
                   Assert.False(body.Visible)
                   ' The body stays hidden while the score screen is up and is visible again once
                   ' that screen disposes, within 4000 ms.
                   Assert.True(Pump(Function() screen.IsDisposed, 4000))
                   Assert.True(body.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSuggestionIsStoredWithTheRoomNameAndThePlayerEnabledAgain()
        Ui.Run(Sub()
                   Dim body As PlayerBody = Screen1()
                   Key(body, Keys.Control Or Keys.L)
                   Dim saran As FSaran = Open(Of FSaran)()
                   Assert.Equal("1", Loader.lbl_formmuncul.Text)
                   Assert.False(body.Enabled)
                   saran.txtsaran.Text = "More dangdut, please"
                   CallPrivate(saran, "txtsaran_KeyDown", saran.txtsaran, New KeyEventArgs(Keys.Enter))
                   Assert.True(saran.IsDisposed)
                   Assert.True(body.Enabled)
                   Assert.Equal("0", Loader.lbl_formmuncul.Text)
                   Dim rows As DataTable = Query(Db2, "SELECT room_name, saran FROM t_saran")
                   Assert.Equal(1, rows.Rows.Count)
                   ' The suggestion row in db2 t_saran is stored with the machine name as
                   ' room_name.
                   Assert.Equal(Environment.MachineName, rows.Rows(0)("room_name"))
                   Assert.Equal("More dangdut, please", rows.Rows(0)("saran"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheFirstPopUpsOpenWithTheirPicturesAndFlashAndGiveThePlayerBack()
        Ui.Run(Sub()
                   Setting("remote", "2")
                   Setting("remote_android", "1")
                   Sql(Db1, "INSERT INTO t_category (cat_id, cat_name) VALUES (2, 'POP')")
                   Dim body As PlayerBody = Screen1()
                   ' What the room's row and a configured audio processor would give.
                   Loader.txtQRpass.Text = "1234"
                   Loader.txtCom.Text = "COM1"

                   Key(body, Keys.Alt Or Keys.C)
                   Dim keyPopUp As FKey = Open(Of FKey)()
                   Assert.Equal("1", keyPopUp.txt_key.Text)
                   ' FKey shows "1" in txt_key and closes itself within 3000 ms.
                   Assert.True(Pump(Function() keyPopUp.IsDisposed, 3000))

                   Key(body, Keys.Control Or Keys.X)
                   Dim help As FHelp = Open(Of FHelp)()
                   Assert.NotNull(help.BackgroundImage)
                   Assert.False(body.Enabled)
                   ' FHelp and FCategori close on Enter, and each re-enables the body.
                   Key(help, Keys.Enter)
                   Assert.True(help.IsDisposed And body.Enabled)

                   Key(body, Keys.Control Or Keys.M)
                   Dim category As FCategori = Open(Of FCategori)()
                   Assert.Equal("POP", category.dgvcategori.Rows(0).Cells(1).Value)
                   Key(category, Keys.Enter)
                   Assert.True(category.IsDisposed And body.Enabled)

                   Key(body, Keys.Control Or Keys.G)
                   Dim member As FMember = Open(Of FMember)()
                   Assert.EndsWith("member", member.AxShockwaveFlash1.Movie)
                   ' The member form also closes on the Flash "close" command, without any
                   ' sign-in.
                   member.AxShockwaveFlash1.RaiseFSCommand("close", "")
                   Assert.True(member.IsDisposed And body.Enabled)

                   Key(body, Keys.F8)
                   Dim qr As FQCode = Open(Of FQCode)()
                   Assert.Equal("QRCode.jpg", qr.PictureBox1.ImageLocation)
                   ' F8 toggles the QR form: the first press opens it with the relative image path
                   ' QRCode.jpg, and the second press disposes it.
                   Key(body, Keys.F8)
                   Assert.True(qr.IsDisposed)

                   ' Runs twice, so the preset form must open again after Enter has disposed it,
                   ' and the body must be TopMost each time.
                   For i As Integer = 1 To 2
                       Key(body, Keys.Alt Or Keys.G)
                       Dim preset As FPreset = Open(Of FPreset)()
                       Assert.EndsWith("effect", preset.FlashPreset.Movie)
                       Key(preset, Keys.Enter)
                       Assert.True(preset.IsDisposed And body.TopMost)
                   Next

                   Loader.lbl_sistem.Text = "home"
                   Key(body, Keys.F12)
                   Dim closing As FClose = Open(Of FClose)()
                   Assert.False(body.Enabled)
                   ' Button2 closes the exit prompt without checking any password and re-enables
                   ' the body.
                   closing.Button2.PerformClick()
                   Assert.True(closing.IsDisposed And body.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheMenuTechnicianAndTempoOpenFromTheSecondScreensFlash()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   Dim grid As FDgv3 = Global.MainPLayer.My.MyProject.Forms.FDgv3
                   player.AxShockwaveFlash1.RaiseFSCommand("menu", "")
                   Dim menu As FMenu = Open(Of FMenu)()
                   Assert.NotNull(menu.BackgroundImage)
                   Assert.Equal("9", Loader.lbl_formmuncul.Text)
                   Assert.False(player.Enabled Or grid.Enabled)
                   Key(menu, Keys.Control Or Keys.W)
                   Assert.True(menu.IsDisposed And player.Enabled And grid.Enabled)
                   Assert.Equal("0", Loader.lbl_formmuncul.Text)

                   player.AxShockwaveFlash1.RaiseFSCommand("teknisi", "")
                   player.AxShockwaveFlash1.RaiseFSCommand("tempo+", "")
                   Dim technician As FTeknisi = Open(Of FTeknisi)(), tempo As FTempo = Open(Of FTempo)()
                   ' The technician and tempo forms open at an x position of 1280 or more. After
                   ' one "tempo+", txt_tempo reads "1", and both forms close themselves within
                   ' 3000 ms.
                   Assert.True(technician.Left >= 1280 And tempo.Left >= 1280)
                   Assert.Equal("1", tempo.txt_tempo.Text)
                   Assert.True(Pump(Function() technician.IsDisposed And tempo.IsDisposed, 3000))
               End Sub)
    End Sub
End Class
