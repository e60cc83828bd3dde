''' <summary>
''' Drives the Windows Media Player control on PlayerSingle: k_play starts a song, k_Pause pauses
''' it, and k_Stop stops it and clears its playlist. k_play builds the song path under a lagu share
''' on the host in FLoading.txtAddress1. If that file is missing it falls back to txtAddress2, and
''' if both are missing it stops playback through berhenti_lagu. Before playing it resets pitch and
''' tempo. After starting it records folder and file details through FLoading, and outside the movie
''' list it also records popularity and royalty data.
''' </summary>
Public Class PlayerCls
    Public Sub k_play(ByVal pcPath As String, ByVal songTitleArtist As String, ByVal songNexts As String, ByVal lcVolume As String, ByVal lcChannel As Integer, ByVal lcChanOff As Integer, ByVal lcpopular As String, ByVal lcid As Integer)
        Try
            ' An empty or null path does nothing, and the previous song's state remains.
            If String.IsNullOrEmpty(pcPath) = False Then
                PlayerSingle.wmpKaraoke.Visible = True
                PlayerSingle.wmpKaraoke.uiMode = "none"
                PlayerSingle.txtLblNowPlaying.Text = songTitleArtist.ToString()
                ' The next-song caption reads "No Song" whenever PlayerBody's playlist grid has no
                ' rows, whatever songNexts holds.
                If PlayerBody.dgvPlayList.Rows.Count = 0 Then
                    PlayerSingle.txtLblNextSongs.Text = "No Song"
                Else
                    PlayerSingle.txtLblNextSongs.Text = songNexts
                End If

                FLoading.txtpopular.Text = lcpopular
                FLoading.txtPathvalue.Text = pcPath
                FLoading.lbl_idlaguroyalti.Text = lcid
                ' The path is joined without adding a separator, so pcPath must start with one.
                ' For example, host srv1 and pcPath \pop\a.mp4 give \\srv1\lagu\pop\a.mp4.
                FLoading.txtPathLagu1.Text = "\\" + FLoading.txtAddress1.Text + "\lagu" + pcPath
                FLoading.txtPathLagu2.Text = "\\" + FLoading.txtAddress2.Text + "\lagu" + pcPath


                If IO.File.Exists(FLoading.txtPathLagu1.Text) Then
                    ' Pitch and tempo go back to neutral values so that adjustments made during
                    ' the previous song do not carry over.
                    PlayerSingle.trbPitchDisplay.Value = 0
                    FLoading.txtkey.Text = "1"
                    PlayerSingle.txtPitchDisplay.Text = "1.0"
                    FLoading.txttempo.Text = "1"
                    PlayerSingle.acc.API.Tempo = 1.0F
                    PlayerSingle.wmpKaraoke.URL = FLoading.txtPathLagu1.Text
                    PlayerSingle.wmpKaraoke.settings.volume = lcVolume
                    PlayerSingle.wmpKaraoke.Ctlcontrols.play()
                    PlayerSingle.wmpKaraoke.stretchToFit = True
                    PlayerSingle.wmpKaraoke.enableContextMenu = False
                    PlayerSingle.wmpKaraoke.Width += 2
                    PlayerSingle.wmpKaraoke.Height += 2

                    PlayerSingle.pnlMoviePlayer.Visible = True
                    PlayerSingle.pnlStandby.Visible = False
                    PlayerSingle.pnlMovieVideo.Visible = False

                    PlayerSingle.vocalstate = lcChannel
                    PlayerSingle.vocalstateOff = lcChanOff

                    If FLoading.txtBlackbox.Text = "1" Then
                        FLoading.blackbox_nyala()
                    End If
                    FLoading.song_folder()
                    FLoading.song_file()
                    If PlayerBody.txtPnlSongPlay.Text <> "movielist" Then
                        ' The stored count is parsed with CDbl and incremented, so "41" becomes
                        ' "42". Non-numeric text throws, and the outer Catch then skips
                        ' update_popular and insert_royalti.
                        FLoading.txtpopular.Text = CDbl(FLoading.txtpopular.Text) + 1
                        FLoading.update_popular()
                        FLoading.insert_royalti()
                    End If

                ElseIf IO.File.Exists(FLoading.txtPathLagu2.Text) Then
                    ' The second host gets the same setup and is used only when the first host's
                    ' file is absent.
                    PlayerSingle.trbPitchDisplay.Value = 0
                    FLoading.txtkey.Text = "1"
                    PlayerSingle.txtPitchDisplay.Text = "1.0"
                    FLoading.txttempo.Text = "1"
                    PlayerSingle.acc.API.Tempo = 1.0F

                    PlayerSingle.wmpKaraoke.URL = FLoading.txtPathLagu2.Text
                    PlayerSingle.wmpKaraoke.settings.volume = lcVolume
                    PlayerSingle.wmpKaraoke.Ctlcontrols.play()
                    PlayerSingle.wmpKaraoke.stretchToFit = True
                    PlayerSingle.wmpKaraoke.enableContextMenu = False
                    PlayerSingle.wmpKaraoke.Width += 2
                    PlayerSingle.wmpKaraoke.Height += 2

                    PlayerSingle.pnlMoviePlayer.Visible = True
                    PlayerSingle.pnlStandby.Visible = False
                    PlayerSingle.pnlMovieVideo.Visible = False
                    PlayerSingle.vocalstate = lcChannel
                    PlayerSingle.vocalstateOff = lcChanOff

                    If FLoading.txtBlackbox.Text = "1" Then
                        FLoading.blackbox_nyala()
                    End If
                    FLoading.song_folder()
                    FLoading.song_file()

                    If PlayerBody.txtPnlSongPlay.Text <> "movielist" Then
                        FLoading.txtpopular.Text = CDbl(FLoading.txtpopular.Text) + 1
                        'popular table insert -update
                        FLoading.update_popular()
                        FLoading.insert_royalti()

                    End If
                Else
                    ' Reached only when neither host has the file.
                    PlayerBody.lblNowPlaying.Text = "No Song"
                    PlayerBody.berhenti_lagu()
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Public Sub k_Pause()
        PlayerSingle.wmpKaraoke.Ctlcontrols.pause()
    End Sub

    Public Sub k_Stop()
        Try
            ' The duration display is reset before stopping. Any exception from these steps is
            ' ignored, so if stop fails the playlist is not cleared.
            PlayerBody.txtDuration.Text = 0
            PlayerSingle.wmpKaraoke.Ctlcontrols.stop()
            PlayerSingle.wmpKaraoke.currentPlaylist.clear()
        Catch ex As Exception

        End Try

    End Sub



End Class
