' Handles the navigation, microphone, vocal, score and play keys for the player form by routing
' each press according to shared text fields on FLoading: txtpreset_form ("2" while the preset
' form is open), txtcat ("1" for the song grids, "2" for the category form) and txtCom. atas and
' bawah move the selection up or down one row in whichever grid txtPnlSongPlay names, or pass the
' move to FPreset while it is open. play_lagu does the same for Enter, either confirming the
' preset form, starting or resuming a song, or closing the category form. vocal and score flip a
' state, then show a splash form over a disabled player. Every method except spasi catches any
' exception and ends silently, keeping whatever steps already ran.
Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Moves the selection up one row. An open preset form takes the key ahead of every grid, and
    ''' the grids move only while txtcat is "1". The songlist, hitlist, newlist and popularlist
    ''' modes all move dgvSongList, so they behave the same. On row 0 nothing changes, and a grid
    ''' with no current cell throws, which the inner Catch swallows.
    ''' </summary>
    Private Sub atas()
        Try
            If FLoading.txtpreset_form.Text = "2" Then
                'preset
                FPreset.micup()
            ElseIf txtPnlSongPlay.Text = "songlist" And FLoading.txtcat.Text = "1" Then
                Try
                    'songselect
                    If dgvSongList.CurrentCell.RowIndex > 0 Then
                        ' Reusing the current column index keeps the highlight in the same column
                        ' as it moves to the row above.
                        dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex - 1)
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "playlist" And FLoading.txtcat.Text = "1" Then
                'playlist select
                Try
                    If dgvPlayList.CurrentCell.RowIndex > 0 Then
                        dgvPlayList.CurrentCell = dgvPlayList.Item(dgvPlayList.CurrentCell.ColumnIndex, dgvPlayList.CurrentCell.RowIndex - 1)
                        ' Only the playlist mode copies the selection into FLoading: the new row
                        ' index and the value in column 9 of that row. For example, moving from
                        ' row 3 to row 2 sets lbl_selected to "2" through implicit conversion.
                        FLoading.lbl_selected.Text = dgvPlayList.CurrentCell.RowIndex
                        FLoading.playlist_id.Text = dgvPlayList.Rows.Item(dgvPlayList.CurrentCell.RowIndex).Cells(9).Value
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "hitlist" And FLoading.txtcat.Text = "1" Then
                Try
                    ' hitslist selected
                    If dgvSongList.CurrentCell.RowIndex > 0 Then
                        dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex - 1)
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "newlist" And FLoading.txtcat.Text = "1" Then
                Try
                    If dgvSongList.CurrentCell.RowIndex > 0 Then
                        dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex - 1)
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "popularlist" And FLoading.txtcat.Text = "1" Then
                Try
                    If dgvSongList.CurrentCell.RowIndex > 0 Then
                        dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex - 1)
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "movielist" And FLoading.txtcat.Text = "1" Then
                Try
                    If dgvMovieList.CurrentCell.RowIndex > 0 Then
                        dgvMovieList.CurrentCell = dgvMovieList.Item(dgvMovieList.CurrentCell.ColumnIndex, dgvMovieList.CurrentCell.RowIndex - 1)
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Mirror of atas that moves the selection down one row. The bound is RowCount - 1, so with 5
    ''' rows the selection stops at row 4.
    ''' </summary>
    Private Sub bawah()
        Try
            If FLoading.txtpreset_form.Text = "2" Then
                'preset
                FPreset.micdown()
            ElseIf txtPnlSongPlay.Text = "songlist" And FLoading.txtcat.Text = "1" Then
                Try
                    'songselect
                    If dgvSongList.CurrentCell.RowIndex < dgvSongList.RowCount - 1 Then
                        dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex + 1)
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "playlist" And FLoading.txtcat.Text = "1" Then
                'playlist select
                Try
                    If dgvPlayList.CurrentCell.RowIndex < dgvPlayList.RowCount - 1 Then
                        dgvPlayList.CurrentCell = dgvPlayList.Item(dgvPlayList.CurrentCell.ColumnIndex, dgvPlayList.CurrentCell.RowIndex + 1)
                        ' Same FLoading bookkeeping as in atas, so lbl_selected and playlist_id
                        ' follow the playlist selection in both directions.
                        FLoading.lbl_selected.Text = dgvPlayList.CurrentCell.RowIndex
                        FLoading.playlist_id.Text = dgvPlayList.Rows.Item(dgvPlayList.CurrentCell.RowIndex).Cells(9).Value
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "hitlist" And FLoading.txtcat.Text = "1" Then
                Try
                    ' hitslist selected
                    If dgvSongList.CurrentCell.RowIndex < dgvSongList.RowCount - 1 Then
                        dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex + 1)
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "newlist" And FLoading.txtcat.Text = "1" Then
                Try
                    'newsong list select
                    If dgvSongList.CurrentCell.RowIndex < dgvSongList.RowCount - 1 Then
                        dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex + 1)
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "popularlist" And FLoading.txtcat.Text = "1" Then
                Try
                    ' popular list select
                    If dgvSongList.CurrentCell.RowIndex < dgvSongList.RowCount - 1 Then
                        dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex + 1)
                    End If
                Catch ex As Exception

                End Try
            ElseIf txtPnlSongPlay.Text = "movielist" And FLoading.txtcat.Text = "1" Then
                Try
                    'movielist select
                    If dgvMovieList.CurrentCell.RowIndex < dgvMovieList.RowCount - 1 Then
                        dgvMovieList.CurrentCell = dgvMovieList.Item(dgvMovieList.CurrentCell.ColumnIndex, dgvMovieList.CurrentCell.RowIndex + 1)
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Toggles the preset form, and does nothing while txtCom reads "COM0". The first press sets
    ''' the flag to "2", shows FPreset, and drops TopMost on this form so the preset form can sit
    ''' above it. The second press calls mic_enter while FPreset is still open, closes it, and sets
    ''' the flag back to "1", which returns the arrows and Enter to the grids.
    ''' </summary>
    Private Sub preset()
        Try
            If FLoading.txtCom.Text <> "COM0" And FLoading.txtpreset_form.Text = "1" Then
                FLoading.txtpreset_form.Text = "2"
                FPreset.Show()
                Me.TopMost = False
            ElseIf FLoading.txtCom.Text <> "COM0" And FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                FLoading.txtpreset_form.Text = "1"
                Me.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Lowers the mic through FLoading. lblMicVol records the last direction, so the arrow image is
    ''' flipped only when the direction changes. Pressing down twice flips it once. If lblMicVol
    ''' holds neither "up" nor "down", the first press sets the label without flipping.
    ''' </summary>
    Sub mic_down()
        Try
            If FLoading.txtCom.Text <> "COM0" Then
                FLoading.mic_down()
                If lblMicVol.Text = "up" Then
                    pb_mic.Image.RotateFlip(RotateFlipType.Rotate180FlipNone)
                    pb_mic.Refresh()
                End If
                lblMicVol.Text = "down"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as mic_down in the other direction. Each flip is Rotate180, so two direction changes
    ''' bring the image back to where it started.
    ''' </summary>
    Sub mic_up()
        Try
            If FLoading.txtCom.Text <> "COM0" Then
                FLoading.mic_up()
                If lblMicVol.Text = "down" Then
                    pb_mic.Image.RotateFlip(RotateFlipType.Rotate180FlipNone)
                    pb_mic.Refresh()
                End If
                lblMicVol.Text = "up"
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Flips txt_check between "vocalnyaoff" and "vocalnyaon". In both branches it swaps the
    ''' player's audio track between index 2 and index 3, so the swap depends only on the current
    ''' index and txt_check simply records the state. Any other index is left alone. If txt_check
    ''' holds neither value, nothing is toggled but the splash still appears.
    ''' </summary>
    Sub vocal()
        Try
            If txt_check.Text = "vocalnyaoff" Then
                txt_check.Text = "vocalnyaon"
                If PlayerSingle.wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 2 Then
                    PlayerSingle.wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 3
                ElseIf PlayerSingle.wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 3 Then
                    PlayerSingle.wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 2
                End If
            ElseIf txt_check.Text = "vocalnyaon" Then
                txt_check.Text = "vocalnyaoff"
                If PlayerSingle.wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 2 Then
                    PlayerSingle.wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 3
                ElseIf PlayerSingle.wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 3 Then
                    PlayerSingle.wmpKaraoke.Ctlcontrols.currentAudioLanguageIndex = 2
                End If
            End If
            ' The splash is shown topmost while this form gives up TopMost and is disabled.
            ' Nothing in this method enables the form again.
            SplashVocal.Show()
            Me.TopMost = False
            Me.Enabled = False
            SplashVocal.TopMost = True
            SplashVocal.BringToFront()
        Catch ex As Exception

        End Try
    End Sub

    Sub score()
        Try
            ' Each call turns PlayerSingle.scorestatus, set at load from FLoading.txtScrore, the
            ' other way.
            If PlayerSingle.scorestatus = True Then
                ' Both branches show the same splash. Only three values differ: CheckScoreOn, the
                ' splash text and the new scorestatus, and each is set to the opposite of the
                ' current status.
                CheckScoreOn = False
                SplashScore.Show()
                Me.TopMost = False
                Me.Enabled = False
                SplashScore.TopMost = True
                SplashScore.BringToFront()
                SplashScore.txtScoreStatus.Text = "scoreoff"
                PlayerSingle.scorestatus = False
            Else
                CheckScoreOn = True
                SplashScore.Show()
                Me.TopMost = False
                Me.Enabled = False
                SplashScore.TopMost = True
                SplashScore.BringToFront()
                SplashScore.txtScoreStatus.Text = "scoreon"
                PlayerSingle.scorestatus = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one has no Try.
    ''' </summary>
    Private Sub spasi()
        If FLoading.txtcat.Text = "1" Then
            txtSearchSong.Text &= " "
            ' Moving the caret to the end after the append makes the next typed character land
            ' after the new space.
            txtSearchSong.Select(txtSearchSong.Text.Length, 0)
        End If
    End Sub

    ''' <summary>
    ''' Enter key. Because the category check further down is a separate If, a press that closes the
    ''' preset form while txtcat is "2" also closes the category form. When txtcat is "1", the first
    ''' block leaves it unchanged, so the category block does not run.
    ''' </summary>
    Private Sub play_lagu()
        Dim idtrack As Integer
        Dim channeloffs As String
        Dim SongID As Integer

        Dim judul As String = ""
        Dim tahun As String
        Dim channel As String

        Dim volume As String = ""
        Dim first_song As String
        Dim songTitle As String = ""
        first_song = ""
        channeloffs = ""



        Try
            ' Same confirm-and-close steps as the second press in preset, but without the txtCom
            ' check.
            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()
                FPreset.Close()
                Me.Focus()
                FLoading.txtpreset_form.Text = "1"
            ElseIf FLoading.txtcat.Text = "1" Then
                If CheckPause = False Then
                    ' Column layout of the song grid: 1 title, 2 path, 3 volume, 4 channel, 7
                    ' popular, 8 song id. An empty grid leaves CurrentCell Nothing, and the exception
                    ' is caught, so Enter does nothing.
                    songTitle = dgvSongList.Rows(dgvSongList.CurrentCell.RowIndex).Cells(1).Value
                    judul = dgvSongList.Rows(dgvSongList.CurrentCell.RowIndex).Cells(2).Value
                    volume = dgvSongList.Rows(dgvSongList.CurrentCell.RowIndex).Cells(3).Value
                    channel = dgvSongList.Rows(dgvSongList.CurrentCell.RowIndex).Cells(4).Value
                    tahun = dgvSongList.Rows(dgvSongList.CurrentCell.RowIndex).Cells(7).Value
                    SongID = dgvSongList.Rows(dgvSongList.CurrentCell.RowIndex).Cells(8).Value
                    ' first_song is the column-1 title of the playlist's first row, or "No Song"
                    ' when the playlist is empty.
                    If dgvPlayList.Rows.Count > 0 Then
                        first_song = dgvPlayList.Rows(0).Cells(1).Value
                    Else
                        first_song = "No Song"
                    End If


                    ' ST maps to track 1, L to 2 and R to 3, and channeloffs is always "1". Any
                    ' other channel leaves idtrack at 0 and channeloffs empty when they reach
                    ' k_play.
                    If channel = "ST" Then
                        idtrack = 1
                        ' Assigning the Integer 1 to a String gives "1" through implicit
                        ' conversion.
                        channeloffs = 1
                    ElseIf channel = "L" Then
                        idtrack = 2
                        channeloffs = 1
                    ElseIf channel = "R" Then
                        idtrack = 3
                        channeloffs = 1
                    End If
                    k_player.k_play(judul, songTitle, first_song, volume, idtrack, channeloffs, tahun, SongID)
                    ' After a fresh start, CheckPlay is also mirrored as text in
                    ' txtCheckPlaystate.
                    CheckPlay = True
                    txtCheckPlaystate.Text = "True"
                    CheckPause = False
                Else
                    ' When CheckPause is True, the player resumes its current media and k_play is
                    ' not called. This path sets CheckPlay and CheckPause but leaves
                    ' txtCheckPlaystate as it is.
                    PlayerSingle.wmpKaraoke.Ctlcontrols.play()
                    CheckPlay = True
                    CheckPause = False
                End If
            End If
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                ' Setting the default form instance to Nothing makes the next use of
                ' FCategori build a fresh form, not reuse the disposed one.
                FCategori = Nothing
                ' Copies the chosen category from FLoading, starts timercat2 and runs category().
                ' It then sets txtcat back to "1", so later arrows and Enter drive the song grids,
                ' and hands focus to the search box.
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
