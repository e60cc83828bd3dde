' Runs the karaoke playback window: it sizes itself to the chosen aspect ratio, plays a promo
' Flash movie while idle, and reacts to Windows Media Player events on wmpKaraoke. Media-change
' events pick the audio track from the vocal settings and either start the score countdown or the
' next-song poll. Play-state events switch between the standby and movie panels and mirror the
' state into PlayerBody. NextSongTimer calls PlayerBody.Play whenever playback is stopped or
' undefined. TimerDuration and TimerNilai together show a random score form near the end of a song
' and then hide it again, using FLoading.lbl_score as a one-shot flag.
Imports System.Runtime.InteropServices
Public Class PlayerSingle
    ''' <summary>
    ''' The imported entry points are bound by exact name, so the exported names must match
    ''' Chronotron, Inp32 and Out32 as spelled here.
    ''' </summary>
    <DllImport("chronotron.dll", EntryPoint:="Chronotron", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Shared Sub Chronotron()
    End Sub
    <DllImport("inpout32.dll", EntryPoint:="Inp32", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function Inp(ByVal PortAddress As Integer) As Integer
    End Function
    <DllImport("inpout32.dll", EntryPoint:="Out32", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
     Private Shared Sub Out(ByVal PortAddress As Integer, ByVal Value As Integer)
    End Sub
    ''' <summary>
    ''' Created in the Load handler; the pitch text handler writes through acc.API, so a pitch
    ''' change raised before Load finishes would hit Nothing and be swallowed by that handler's
    ''' Catch.
    ''' </summary>
    Public acc As Chronotron.CChronotronAccess

    Private _currentAudioLanguageIndex As Integer
    Private _AudioLanguageCount As Integer
    Private Port1 As Integer
    Private k_player As New PlayerCls
    ''' <summary>
    ''' Text copy of the last play state, set by wmpKaraoke_PlayStateChange; only "Stopped" and
    ''' "Playing" change which panel is visible.
    ''' </summary>
    Private karaokeState As String

    ''' <summary>
    ''' vocalstate is read as an audio track index, where 2 and 3 pick a track and any other value
    ''' leaves the track unchanged.
    ''' </summary>
    Public vocalstate, vocalstateOff As Integer
    ''' <summary>
    ''' When True, a media change starts TimerDuration to score the song; when False, only
    ''' NextSongTimer is restarted.
    ''' </summary>
    Public scorestatus As Boolean
    ''' <summary>
    ''' Built from the startup folder, so the promo movie must sit under source\promo beside the
    ''' executable.
    ''' </summary>
    Private BgPromo As String = Application.StartupPath & "\source\promo\promo.swf"

    ''' <summary>
    ''' Plain stored values; the media-change handler sets the player's own audio track index
    ''' directly rather than through these properties.
    ''' </summary>
    Public Property currentAudioLanguageIndex As Integer
        Get
            Return _currentAudioLanguageIndex
        End Get
        Set(value As Integer)
            _currentAudioLanguageIndex = value
        End Set
    End Property

    Public Property AudioLanguageCount As Integer
        Get
            Return _AudioLanguageCount
        End Get
        Set(value As Integer)
            _AudioLanguageCount = value
        End Set
    End Property



    Private Sub PlayerSingle_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any label text other than "4:3" falls to the 1280 by 720 layout, so an empty or unknown
        ' value gives the wide layout.
        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New System.Drawing.Size(1024, 768)
            pnlStandby.Size = New System.Drawing.Size(1024, 768)
            pnlMainMovie.Size = New System.Drawing.Size(1024, 768)
            pnlMoviePlayer.Size = New System.Drawing.Size(1024, 768)
            pnlMovieVideo.Size = New System.Drawing.Size(1024, 768)
            wmpKaraoke.Size = New System.Drawing.Size(1024, 768)
            wmpMovie.Size = New System.Drawing.Size(1024, 768)
            TblMovie.Size = New System.Drawing.Size(1024, 768)
            FlashStandby.Width = 1024
            FlashStandby.Height = 768
        Else
            Me.Size = New System.Drawing.Size(1280, 720)
            pnlMainMovie.Size = New System.Drawing.Size(1280, 720)
            pnlStandby.Size = New System.Drawing.Size(1280, 720)
            pnlMoviePlayer.Size = New System.Drawing.Size(1280, 720)
            pnlMovieVideo.Size = New System.Drawing.Size(1280, 720)
            wmpKaraoke.Size = New System.Drawing.Size(1280, 720)
            wmpMovie.Size = New System.Drawing.Size(1280, 720)
            TblMovie.Size = New System.Drawing.Size(1280, 720)
            FlashStandby.Width = 1280
            FlashStandby.Height = 720
        End If

        ' KeyPreview lets the form see key presses before the focused child control does.
        Me.CenterToScreen()
        Me.KeyPreview = True

        pnlStandby.Visible = True
        pnlMoviePlayer.Visible = False
        pnlMovieVideo.Visible = False

        FlashStandby.AllowFullScreen = True
        FlashStandby.Movie = BgPromo
        FlashStandby.Play()

        ' The access object must exist before any pitch text change, because
        ' txtPitchDisplay_TextChanged writes its Pitch value.
        Me.acc = New Chronotron.CChronotronAccess()
        ' Key and tempo start at "1"; the pitch handler maps key "1" to slider value 100 and pitch
        ' text "1.1".
        FLoading.txtkey.Text = "1"
        FLoading.txttempo.Text = "1"
        ' Starting the poll here lets the first song begin as soon as the player reports a stopped
        ' or undefined state.
        NextSongTimer.Start()

    End Sub

    ''' <summary>
    ''' Chooses the audio track for the new media, then starts either score timing or the next-song
    ''' poll; any exception skips the rest of the Try block, but the display settings after it still
    ''' run.
    ''' </summary>
    Private Sub wmpKaraoke_MediaChange(sender As Object, e As AxWMPLib._WMPOCXEvents_MediaChangeEvent) Handles wmpKaraoke.MediaChange

        Dim ext As String
        ' Takes the last three characters of the song path as its extension, so "song.mp4" gives
        ' "mp4".
        ext = Strings.Right(FLoading.txtPathLagu1.Text, 3)
        FLoading.lbl_ext.Text = ext
        Try
            With wmpKaraoke

                ' Track selection, score reset and timers are skipped entirely while the movie
                ' list is the active panel.
                If PlayerBody.txtPnlSongPlay.Text <> "movielist" Then

                    ' The label text is compared to a number, so it is converted at run time; text
                    ' that is not a number raises an error and the Catch leaves the rest of the
                    ' block undone.
                    If (FLoading.lbl_vocal.Text = 1) Then
                        PlayerBody.txt_check.Text = "vocalnyaoff"
                        If vocalstate = 2 Then
                            wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 2
                        ElseIf vocalstate = 3 Then
                            wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 3
                        End If

                    ElseIf (FLoading.lbl_vocal.Text = 2) Then
                        ' With lbl_vocal at 2, "vocalnyaoff" keeps the vocalstate track, while
                        ' "vocalnyaon" swaps to the other one; for example vocalstate 2 plays
                        ' track 3.
                        If PlayerBody.txt_check.Text = "vocalnyaoff" Then
                            If vocalstate = 2 Then
                                wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 2
                            ElseIf vocalstate = 3 Then
                                wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 3
                            End If
                        ElseIf PlayerBody.txt_check.Text = "vocalnyaon" Then
                            If vocalstate = 2 Then
                                wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 3
                            ElseIf vocalstate = 3 Then
                                wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 2
                            End If
                        End If
                    End If

                    ' A one-shot override applied after the vocal rules, so it wins over them;
                    ' "ST", "L" and "R" select tracks 1, 2 and 3.
                    Select Case FLoading.txt_vocal.Text
                        Case "ST"
                            wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 1
                        Case "L"
                            wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 2
                        Case "R"
                            wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 3
                    End Select
                    ' Cleared at once so the override applies only to this media change.
                    FLoading.txt_vocal.Text = ""
                    If PlayerBody.txtRndScore.Text <> "" Then
                        PlayerBody.txtRndScore.Clear()
                    End If
                    ' Set on each media change outside the movie list, before the timer choice
                    ' below.
                    PlayerBody.CheckVocalOff = True
                    ' TimerDuration checks the remaining time every two seconds, which is fine
                    ' enough to catch the last three seconds of a song.
                    If scorestatus = True Then
                        TimerDuration.Interval = 2000
                        TimerDuration.Start()
                    ElseIf scorestatus = False Then
                        NextSongTimer.Start()
                    End If
                End If
                ' Only the value "1" triggers the blackbox call; any other text leaves it alone.
                If FLoading.txtBlackbox.Text = "1" Then
                    FLoading.blackbox_nyala()
                End If
            End With
        Catch ex As Exception
        End Try
        wmpKaraoke.stretchToFit = True
        wmpKaraoke.windowlessVideo = True
        wmpKaraoke.enableContextMenu = False
        wmpKaraoke.Width += 2
        wmpKaraoke.Height += 2
    End Sub

    ''' <summary>
    ''' Translates each WMP play state into a name on currentStateLabel, karaokeState and
    ''' PlayerBody.txtPlayerState, then shows the panel that fits it.
    ''' </summary>
    Private Sub wmpKaraoke_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles wmpKaraoke.PlayStateChange
        wmpKaraoke.stretchToFit = True

        wmpKaraoke.windowlessVideo = True

        wmpKaraoke.enableContextMenu = False

        wmpKaraoke.Width += 2
        wmpKaraoke.Height += 2
        Try
            ' A state outside the listed cases only updates the label, leaving karaokeState at its
            ' previous value.
            Select Case e.newState
                Case WMPLib.WMPPlayState.wmppsUndefined
                    Me.currentStateLabel.Text = "Undefined"
                    karaokeState = "Undefined"
                    PlayerBody.txtPlayerState.Text = "Undefined"
                Case WMPLib.WMPPlayState.wmppsStopped
                    Me.currentStateLabel.Text = "Stopped"
                    karaokeState = "Stopped"
                    PlayerBody.txtPlayerState.Text = "Stopped"

                Case WMPLib.WMPPlayState.wmppsPaused
                    Me.currentStateLabel.Text = "Paused"
                    karaokeState = "Paused"
                    PlayerBody.txtPlayerState.Text = "Paused"
                Case WMPLib.WMPPlayState.wmppsPlaying
                    Me.currentStateLabel.Text = "Playing"
                    karaokeState = "Playing"
                    PlayerBody.txtPlayerState.Text = "Playing"
                Case WMPLib.WMPPlayState.wmppsScanForward
                    Me.currentStateLabel.Text = "ScanForward"
                    karaokeState = "ScanForward"
                    PlayerBody.txtPlayerState.Text = "ScanForward"
                Case WMPLib.WMPPlayState.wmppsScanReverse
                    Me.currentStateLabel.Text = "ScanReverse"
                    karaokeState = "ScanReverse"
                    PlayerBody.txtPlayerState.Text = "ScanReverse"
                Case WMPLib.WMPPlayState.wmppsBuffering
                    Me.currentStateLabel.Text = "Buffering"
                    karaokeState = "Buffering"
                    PlayerBody.txtPlayerState.Text = "Buffering"
                Case WMPLib.WMPPlayState.wmppsWaiting
                    Me.currentStateLabel.Text = "Waiting"
                    karaokeState = "Waiting"
                    PlayerBody.txtPlayerState.Text = "Waiting"
                Case WMPLib.WMPPlayState.wmppsMediaEnded
                    Me.currentStateLabel.Text = "MediaEnded"
                    karaokeState = "MediaEnded"
                    PlayerBody.txtPlayerState.Text = "MediaEnded"
                Case WMPLib.WMPPlayState.wmppsTransitioning
                    Me.currentStateLabel.Text = "Transitioning"
                    karaokeState = "Transitioning"
                    PlayerBody.txtPlayerState.Text = "Transitioning"
                Case WMPLib.WMPPlayState.wmppsReady
                    Me.currentStateLabel.Text = "Ready"
                    karaokeState = "Ready"
                    PlayerBody.txtPlayerState.Text = "Ready"
                Case WMPLib.WMPPlayState.wmppsReconnecting
                    Me.currentStateLabel.Text = "Reconnecting"
                    karaokeState = "Reconnecting"
                    PlayerBody.txtPlayerState.Text = "Reconnecting"
                Case WMPLib.WMPPlayState.wmppsLast
                    Me.currentStateLabel.Text = "Last"
                    karaokeState = "Last"
                    PlayerBody.txtPlayerState.Text = "Last"
                Case Else
                    Me.currentStateLabel.Text = "Unknown State: " & e.newState.ToString()

            End Select
            ' These checks read the player's current state rather than the event argument, so a
            ' later state already reached by the player overrides the name set above.
            If wmpKaraoke.playState = WMPLib.WMPPlayState.wmppsMediaEnded Then
                karaokeState = "MediaEnded"
                Me.txtLblNowPlaying.Text = "No Song"
            End If
            If wmpKaraoke.playState = WMPLib.WMPPlayState.wmppsStopped Then
                karaokeState = "Stopped"
                Me.txtLblNowPlaying.Text = "No Song"
            End If
            If wmpKaraoke.playState = WMPLib.WMPPlayState.wmppsPaused Then
                karaokeState = "Paused"
            End If
            ' Stopped returns to the standby promo, marks PlayerBody as not playing and refreshes
            ' the playlist; Playing shows the movie panel instead.
            If karaokeState = "Stopped" Then

                pnlStandby.Visible = True

                pnlMoviePlayer.Visible = False

                pnlMovieVideo.Visible = False
                PlayerBody.txtCheckPlaystate.Text = "false"
                If FLoading.txtBlackbox.Text = "1" Then
                    FLoading.blackbox_mate()
                End If
                FLoading.refresh_playlist()
            ElseIf karaokeState = "Playing" Then

                pnlStandby.Visible = False

                pnlMoviePlayer.Visible = True

                pnlMovieVideo.Visible = False
                PlayerBody.txtCheckPlaystate.Text = "true"
                If FLoading.txtBlackbox.Text = "1" Then
                    FLoading.blackbox_nyala()
                End If

            End If
            ' Restarted on every state change, so the poll resumes even after the score flow left
            ' it idle.
            NextSongTimer.Start()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Clears the now-playing text whenever the state label becomes "Stopped", which also updates
    ''' PlayerBody through txtLblNowPlaying_TextChanged.
    ''' </summary>
    Private Sub currentStateLabel_TextChanged(sender As Object, e As EventArgs) Handles currentStateLabel.TextChanged
        If currentStateLabel.Text = "Stopped" Then
            txtLblNowPlaying.Text = "No Song"
        End If
    End Sub

    ''' <summary>
    ''' Polls the player and asks PlayerBody to play when nothing is playing; the timer is not
    ''' stopped here, so it keeps calling Play until playback starts.
    ''' </summary>
    Private Sub NextSongTimer_Tick(sender As Object, e As EventArgs) Handles NextSongTimer.Tick
        Try
            If wmpKaraoke.playState = WMPLib.WMPPlayState.wmppsStopped Or wmpKaraoke.playState = WMPLib.WMPPlayState.wmppsUndefined Then

                PlayerBody.Play()

            End If
        Catch ex As Exception
        End Try
    End Sub
    'Pitchchanged
    Private Sub trbPitchDisplay_ValueChanged(sender As Object, e As EventArgs) Handles trbPitchDisplay.ValueChanged
        ' The slider value is not read; the pitch always comes from FLoading.txtkey, so a moved
        ' slider snaps back to the key's value, and a key outside -5 to 5 leaves both unchanged.
        Try
            ' Each key step is 100 on the slider and 0.1 in pitch; for example key "-3" gives
            ' value -300 and pitch "0.7".
            If FLoading.txtkey.Text = "5" Then

                trbPitchDisplay.Value = 500

                txtPitchDisplay.Text = "1.5"

            ElseIf FLoading.txtkey.Text = "4" Then

                trbPitchDisplay.Value = 400

                txtPitchDisplay.Text = "1.4"

            ElseIf FLoading.txtkey.Text = "3" Then

                trbPitchDisplay.Value = 300

                txtPitchDisplay.Text = "1.3"

            ElseIf FLoading.txtkey.Text = "2" Then

                trbPitchDisplay.Value = 200

                txtPitchDisplay.Text = "1.2"

            ElseIf FLoading.txtkey.Text = "1" Then

                trbPitchDisplay.Value = 100

                txtPitchDisplay.Text = "1.1"

            ElseIf FLoading.txtkey.Text = "0" Then

                trbPitchDisplay.Value = 0

                txtPitchDisplay.Text = "1.0"

            ElseIf FLoading.txtkey.Text = "-1" Then

                trbPitchDisplay.Value = -100

                txtPitchDisplay.Text = "0.9"

            ElseIf FLoading.txtkey.Text = "-2" Then

                trbPitchDisplay.Value = -200

                txtPitchDisplay.Text = "0.8"

            ElseIf FLoading.txtkey.Text = "-3" Then

                trbPitchDisplay.Value = -300

                txtPitchDisplay.Text = "0.7"

            ElseIf FLoading.txtkey.Text = "-4" Then

                trbPitchDisplay.Value = -400

                txtPitchDisplay.Text = "0.6"

            ElseIf FLoading.txtkey.Text = "-5" Then

                trbPitchDisplay.Value = -500

                txtPitchDisplay.Text = "0.5"

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sends the pitch text to the Chronotron API and maps it back to a step number for PlayerBody;
    ''' for example "0.8" becomes "-2".
    ''' </summary>
    Private Sub txtPitchDisplay_TextChanged(sender As Object, e As EventArgs) Handles txtPitchDisplay.TextChanged
        Try
            ' The text is assigned directly to Pitch, so text that cannot be converted raises an
            ' error and skips the label update.
            acc.API.Pitch = txtPitchDisplay.Text

            If txtPitchDisplay.Text = "1.5" Then
                PlayerBody.lblNoPitch.Text = "5"
            ElseIf txtPitchDisplay.Text = "1.4" Then
                PlayerBody.lblNoPitch.Text = "4"
            ElseIf txtPitchDisplay.Text = "1.3" Then
                PlayerBody.lblNoPitch.Text = "3"
            ElseIf txtPitchDisplay.Text = "1.2" Then
                PlayerBody.lblNoPitch.Text = "2"
            ElseIf txtPitchDisplay.Text = "1.1" Then
                PlayerBody.lblNoPitch.Text = "1"
            ElseIf txtPitchDisplay.Text = "1.0" Then
                PlayerBody.lblNoPitch.Text = "0"
            ElseIf txtPitchDisplay.Text = "0.9" Then
                PlayerBody.lblNoPitch.Text = "-1"
            ElseIf txtPitchDisplay.Text = "0.8" Then
                PlayerBody.lblNoPitch.Text = "-2"
            ElseIf txtPitchDisplay.Text = "0.7" Then
                PlayerBody.lblNoPitch.Text = "-3"
            ElseIf txtPitchDisplay.Text = "0.6" Then
                PlayerBody.lblNoPitch.Text = "-4"
            ElseIf txtPitchDisplay.Text = "0.5" Then
                PlayerBody.lblNoPitch.Text = "-5"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the now-playing text onto PlayerBody each time it changes.
    ''' </summary>
    Private Sub txtLblNowPlaying_TextChanged(sender As Object, e As EventArgs) Handles txtLblNowPlaying.TextChanged
        PlayerBody.lblNowPlaying.Text = txtLblNowPlaying.Text
    End Sub


    ''' <summary>
    ''' Mirrors the next-song text onto PlayerBody in the same way.
    ''' </summary>
    Private Sub txtLblNextSongs_TextChanged(sender As Object, e As EventArgs) Handles txtLblNextSongs.TextChanged
        PlayerBody.lblNextSong.Text = txtLblNextSongs.Text
    End Sub

    ''' <summary>
    ''' Near the end of a song, shows a random score form once and starts TimerNilai to remove it;
    ''' when scoring is off it only restarts the next-song poll.
    ''' </summary>
    Private Sub TimerDuration_Tick(sender As Object, e As EventArgs) Handles TimerDuration.Tick
        Try
            Dim rndScore As Integer
            Dim durationint As Integer
            Dim duration As Double
            ' The duration is stored as an Integer, so it is rounded before subtraction; 215.6
            ' seconds becomes 216.
            durationint = wmpKaraoke.currentMedia.duration
            ' Remaining whole seconds; with duration 216 and position 213.4 this gives Floor(2.6)
            ' = 2, which is inside the scoring window.
            duration = Math.Floor(durationint - wmpKaraoke.Ctlcontrols.currentPosition)
            Dim random As New Random

            ' Scoring also needs a song rather than the movie list, and a room state other than
            ' "tutup".
            If scorestatus = True And PlayerBody.txtPnlSongPlay.Text <> "movielist" And FLoading.txtRoomCondisi.Text <> "tutup" Then

                PlayerBody.txtDuration.Text = duration.ToString
                ' Fires for 1 to 3 remaining seconds; lbl_score must be "0", and it is set to 1
                ' below so later ticks do not score the same song again.
                If PlayerBody.txtDuration.Text <= 3 And PlayerBody.txtDuration.Text <> 0 And FLoading.lbl_score.Text = "0" Then


                    ' The upper bound of Next is exclusive, so scores run from 70 to 98.
                    rndScore = random.Next(70, 99)

                    PlayerBody.txtRndScore.Text = rndScore.ToString
                    PlayerBody.Visible = False
                    ' These are string comparisons, which order two-digit scores the same way as
                    ' numbers, so each score falls into exactly one band.
                    If PlayerBody.txtRndScore.Text >= "70" And PlayerBody.txtRndScore.Text <= "79" Then

                        ' The form is shown only when form(F70) returns False, and it is kept on
                        ' top of other windows.
                        If form(F70) Then

                        Else

                            F70.Show()
                            F70.TopMost = True

                        End If
                    End If
                    If PlayerBody.txtRndScore.Text >= "80" And PlayerBody.txtRndScore.Text <= "89" Then

                        If form(F80) Then

                        Else

                            F80.Show()
                            F80.TopMost = True

                        End If
                    End If
                    If PlayerBody.txtRndScore.Text >= "90" And PlayerBody.txtRndScore.Text <= "99" Then

                        If form(F90) Then

                        Else
                            F90.Show()
                            F90.TopMost = True
                        End If
                    End If
                    ' TimerNilai ends the score display; its interval decides how long the score
                    ' form stays up.
                    TimerNilai.Start()
                    FLoading.lbl_score.Text = 1
                End If
            ElseIf scorestatus = False Then
                ' Keeps the next-song poll running when scoring has been turned off during the
                ' song.
                NextSongTimer.Start()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stops itself first so the score display is removed only once per score.
    ''' </summary>
    Private Sub TimerNilai_Tick(sender As Object, e As EventArgs) Handles TimerNilai.Tick
        Try
            TimerNilai.Stop()
            ' Only the first band for which form returns True is closed and disposed.
            If form(F70) Then
                F70.Close()
                F70.Dispose()
            ElseIf form(F80) Then
                F80.Close()
                F80.Dispose()
            ElseIf form(F90) Then
                F90.Close()
                F90.Dispose()
            End If
            ' Resetting the flag lets the next song be scored, and PlayerBody is shown again after
            ' being hidden for the score.
            FLoading.lbl_score.Text = 0
            PlayerBody.Visible = True
            ' Restarts the poll so the next song starts once playback is stopped.
            NextSongTimer.Start()
        Catch ex As Exception

        End Try

    End Sub

End Class
