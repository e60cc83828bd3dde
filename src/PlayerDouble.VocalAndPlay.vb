' Handles the actions of the second player screen: raising or lowering the microphone, switching
' the vocal audio track, opening popups on the second monitor and starting or queueing songs.
' FLoading text boxes act as shared mode flags. txtcat "1" means search mode and "2" means the
' category menu is open. txtpreset_form "2" means the preset form is open. The play methods also
' share CheckPlay and CheckPause with the rest of the form. Most methods end in an empty Catch, so
' a failure stops the method silently and keeps whatever steps already ran.
Imports System.Security
Imports System.IO.Ports

Imports AxShockwaveFlashObjects
Imports WMPLib
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Threading
Imports System.Drawing.Imaging

Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form
    ' player vidio screen 2

#Region "Vars Declaration"

#End Region

    ''' <summary>
    ''' Lowers the microphone through FLoading unless FLoading.txtCom reads "COM0", in which case
    ''' nothing changes. lblMicVol remembers the last direction, so the Flash overlay is sent 1 only
    ''' on a change from "up" to "down". A second press in a row, or a label holding neither word,
    ''' sends nothing.
    ''' </summary>
    Sub mic_down()
        Try

            If FLoading.txtCom.Text = "COM0" Then
            Else
                FLoading.mic_down()
                ' mic_up sends the same value 1 on the opposite change, so Flash gets one signal
                ' per change of direction, not a direction itself.
                If lblMicVol.Text = "up" Then
                    AxShockwaveFlash1.SetVariable("txt_mic.text", 1)
                End If
                lblMicVol.Text = "down"
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of mic_down: the overlay is told only when the label moves from "down" to "up", and
    ''' the "COM0" check skips everything.
    ''' </summary>
    Sub mic_up()
        Try


            If FLoading.txtCom.Text = "COM0" Then
            Else
                FLoading.mic_up()
                If lblMicVol.Text = "down" Then
                    AxShockwaveFlash1.SetVariable("txt_mic.text", 1)
                End If
                lblMicVol.Text = "up"
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flips txt_check between "vocalnyaoff" and "vocalnyaon". Both branches swap audio track index
    ''' 2 with 3, so the audio flips whichever way the flag goes. Any other track index is left
    ''' alone. If txt_check holds neither word, no track changes but the splash still appears.
    ''' </summary>
    Sub vocal()
        Dim screens As Screen()
        Try
            If txt_check.Text = "vocalnyaoff" Then
                txt_check.Text = "vocalnyaon"
                If formVideoPlayer.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 2 Then
                    formVideoPlayer.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 3
                ElseIf formVideoPlayer.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 3 Then
                    formVideoPlayer.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 2
                End If
            ElseIf txt_check.Text = "vocalnyaon" Then
                txt_check.Text = "vocalnyaoff"

                If formVideoPlayer.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 2 Then
                    formVideoPlayer.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 3
                ElseIf formVideoPlayer.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 3 Then
                    formVideoPlayer.AxWMPvideo.Ctlcontrols.currentAudioLanguageIndex = 2
                End If
            End If

            ' The splash appears only with two or more screens. This form is centred on the
            ' primary working area and disabled, and the splash is centred horizontally on screen
            ' 1. For example, with screen 0 width 1920, screen 1 working width 1280 and splash
            ' width 400, Left = 1920 + 640 - 200 = 2360. This places it on screen 1 only when that
            ' screen sits directly to the right of screen 0.
            screens = Screen.AllScreens
            If screens.Length > 1 Then
                Left = screens(0).WorkingArea.Width / 2 - Width / 2
                Top = screens(0).WorkingArea.Height / 2 - Height / 2

                SplashVocal.Show()

                TopMost = False
                Enabled = False
                SplashVocal.TopMost = True
                SplashVocal.BringToFront()
                SplashVocal.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - SplashVocal.Width / 2

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same two-screen placement as vocal, for FHelp. With one screen nothing happens and
    ''' this form stays enabled.
    ''' </summary>
    Private Sub help()
        Dim screens As Screen()
        Try
            screens = Screen.AllScreens

            If screens.Length > 1 Then
                Left = screens(0).WorkingArea.Width / 2 - Width / 2
                Top = screens(0).WorkingArea.Height / 2 - Height / 2
                FHelp.Show()

                TopMost = False
                Enabled = False
                FHelp.TopMost = True
                FHelp.BringToFront()
                FHelp.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - FHelp.Width / 2

            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the suggestion form on the second screen, disabling both this form and FDgv3 and
    ''' giving focus to FSaran.txtsaran so typing goes there. txtSearchSong is cleared again after
    ''' the If, so it is emptied even with a single screen.
    ''' </summary>
    Private Sub saran()
        Dim screens As Screen()
        Try
            screens = Screen.AllScreens

            If screens.Length > 1 Then
                Left = screens(0).WorkingArea.Width / 2 - Width / 2
                Top = screens(0).WorkingArea.Height / 2 - Height / 2

                FSaran.Show()

                Me.Enabled = False

                Enabled = False
                FDgv3.Enabled = False

                FSaran.TopMost = True
                FSaran.BringToFront()
                FSaran.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - FSaran.Width / 2
                FSaran.Activate()
                txtSearchSong.Text = ""
                FSaran.txtsaran.Focus()

            End If

            txtSearchSong.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Positions SplashScore only when there are at least two screens. The toggle below still shows
    ''' the splash and disables this form even with one screen.
    ''' </summary>
    Sub score()

        Dim screens As Screen()

        Try
            screens = Screen.AllScreens
            If screens.Length > 1 Then
                SplashScore.Show()
                Left = screens(0).WorkingArea.Width / 2 - Width / 2
                Top = screens(0).WorkingArea.Height / 2 - Height / 2
                SplashScore.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - SplashScore.Width / 2
            End If

            ' Each call turns formVideoPlayer.scorestatus, set at load from FLoading.txtScrore,
            ' the other way. Flash gets 1 for on and 2 for off.
            If formVideoPlayer.scorestatus = True Then
                ' CheckScoreOn follows the new state, so after this call it is the opposite of the
                ' scorestatus the call started with.
                CheckScoreOn = False
                SplashScore.Show()

                TopMost = False
                Enabled = False
                SplashScore.TopMost = True
                SplashScore.BringToFront()
                SplashScore.txtScoreStatus.Text = "scoreoff"
                AxShockwaveFlash1.SetVariable("txt_score.text", 2)
                formVideoPlayer.scorestatus = False

            Else
                CheckScoreOn = True
                SplashScore.Show()
                TopMost = False
                Enabled = False
                SplashScore.TopMost = True
                SplashScore.BringToFront()
                SplashScore.txtScoreStatus.Text = "scoreon"
                AxShockwaveFlash1.SetVariable("txt_score.text", 1)
                formVideoPlayer.scorestatus = True


            End If


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only in search mode: appends a space and moves the caret to the end, so the next typed
    ''' character follows the space. Without a Try, an error here reaches the caller.
    ''' </summary>
    Private Sub spasi()
        If FLoading.txtcat.Text = "1" Then
            txtSearchSong.Text &= " "
            txtSearchSong.Select(txtSearchSong.Text.Length, 0)
        End If
    End Sub

    ''' <summary>
    ''' Plays the song selected in dgvSongList directly. An open preset form takes priority: the key
    ''' then confirms the microphone preset and closes that form instead of playing.
    ''' </summary>
    Private Sub play_lagu()
        Dim channel As Integer
        Dim popularity As String
        Dim songid As Integer
        Dim formatsong As String
        Dim lcformatAdvSound As String = ""

        Dim volume As String
        Dim songPath As String
        Dim nextSongPath As String
        Dim songTitle As String
        Dim nextSongTitle As String

        songTitle = ""
        nextSongTitle = ""
        nextSongPath = ""

        Try

            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"
            ElseIf FLoading.txtcat.Text = "1" Then

                ' When not paused, the song's fields are read from the selected cells by position.
                ' Formats ST, L and R map to channel 1, 2 and 3 and set lcformatAdvSound to "1".
                ' Any other format leaves channel 0 and lcformatAdvSound empty.
                If CheckPause = False Then

                    songTitle = dgvSongList.SelectedCells(1).Value
                    songPath = dgvSongList.SelectedCells(2).Value
                    volume = dgvSongList.SelectedCells(3).Value
                    formatsong = dgvSongList.SelectedCells(4).Value
                    popularity = dgvSongList.SelectedCells(7).Value
                    songid = dgvSongList.SelectedCells(8).Value

                    If formatsong = "ST" Then
                        channel = 1
                        lcformatAdvSound = 1
                    ElseIf formatsong = "L" Then
                        channel = 2
                        lcformatAdvSound = 1
                    ElseIf formatsong = "R" Then
                        channel = 3
                        lcformatAdvSound = 1
                    End If

                    ' nextSongPath is still empty here. It is filled from the playlist only
                    ' after k_play2 returns.
                    k_player2.k_play2(songPath, songTitle, nextSongTitle, nextSongPath, volume, channel, lcformatAdvSound, popularity, songid)

                    CheckPlay = True
                    txtCheckPlaystate2.Text = "True"
                    CheckPause = False

                    ' The next-song label comes from the first playlist row. Only when the
                    ' playlist is empty is the now-playing label also set, to this song's title.
                    If FDgv3.dgvPlayList.Rows.Count > 0 Then
                        formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                        nextSongPath = FDgv3.dgvPlayList.Rows(0).Cells(2).Value
                    Else
                        formVideoPlayer.txtLblNowPlaying2.Text = songTitle.ToString
                        formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                    End If

                Else

                    ' When paused, play() on the video player resumes the current song instead of
                    ' loading a new one.
                    formVideoPlayer.AxWMPvideo.Ctlcontrols.play()
                    CheckPlay = True
                    CheckPause = False

                End If

                ' Runs after both branches, so play() is called again and the flags are reset even
                ' after a fresh k_play2 start.
                formVideoPlayer.AxWMPvideo.Ctlcontrols.play()
                CheckPlay = True
                CheckPause = False

            End If


            'keluar category menu
            If FLoading.txtcat.Text = "2" Then
                ' This If is separate from the chain above, so it runs whenever txtcat is "2".
                ' That includes the case where the preset branch ran first. It closes the category
                ' menu, copies the chosen category, restarts the category listing and returns to
                ' search mode.
                FCategori.Close()
                FCategori.Dispose()
                ' Clearing the default instance makes the next use of FCategori create a new
                ' form rather than touch the disposed one.
                FCategori = Nothing
                txtCategory.Text = FLoading.txtcategory.Text
                timercat2.Start()
                category()
                FLoading.txtcat.Text = "1"

                txtSearchSong.Enabled = True
                txtSearchSong.Focus()

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Plays the playlist row that holds FDgv3's current cell, then hands that row's playlist id to
    ''' FLoading. It shares the preset and category handling with play_lagu.
    ''' </summary>
    Sub play_lagu1()
        Dim formatsong, songPath, title, volume, nextSongPath, nextsong As String
        Dim songid, playlistId As Integer
        Dim popularity, lcformatAdvSound As String


        Try

            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"
            ElseIf FLoading.txtcat.Text = "1" Then

                volume = ""
                nextsong = ""
                nextSongPath = ""

                If CheckPause = False Then
                    ' The title column depends on txtPnlSongPlay: "playlist" reads cell 1,
                    ' anything else reads cell 0. Path, volume, format and the ids always come
                    ' from the same cell positions.
                    If txtPnlSongPlay.Text = "playlist" Then
                        title = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(1).Value
                    Else
                        title = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(0).Value
                    End If

                    songPath = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(2).Value
                    volume = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(3).Value
                    formatsong = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(4).Value
                    popularity = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(7).Value
                    songid = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(8).Value
                    playlistId = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(9).Value

                    ' formatsong is reused to hold "1", "2" or "3" in place of the format letter.
                    ' An unknown format passes through unchanged, with lcformatAdvSound left
                    ' Nothing.
                    If formatsong = "ST" Then
                        formatsong = 1
                        lcformatAdvSound = 1
                    ElseIf formatsong = "L" Then
                        formatsong = 2
                        lcformatAdvSound = 1
                    ElseIf formatsong = "R" Then
                        formatsong = 3
                        lcformatAdvSound = 1
                    End If

                    ' Unlike play_lagu, the next song is read before k_play2, so it is passed in.
                    ' Row 0 is taken as next even when row 0 is the row being played.
                    If FDgv3.dgvPlayList.Rows.Count > 0 Then
                        formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                        nextsong = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                        nextSongPath = FDgv3.dgvPlayList.Rows(0).Cells(2).Value
                    Else
                        formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                    End If

                    k_player2.k_play2(songPath, title, nextsong, nextSongPath, volume, formatsong, lcformatAdvSound, popularity, songid)

                    CheckPlay = True
                    txtCheckPlaystate2.Text = "True"
                    CheckPause = False

                    ' The playlist id is written into FLoading.playlist_id before del_playlist is
                    ' called, so this order has to stay.
                    FLoading.playlist_id.Text = playlistId
                    FLoading.del_playlist()

                Else

                    formVideoPlayer.AxWMPvideo.Ctlcontrols.play()
                    CheckPlay = True
                    CheckPause = False

                End If
            End If

            'keluar category menu
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtCategory.Text = FLoading.txtcategory.Text
                timercat2.Start()
                category()
                FLoading.txtcat.Text = "1"

                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
            End If
            ' Row 0 is read again at the end. With an empty playlist this throws, the empty Catch
            ' absorbs it, and the label keeps "No Song".
            formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Queues the selected song instead of playing it. The click id goes to FLoading.id_lagu and
    ''' add_playlist is called. The song starts here only when nothing is playing and the playlist
    ''' then holds exactly one row.
    ''' </summary>
    Private Sub play_lagu2()
        Dim songPath As String
        Dim title As String

        Dim channel, songCategory As Integer

        Dim songHits As Integer

        Dim idclick As Integer
        Dim nextSongPath As String

        Dim singer As String
        Dim popularity As Integer
        Try

            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"
            ElseIf FLoading.txtcat.Text = "1" Then

                Dim dsSong As New DataSet


                If CheckPause = False Then


                    ' The cells are read by position: 0 singer, 1 title, 2 path, 3 volume, 4 format,
                    ' 5 category, 6 hits, 7 popularity, 8 click id.
                    title = dgvSongList.SelectedCells(1).Value.ToString().Trim()
                    singer = dgvSongList.SelectedCells(0).Value.ToString().Trim()
                    songPath = dgvSongList.SelectedCells(2).Value.ToString().Trim()

                    Dim formatsong As String

                    Dim volume As Integer
                    ' The cells are trimmed strings converted implicitly to Integer for volume,
                    ' category, hits, popularity and click id. A non-numeric value throws and ends
                    ' the method before anything is queued.
                    volume = dgvSongList.SelectedCells(3).Value.ToString().Trim()
                    formatsong = dgvSongList.SelectedCells(4).Value.ToString().Trim()

                    ' Known formats set the field lcChannelOff to 1. Other formats leave it at its
                    ' previous value.
                    If formatsong = "ST" Then
                        channel = 1
                        lcChannelOff = 1
                    ElseIf formatsong = "L" Then
                        channel = 2
                        lcChannelOff = 1
                    ElseIf formatsong = "R" Then
                        channel = 3
                        lcChannelOff = 1
                    End If

                    songCategory = dgvSongList.SelectedCells(5).Value.ToString().Trim()
                    songHits = dgvSongList.SelectedCells(6).Value.ToString().Trim()
                    popularity = dgvSongList.SelectedCells(7).Value.ToString().Trim()
                    idclick = dgvSongList.SelectedCells(8).Value.ToString().Trim()

                    FLoading.id_lagu.Text = idclick
                    FLoading.add_playlist()
                Else
                    formVideoPlayer.AxWMPvideo.Ctlcontrols.play()
                    CheckPlay = True
                    CheckPause = False

                End If

                If FDgv3.dgvPlayList.RowCount > 0 Then
                    formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                    nextSongPath = FDgv3.dgvPlayList.Rows(0).Cells(2).Value
                Else
                    formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                End If

                ' For example, CheckPlay False with a one-row playlist (the song just queued)
                ' calls Play(). A longer playlist, or a song already playing, leaves playback
                ' alone. Every path here ends with CheckPlay True.
                If CheckPlay = False And FDgv3.dgvPlayList.Rows.Count = 1 Then
                    Play()
                    CheckPlay = True
                    CheckPause = False

                ElseIf CheckPause = False Then
                    CheckPlay = True
                Else
                    CheckPlay = True
                End If

            ElseIf FLoading.txtcat.Text = "2" Then
                ' Unlike play_lagu and play_lagu1, this is an ElseIf, so the category menu closes
                ' only when neither the preset form nor search mode applies.
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtCategory.Text = FLoading.txtcategory.Text
                timercat2.Start()
                category()
                FLoading.txtcat.Text = "1"
                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
            End If


        Catch ex As Exception

        End Try
    End Sub

End Class
