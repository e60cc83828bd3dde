' Polls the room's record on each tick of tm_db and rearranges the kiosk's forms, timers and
' devices to match it. room() is called first, and the handler then copies row 0 of dg_room into
' text boxes; every later test reads those boxes. txtjual and the room condition decide the
' outcome: show MainPlayer as the idle screen, tear down or resume the single-screen player
' (PlayerBody, PlayerSingle) or the multi-screen player (PlayerDouble, formVideoPlayer,
' formDisplay), or end the program. txt_kondisi carries state from one tick to the next: 1 means
' the idle layout is already in place, and in the active branch it counts ticks up to 10.
' lagu_belum_abis records that a song was still playing when the room closed, so a later active
' tick can resume it.
Imports MainPLayer.FMySqlBackup
Imports System.Management
Imports MainPLayer.FYoutube
Imports System.Data.SqlClient
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports WMPLib
Imports CoreAudio
Imports QRCoder


Imports System.Net.Mail
Imports System.Security.Cryptography

Partial Public Class FLoading
    Inherits Form


    ''' <summary>
    ''' Runs on every tm_db tick, so each branch must tolerate being repeated. The guards on
    ''' txtPreset, txtBlackbox and txt_kondisi keep one-time work from running on every tick.
    ''' </summary>
    Private Sub tm_db_Tick(sender As Object, e As EventArgs) Handles tm_db.Tick
        ' room() runs ahead of the reads from dg_room row 0. If the grid has no rows, Rows(0)
        ' throws and the empty Catch ends the tick with nothing after that point run.
        room()
        Try

            ' Cells 0, 1 and 10 go through Convert.ToInt16, so a DBNull or a value outside
            ' -32768..32767 throws and the rest of the tick is skipped. Cells 9, 4 and 14 go
            ' through Convert.ToString instead. The Int16 results are turned back into text on
            ' assignment, so a numeric 1 in cell 10 gives txtjual the text "1".
            Me.txtIdroom.Text = Convert.ToInt16(dg_room.Rows(0).Cells(0).Value)
            Me.txtcatroom.Text = Convert.ToInt16(dg_room.Rows(0).Cells(1).Value)
            Me.txtQRpass.Text = Convert.ToString(dg_room.Rows(0).Cells(9).Value)
            ' txtRoomCondisi is matched below against tutup, welcome, desktop, restart, shutdown
            ' and active; any other text leaves every form as it is.
            Me.txtRoomCondisi.Text = Convert.ToString(dg_room.Rows(0).Cells(4).Value)
            Me.txtjual.Text = Convert.ToInt16(dg_room.Rows(0).Cells(10).Value)
            Me.txt_kirimlagu.Text = Convert.ToString(dg_room.Rows(0).Cells(14).Value)

            ' "1" raises MainPlayer over whatever is running, and "0" hands the decision to the
            ' room condition. Any other txtjual value matches neither branch and the tick does
            ' nothing further.
            If txtjual.Text = "1" Then
                ' Comparing the text with the Integer 1 is done numerically through late binding,
                ' so non-numeric text throws into the Catch. When txt_kondisi is already 1 the
                ' idle layout exists and only MainPlayer is raised.
                If txtScreen.Text = 1 And txt_kondisi.Text = 1 Then
                    MainPlayer.Show()
                    MainPlayer.Visible = True
                    Me.Hide()

                ElseIf txtScreen.Text = 1 And txt_kondisi.Text <> 1 Then
                    ' One-time teardown after leaving the active layout. The single-screen forms
                    ' are closed, their timers stopped, and txt_kondisi reset to 1 so later ticks
                    ' take the short path above.
                    MainPlayer.Show()
                    MainPlayer.Visible = True
                    PlayerSingle.Close()
                    PlayerSingle.Dispose()
                    BackgroundPlayer.Close()
                    BackgroundPlayer.Dispose()
                    PlayerBody.Close()
                    PlayerBody.Dispose()
                    Me.Hide()
                    ' The preset is sent at most once per change. It runs only when txtPreset is
                    ' not already "1" and the port is not COM0, and writing "1" first stops the
                    ' next tick from sending it again.
                    If txtPreset.Text <> "1" And txtCom.Text <> "COM0" Then
                        txtPreset.Text = "1"
                        preset()
                    End If
                    ' Same guard for blackbox(): it fires only on the change to "0".
                    If txtBlackbox.Text <> "0" Then
                        txtBlackbox.Text = "0"
                        blackbox()
                    End If
                    PlayerBody.TimerMainForm.Stop()
                    PlayerSingle.NextSongTimer.Stop()
                    PlayerSingle.TimerDuration.Stop()
                    PlayerSingle.TimerNilai.Stop()

                    txt_kondisi.Text = 1

                ElseIf txtScreen.Text = 2 And txt_kondisi.Text = 1 Then
                    MainPlayer.Show()
                    MainPlayer.Visible = True
                    Me.Hide()
                ElseIf txtScreen.Text = 2 And txt_kondisi.Text <> 1 Then
                    Me.Hide()
                    PlayerDouble.Close()
                    PlayerDouble.Dispose()
                    PlayerDouble.Visible = False
                    FDgv3.Close()
                    FDgv3.Dispose()

                    formDisplay.Show()

                    formVideoPlayer.Show()


                    FlashTransparent.Show()

                    MainPlayer.Show()
                    MainPlayer.Visible = True
                    txtPreset.Text = "1"
                    If txtCom.Text <> "COM0" Then
                        preset()
                    End If

                    txtBlackbox.Text = "0"
                    blackbox()
                    ' The dual-player and video timers are stopped after the forms are swapped, so
                    ' their Tick handlers stop firing while the idle screen is up.
                    PlayerDouble.timercat.Stop()
                    PlayerDouble.TimerNext2.Stop()
                    PlayerDouble.TimerNow2.Stop()
                    formVideoPlayer.NextSongTimer2.Stop()
                    formVideoPlayer.TimerNilai2.Stop()
                    formVideoPlayer.TimerDuration2.Stop()

                    txt_kondisi.Text = "1"
                ElseIf txtScreen.Text = 3 And txt_kondisi.Text = 1 Then
                    MainPlayer.Show()
                    MainPlayer.Visible = True
                    Me.Hide()
                ElseIf txtScreen.Text = 3 And txt_kondisi.Text <> 1 Then
                    ' Three screens repeat the two-screen teardown, then load promo_playlist into
                    ' FThirdScreen's Flash control and close FThirdPlaylist.
                    Me.Hide()
                    PlayerDouble.Close()
                    PlayerDouble.Dispose()
                    PlayerDouble.Visible = False
                    FDgv3.Close()
                    FDgv3.Dispose()

                    formDisplay.Show()

                    formVideoPlayer.Show()


                    FlashTransparent.Show()

                    MainPlayer.Show()
                    MainPlayer.Visible = True
                    txtPreset.Text = "1"
                    If txtCom.Text <> "COM0" Then
                        preset()
                    End If

                    txtBlackbox.Text = "0"
                    blackbox()
                    PlayerDouble.timercat.Stop()
                    PlayerDouble.TimerNext2.Stop()
                    PlayerDouble.TimerNow2.Stop()
                    formVideoPlayer.NextSongTimer2.Stop()
                    formVideoPlayer.TimerNilai2.Stop()
                    formVideoPlayer.TimerDuration2.Stop()

                    txt_kondisi.Text = "1"
                    FThirdScreen.AxShockwaveFlash1.Movie = promo_playlist
                    FThirdScreen.AxShockwaveFlash1.AllowFullScreen = True
                    FThirdScreen.AxShockwaveFlash1.Play()
                    FThirdPlaylist.Close()
                    FThirdPlaylist.Dispose()
                End If
            ElseIf txtjual.Text = "0" Then

                ' "tutup" and "welcome" are handled the same way. FTime is closed, qcard() runs
                ' when lbl_activeandroid is 1, and lbl_member goes to 0. After the per-screen
                ' branch, the preset and blackbox guards, the FQCode teardown and clear_playlist()
                ' run on every tick that sees this condition.
                If txtRoomCondisi.Text = "tutup" Or txtRoomCondisi.Text = "welcome" Then
                    FTime.Close()
                    FTime.Dispose()
                    If lbl_activeandroid.Text = 1 Then
                        qcard()
                    End If
                    lbl_member.Text = 0

                    ' The idle layout is already set. A pending txt_kirimlagu value goes to
                    ' update_kirim_lagu(), and the single-screen timers are stopped again; Stop()
                    ' on a stopped timer changes nothing.
                    If txtScreen.Text = 1 And txt_kondisi.Text = 1 Then
                        MainPlayer.Show()
                        MainPlayer.Visible = True
                        If txt_kirimlagu.Text <> "" Then
                            update_kirim_lagu()
                        End If
                        Me.Hide()
                        PlayerBody.TimerMainForm.Stop()
                        PlayerSingle.NextSongTimer.Stop()
                        PlayerSingle.TimerNilai.Stop()
                        PlayerSingle.TimerDuration.Stop()

                    ElseIf txtScreen.Text = 1 And txt_kondisi.Text <> 1 Then
                        ' Leaving the active single-screen layout. If PlayerBody reports
                        ' "Playing", the song is left running: lagu_belum_abis becomes 1,
                        ' PlayerSingle comes forward and pnlBody is hidden. txt_kondisi is not
                        ' reset on that path, so this block runs again on later ticks. Otherwise
                        ' every player form is closed, show_form and lagu_belum_abis are cleared,
                        ' and MainPlayer takes over with txt_kondisi at 1.
                        Me.Hide()
                        If PlayerBody.txtPlayerState.Text = "Playing" Then
                            lagu_belum_abis = 1
                            PlayerBody.TimerMainForm.Stop()
                            BackgroundPlayer.Close()
                            BackgroundPlayer.Dispose()
                            PlayerSingle.Show()
                            PlayerSingle.BringToFront()
                            PlayerBody.pnlBody.Hide()
                        ElseIf PlayerBody.txtPlayerState.Text <> "Playing" Then
                            PlayerBody.Close()
                            PlayerBody.Dispose()
                            show_form = 0
                            lagu_belum_abis = 0

                            Fidlejalan.Close()
                            Fidlejalan.Dispose()


                            PlayerSingle.Close()
                            PlayerSingle.Dispose()
                            BackgroundPlayer.Close()
                            BackgroundPlayer.Dispose()

                            MainPlayer.Show()
                            MainPlayer.Visible = True
                            MainPlayer.BringToFront()

                            txt_kondisi.Text = 1
                            PlayerBody.Close()
                            PlayerBody.Dispose()
                        End If

                        If txtPreset.Text <> "1" And txtCom.Text <> "COM0" Then
                            txtPreset.Text = "1"
                            preset()
                        End If
                        If txtBlackbox.Text <> "0" Then
                            txtBlackbox.Text = "0"
                            blackbox()

                        End If
                    ElseIf txtScreen.Text = 2 And txt_kondisi.Text = 1 Then
                        ' Idle two-screen layout. FDgv3 is closed, any pending txt_kirimlagu is
                        ' handled, and TwoScreen() is called on every such tick.
                        Me.Hide()
                        FDgv3.Close()
                        FDgv3.Dispose()
                        If txt_kirimlagu.Text <> "" Then
                            update_kirim_lagu()
                        End If
                        MainPlayer.Show()
                        MainPlayer.Visible = True

                        TwoScreen()


                    ElseIf txtScreen.Text = 2 And txt_kondisi.Text <> 1 Then
                        ' Leaving the active two-screen layout. All dual-player, video and display
                        ' timers are stopped, and formDisplay and FlashTransparent are closed,
                        ' before the playing test, so those forms are gone whichever way it goes.
                        Me.Hide()
                        FDgv3.Close()
                        FDgv3.Dispose()
                        MainPlayer.Show()
                        MainPlayer.Visible = True
                        PlayerDouble.timercat.Stop()
                        PlayerDouble.timercat2.Stop()
                        PlayerDouble.TimerNext2.Stop()
                        PlayerDouble.TimerNow2.Stop()
                        formVideoPlayer.NextSongTimer2.Stop()
                        formVideoPlayer.TimerNilai2.Stop()
                        formVideoPlayer.TimerDuration2.Stop()
                        formDisplay.TimerRunText.Stop()
                        formDisplay.Close()
                        formDisplay.Dispose()

                        FlashTransparent.Close()
                        FlashTransparent.Dispose()
                        If PlayerDouble.txtPlayerState2.Text = "Playing" Then
                            lagu_belum_abis = 1
                            PlayerDouble.SendToBack()
                            PlayerDouble.KeyPreview = False
                            ' Only with exactly two monitors is anything moved. This form is
                            ' centred on screens(0), and Fidlejalan on screens(1) placed to the
                            ' right of screens(0). Example: a first screen 1920 wide, a second
                            ' whose working area is 1920 wide, and Fidlejalan 800 wide give Left =
                            ' 1920 + (960 - 400) = 2480. The / operator yields a Double that is
                            ' rounded when stored.
                            Dim screens As Screen() = Screen.AllScreens
                            If screens.Length = 2 Then
                                Me.Left = (screens(0).WorkingArea.Width / 2) - (Me.Width / 2)
                                Me.Top = (screens(0).WorkingArea.Height / 2) - (Me.Height / 2)

                                Fidlejalan.Show()

                                Fidlejalan.Left = screens(0).Bounds.Width + ((screens(1).WorkingArea.Width / 2) - (Fidlejalan.Width / 2))
                                Fidlejalan.Top = (screens(1).WorkingArea.Height / 2) - (Fidlejalan.Height / 2)
                            End If

                        ElseIf PlayerDouble.txtPlayerState2.Text <> "Playing" Then
                            ' Nothing playing. txt_kondisi is set to 1 so later ticks take the
                            ' idle branch, the dual player is closed, and TwoScreen() is called as
                            ' in the idle branch.
                            txt_kondisi.Text = 1
                            show_form = 0
                            lagu_belum_abis = 0
                            PlayerDouble.Close()
                            PlayerDouble.Dispose()
                            TwoScreen()
                            Fidlejalan.Close()
                            Fidlejalan.Dispose()
                        End If


                    ElseIf txtScreen.Text = 3 And txt_kondisi.Text = 1 Then
                        ' Same as the two-screen idle path but through ThreeScreen(). On every
                        ' tick the third display is given promo_playlist and FThirdPlaylist is
                        ' closed.
                        Me.Hide()
                        FDgv3.Close()
                        FDgv3.Dispose()
                        If txt_kirimlagu.Text <> "" Then
                            update_kirim_lagu()
                        End If
                        MainPlayer.Show()
                        MainPlayer.Visible = True

                        ThreeScreen()
                        FThirdScreen.AxShockwaveFlash1.Movie = promo_playlist
                        FThirdScreen.AxShockwaveFlash1.AllowFullScreen = True
                        FThirdScreen.AxShockwaveFlash1.Play()
                        FThirdPlaylist.Close()
                        FThirdPlaylist.Dispose()

                    ElseIf txtScreen.Text = 3 And txt_kondisi.Text <> 1 Then
                        ' Same teardown as for two screens, except for the ThreeScreen() call and
                        ' the monitor test, which here accepts two or more screens rather than
                        ' exactly two.
                        Me.Hide()
                        FDgv3.Close()
                        FDgv3.Dispose()
                        MainPlayer.Show()
                        MainPlayer.Visible = True
                        PlayerDouble.timercat.Stop()
                        PlayerDouble.timercat2.Stop()
                        PlayerDouble.TimerNext2.Stop()
                        PlayerDouble.TimerNow2.Stop()
                        formVideoPlayer.NextSongTimer2.Stop()
                        formVideoPlayer.TimerNilai2.Stop()
                        formVideoPlayer.TimerDuration2.Stop()
                        formDisplay.TimerRunText.Stop()
                        formDisplay.Close()
                        formDisplay.Dispose()

                        FlashTransparent.Close()
                        FlashTransparent.Dispose()
                        If PlayerDouble.txtPlayerState2.Text = "Playing" Then
                            lagu_belum_abis = 1
                            PlayerDouble.SendToBack()
                            PlayerDouble.KeyPreview = False
                            Dim screens As Screen() = Screen.AllScreens
                            If screens.Length > 1 Then
                                Me.Left = (screens(0).WorkingArea.Width / 2) - (Me.Width / 2)
                                Me.Top = (screens(0).WorkingArea.Height / 2) - (Me.Height / 2)

                                Fidlejalan.Show()

                                Fidlejalan.Left = screens(0).Bounds.Width + ((screens(1).WorkingArea.Width / 2) - (Fidlejalan.Width / 2))
                                Fidlejalan.Top = (screens(1).WorkingArea.Height / 2) - (Fidlejalan.Height / 2)

                            End If


                        ElseIf PlayerDouble.txtPlayerState2.Text <> "Playing" Then
                            txt_kondisi.Text = 1
                            show_form = 0
                            lagu_belum_abis = 0
                            PlayerDouble.Close()
                            PlayerDouble.Dispose()
                            ThreeScreen()

                            Fidlejalan.Close()
                            Fidlejalan.Dispose()

                        End If
                    End If
                    If txtPreset.Text <> "1" And txtCom.Text <> "COM0" Then
                        txtPreset.Text = "1"
                        preset()
                    End If
                    If txtBlackbox.Text <> "0" Then
                        txtBlackbox.Text = "0"
                        blackbox()
                    End If
                    ' FQCode is closed and the playlist cleared on every tick while the room is in
                    ' this condition, not only on the change into it.
                    FQCode.Close()
                    FQCode.Dispose()
                    clear_playlist()


                ElseIf txtRoomCondisi.Text = "desktop" Then
                    ' "desktop" ends the program. After qcard() and clear_playlist(), close_load()
                    ' runs. The Windows command net use * /delete /y then removes all mapped
                    ' network connections without prompting, and End stops the process once this
                    ' form closes.
                    If lbl_activeandroid.Text = 1 Then
                        qcard()
                    End If
                    clear_playlist()

                    close_load()
                    Process.Start("cmd", "/c net use * /delete /y")
                    Process.Start("cmd", "/c net use * /delete /y")

                    Me.Close()
                    End

                ElseIf txtRoomCondisi.Text = "restart" Then
                    ' "restart" and "shutdown" follow the same order: qcard() when enabled,
                    ' clear_playlist(), restart() or shutdown(), then the form closes and End
                    ' stops the process.
                    If lbl_activeandroid.Text = 1 Then
                        qcard()
                    End If
                    clear_playlist()

                    restart()
                    Me.Close()
                    End

                ElseIf txtRoomCondisi.Text = "shutdown" Then
                    If lbl_activeandroid.Text = 1 Then
                        qcard()
                    End If
                    clear_playlist()
                    shutdown()
                    Me.Close()
                    End

                ElseIf txtRoomCondisi.Text = "active" Then
                    ' "active" brings the player back. While txt_kondisi is not 10, each tick
                    ' shows the player, disposes MainPlayer, restarts the timers and adds 1. From
                    ' a reset value of 1, nine active ticks reach 10, and from then on only the
                    ' keep-running branch is taken.
                    If lbl_activeandroid.Text = 1 Then
                        qcard()
                    End If


                    If txtScreen.Text = 1 And txt_kondisi.Text <> 10 Then
                        PlayerBody.Show()
                        PlayerBody.Visible = True
                        ' A song left playing at close is resumed. Fidlejalan is closed,
                        ' PlayerBody is marked "Playing" and regains keyboard preview before its
                        ' timers start.
                        If lagu_belum_abis = 1 Then
                            show_form = 0
                            lagu_belum_abis = 0

                            Fidlejalan.Close()
                            Fidlejalan.Dispose()


                            PlayerBody.txtPlayerState.Text = "Playing"
                            PlayerBody.BringToFront()
                            PlayerBody.KeyPreview = True

                        End If
                        MainPlayer.Close()
                        MainPlayer.Dispose()


                        MainPlayer = Nothing

                        Me.Hide()


                        PlayerBody.Activate()
                        PlayerBody.TimerMainForm.Start()
                        PlayerSingle.NextSongTimer.Start()
                        PlayerSingle.TimerDuration.Start()
                        PlayerSingle.TimerNilai.Start()
                        PlayerBody.Activate()

                        ' Adding an Integer to the text converts the text to a number first, so
                        ' "9" becomes "10", not "91".
                        txt_kondisi.Text += 1
                    ElseIf txtScreen.Text = 1 And txt_kondisi.Text = 10 Then

                        ' The inner block runs when the room reopens after a close during
                        ' playback. That close left txt_kondisi unchanged at 10 and set
                        ' lagu_belum_abis to 1, so the song list and all single-screen timers
                        ' restart here.
                        If lagu_belum_abis = 1 Then
                            lagu_belum_abis = 0
                            show_form = 0
                            Fidlejalan.Close()
                            Fidlejalan.Dispose()
                            PlayerBody.txtPlayerState.Text = "Playing"
                            PlayerBody.BringToFront()
                            PlayerBody.KeyPreview = True
                            PlayerBody.songlist()
                            PlayerBody.TimerMainForm.Start()
                            PlayerSingle.NextSongTimer.Start()
                            PlayerSingle.TimerDuration.Start()
                            PlayerSingle.TimerNilai.Start()
                            PlayerBody.Activate()
                        End If
                        ' TimerMainForm is started on every tick at 10; starting a running timer
                        ' leaves it running.
                        PlayerBody.TimerMainForm.Start()
                        ' A pending song is first passed to the player through kirim_lagu(), then
                        ' update_kirim_lagu() is called.
                        If txt_kirimlagu.Text <> "" Then
                            PlayerBody.kirim_lagu()
                            update_kirim_lagu()
                        End If

                        ' lbl_formmuncul selects which form is re-activated on each tick. Values 1
                        ' to 6 and 8 to 10 map to specific forms. 7, or any other number,
                        ' activates PlayerBody, and non-numeric text throws into the Catch.
                        If lbl_formmuncul.Text = 1 Then
                            FSaran.Activate()
                        ElseIf lbl_formmuncul.Text = 2 Then
                            FHelp.Activate()
                        ElseIf lbl_formmuncul.Text = 3 Then
                            Fidlejalan.Activate()
                        ElseIf lbl_formmuncul.Text = 4 Then
                            FKey.Activate()
                        ElseIf lbl_formmuncul.Text = 5 Then
                            FTempo.Activate()
                        ElseIf lbl_formmuncul.Text = 6 Then
                            FCategori.Activate()
                        ElseIf lbl_formmuncul.Text = 8 Then
                            FMember.Activate()
                        ElseIf lbl_formmuncul.Text = 9 Then
                            FMenu.Activate()
                        ElseIf lbl_formmuncul.Text = 10 Then
                            FYoutube.Activate()
                        Else
                            PlayerBody.Activate()
                        End If

                    ElseIf txtScreen.Text = 2 And txt_kondisi.Text <> 10 Then
                        ' Two-screen ramp-up. PlayerDouble is shown, and a song left playing is
                        ' resumed along with formDisplay and FlashTransparent. MainPlayer and
                        ' FormStandby are closed and the dual and video timers restart, with
                        ' txt_kondisi climbing by 1 per tick.
                        PlayerDouble.Show()
                        PlayerDouble.Visible = True
                        If lagu_belum_abis = 1 Then
                            PlayerDouble.txtPlayerState2.Text = "Playing"
                            Fidlejalan.Close()
                            Fidlejalan.Dispose()
                            lagu_belum_abis = 0

                            formDisplay.Show()
                            FlashTransparent.Show()
                            TwoScreen()
                        End If
                        MainPlayer.Close()
                        MainPlayer.Dispose()

                        MainPlayer = Nothing
                        FormStandby.Close()
                        PlayerDouble.Activate()
                        PlayerDouble.TimerNext2.Start()
                        PlayerDouble.TimerNow2.Start()
                        formVideoPlayer.NextSongTimer2.Start()
                        formVideoPlayer.TimerNilai2.Start()
                        formVideoPlayer.TimerDuration2.Start()
                        txt_kondisi.Text += 1
                    ElseIf txtScreen.Text = 2 And txt_kondisi.Text = 10 Then
                        ' Reached with lagu_belum_abis set when the room reopens after a close
                        ' during playback. PlayerDouble regains focus and keyboard preview, FDgv3
                        ' returns, and all eight timers stopped by the teardown are started again,
                        ' including timercat2 and TimerRunText.
                        If lagu_belum_abis = 1 Then
                            PlayerDouble.txtPlayerState2.Text = "Playing"
                            lagu_belum_abis = 0

                            MainPlayer.Close()
                            MainPlayer.Dispose()
                            PlayerDouble.BringToFront()
                            PlayerDouble.KeyPreview = True

                            TwoScreen()

                            FDgv3.Show()
                            Fidlejalan.Close()
                            Fidlejalan.Dispose()
                            PlayerDouble.timercat.Start()
                            PlayerDouble.timercat2.Start()
                            PlayerDouble.TimerNext2.Start()
                            PlayerDouble.TimerNow2.Start()
                            formVideoPlayer.NextSongTimer2.Start()
                            formVideoPlayer.TimerNilai2.Start()
                            formVideoPlayer.TimerDuration2.Start()
                            formDisplay.TimerRunText.Start()


                        End If
                        If txt_kirimlagu.Text <> "" Then
                            PlayerDouble.kirim_lagu()
                            update_kirim_lagu()
                        End If
                        If lbl_formmuncul.Text = 1 Then
                            FSaran.Activate()
                        ElseIf lbl_formmuncul.Text = 2 Then
                            FHelp.Activate()
                        ElseIf lbl_formmuncul.Text = 3 Then
                            Fidlejalan.Activate()
                        ElseIf lbl_formmuncul.Text = 4 Then
                            FKey.Activate()
                        ElseIf lbl_formmuncul.Text = 5 Then
                            FTempo.Activate()
                        ElseIf lbl_formmuncul.Text = 6 Then
                            FCategori.Activate()
                        ElseIf lbl_formmuncul.Text = 8 Then
                            FMember.Activate()
                        ElseIf lbl_formmuncul.Text = 9 Then
                            FMenu.Activate()
                        ElseIf lbl_formmuncul.Text = 10 Then
                            FYoutube.Activate()
                        Else
                            PlayerDouble.Activate()
                        End If
                    ElseIf txtScreen.Text = 3 And txt_kondisi.Text <> 10 Then
                        ' Matches the two-screen ramp-up. In addition, FThirdScreen switches its
                        ' Flash movie to PlayerDouble.BgFlashDualPlaylist and FThirdPlaylist is
                        ' shown, both repeated on each tick until txt_kondisi reaches 10.
                        PlayerDouble.Show()
                        PlayerDouble.Visible = True
                        If lagu_belum_abis = 1 Then
                            PlayerDouble.txtPlayerState2.Text = "Playing"
                            Fidlejalan.Close()
                            Fidlejalan.Dispose()
                            lagu_belum_abis = 0
                            formDisplay.Show()

                            FlashTransparent.Show()
                            ThreeScreen()
                        End If
                        MainPlayer.Close()
                        MainPlayer.Dispose()

                        MainPlayer = Nothing
                        FormStandby.Close()
                        PlayerDouble.Activate()

                        PlayerDouble.TimerNext2.Start()
                        PlayerDouble.TimerNow2.Start()
                        formVideoPlayer.NextSongTimer2.Start()
                        formVideoPlayer.TimerNilai2.Start()
                        formVideoPlayer.TimerDuration2.Start()

                        txt_kondisi.Text += 1
                        FThirdScreen.Show()
                        FThirdScreen.AxShockwaveFlash1.Movie = PlayerDouble.BgFlashDualPlaylist
                        FThirdScreen.AxShockwaveFlash1.AllowFullScreen = True
                        FThirdScreen.AxShockwaveFlash1.Play()
                        FThirdPlaylist.Show()
                    ElseIf txtScreen.Text = 3 And txt_kondisi.Text = 10 Then
                        ' Same resume as the two-screen case at 10 but through ThreeScreen(); the
                        ' third display is left as it is.
                        If lagu_belum_abis = 1 Then
                            PlayerDouble.txtPlayerState2.Text = "Playing"
                            lagu_belum_abis = 0
                            MainPlayer.Close()
                            MainPlayer.Dispose()

                            PlayerDouble.BringToFront()
                            PlayerDouble.KeyPreview = True
                            ThreeScreen()

                            FDgv3.Show()
                            Fidlejalan.Close()
                            Fidlejalan.Dispose()
                            PlayerDouble.timercat.Start()
                            PlayerDouble.timercat2.Start()
                            PlayerDouble.TimerNext2.Start()
                            PlayerDouble.TimerNow2.Start()
                            formVideoPlayer.NextSongTimer2.Start()
                            formVideoPlayer.TimerNilai2.Start()
                            formVideoPlayer.TimerDuration2.Start()
                            formDisplay.TimerRunText.Start()

                        End If
                        If txt_kirimlagu.Text <> "" Then
                            PlayerDouble.kirim_lagu()
                            update_kirim_lagu()
                        End If
                        If lbl_formmuncul.Text = 1 Then
                            FSaran.Activate()
                        ElseIf lbl_formmuncul.Text = 2 Then
                            FHelp.Activate()
                        ElseIf lbl_formmuncul.Text = 3 Then
                            Fidlejalan.Activate()
                        ElseIf lbl_formmuncul.Text = 4 Then
                            FKey.Activate()
                        ElseIf lbl_formmuncul.Text = 5 Then
                            FTempo.Activate()
                        ElseIf lbl_formmuncul.Text = 6 Then
                            FCategori.Activate()
                        ElseIf lbl_formmuncul.Text = 8 Then
                            FMember.Activate()
                        ElseIf lbl_formmuncul.Text = 9 Then
                            FMenu.Activate()
                        ElseIf lbl_formmuncul.Text = 10 Then
                            FYoutube.Activate()
                        Else
                            PlayerDouble.Activate()
                        End If


                    End If
                    ' When lbl_activeandroid is 1, android() runs at the end of every active tick,
                    ' after qcard() ran at its start.
                    If lbl_activeandroid.Text = 1 Then
                        android()

                    End If
                End If
            End If

        Catch ex As Exception

        End Try


    End Sub

End Class
