' Playback commands for the karaoke player form. play_lagu1 and play_lagu3 start the selected
' playlist or movie row through k_player.k_play, while play_lagu2 and add_playlist queue a
' song-list row through FLoading.add_playlist. Play starts the head of the queue, berhenti_lagu
' stops and advances, and pause toggles. Every path shares the CheckPlay and CheckPause flags,
' with txtCheckPlaystate mirroring CheckPlay as text. Text fields on FLoading act as mode
' switches: txtpreset_form "2" closes the preset form instead of playing, and txtcat "1" or "2"
' selects playing or reloading a category. kirim_lagu loads a file directly from one of two
' network shares.
Imports WMPLib
Imports System
Imports System.Management
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.DataSet
Imports System.Data.OleDb

Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plays the current row of dgvPlayList, or resumes if paused. The preset branch plays nothing:
    ''' it commits the mic settings, closes the preset form and resets its flag. The category block
    ''' is a separate If, so it also runs after the preset branch whenever txtcat is "2". Every
    ''' exception is swallowed, so a missing CurrentCell or a bad cell value leaves the player and
    ''' flags unchanged.
    ''' </summary>
    Public Sub play_lagu1()
        Try
            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"

            ElseIf FLoading.txtcat.Text = "1" Then
                Dim judul As String
                judul = ""
                Dim penyanyi As String
                penyanyi = ""
                Dim vocalstate As String
                Dim lcChannelOff As Integer
                Dim SongID As Integer
                Dim playlistId As Integer
                Dim ext As String
                ext = ""
                Dim tipe As String
                tipe = ""
                Dim NextSongs As String
                NextSongs = ""
                Dim songTitleArtist As String
                songTitleArtist = ""
                Dim path As String
                path = ""
                Dim popularity As String
                Dim channeloffs As String
                channeloffs = ""

                ' CheckPause True means playback was paused, so the player is resumed instead of
                ' reading the selected row again.
                If Not CheckPause Then
                    ' In "playlist" mode the name shown is the title in column 1; in every other
                    ' mode it is the singer in column 0.
                    If txtPnlSongPlay.Text = "playlist" Then
                        songTitleArtist = dgvPlayList.Rows(dgvPlayList.CurrentCell.RowIndex).Cells(1).Value
                    Else
                        songTitleArtist = dgvPlayList.Rows(dgvPlayList.CurrentCell.RowIndex).Cells(0).Value
                    End If

                    judul = dgvPlayList.Rows(dgvPlayList.CurrentCell.RowIndex).Cells(2).Value
                    penyanyi = dgvPlayList.Rows(dgvPlayList.CurrentCell.RowIndex).Cells(3).Value
                    vocalstate = dgvPlayList.Rows(dgvPlayList.CurrentCell.RowIndex).Cells(4).Value
                    popularity = dgvPlayList.Rows(dgvPlayList.CurrentCell.RowIndex).Cells(7).Value
                    ' Columns 8 and 9 go through CInt, so a non-numeric id throws here, before
                    ' playlist_id, k_play or del_playlist are touched.
                    SongID = CInt(dgvPlayList.Rows(dgvPlayList.CurrentCell.RowIndex).Cells(8).Value)
                    playlistId = CInt(dgvPlayList.Rows(dgvPlayList.CurrentCell.RowIndex).Cells(9).Value)
                    ' vocalstate is a String, so these assignments store "1", "2" or "3". An
                    ' unlisted code keeps its text and makes CInt throw below, which aborts before
                    ' k_play. For example, "L" becomes "2" and the local lcChannelOff becomes 2.
                    If vocalstate = "ST" Then
                        vocalstate = 1
                        channeloffs = 1
                    ElseIf vocalstate = "L" Then
                        vocalstate = 2
                        channeloffs = 1
                    ElseIf vocalstate = "R" Then
                        vocalstate = 3
                        channeloffs = 1
                    End If

                    ' Written before del_playlist runs at the end, matching the order used in
                    ' Play.
                    FLoading.playlist_id.Text = playlistId
                    ' The next-song label always comes from row 0, column 1, the head of the grid,
                    ' not the row after the selected one.
                    If dgvPlayList.Rows.Count > 0 Then
                        NextSongs = dgvPlayList.Rows(0).Cells(1).Value
                    Else
                        NextSongs = "No Song"
                    End If
                    ' Forced to 1 whatever the vocal code was.
                    channeloffs = 1
                    lcChannelOff = CInt(vocalstate)
                    ' As in Play, column 2 is passed first and the display name second.
                    k_player.k_play(judul, songTitleArtist, NextSongs, penyanyi, vocalstate, channeloffs, popularity, SongID)
                    CheckPlay = True
                    txtCheckPlaystate.Text = "True"
                    CheckPause = False
                    ' The row's playlist entry is deleted only after k_play returns and the flags
                    ' are set.
                    FLoading.del_playlist()

                Else
                    PlayerSingle.wmpKaraoke.Ctlcontrols.play()
                    CheckPlay = True
                    CheckPause = False
                End If
            End If

            ' Category refresh: the category form is closed, disposed and cleared, the list is
            ' reloaded with FLoading's category, and txtcat is reset to "1" so the next call takes
            ' the play branch.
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
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Queues the selected dgvSongList row: column 8 becomes FLoading.id_lagu before
    ''' FLoading.add_playlist, then the next-song label is refreshed and playback may start. When
    ''' paused, it resumes instead of queuing. Columns 3, 5, 6, 7 and 8 go into Integer locals, so a
    ''' non-numeric value in any of them throws before add_playlist and the call is silently
    ''' dropped.
    ''' </summary>
    Private Sub play_lagu2()
        Try
            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"

            ElseIf FLoading.txtcat.Text = "1" Then
                Dim dsinsert As New DataSet
                Dim KID As Integer
                Dim vocalstate As Integer
                Dim SongID As Integer
                Dim channeloffs As String
                Dim kategori, selKID, selText, selText2, selText3, editar As Integer
                Dim judul As String
                Dim penyanyi As String
                Dim jenis As String
                Dim folder As String
                Dim tahun As Integer

                If Not CheckPause Then
                    ' Here lcChannelOff is the class field, not a local.
                    With Me.dgvSongList.Rows(Me.dgvSongList.CurrentCell.RowIndex)
                        judul = .Cells(1).Value.ToString.Trim
                        penyanyi = .Cells(0).Value.ToString.Trim
                        folder = .Cells(2).Value.ToString.Trim
                        tahun = .Cells(3).Value.ToString.Trim
                        jenis = .Cells(4).Value.ToString.Trim
                        If jenis = "ST" Then
                            vocalstate = 1
                            lcChannelOff = 1
                        ElseIf jenis = "L" Then
                            vocalstate = 2
                            lcChannelOff = 1
                        ElseIf jenis = "R" Then
                            vocalstate = 3
                            lcChannelOff = 1
                        End If
                        selText = .Cells(5).Value.ToString.Trim
                        selText2 = .Cells(6).Value.ToString.Trim
                        selText3 = .Cells(7).Value.ToString.Trim
                        ' Going through an Integer normalises the id text: a cell of " 0042 "
                        ' becomes 42 and then id_lagu "42".
                        selKID = .Cells(8).Value.ToString.Trim
                        FLoading.id_lagu.Text = selKID
                        FLoading.add_playlist()
                    End With
                Else
                    PlayerSingle.wmpKaraoke.Ctlcontrols.play()
                    CheckPlay = True
                    CheckPause = False
                End If
                If dgvPlayList.Rows.Count > 0 Then
                    PlayerSingle.txtLblNextSongs.Text = dgvPlayList.Rows(0).Cells(1).Value
                Else
                    PlayerSingle.txtLblNextSongs.Text = "No Song"
                End If
                ' Auto-start happens only when nothing is flagged as playing and the grid now
                ' holds exactly one row. Adding to an empty queue gives Count 1 and calls Play;
                ' with two rows already queued, Play is not called. Both other branches set
                ' CheckPlay True, so after any call the player counts as playing.
                If Not CheckPlay And dgvPlayList.Rows.Count = 1 Then
                    Play()
                    CheckPlay = True
                    CheckPause = False

                ElseIf Not CheckPause Then
                    CheckPlay = True
                Else
                    CheckPlay = True
                End If

            End If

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
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Plays the selected dgvMovieList row: column 1 as artist, column 2 as path, column 3 as
    ''' singer. vocalstate and SongID are never assigned and stay 0, NextSongs and popularity are
    ''' empty, and the current lcChannelOff field is passed. The playlist grid and FLoading's
    ''' playlist id are not touched.
    ''' </summary>
    Private Sub play_lagu3()
        Dim vocalstate As Integer
        Dim SongID As Integer
        Dim moviePath As String
        moviePath = ""
        Dim NextSongs As String
        NextSongs = ""
        Dim movieArtist As String
        movieArtist = ""
        Dim penyanyi As String
        penyanyi = ""
        Dim popularity As String
        Dim judul As String
        Try
            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"

            ElseIf FLoading.txtcat.Text = "1" Then

                If Not CheckPause Then
                    movieArtist = dgvMovieList.Rows(dgvMovieList.CurrentCell.RowIndex).Cells(1).Value
                    moviePath = dgvMovieList.Rows(dgvMovieList.CurrentCell.RowIndex).Cells(2).Value
                    penyanyi = dgvMovieList.Rows(dgvMovieList.CurrentCell.RowIndex).Cells(3).Value

                    popularity = ""
                    k_player.k_play(moviePath, movieArtist, NextSongs, penyanyi, vocalstate, lcChannelOff, popularity, SongID)
                    CheckPlay = True
                    txtCheckPlaystate.Text = "True"
                    CheckPause = False
                Else
                    PlayerSingle.wmpKaraoke.Ctlcontrols.play()
                    CheckPlay = True
                    CheckPause = False
                End If
            End If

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
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' lnIndex is untyped and converted with CInt. The Count guard only covers an empty grid; an
    ''' out-of-range index throws and, with no Try here, reaches the caller.
    ''' </summary>
    Private Sub RemovePlayList(ByVal lnIndex)
        If dgvPlayList.Rows.Count > 0 Then
            dgvPlayList.Rows.Remove(dgvPlayList.Rows(CInt(lnIndex)))
        End If
    End Sub

    ''' <summary>
    ''' Advances the queue by starting row 0 of dgvPlayList. A song starts when nothing is flagged
    ''' as playing or when the player reports stopped; otherwise only the next-song label is
    ''' refreshed. With an empty grid it only restores the flags if the player still reports
    ''' playing.
    ''' </summary>
    Public Sub Play()
        Try
            If dgvPlayList.Rows.Count > 0 Then
                Dim vocalstate As String
                vocalstate = ""
                Dim channeloffs As Integer
                Dim SongID As Integer
                Dim songTitle As String
                songTitle = ""
                Dim volume As String
                volume = ""
                Dim popularity As String
                Dim NextSongs As String
                NextSongs = ""
                Dim penyanyi As String
                penyanyi = ""
                Dim playlistId As Integer
                Dim judul As String
                ' Or covers a finished track: CheckPlay can still be True while playState is
                ' wmppsStopped, and that still starts row 0.
                If Not CheckPlay Or PlayerSingle.wmpKaraoke.playState = WMPPlayState.wmppsStopped Then
                    songTitle = dgvPlayList.Rows(0).Cells(1).Value
                    penyanyi = dgvPlayList.Rows(0).Cells(2).Value
                    volume = dgvPlayList.Rows(0).Cells(3).Value
                    vocalstate = dgvPlayList.Rows(0).Cells(4).Value
                    popularity = dgvPlayList.Rows(0).Cells(7).Value
                    SongID = CInt(dgvPlayList.Rows(0).Cells(8).Value)
                    playlistId = CInt(dgvPlayList.Rows(0).Cells(9).Value)
                    channeloffs = 1
                    FLoading.playlist_id.Text = playlistId
                    ' The row's entry is deleted before the song starts; its values are already
                    ' held in locals.
                    FLoading.del_playlist()
                    ' Unlike play_lagu1, these branches set the class field lcChannelOff, and an
                    ' unlisted code is passed to k_play as its raw text.
                    If vocalstate = "ST" Then
                        vocalstate = 1
                        lcChannelOff = 1
                    ElseIf vocalstate = "L" Then
                        vocalstate = 2
                        lcChannelOff = 1
                    ElseIf vocalstate = "R" Then
                        vocalstate = 3
                        lcChannelOff = 1
                    End If
                    ' Checked again because del_playlist ran in between; if the grid is then
                    ' empty, the label reads "No Song".
                    If dgvPlayList.Rows.Count > 0 Then
                        NextSongs = dgvPlayList.Rows(0).Cells(1).Value
                    Else
                        NextSongs = "No Song"
                    End If
                    ' Pitch is reset for every new song: slider at 0, display "1.0".
                    PlayerSingle.trbPitchDisplay.Value = 0
                    PlayerSingle.txtPitchDisplay.Text = "1.0"
                    ' Set before k_play, which shows "No Song" when neither share has the file.
                    lblNowPlaying.Text = songTitle
                    k_player.k_play(penyanyi, songTitle, NextSongs, volume, vocalstate, channeloffs, popularity, SongID)
                    FLoading.refresh_playlist()
                    CheckPlay = True
                    txtCheckPlaystate.Text = "True"
                    CheckPause = False

                Else
                    If dgvPlayList.Rows.Count > 0 Then
                        PlayerSingle.txtLblNextSongs.Text = dgvPlayList.Rows(0).Cells(1).Value
                    Else
                        PlayerSingle.txtLblNextSongs.Text = "No Song"
                    End If
                End If

            Else
                If PlayerSingle.wmpKaraoke.playState = WMPPlayState.wmppsPlaying Then
                    CheckPlay = True
                    txtCheckPlaystate.Text = "True"
                    CheckPause = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the visible list. The panel mode in txtPnlSongPlay and whether the search box has
    ''' text choose one of ten query methods. txtBy maps to a column-name pair; any other value
    ''' keeps the previous lcTextBy1 and lcTextBy2. Only the search variants of the song queries
    ''' receive lcRecNo and lcPageSize. The movie queries take only the search text and category,
    ''' and an unknown mode queries nothing.
    ''' </summary>
    Public Sub category()
        If txtSearchSong.Text = "" Then
            SearchSong = False
        Else
            SearchSong = True
        End If

        If txtBy.Text = "title" Then
            lcTextBy1 = "title1"
            lcTextBy2 = "title2"
        ElseIf txtBy.Text = "singer" Then
            lcTextBy1 = "singer1"
            lcTextBy2 = "singer2"
        End If

        lcCatName = FLoading.txtcategory.Text
        lcTextSearch = txtSearchSong.Text
        lcPageSize = txtPageSize.Text

        If SearchSong = False Then
            If txtPnlSongPlay.Text = "songlist" Then
                DBQueryLoad(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
            ElseIf txtPnlSongPlay.Text = "hitlist" Then
                DBQueryHits(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
            ElseIf txtPnlSongPlay.Text = "newlist" Then
                DBQueryNew(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
            ElseIf txtPnlSongPlay.Text = "popularlist" Then
                DBQueryPopular(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)

            ElseIf txtPnlSongPlay.Text = "movielist" Then
                Dim movieBy1, movieBy2 As String
                movieBy1 = "title"
                movieBy2 = "artist"

                DBQueryMovie(lcTextSearch, lcCatName)

            End If

        Else
            If txtPnlSongPlay.Text = "songlist" Then
                DBQuerySearch(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
            ElseIf txtPnlSongPlay.Text = "hitlist" Then
                DBQuerySearchHits(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
            ElseIf txtPnlSongPlay.Text = "newlist" Then
                DBQuerySearchNew(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
            ElseIf txtPnlSongPlay.Text = "popularlist" Then
                DBQuerySearchPopular(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
            ElseIf txtPnlSongPlay.Text = "movielist" Then

                DBQuerySearchMovie(lcTextSearch, lcCatName)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Queues the selected song-list row like play_lagu2 but has no resume branch. Auto-start here
    ''' also requires txtDuration to equal 0.
    ''' </summary>
    Private Sub add_playlist()
        Try
            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"

            ElseIf FLoading.txtcat.Text = "1" Then
                Dim dsinsert As New DataSet
                Dim KID As Integer
                Dim vocalstate As Integer
                Dim SongID As Integer
                Dim channeloffs As String
                Dim kategori, selKID, selText, selText2, selText3, editar As Integer
                Dim judul As String
                Dim penyanyi As String
                Dim jenis As String
                Dim folder As String
                Dim tahun As Integer

                With Me.dgvSongList.Rows(Me.dgvSongList.CurrentCell.RowIndex)
                    judul = .Cells(1).Value.ToString.Trim
                    penyanyi = .Cells(0).Value.ToString.Trim
                    folder = .Cells(2).Value.ToString.Trim
                    tahun = .Cells(3).Value.ToString.Trim
                    jenis = .Cells(4).Value.ToString.Trim
                    If jenis = "ST" Then
                        vocalstate = 1
                        lcChannelOff = 1
                    ElseIf jenis = "L" Then
                        vocalstate = 2
                        lcChannelOff = 1
                    ElseIf jenis = "R" Then
                        vocalstate = 3
                        lcChannelOff = 1
                    End If
                    selText = .Cells(5).Value.ToString.Trim
                    selText2 = .Cells(6).Value.ToString.Trim
                    selText3 = .Cells(7).Value.ToString.Trim
                    selKID = .Cells(8).Value.ToString.Trim
                    FLoading.id_lagu.Text = selKID
                    FLoading.add_playlist()
                End With
                If dgvPlayList.Rows.Count > 0 Then
                    PlayerSingle.txtLblNextSongs.Text = dgvPlayList.Rows(0).Cells(1).Value
                Else
                    PlayerSingle.txtLblNextSongs.Text = "No Song"
                End If
                ' txtDuration.Text is compared numerically with 0, so "0" or "0.0" passes. And
                ' does not short-circuit, so all three parts are evaluated, and a non-numeric
                ' duration throws into the empty Catch after the row is already queued.
                If Not CheckPlay And txtDuration.Text = 0 And dgvPlayList.Rows.Count = 1 Then
                    Play()
                    CheckPlay = True
                    CheckPause = False

                ElseIf Not CheckPause Then
                    CheckPlay = True
                Else
                    CheckPlay = True
                End If

            End If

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
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Seeks forward 5 seconds from the current position; for example, 12.3 becomes 17.3.
    ''' </summary>
    Private Sub next_lagu()
        Try
            PlayerSingle.wmpKaraoke.Ctlcontrols.currentPosition = Val(PlayerSingle.wmpKaraoke.Ctlcontrols.currentPosition) + 5
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Seeks back 5 seconds; any error from the player is swallowed.
    ''' </summary>
    Private Sub previous_lagu()
        Try
            PlayerSingle.wmpKaraoke.Ctlcontrols.currentPosition = Val(PlayerSingle.wmpKaraoke.Ctlcontrols.currentPosition) - 5
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Toggles pause. CheckPause and CheckPlay always end up opposite, so the next call takes the
    ''' other branch.
    ''' </summary>
    Public Sub pause()
        Try

            If Not CheckPause Then
                PlayerSingle.wmpKaraoke.Ctlcontrols.pause()
                CheckPause = True
                CheckPlay = False
            Else

                PlayerSingle.wmpKaraoke.Ctlcontrols.play()
                CheckPause = False
                CheckPlay = True
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Stops through k_player and clears both flags. This makes Play's Not CheckPlay test pass, so
    ''' the head of the queue starts at once.
    ''' </summary>
    Public Sub berhenti_lagu()
        Try
            k_player.k_Stop()
            CheckPlay = False
            CheckPause = False
            Play()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds two UNC paths as "\\" + address + "\lagu" + the relative value, and loads the first
    ''' that exists. With address "host" and value "\pop\x.mpg", the result is
    ''' "\\host\lagu\pop\x.mpg". No separator is added after "lagu", so the value must begin with a
    ''' backslash.
    ''' </summary>
    Public Sub kirim_lagu()
        FLoading.txtPathvalue.Text = FLoading.txt_kirimlagu.Text
        FLoading.txtPathLagu1.Text = "\\" + FLoading.txtAddress1.Text + "\lagu" + FLoading.txtPathvalue.Text
        FLoading.txtPathLagu2.Text = "\\" + FLoading.txtAddress2.Text + "\lagu" + FLoading.txtPathvalue.Text

        ' Flags are set to playing and key, pitch and tempo are reset to 1 before checking whether
        ' either file exists.
        CheckPlay = True
        txtCheckPlaystate.Text = "True"
        CheckPause = False
        PlayerSingle.trbPitchDisplay.Value = 0
        FLoading.txtkey.Text = "1"
        PlayerSingle.txtPitchDisplay.Text = "1.0"
        FLoading.txttempo.Text = "1"
        PlayerSingle.acc.API.Tempo = 1

        PlayerSingle.wmpKaraoke.stretchToFit = True
        PlayerSingle.wmpKaraoke.enableContextMenu = False
        Dim MonitorVocal As Integer
        ' Each call enlarges the player control by 2 pixels in both directions.
        PlayerSingle.wmpKaraoke.Width += 2
        PlayerSingle.wmpKaraoke.Height += 2
        PlayerSingle.pnlMoviePlayer.Visible = True
        PlayerSingle.pnlStandby.Visible = False
        PlayerSingle.pnlMovieVideo.Visible = False
        ' The first share is preferred; the second is tried only when the first has no file. If
        ' neither exists, URL keeps whatever it held before.
        If System.IO.File.Exists(FLoading.txtPathLagu1.Text) Then
            PlayerSingle.wmpKaraoke.URL = FLoading.txtPathLagu1.Text
            PlayerSingle.wmpKaraoke.uiMode = "none"

        Else
            If System.IO.File.Exists(FLoading.txtPathLagu2.Text) Then
                PlayerSingle.wmpKaraoke.URL = FLoading.txtPathLagu2.Text
                PlayerSingle.wmpKaraoke.uiMode = "none"
            End If
        End If
        ' Set again outside the checks so the control bar stays hidden even when no file was
        ' found.
        PlayerSingle.wmpKaraoke.uiMode = "none"
        ' MonitorVocal is never assigned, so vocalstate is set to 0 while vocalstateOff is set to
        ' 1.
        PlayerSingle.vocalstate = MonitorVocal
        PlayerSingle.vocalstateOff = 1
        If FLoading.txtBlackbox.Text = "1" Then
            FLoading.blackbox_nyala()
        End If
    End Sub

End Class
