' Handles song playback and list paging for the PlayerDouble form, working through shared state in
' this class and on FLoading, FDgv3 and formVideoPlayer. Selecting a song either queues it through
' FLoading.add_playlist or, for movies, sends it straight to k_player2.k_play2. Play takes row 0
' of FDgv3.dgvPlayList, passes its playlist id to FLoading.del_playlist and hands the row to
' k_player2.k_play2. The CheckPlay and CheckPause flags, written by many of these methods, decide
' three things: whether Play starts a new song, whether pause resumes, and whether play_lagu3
' restarts or resumes. category and the two paging methods each pick one of ten QueryDataBase
' methods from txtPnlSongPlay and the search text, then refresh lbl_count and the slider.
' kirim_lagu builds two network paths from FLoading fields and loads the first one that exists
' into the Windows Media Player control.
Imports Microsoft.VisualBasic
Imports MySql.Data.MySqlClient
Imports System.Threading
Imports Cjwdev.WindowsApi
Imports CoreAudioApi
Imports System.IO
Imports System.ComponentModel
Imports QRCoder
Imports AxWMPLib
Imports WMPLib

Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

    'variables will use user input

    Private Sub play_lagu3()

        ' Plays the selected dgvMovieList row directly, without going through the playlist, or
        ' resumes a paused video; any exception, such as no selected cell, is swallowed by the
        ' Catch and the method ends silently.
        Dim lcPathSong As String = ""
        Dim lcTitleSong As String = ""
        Dim lcVolumeSong As String = ""
        Dim lcIdSong As Integer
        Dim lcTempoVSong As String
        Dim lcPopularSong As String
        Dim lcNextSong As String
        ' lcStreamRes keeps its default 0, and lcChannelOff is a class field, so k_play2 gets
        ' whatever channel value the last add_playlist or Play call left there.
        Dim lcStreamRes As Integer
        lcNextSong = ""

        Try

            ' While txtpreset_form is "2", this key press is spent closing FPreset through
            ' mic_enter; resetting the flag to "1" lets the next press reach the playback branch.
            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"

            ElseIf FLoading.txtcat.Text = "1" Then    '/when return splash category not open

                ' With CheckPause False the selection is started from scratch; with it True the
                ' paused video resumes at its current position instead.
                If CheckPause = False Then    ' when pause = false

                    lcTitleSong = dgvMovieList.SelectedCells(1).Value.ToString.Trim
                    lcPathSong = dgvMovieList.SelectedCells(2).Value.ToString.Trim
                    lcVolumeSong = dgvMovieList.SelectedCells(3).Value.ToString.Trim
                    lcPopularSong = ""
                    lcIdSong = 0

                    ' lcPathSong fills both the first and fourth arguments, and lcNextSong is
                    ' empty.
                    k_player2.k_play2(lcPathSong, lcTitleSong, lcNextSong, lcPathSong, lcVolumeSong, lcStreamRes, lcChannelOff, lcPopularSong, lcIdSong)
                    CheckPlay = True
                    txtCheckPlaystate2.Text = "True"
                    CheckPause = False

                Else

                    formVideoPlayer.AxWMPvideo.Ctlcontrols.play()

                    CheckPlay = True
                    CheckPause = False


                End If

            End If

            ' Checked separately from the branch above: when FLoading.txtcat is "2", the press
            ' closes and releases FCategori, applies the category chosen there, reloads the list
            ' through category() and returns focus to the search box.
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
    ''' Queues the highlighted dgvSongList row; the song id is handed over through
    ''' FLoading.id_lagu.Text, which is set just before FLoading.add_playlist is called.
    ''' </summary>
    Private Sub add_playlist()

        Dim lcVocal As Integer
        Dim lcStreamRes As Integer
        Dim lcCategory As Integer
        Dim lcHits As Integer
        Dim lcIdSong As Integer
        Dim lcPopularSong As Integer
        Dim lcVolumeSong As Integer
        Dim lcSingerSong As String
        Dim lcPathSong As String
        Dim lcTitleSong As String
        Dim lcStreamResSong As String


        Try

            If FLoading.txtpreset_form.Text = "2" Then 'when preset section buka
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"

            ElseIf FLoading.txtcat.Text = "1" Then    '/when splash category not open

                Dim ds As New DataSet

                lcTitleSong = dgvSongList.SelectedCells(1).Value.ToString.Trim
                lcSingerSong = dgvSongList.SelectedCells(0).Value.ToString.Trim
                lcPathSong = dgvSongList.SelectedCells(2).Value.ToString.Trim
                lcVolumeSong = dgvSongList.SelectedCells(3).Value.ToString.Trim
                lcStreamResSong = dgvSongList.SelectedCells(4).Value.ToString.Trim

                ' Maps the grid's channel code ST, L, R to 1, 2, 3; any other code leaves
                ' lcStreamRes at 0 and lcChannelOff unchanged.
                If lcStreamResSong = "ST" Then
                    lcStreamRes = 1
                    lcChannelOff = 1
                ElseIf lcStreamResSong = "L" Then
                    lcStreamRes = 2
                    lcChannelOff = 1
                ElseIf lcStreamResSong = "R" Then
                    lcStreamRes = 3
                    lcChannelOff = 1
                End If

                ' These cells are converted to Integer implicitly; a non-numeric value throws, and
                ' the Catch drops the whole add before anything is queued.
                lcCategory = dgvSongList.SelectedCells(5).Value.ToString.Trim
                lcHits = dgvSongList.SelectedCells(6).Value.ToString.Trim
                lcPopularSong = dgvSongList.SelectedCells(7).Value.ToString.Trim
                lcIdSong = dgvSongList.SelectedCells(8).Value.ToString.Trim
                FLoading.id_lagu.Text = lcIdSong
                FLoading.add_playlist()

                ' Playback starts here only when nothing is playing, txtDuration2 is 0 and the
                ' playlist has exactly one row; otherwise the song waits in the queue, and both
                ' remaining branches only set CheckPlay.
                If CheckPlay = False And txtDuration2.Text = 0 And FDgv3.dgvPlayList.Rows.Count = 1 Then
                    Play()
                    CheckPlay = True
                    CheckPause = False
                ElseIf CheckPause = False Then
                    CheckPlay = True

                Else
                    CheckPlay = True

                End If


                ' Row 0 of the playlist is shown as the next song on the video form, or "No Song"
                ' when the playlist is empty.
                If FDgv3.dgvPlayList.Rows.Count > 0 Then
                    formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                    Dim lcNextPath As String = FDgv3.dgvPlayList.Rows(0).Cells(2).Value
                Else
                    formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                End If

            End If

            ' Same category hand-off as in play_lagu3, except that FCategori is only closed, not
            ' disposed or cleared.
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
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
    ''' Starts the head of FDgv3.dgvPlayList when nothing is playing or the player has stopped. If
    ''' something is playing, it only refreshes the next-song label. With an empty playlist, it just
    ''' syncs the flags to a player that is still playing.
    ''' </summary>
    Sub Play() 'untuk mengirim data ke play

        Try

            If FDgv3.dgvPlayList.Rows.Count > 0 Then

                Dim lcPathSong As String = ""
                Dim lcTitleSong As String = ""
                Dim lcVolumeSong As String = ""
                Dim lcChannel As Integer
                Dim lcIdSong As Integer
                Dim lcPlaylistId As Integer
                Dim lcVocalSong As String
                Dim lcNextPath As String
                Dim lcNextLagu As String
                Dim lcPopularSong As String

                lcNextPath = ""
                lcNextLagu = ""
                lcVocalSong = ""
                lcPopularSong = ""

                ' The wmppsStopped test lets a stopped video advance to the next queued song even
                ' while CheckPlay is still True; berhenti_lagu relies on the CheckPlay False side.
                If CheckPlay = False Or formVideoPlayer.AxWMPvideo.playState = WMPLib.WMPPlayState.wmppsStopped Then

                    lcTitleSong = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                    lcPathSong = FDgv3.dgvPlayList.Rows(0).Cells(2).Value
                    lcVolumeSong = FDgv3.dgvPlayList.Rows(0).Cells(3).Value
                    lcVocalSong = FDgv3.dgvPlayList.Rows(0).Cells(4).Value
                    lcPopularSong = FDgv3.dgvPlayList.Rows(0).Cells(7).Value
                    lcIdSong = FDgv3.dgvPlayList.Rows(0).Cells(8).Value
                    ' Cell 9 holds the playlist entry id; del_playlist is called with it before
                    ' k_play2, so the dequeue happens ahead of playback.
                    lcPlaylistId = FDgv3.dgvPlayList.Rows(0).Cells(9).Value
                    lcChannel = 1
                    FLoading.playlist_id.Text = lcPlaylistId  'playlist id
                    FLoading.del_playlist()

                    ' The channel code becomes "1", "2" or "3", stored back in the same String
                    ' variable; lcChannel itself is fixed at 1 for every song started here.
                    If lcVocalSong = "ST" Then
                        lcVocalSong = 1
                        lcChannelOff = 1
                    ElseIf lcVocalSong = "L" Then
                        lcVocalSong = 2
                        lcChannelOff = 1
                    ElseIf lcVocalSong = "R" Then
                        lcVocalSong = 3
                        lcChannelOff = 1
                    End If

                    ' Row 0 is read again after del_playlist, so it gives the following song's
                    ' title only if the deleted row is already gone from the grid at this point.
                    If FDgv3.dgvPlayList.Rows.Count > 0 Then
                        lcNextLagu = FDgv3.dgvPlayList.Rows(0).Cells(1).Value

                    Else
                        formVideoPlayer.txtLblNextSongs2.Text = "No Song"

                    End If

                    ' lcNextPath is still empty at this call; only the next song's title is
                    ' passed.
                    k_player2.k_play2(lcPathSong, lcTitleSong, lcNextLagu, lcNextPath, lcVolumeSong, lcVocalSong, lcChannel, lcPopularSong, lcIdSong)

                    FLoading.refresh_playlist()
                    CheckPlay = True
                    txtCheckPlaystate2.Text = "True"
                    txtCheckPlaystate = True
                    CheckPause = False

                    AxShockwaveFlash1.SetVariable("txt_play.text", lcTitleSong)


                Else

                    ' Something is already playing, so nothing is dequeued; the label just tracks
                    ' the current head of the queue.
                    If FDgv3.dgvPlayList.Rows.Count > 0 Then
                        formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                        lcNextPath = FDgv3.dgvPlayList.Rows(0).Cells(2).Value

                    Else
                        formVideoPlayer.txtLblNextSongs2.Text = "No Song"

                    End If

                End If
            Else

                ' Empty queue: if the video is still playing, the flags are brought back in line
                ' with it, so pause and play_lagu3 treat it as playing.
                If formVideoPlayer.AxWMPvideo.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                    CheckPlay = True
                    txtCheckPlaystate2.Text = "True"
                    CheckPause = False

                End If


            End If


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the visible list from scratch. It reads the search text, column choice, category
    ''' and page size from the form, rewinds to the first page and runs the query that matches the
    ''' panel.
    ''' </summary>
    Sub category()

        Try

            If txtSearchSong.Text = "" Then
                SearchSong = False
            Else
                SearchSong = True
            End If

            ' txtBy picks the pair of column names stored in lcTextBy1 and lcTextBy2; any other
            ' value keeps the pair from the previous call.
            If txtBy.Text = "title" Then
                lcTextBy1 = "title1"
                lcTextBy2 = "title2"
            ElseIf txtBy.Text = "artist" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If

            'variables will use user input
            lcCatName = txtCategory.Text
            FLoading.txtcategory.Text = txtCategory.Text

            AxShockwaveFlash1.SetVariable("kategory.text", lcCatName)

            lcTextSearch = txtSearchSong.Text
            lcPageSize = txtPageSize.Text
            ' Back to the first page (lbl_page 0) with the highlight on slot 1, the starting point
            ' pageup and pagedown step from.
            lbl_page.Text = 0
            lbl_btn.Text = 1  'letak turn on spruit
            AxShockwaveFlash1.SetVariable("txt1_text.text", 1)

            ' Ten query methods, one per panel name and search state; a panel name outside the
            ' five listed runs none, and lbl_count then reflects whatever the grid already held.
            If SearchSong = False Then
                If txtPnlSongPlay.Text = "songlist" Then

                    QueryDataBaseLoad()


                ElseIf txtPnlSongPlay.Text = "hitlist" Then

                    QueryDataBaseHits()


                ElseIf txtPnlSongPlay.Text = "newlist" Then

                    QueryDataBaseNew()

                ElseIf txtPnlSongPlay.Text = "popularlist" Then

                    QueryDataBasePopular()

                ElseIf txtPnlSongPlay.Text = "movielist" Then

                    QueryDataBaseMovie()

                End If
            Else
                If txtPnlSongPlay.Text = "songlist" Then

                    QueryDataBaseSearch()

                ElseIf txtPnlSongPlay.Text = "hitlist" Then

                    QueryDataBaseHitsSearch()

                ElseIf txtPnlSongPlay.Text = "newlist" Then

                    QueryDataBaseNewSearch()

                ElseIf txtPnlSongPlay.Text = "popularlist" Then

                    QueryDataBasePopularSearch()

                ElseIf txtPnlSongPlay.Text = "movielist" Then

                    QueryDataBaseMovieSearch()

                End If
            End If

            ' Only the movie panel uses dgvMovieList; every other panel counts dgvSongList rows.
            If txtPnlSongPlay.Text = "movielist" Then

                lbl_count.Text = dgvMovieList.RowCount
                tryslidermovielist()

            Else

                lbl_count.Text = dgvSongList.RowCount
                tryslidersonglist()

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Seeks 5 seconds ahead in the current video rather than changing song; currentPosition is in
    ''' seconds, so 62.5 becomes 67.5. CheckScoreOn is cleared on each seek.
    ''' </summary>
    Private Sub next_lagu()

        Try
            CheckScoreOn = False
            formVideoPlayer.AxWMPvideo.Ctlcontrols.currentPosition = Val(formVideoPlayer.AxWMPvideo.Ctlcontrols.currentPosition) + 5

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Seeks 5 seconds back in the same way; at 3 s the computed position is -2, which is handed to
    ''' the player as is.
    ''' </summary>
    Private Sub previous_lagu()

        Try
            CheckScoreOn = False
            formVideoPlayer.AxWMPvideo.Ctlcontrols.currentPosition = Val(formVideoPlayer.AxWMPvideo.Ctlcontrols.currentPosition) - 5

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Toggles on CheckPause alone, not on the player's actual state, so the flag must stay in step
    ''' with formVideoPlayer.AxWMPvideo.
    ''' </summary>
    Public Sub pause() '-----------pause

        Try

            If CheckPause = False Then
                formVideoPlayer.AxWMPvideo.Ctlcontrols.pause()
                CheckPause = True
                CheckPlay = False

            Else
                formVideoPlayer.AxWMPvideo.Ctlcontrols.play()

                CheckPause = False
                CheckPlay = True

            End If

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Stops the current song, then clears both flags so Play takes its start branch and begins the
    ''' head of the queue; if the queue is empty, Rows(0) on the last line throws and the Catch ends
    ''' the method.
    ''' </summary>
    Public Sub berhenti_lagu()

        Try

            k_player2.k_Stop2()
            CheckPlay = False
            CheckPause = False
            Play()
            formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Restarts the current video by seeking to 0 seconds, leaving the queue and flags as they are.
    ''' </summary>
    Sub repeat()

        Try
            formVideoPlayer.AxWMPvideo.Ctlcontrols.currentPosition = 0

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Steps one page of 9 rows back; it runs only while both FLoading flags are "1", meaning
    ''' neither the category splash nor the preset form is open.
    ''' </summary>
    Private Sub pageup()

        If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then

            Try
                lbl_page.Text = lbl_page.Text - 9
                lbl_btn.Text = 1  'letak turn on spruit
                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)

                ' The clamp comes after the subtraction: from lbl_page 4 the step gives -5, which
                ' becomes 0, so the first page is reloaded.
                If lbl_page.Text < 0 Then
                    lbl_page.Text = 0

                End If

                If txtPnlSongPlay.Text = "movielist" Then

                    ' Uses the search query whenever the search box has text, the same rule
                    ' category uses to set SearchSong.
                    If txtSearchSong.Text = "" Then

                        QueryDataBaseMovie()

                    Else

                        QueryDataBaseMovieSearch()

                    End If
                    lbl_count.Text = dgvMovieList.RowCount
                    tryslidermovielist()
                    ' If the reloaded page is empty, Rows(0) throws and the Catch swallows it.
                    dgvMovieList.Rows(0).Selected = True

                Else

                    ' Only four song panels are handled; any other value of txtPnlSongPlay reloads
                    ' nothing but still recounts dgvSongList.
                    If txtPnlSongPlay.Text = "songlist" Then

                        If txtSearchSong.Text = "" Then

                            QueryDataBaseLoad()

                        Else
                            QueryDataBaseSearch()

                        End If


                    ElseIf txtPnlSongPlay.Text = "hitlist" Then

                        If txtSearchSong.Text = "" Then

                            QueryDataBaseHits()

                        Else
                            QueryDataBaseHitsSearch()

                        End If


                    ElseIf txtPnlSongPlay.Text = "popularlist" Then

                        If txtSearchSong.Text = "" Then

                            QueryDataBasePopular()

                        Else
                            QueryDataBasePopularSearch()

                        End If


                    ElseIf txtPnlSongPlay.Text = "newlist" Then

                        If txtSearchSong.Text = "" Then

                            QueryDataBaseNew()

                        Else
                            QueryDataBaseNewSearch()

                        End If

                    End If

                    lbl_count.Text = dgvSongList.RowCount
                    tryslidersonglist()
                    dgvSongList.Rows(0).Selected = True

                End If

            Catch ex As Exception

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Steps one page of 9 rows forward, under the same FLoading guard as pageup.
    ''' </summary>
    Private Sub pagedown()

        If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then

            Try
                ' lbl_count is converted to a number for the comparison. A page with fewer than 9
                ' rows counts as the last one, so the page is not advanced and only the highlight
                ' resets. With exactly 9 rows the step goes ahead even if no further rows exist.
                If lbl_count.Text < 9 Then

                    If txtPnlSongPlay.Text = "movielist" Then
                        dgvMovieList.Rows(0).Selected = True
                    Else
                        dgvSongList.Rows(0).Selected = True
                    End If

                    AxShockwaveFlash1.SetVariable("txt1_text.text", 1)

                    Exit Sub

                End If

                ' From lbl_page 0 this gives 9, and the highlight starts on slot 9, the bottom row
                ' of the new page.
                lbl_page.Text = lbl_page.Text + 9
                lbl_btn.Text = 9  'letak turn on spruit
                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)

                If txtPnlSongPlay.Text = "movielist" Then

                    If txtSearchSong.Text = "" Then

                        QueryDataBaseMovie()

                    Else

                        QueryDataBaseMovieSearch()

                    End If
                    lbl_count.Text = dgvMovieList.RowCount
                    tryslidermovielist()
                    ' A short new page moves the highlight to row 0 and tells the Flash overlay
                    ' about slot 1; a full one selects row 8, under slot 9.
                    If lbl_count.Text < 9 Then
                        dgvMovieList.Rows(0).Selected = True
                        AxShockwaveFlash1.SetVariable("txt1_text.text", 1)
                    Else
                        dgvMovieList.Rows(8).Selected = True
                    End If

                Else

                    If txtPnlSongPlay.Text = "songlist" Then

                        If txtSearchSong.Text = "" Then

                            QueryDataBaseLoad()

                        Else
                            QueryDataBaseSearch()

                        End If


                    ElseIf txtPnlSongPlay.Text = "hitlist" Then

                        If txtSearchSong.Text = "" Then

                            QueryDataBaseHits()

                        Else
                            QueryDataBaseHitsSearch()

                        End If


                    ElseIf txtPnlSongPlay.Text = "popularlist" Then

                        If txtSearchSong.Text = "" Then

                            QueryDataBasePopular()

                        Else
                            QueryDataBasePopularSearch()

                        End If


                    ElseIf txtPnlSongPlay.Text = "newlist" Then

                        If txtSearchSong.Text = "" Then

                            QueryDataBaseNew()

                        Else
                            QueryDataBaseNewSearch()

                        End If

                    End If

                    lbl_count.Text = dgvSongList.RowCount
                    tryslidersonglist()

                    ' If the new page is empty, Rows(0) throws and lbl_page stays advanced,
                    ' because the Catch does not undo it.
                    If lbl_count.Text < 9 Then
                        dgvSongList.Rows(0).Selected = True
                        AxShockwaveFlash1.SetVariable("txt1_text.text", 1)
                    Else
                        dgvSongList.Rows(8).Selected = True
                    End If

                End If

            Catch ex As Exception

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Loads a song file into the video player from one of two network locations; unlike the other
    ''' methods it has no Try, so a failure here reaches the caller.
    ''' </summary>
    Sub kirim_lagu()

        FLoading.txtPathvalue.Text = FLoading.txt_kirimlagu.Text
        ' Builds a UNC path from "\\", the host in txtAddress1, "\lagu" and txtPathvalue appended
        ' as is; with txtPathvalue "\a.mp4" the tail is "\lagu\a.mp4", so txtPathvalue must bring
        ' its own leading backslash.
        FLoading.txtPathLagu1.Text = "\\" + FLoading.txtAddress1.Text + "\lagu" + FLoading.txtPathvalue.Text
        FLoading.txtPathLagu2.Text = "\\" + FLoading.txtAddress2.Text + "\lagu" + FLoading.txtPathvalue.Text
        CheckPlay = True
        CheckPause = False
        ' Each new song starts from neutral key and tempo: pitch 1 and tempo 1.
        formVideoPlayer.trbPitchDisplay2.Value = 0
        FLoading.txtkey.Text = "1"
        formVideoPlayer.acc.API.Pitch = 1
        FLoading.txttempo.Text = "1"
        formVideoPlayer.acc.API.Tempo = 1
        formVideoPlayer.AxWMPvideo.stretchToFit = True
        formVideoPlayer.AxWMPvideo.enableContextMenu = False
        ' Width and Height grow by 2 pixels on every call, so repeated loads enlarge the control
        ' step by step.
        formVideoPlayer.AxWMPvideo.Width += 2
        formVideoPlayer.AxWMPvideo.Height += 2
        formVideoPlayer.pnlVideoPlayer.Visible = True
        formVideoPlayer.pnlStandby.Visible = False
        Dim lcVocal As Integer

        ' The first address wins when the file exists there. If neither path exists, URL is left
        ' as it was and the previous media stays loaded, although the panels above have already
        ' switched to the player.
        If System.IO.File.Exists(FLoading.txtPathLagu1.Text) Then


            formVideoPlayer.AxWMPvideo.URL = FLoading.txtPathLagu1.Text
            formVideoPlayer.AxWMPvideo.uiMode = "none"

        ElseIf System.IO.File.Exists(FLoading.txtPathLagu2.Text) Then

            formVideoPlayer.AxWMPvideo.URL = FLoading.txtPathLagu2.Text
            formVideoPlayer.AxWMPvideo.uiMode = "none"

        End If

        formVideoPlayer.AxWMPvideo.uiMode = "none"
        formVideoPlayer.AxWMPvideo.uiMode = "none"

        formVideoPlayer.vocalstate = lcVocal
        formVideoPlayer.vocalstateOff = 1

        If FLoading.txtBlackbox.Text = "1" Then
            FLoading.blackbox_nyala()
        End If

    End Sub

End Class
