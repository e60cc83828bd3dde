' Starts, pauses and stops playback on the video player form's media control. k_play2 builds the
' song's full path by adding the relative path to the "\lagu" folder on one of two network
' addresses. It tries the first address, then the second, and otherwise shows "No Song" and calls
' PlayerDouble.berhenti_lagu. State passes through the text boxes of shared form instances
' (FLoading, formVideoPlayer, PlayerDouble), which FLoading's follow-up calls then read.
Imports System.IO
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient.MySqlConnection
Imports System.Math
Imports System.Drawing.Drawing2D

Public Class PlayerClass2

    Public Sub k_play2(ByVal pcPath As String, ByVal songTitleArtist As String, ByVal songNexts As String, ByVal pathPlaylist As String, ByVal lcVolume As String, ByVal lcChannel As Integer, ByVal lcChanOff As Integer, ByVal lcpopular As String, ByVal lcid As Integer)
        Dim lcSkin As String = ""

        Try
            ' An empty or Nothing path skips everything, leaving the current playback untouched.
            If Not String.IsNullOrEmpty(pcPath) = True Then

                formVideoPlayer.AxWMPvideo.Visible = True
                formVideoPlayer.AxWMPvideo.uiMode = "none"
                formVideoPlayer.txtLblNowPlaying2.Text = songTitleArtist.ToString

                ' An empty playlist grid still lets pcPath play; only the next-song label and the
                ' berhenti_lagu call change.
                If FDgv3.dgvPlayList.Rows.Count = 0 Then
                    formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                    PlayerDouble.berhenti_lagu()
                Else
                    formVideoPlayer.txtLblNextSongs2.Text = songNexts
                    FLoading.txt_playlist.Text = "\\" & FLoading.txtAddress1.Text & "\lagu" + pathPlaylist
                End If
                FLoading.lbl_idlaguroyalti.Text = lcid

                lcSkin = "\\" & FLoading.txtAddress1.Text & "\lagu"

                FLoading.txtpopular.Text = lcpopular 'tmbhan popular
                FLoading.txtPathvalue.Text = pcPath
                ' pcPath is appended directly, so it must begin with a backslash. For example,
                ' address "srv1" and pcPath "\a.mpg" give "\\srv1\lagu\a.mpg".
                FLoading.txtPathLagu1.Text = "\\" & FLoading.txtAddress1.Text & "\lagu" + pcPath
                FLoading.txtPathLagu2.Text = "\\" & FLoading.txtAddress2.Text & "\lagu" + pcPath

                If File.Exists(FLoading.txtPathLagu1.Text) = True Then

                    ' Pitch and tempo are reset to 1 and the trackbar to 0, so every song starts
                    ' at its own key and speed.
                    formVideoPlayer.trbPitchDisplay2.Value = 0
                    FLoading.txtkey.Text = "1"
                    formVideoPlayer.acc.API.Pitch = 1
                    FLoading.txttempo.Text = "1"
                    formVideoPlayer.acc.API.Tempo = 1

                    formVideoPlayer.AxWMPvideo.URL = FLoading.txtPathLagu1.Text
                    ' lcVolume is converted implicitly. A non-numeric value throws, and the empty
                    ' Catch skips the rest of the setup.
                    formVideoPlayer.AxWMPvideo.settings.volume = lcVolume
                    formVideoPlayer.AxWMPvideo.Ctlcontrols.play()
                    formVideoPlayer.AxWMPvideo.stretchToFit = True
                    formVideoPlayer.AxWMPvideo.enableContextMenu = False
                    formVideoPlayer.AxWMPvideo.Width = formVideoPlayer.AxWMPvideo.Width + 2
                    formVideoPlayer.AxWMPvideo.Height = formVideoPlayer.AxWMPvideo.Height + 2
                    formVideoPlayer.pnlVideoPlayer.Visible = True
                    formVideoPlayer.pnlStandby.Visible = False
                    formVideoPlayer.vocalstate = lcChannel
                    formVideoPlayer.vocalstateOff = lcChanOff

                    If FLoading.txtBlackbox.Text = "1" Then
                        FLoading.blackbox_nyala()
                    End If

                    ' These run after the URL is set, so they see the new txtPathvalue and path
                    ' boxes.
                    FLoading.song_folder()
                    FLoading.song_file()


                    ' In "movielist" mode the popularity count and royalty record are left
                    ' unchanged.
                    If PlayerDouble.txtPnlSongPlay.Text <> "movielist" Then
                        ' The text "41" plus 1 is converted numerically and stored back as "42". A
                        ' non-numeric count throws and is absorbed by the Catch.
                        FLoading.txtpopular.Text = FLoading.txtpopular.Text + 1 'tmbhan popular lagu
                        FLoading.update_popular()
                        FLoading.insert_royalti()
                    End If

                ElseIf File.Exists(FLoading.txtPathLagu2.Text) = True Then

                    formVideoPlayer.trbPitchDisplay2.Value = 0
                    FLoading.txtkey.Text = "1"
                    formVideoPlayer.acc.API.Pitch = 1
                    FLoading.txttempo.Text = "1"
                    formVideoPlayer.acc.API.Tempo = 1

                    formVideoPlayer.AxWMPvideo.URL = FLoading.txtPathLagu2.Text
                    formVideoPlayer.AxWMPvideo.settings.volume = lcVolume
                    formVideoPlayer.AxWMPvideo.Ctlcontrols.play()
                    formVideoPlayer.AxWMPvideo.stretchToFit = True
                    formVideoPlayer.AxWMPvideo.enableContextMenu = False
                    formVideoPlayer.AxWMPvideo.Width = formVideoPlayer.AxWMPvideo.Width + 2
                    formVideoPlayer.AxWMPvideo.Height = formVideoPlayer.AxWMPvideo.Height + 2
                    formVideoPlayer.pnlVideoPlayer.Visible = True
                    formVideoPlayer.pnlStandby.Visible = False
                    formVideoPlayer.vocalstate = lcChannel
                    formVideoPlayer.vocalstateOff = lcChanOff

                    If FLoading.txtBlackbox.Text = "1" Then
                        FLoading.blackbox_nyala()
                    End If

                    FLoading.song_folder()
                    FLoading.song_file()


                    If PlayerDouble.txtPnlSongPlay.Text <> "movielist" Then
                        FLoading.txtpopular.Text = FLoading.txtpopular.Text + 1 'tmbhan popular lagu
                        FLoading.update_popular()
                        FLoading.insert_royalti()
                    End If

                Else
                    ' Neither copy of the file exists, so the Flash panel shows "No Song" and
                    ' playback is stopped.
                    PlayerDouble.AxShockwaveFlash1.SetVariable("txt_play.text", "No Song")
                    PlayerDouble.berhenti_lagu()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Unlike k_Stop2, this call has no Try block, so any exception goes to the caller.
    ''' </summary>
    Public Sub k_Pause2()
        formVideoPlayer.AxWMPvideo.Ctlcontrols.pause()
    End Sub

    Public Sub k_Stop2()

        Try
            ' Resetting the duration display comes first. Clearing the playlist means playback can
            ' only resume through a new URL, which k_play2 sets.
            PlayerDouble.txtDuration2.Text = 0
            formVideoPlayer.AxWMPvideo.Ctlcontrols.stop()
            formVideoPlayer.AxWMPvideo.currentPlaylist.clear()
        Catch ex As Exception

        End Try
    End Sub

End Class
