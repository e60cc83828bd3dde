' Drives the second-screen video window of a karaoke player: it plays media in a Windows Media
' Player control and shows a Flash standby movie whenever playback stops. It mirrors the player
' state, the now-playing text and the pitch setting into PlayerDouble, formDisplay and
' FThirdScreen. MediaChange picks the audio track for the new song and then arms either
' TimerDuration2 or NextSongTimer2, depending on scorestatus. TimerDuration2 shows a random score
' form near the end of a song and starts TimerNilai2, which closes that form and starts
' NextSongTimer2. NextSongTimer2 calls PlayerDouble.Play whenever the player is stopped, so
' control keeps cycling from one song to the next.
Imports System.Management
Imports WMPLib

Public Class formVideoPlayer
    Dim k_player2 As New PlayerClass2
    ''' <summary>
    ''' Flash movie loaded into AxShockwaveFlash1 by Load and shown on pnlStandby while no video is
    ''' playing.
    ''' </summary>
    Dim BgStandby2 As String = Application.StartupPath & "\source\promo\promo.swf"
    Private Declare Function Inp Lib "inpout32.dll" Alias "Inp32" (ByVal PortAddress As Integer) As Integer
    Private Declare Sub Out Lib "inpout32.dll" Alias "Out32" (ByVal PortAddress As Integer, ByVal Value As Integer)
    Dim karaokeState As String
    ''' <summary>
    ''' Audio track index used for the vocal choice in MediaChange, which reads it only as 2 or 3
    ''' and swaps the two when PlayerDouble.txt_check is "vocalnyaon".
    ''' </summary>
    Public vocalstate As Integer
    Public vocalstateOff As Integer
    Dim numberofmonitors As Integer = Screen.AllScreens.Length
    ''' <summary>
    ''' When True, MediaChange arms TimerDuration2 for the end-of-song score; when False, it goes
    ''' straight to NextSongTimer2.
    ''' </summary>
    Public scorestatus As Boolean
    Public Property currentAudioLanguageIndex As Integer

    Public Property AudioLanguageCount As Integer

    ''' <summary>
    ''' F16, or Ctrl or Alt with a letter A to Z, moves focus to PlayerDouble's search box, so
    ''' typing on the video window feeds the search.
    ''' </summary>
    Private Sub formVideoPlayer_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F16
                PlayerDouble.txtSearchSong.Focus()
        End Select
        If e.Control And e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Then
            PlayerDouble.txtSearchSong.Focus()
        End If
        If e.Alt And e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Then
            PlayerDouble.txtSearchSong.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each listed letter, digit and Backspace gives focus to PlayerDouble's search box. Any other
    ''' character leaves focus where it is.
    ''' </summary>
    Private Sub formVideoPlayer_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case "A"
                PlayerDouble.txtSearchSong.Focus()
            Case "B"
                PlayerDouble.txtSearchSong.Focus()
            Case "C"
                PlayerDouble.txtSearchSong.Focus()
            Case "D"
                PlayerDouble.txtSearchSong.Focus()
            Case "E"
                PlayerDouble.txtSearchSong.Focus()
            Case "F"
                PlayerDouble.txtSearchSong.Focus()
            Case "G"
                PlayerDouble.txtSearchSong.Focus()
            Case "H"
                PlayerDouble.txtSearchSong.Focus()
            Case "I"
                PlayerDouble.txtSearchSong.Focus()
            Case "J"
                PlayerDouble.txtSearchSong.Focus()
            Case "K"
                PlayerDouble.txtSearchSong.Focus()
            Case "L"
                PlayerDouble.txtSearchSong.Focus()
            Case "M"
                PlayerDouble.txtSearchSong.Focus()
            Case "N"
                PlayerDouble.txtSearchSong.Focus()
            Case "O"
                PlayerDouble.txtSearchSong.Focus()
            Case "P"
                PlayerDouble.txtSearchSong.Focus()
            Case "Q"
                PlayerDouble.txtSearchSong.Focus()
            Case "R"
                PlayerDouble.txtSearchSong.Focus()
            Case "S"
                PlayerDouble.txtSearchSong.Focus()
            Case "T"
                PlayerDouble.txtSearchSong.Focus()
            Case "U"
                PlayerDouble.txtSearchSong.Focus()
            Case "V"
                PlayerDouble.txtSearchSong.Focus()
            Case "W"
                PlayerDouble.txtSearchSong.Focus()
            Case "X"
                PlayerDouble.txtSearchSong.Focus()
            Case "Y"
                PlayerDouble.txtSearchSong.Focus()
            Case "Z"
                PlayerDouble.txtSearchSong.Focus()
            Case ControlChars.Back
                PlayerDouble.txtSearchSong.Focus()
            Case "1"
                PlayerDouble.txtSearchSong.Focus()
            Case "2"
                PlayerDouble.txtSearchSong.Focus()
            Case "3"
                PlayerDouble.txtSearchSong.Focus()
            Case "4"
                PlayerDouble.txtSearchSong.Focus()
            Case "5"
                PlayerDouble.txtSearchSong.Focus()
            Case "6"
                PlayerDouble.txtSearchSong.Focus()
            Case "7"
                PlayerDouble.txtSearchSong.Focus()
            Case "8"
                PlayerDouble.txtSearchSong.Focus()
            Case "9"
                PlayerDouble.txtSearchSong.Focus()
            Case "0"
                PlayerDouble.txtSearchSong.Focus()
        End Select
    End Sub
    Dim Port1 As Integer
    Public Declare Sub Chronotron Lib "chronotron.dll" ()

    ''' <summary>
    ''' Sizes the form, both panels and both ActiveX players to 1024x768 when FLoading reports
    ''' "4:3", and to 1280x720 otherwise, then centers the window.
    ''' </summary>
    Private Sub formVideoPlayer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New Size(1024, 768)
            AxShockwaveFlash1.Width = 1024
            AxShockwaveFlash1.Height = 768

            pnlStandby.Size = New Size(1024, 768)
            pnlVideoPlayer.Size = New Size(1024, 768)
            AxWMPvideo.Size = New Size(1024, 768)
        Else
            Me.Size = New Size(1280, 720)
            AxShockwaveFlash1.Width = 1280
            AxShockwaveFlash1.Height = 720

            pnlStandby.Size = New Size(1280, 720)
            pnlVideoPlayer.Size = New Size(1280, 720)
            AxWMPvideo.Size = New Size(1280, 720)
        End If

        Me.CenterToScreen()

        ' Starts in standby; PlayStateChange swaps the panels once playback actually begins.
        pnlStandby.Visible = True
        pnlVideoPlayer.Visible = False

        AxWMPvideo.uiMode = "none"

        AxShockwaveFlash1.Movie = BgStandby2
        AxShockwaveFlash1.AllowFullScreen = True
        AxShockwaveFlash1.Play()
        ' acc must exist before txtPitchDisplay2 changes, because its TextChanged handler writes
        ' acc.API.Pitch.
        acc = New Chronotron.CChronotronAccess
        ' Key and tempo fields are reset to "1" on every load of this form.
        FLoading.txtkey.Text = "1"
        FLoading.txttempo.Text = "1"
        ' With the player still stopped, the first NextSongTimer2 tick asks PlayerDouble to play
        ' the next song.
        NextSongTimer2.Start()
        PlayerDouble.Activate()
    End Sub
    Public acc As Chronotron.CChronotronAccess
    ''' <summary>
    ''' Runs on each new media item. It chooses the audio track, clears the previous random score,
    ''' arms the next timer and reapplies the video display settings.
    ''' </summary>
    Private Sub AxWMPvideo_MediaChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_MediaChangeEvent) Handles AxWMPvideo.MediaChange
        Dim VocalStateCtrl As String
        VocalStateCtrl = Strings.Right(FLoading.txtPathLagu1.Text, 3)


        PlayerDouble.AxShockwaveFlash1.SetVariable("txt_key.text", "0")
        Try
            With AxWMPvideo
                AxWMPvideo.settings.balance = 0
                AxWMPvideo.Ctlenabled = True
                ' lbl_vocal "1" forces txt_check to "vocalnyaoff" and selects track vocalstate.
                ' Under "2", the track follows txt_check: "vocalnyaoff" keeps vocalstate, and
                ' "vocalnyaon" takes the other of 2 and 3. Example: with vocalstate 2, lbl_vocal 2
                ' and "vocalnyaon", track 3 is chosen.
                If FLoading.lbl_vocal.Text = 1 Then
                    PlayerDouble.txt_check.Text = "vocalnyaoff"
                    If vocalstate = 2 Then
                        AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 2

                    ElseIf vocalstate = 3 Then
                        AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 3
                    End If


                ElseIf FLoading.lbl_vocal.Text = 2 Then

                    If PlayerDouble.txt_check.Text = "vocalnyaoff" Then
                        If vocalstate = 2 Then
                            AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 2

                        ElseIf vocalstate = 3 Then
                            AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 3
                        End If
                    ElseIf PlayerDouble.txt_check.Text = "vocalnyaon" Then
                        If vocalstate = 2 Then
                            AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 3

                        ElseIf vocalstate = 3 Then
                            AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 2
                        End If

                    End If

                End If
                ' A pending txt_vocal code overrides the choice above: "ST" selects 1, "L" selects
                ' 2 and "R" selects 3. Example: vocalstate 2 with "vocalnyaon" gives 3, but "L"
                ' makes the final track 2.
                Select Case FLoading.txt_vocal.Text
                    Case "ST"
                        AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 1
                    Case "L"
                        AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 2
                    Case "R"
                        AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 3
                    Case Else
                        Exit Select
                End Select
                ' Cleared so the override applies to this one media change only.
                FLoading.txt_vocal.Text = ""
                If Not PlayerDouble.txtRndScore2.Text = "" Then
                    PlayerDouble.txtRndScore2.Clear()
                End If

                ' TimerDuration2 then checks the remaining time every 2000 ms until the score is
                ' shown.
                If scorestatus = True Then
                    TimerDuration2.Interval = 2000
                    TimerDuration2.Start()
                ElseIf scorestatus = False Then

                    NextSongTimer2.Start()
                End If
                If FLoading.txtBlackbox.Text = "1" Then
                    FLoading.blackbox_nyala()
                End If
            End With

        Catch
        End Try

        ' These lines run even when the block above throws, because the empty Catch lets execution
        ' continue. The size grows by 2 pixels on every media change, so the growth adds up over a
        ' session.
        AxWMPvideo.stretchToFit = True
        AxWMPvideo.windowlessVideo = True
        AxWMPvideo.enableContextMenu = False
        AxWMPvideo.Width += 2
        AxWMPvideo.Height += 2
    End Sub
    ''' <summary>
    ''' Copies the new play state as text into currentStateLabel2, karaokeState and
    ''' PlayerDouble.txtPlayerState2. Only Stopped and Playing switch panels, and NextSongTimer2 is
    ''' restarted on every state change.
    ''' </summary>
    Private Sub AxWMPvideo_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWMPvideo.PlayStateChange

        AxWMPvideo.stretchToFit = True
        AxWMPvideo.windowlessVideo = True
        AxWMPvideo.enableContextMenu = False
        ' As in MediaChange, each play-state event adds another 2 pixels to the control's width
        ' and height.
        AxWMPvideo.Width += 2
        AxWMPvideo.Height += 2
        Try
            Select Case e.newState
                Case WMPPlayState.wmppsUndefined
                    Me.currentStateLabel2.Text = "Undefined"
                    karaokeState = "Undefined"
                    PlayerDouble.txtPlayerState2.Text = "Undefined"
                Case WMPPlayState.wmppsStopped
                    Me.currentStateLabel2.Text = "Stopped"
                    karaokeState = "Stopped"
                    PlayerDouble.txtPlayerState2.Text = "Stopped"
                Case WMPPlayState.wmppsPaused
                    Me.currentStateLabel2.Text = "Paused"
                    karaokeState = "Paused"
                    PlayerDouble.txtPlayerState2.Text = "Paused"
                Case WMPPlayState.wmppsPlaying
                    Me.currentStateLabel2.Text = "Playing"
                    karaokeState = "Playing"
                    PlayerDouble.txtPlayerState2.Text = "Playing"
                Case WMPPlayState.wmppsScanForward
                    Me.currentStateLabel2.Text = "ScanForward"
                    karaokeState = "ScanForward"
                    PlayerDouble.txtPlayerState2.Text = "ScanForward"
                Case WMPPlayState.wmppsScanReverse
                    Me.currentStateLabel2.Text = "ScanReverse"
                    karaokeState = "ScanReverse"
                    PlayerDouble.txtPlayerState2.Text = "ScanReverse"
                Case WMPPlayState.wmppsBuffering
                    Me.currentStateLabel2.Text = "Buffering"
                    karaokeState = "Buffering"
                    PlayerDouble.txtPlayerState2.Text = "Buffering"
                Case WMPPlayState.wmppsWaiting
                    Me.currentStateLabel2.Text = "Waiting"
                    karaokeState = "Waiting"
                    PlayerDouble.txtPlayerState2.Text = "Waiting"
                Case WMPPlayState.wmppsMediaEnded
                    Me.currentStateLabel2.Text = "MediaEnded"
                    karaokeState = "MediaEnded"
                    PlayerDouble.txtPlayerState2.Text = "MediaEnded"
                Case WMPPlayState.wmppsTransitioning
                    Me.currentStateLabel2.Text = "Transitioning"
                    karaokeState = "Transitioning"
                    PlayerDouble.txtPlayerState2.Text = "Transitioning"
                Case WMPPlayState.wmppsReady
                    Me.currentStateLabel2.Text = "Ready"
                    karaokeState = "Ready"
                    PlayerDouble.txtPlayerState2.Text = "Ready"
                Case WMPPlayState.wmppsReconnecting
                    Me.currentStateLabel2.Text = "Reconnecting"
                    karaokeState = "Reconnecting"
                    PlayerDouble.txtPlayerState2.Text = "Reconnecting"
                Case WMPPlayState.wmppsLast
                    Me.currentStateLabel2.Text = "Last"
                    karaokeState = "Last"
                    PlayerDouble.txtPlayerState2.Text = "Last"
                ' Unlisted states update only the label; karaokeState keeps its previous value.
                Case Else
                    Me.currentStateLabel2.Text = "Unknown State: " & e.newState.ToString()
            End Select

            ' Rechecks the player's live state rather than e.newState. Setting "No Song" fires
            ' txtLblNowPlaying2_TextChanged, which pushes the text to formDisplay and the Flash
            ' movies.
            If AxWMPvideo.playState = WMPPlayState.wmppsMediaEnded Then
                karaokeState = "MediaEnded"
                Me.txtLblNowPlaying2.Text = "No Song"
            End If
            If AxWMPvideo.playState = WMPPlayState.wmppsStopped Then
                karaokeState = "Stopped"
                Me.txtLblNowPlaying2.Text = "No Song"
            End If
            If AxWMPvideo.playState = WMPPlayState.wmppsPaused Then
                karaokeState = "Paused"
            End If
            ' MediaEnded and Paused leave the panels unchanged; only "Stopped" brings back the
            ' standby movie and only "Playing" brings back the video panel.
            If karaokeState = "Stopped" Then
                pnlStandby.Visible = True
                pnlVideoPlayer.Visible = False
                PlayerDouble.txtCheckPlaystate2.Text = "false"
                If FLoading.txtBlackbox.Text = "1" Then
                    FLoading.blackbox_mate()
                End If

            ElseIf karaokeState = "Playing" Then
                pnlStandby.Visible = False
                pnlVideoPlayer.Visible = True
                PlayerDouble.txtCheckPlaystate2.Text = "true"
                If FLoading.txtBlackbox.Text = "1" Then
                    FLoading.blackbox_nyala()
                End If

            End If

            NextSongTimer2.Start()

        Catch

        End Try


    End Sub

    Private Sub currentStateLabel2_TextChanged(sender As System.Object, e As System.EventArgs) Handles currentStateLabel2.TextChanged

    End Sub

    ''' <summary>
    ''' While the player is stopped, every tick calls PlayerDouble.Play. This handler never stops
    ''' the timer, so it keeps retrying for as long as the player stays stopped.
    ''' </summary>
    Private Sub NextSongTimer2_Tick(sender As System.Object, e As System.EventArgs) Handles NextSongTimer2.Tick
        Try
            If AxWMPvideo.playState = WMPPlayState.wmppsStopped Then
                PlayerDouble.Play()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Maps the slider's steps of 100 onto ratios 0.5 to 1.5, which is 1 + Value/1000; for example
    ''' 300 becomes "1.3". Values between the steps leave the text unchanged.
    ''' </summary>
    Private Sub trbPitchDisplay2_ValueChanged(sender As Object, e As EventArgs) Handles trbPitchDisplay2.ValueChanged
        Try
            If trbPitchDisplay2.Value = 500 Then
                Me.txtPitchDisplay2.Text = "1.5"
            ElseIf trbPitchDisplay2.Value = 400 Then
                Me.txtPitchDisplay2.Text = "1.4"
            ElseIf trbPitchDisplay2.Value = 300 Then
                Me.txtPitchDisplay2.Text = "1.3"
            ElseIf trbPitchDisplay2.Value = 200 Then
                Me.txtPitchDisplay2.Text = "1.2"
            ElseIf trbPitchDisplay2.Value = 100 Then
                Me.txtPitchDisplay2.Text = "1.1"
            ElseIf trbPitchDisplay2.Value = 0 Then
                Me.txtPitchDisplay2.Text = "1.0"
            ElseIf trbPitchDisplay2.Value = -100 Then
                Me.txtPitchDisplay2.Text = "0.9"
            ElseIf trbPitchDisplay2.Value = -200 Then
                Me.txtPitchDisplay2.Text = "0.8"
            ElseIf trbPitchDisplay2.Value = -300 Then
                Me.txtPitchDisplay2.Text = "0.7"
            ElseIf trbPitchDisplay2.Value = -400 Then
                Me.txtPitchDisplay2.Text = "0.6"
            ElseIf trbPitchDisplay2.Value = -500 Then
                Me.txtPitchDisplay2.Text = "0.5"

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Applies the ratio text to the pitch engine and shows it in PlayerDouble as a step count from
    ''' -5 to 5.
    ''' </summary>
    Private Sub txtPitchDisplay2_TextChanged(sender As Object, e As EventArgs) Handles txtPitchDisplay2.TextChanged
        Try


            ' If acc has not been created yet, this throws and the Catch skips the lblNoPitch
            ' update as well.
            acc.API.Pitch = CSng(Me.txtPitchDisplay2.Text)

            If Me.txtPitchDisplay2.Text = "1.5" Then
                PlayerDouble.lblNoPitch.Text = "5"
            ElseIf Me.txtPitchDisplay2.Text = "1.4" Then
                PlayerDouble.lblNoPitch.Text = "4"
            ElseIf Me.txtPitchDisplay2.Text = "1.3" Then
                PlayerDouble.lblNoPitch.Text = "3"
            ElseIf Me.txtPitchDisplay2.Text = "1.2" Then
                PlayerDouble.lblNoPitch.Text = "2"
            ElseIf Me.txtPitchDisplay2.Text = "1.1" Then
                PlayerDouble.lblNoPitch.Text = "1"
            ElseIf Me.txtPitchDisplay2.Text = "1.0" Then
                PlayerDouble.lblNoPitch.Text = "0"
            ElseIf Me.txtPitchDisplay2.Text = "0.9" Then
                PlayerDouble.lblNoPitch.Text = "-1"
            ElseIf Me.txtPitchDisplay2.Text = "0.8" Then
                PlayerDouble.lblNoPitch.Text = "-2"
            ElseIf Me.txtPitchDisplay2.Text = "0.7" Then
                PlayerDouble.lblNoPitch.Text = "-3"
            ElseIf Me.txtPitchDisplay2.Text = "0.6" Then
                PlayerDouble.lblNoPitch.Text = "-4"
            ElseIf Me.txtPitchDisplay2.Text = "0.5" Then
                PlayerDouble.lblNoPitch.Text = "-5"
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Keeps formDisplay, this window's Flash movie and, when txtScreen is 3, the third screen's
    ''' Flash movie showing the same now-playing text.
    ''' </summary>
    Private Sub txtLblNowPlaying2_TextChanged(sender As Object, e As EventArgs) Handles txtLblNowPlaying2.TextChanged
        formDisplay.lblNowPlaying2.Text = Me.txtLblNowPlaying2.Text

        AxShockwaveFlash1.SetVariable("txt_play.text", Me.txtLblNowPlaying2.Text)
        If FLoading.txtScreen.Text = 3 Then
            FThirdScreen.AxShockwaveFlash1.SetVariable("txt_play.text", Me.txtLblNowPlaying2.Text)
        End If

    End Sub
    ''' <summary>
    ''' Does the same for the next-song text, using the Flash variable txt_next.text.
    ''' </summary>
    Private Sub txtLblNextSongs2_TextChanged(sender As Object, e As EventArgs) Handles txtLblNextSongs2.TextChanged
        formDisplay.lblNextSong2.Text = Me.txtLblNextSongs2.Text
        AxShockwaveFlash1.SetVariable("txt_next.text", Me.txtLblNextSongs2.Text)
        If FLoading.txtScreen.Text = 3 Then
            FThirdScreen.AxShockwaveFlash1.SetVariable("txt_next.text", Me.txtLblNextSongs2.Text)
        End If
    End Sub
    ''' <summary>
    ''' Each tick computes the whole seconds left in the song. When 1 to 3 seconds remain and no
    ''' score is showing, it picks a random score of 70 to 98 and opens the matching F70, F80 or F90
    ''' form.
    ''' </summary>
    Private Sub TimerDuration2_Tick(sender As System.Object, e As System.EventArgs) Handles TimerDuration2.Tick
        Dim rnd As Integer

        Try
            ' Assigning the Double duration to an Integer rounds it; for example, 240.7 seconds
            ' becomes 241.
            Dim duration2 As Integer = AxWMPvideo.currentMedia.duration

            Dim Sisa2 As Double = Math.Floor(duration2 - AxWMPvideo.Ctlcontrols.currentPosition)
            Dim o As New Random

            ' No score is shown for the "movielist" panel or while txtRoomCondisi is "tutup".
            If scorestatus = True And Not PlayerDouble.txtPnlSongPlay.Text = "movielist" And Not FLoading.txtRoomCondisi.Text = "tutup" Then

                PlayerDouble.txtDuration2.Text = Sisa2.ToString
                ' The text is converted back to a number here. Example: duration 241 with position
                ' 238.4 gives Floor(2.6) = 2, which passes; 0 is excluded. lbl_score "0" arms a
                ' single score, and it is set to 1 below until TimerNilai2 resets it.
                If PlayerDouble.txtDuration2.Text <= 3 And Not PlayerDouble.txtDuration2.Text = 0 And FLoading.lbl_score.Text = "0" Then
                    ' Random.Next excludes its upper bound, so rnd is always two digits from 70 to
                    ' 98. That lets the string range tests below work; for example, "85" falls
                    ' between "80" and "89" and selects F80.
                    rnd = o.Next(70, 99)
                    PlayerDouble.txtRndScore2.Text = rnd.ToString

                    If PlayerDouble.txtRndScore2.Text >= "70" And PlayerDouble.txtRndScore2.Text <= "79" Then

                        ' Indexes Screen.AllScreens(1), so it needs at least two screens. With one
                        ' screen it throws, the Catch swallows it, and lbl_score stays "0".
                        If Not form(F70) Then
                            FlashTransparent.CreateControl()
                            FlashTransparent.Show()
                            FlashTransparent.Bounds = Screen.AllScreens(1).Bounds

                            F70.CreateControl()

                            Dim allScreens As Screen() = Screen.AllScreens
                            If FLoading.txtScreen.Text = "2" Then
                                F70.Show()
                                ' Centers the form on the second screen, taken to sit to the right
                                ' of the first. Example: a 1366-wide first screen, a 1280x720
                                ' second working area and a 400x300 form give Left 1366+640-200 =
                                ' 1806 and Top 360-150 = 210.
                                F70.Left = allScreens(0).Bounds.Width + allScreens(1).WorkingArea.Width / 2 - (F70.Width / 2)
                                F70.Top = (allScreens(1).WorkingArea.Height / 2) - (F70.Height / 2)
                                F70.TopMost = True
                            Else
                                F70.Show()
                                ' With any other txtScreen value, the form fills the second
                                ' screen's bounds.
                                F70.Bounds = Screen.AllScreens(1).Bounds
                                F70.TopMost = True
                            End If
                        End If
                    End If
                    If PlayerDouble.txtRndScore2.Text >= "80" And PlayerDouble.txtRndScore2.Text <= "89" Then

                        If Not form(F80) Then
                            FlashTransparent.CreateControl()
                            FlashTransparent.Show()
                            FlashTransparent.Bounds = Screen.AllScreens(1).Bounds

                            F80.CreateControl()

                            Dim allScreens As Screen() = Screen.AllScreens
                            If FLoading.txtScreen.Text = "2" Then
                                F80.Show()
                                F80.Left = allScreens(0).Bounds.Width + allScreens(1).WorkingArea.Width / 2 - (F80.Width / 2)
                                F80.Top = (allScreens(1).WorkingArea.Height / 2) - (F80.Height / 2)
                                F80.TopMost = True
                            Else
                                F80.Show()
                                F80.Bounds = Screen.AllScreens(1).Bounds
                                F80.TopMost = True
                            End If
                        End If
                    End If
                    If PlayerDouble.txtRndScore2.Text >= "90" And PlayerDouble.txtRndScore2.Text <= "99" Then

                        If Not form(F90) Then
                            FlashTransparent.CreateControl()
                            FlashTransparent.Show()
                            FlashTransparent.Bounds = Screen.AllScreens(1).Bounds

                            F90.CreateControl()
                            Dim allScreens As Screen() = Screen.AllScreens

                            If FLoading.txtScreen.Text = "2" Then
                                F90.Show()
                                F90.Left = allScreens(0).Bounds.Width + allScreens(1).WorkingArea.Width / 2 - (F90.Width / 2)
                                F90.Top = (allScreens(1).WorkingArea.Height / 2) - (F90.Height / 2)
                                F90.TopMost = True
                            Else
                                F90.Show()
                                F90.Bounds = Screen.AllScreens(1).Bounds
                                F90.TopMost = True
                            End If
                        End If
                    End If
                    ' TimerNilai2 closes the score form on its own tick. Setting lbl_score to 1
                    ' blocks further scores on later TimerDuration2 ticks until then.
                    TimerNilai2.Start()
                    FLoading.lbl_score.Text = 1
                    Exit Sub
                End If
            ElseIf scorestatus = False Then

                NextSongTimer2.Start()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Stops itself first so it runs once per score. It then closes and disposes the first of F70,
    ''' F80 and F90 for which form(...) is True, re-arms lbl_score to 0 and restarts NextSongTimer2.
    ''' </summary>
    Private Sub TimerNilai2_Tick(sender As System.Object, e As System.EventArgs) Handles TimerNilai2.Tick
        Try
            TimerNilai2.Stop()
            If form(F70) = True Then
                F70.Close()
                F70.Dispose()
            ElseIf form(F80) = True Then
                F80.Close()
                F80.Dispose()
            ElseIf form(F90) = True Then
                F90.Close()
                F90.Dispose()
            End If

            FLoading.lbl_score.Text = 0
            NextSongTimer2.Start()

        Catch ex As Exception

        End Try
    End Sub

End Class
