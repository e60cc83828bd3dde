#Region "Imports"

Imports System
Imports System.Reflection.Assembly
Imports System.Windows.Forms.Clipboard
Imports System.Security.Permissions
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports AxWMPLib
Imports WMPLib
Imports System.Threading.Thread

#End Region

#Region "Fungsi Sesuaikan"


Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches each FSCommand string sent by the Flash menu. Most checks are separate If blocks
    ''' rather than one chain, but only the block whose string equals e.command does anything.
    ''' Within the category blocks the order matters: category() runs before the visible list is
    ''' refreshed.
    ''' </summary>
    Private Sub AxShockwaveFlash1_FSCommand(sender As Object, e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles AxShockwaveFlash1.FSCommand
        If e.command = "songlist" Then songlist()
        If e.command = "karaoke" Then karaoke()
        If e.command = "playlist" Then playlist()
        If e.command = "new" Then newlist()
        If e.command = "hits" Then hits()
        If e.command = "popular" Then popular()
        If e.command = "movie" Then movie()

        If e.command = "mic+" Then mic_up()
        If e.command = "mic-" Then mic_down()

        ' txtPreset is set before FLoading.preset() is called. When FLoading.txtCom reads "COM0",
        ' the chosen preset is only shown on the menu (txt_effect) and preset() is not called.
        If e.command = "preset1" Then
            FLoading.txtPreset.Text = "1"
            AxShockwaveFlash1.SetVariable("txt_effect.text", 1)
            FLoading.txtPreset.Text = 1
            If FLoading.txtCom.Text = "COM0" Then
            Else
                FLoading.preset()
            End If


        ElseIf e.command = "preset2" Then
            FLoading.txtPreset.Text = "2"
            AxShockwaveFlash1.SetVariable("txt_effect.text", 2)
            If FLoading.txtCom.Text = "COM0" Then
            Else
                FLoading.preset()
            End If

        ElseIf e.command = "preset3" Then
            FLoading.txtPreset.Text = "3"
            AxShockwaveFlash1.SetVariable("txt_effect.text", 3)
            If FLoading.txtCom.Text = "COM0" Then
            Else
                FLoading.preset()
            End If

        ElseIf e.command = "preset4" Then
            FLoading.txtPreset.Text = "4"
            AxShockwaveFlash1.SetVariable("txt_effect.text", 4)
            If FLoading.txtCom.Text = "COM0" Then
            Else
                FLoading.preset()
            End If
        End If

        If e.command = "preview" Then preview()



        If e.command = "category" Then kategory()
        ' FLoading.txtcat "2" means FCategori is open. That branch closes and releases it,
        ' and re-enables the search box first. In both branches category() runs while txtcat reads
        ' "2", and txtcat is left at "1" afterwards. txtCategory is copied to FLoading.txtcategory
        ' before category() runs; "all" uses code 1.
        If e.command = "all" Then

            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
                txtCategory.Text = "1"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            Else
                FLoading.txtcat.Text = "2"
                txtCategory.Text = "1"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            End If

            ' After the category changes, the visible list is reloaded to match the current view.
            ' lbl_tampilan 1 or 2 reloads songlist(), 3 reloads popular(), and the movie list is
            ' left as it is. lbl_tampilan.Text is compared as a number, so its text must stay
            ' numeric.
            If txtPnlSongPlay.Text = "movielist" Then
            Else


                If lbl_tampilan.Text = 1 Or lbl_tampilan.Text = 2 Then
                    songlist()
                ElseIf lbl_tampilan.Text = 3 Then
                    popular()
                End If


            End If

        End If


        ' Same steps as "all" with a different category code: indonesia 2, barat 3, mandarin 4,
        ' japan 5, korea 6, malaysia 7, other 8.
        If e.command = "indonesia" Then
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
                txtCategory.Text = "2"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            Else
                FLoading.txtcat.Text = "2"
                txtCategory.Text = "2"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            End If


            If txtPnlSongPlay.Text = "movielist" Then
            Else
                If lbl_tampilan.Text = 1 Or lbl_tampilan.Text = 2 Then
                    songlist()
                ElseIf lbl_tampilan.Text = 3 Then
                    popular()
                End If
            End If

        End If


        ' Category code 3; see "indonesia".
        If e.command = "barat" Then
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
                txtCategory.Text = "3"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            Else
                FLoading.txtcat.Text = "2"
                txtCategory.Text = "3"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            End If

            If txtPnlSongPlay.Text = "movielist" Then
            Else

                If lbl_tampilan.Text = 1 Or lbl_tampilan.Text = 2 Then
                    songlist()
                ElseIf lbl_tampilan.Text = 3 Then
                    popular()
                End If
            End If

        End If


        ' Category code 4; see "indonesia".
        If e.command = "mandarin" Then
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
                txtCategory.Text = "4"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            Else
                FLoading.txtcat.Text = "2"
                txtCategory.Text = "4"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            End If

            If txtPnlSongPlay.Text = "movielist" Then
            Else

                If lbl_tampilan.Text = 1 Or lbl_tampilan.Text = 2 Then
                    songlist()
                ElseIf lbl_tampilan.Text = 3 Then
                    popular()
                End If
            End If

        End If


        ' Category code 5; see "indonesia".
        If e.command = "japan" Then
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
                txtCategory.Text = "5"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            Else
                FLoading.txtcat.Text = "2"
                txtCategory.Text = "5"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            End If

            If txtPnlSongPlay.Text = "movielist" Then
            Else

                If lbl_tampilan.Text = 1 Or lbl_tampilan.Text = 2 Then
                    songlist()
                ElseIf lbl_tampilan.Text = 3 Then
                    popular()
                End If

            End If

        End If


        ' Category code 6; see "indonesia".
        If e.command = "korea" Then
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
                txtCategory.Text = "6"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            Else
                FLoading.txtcat.Text = "2"
                txtCategory.Text = "6"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            End If

            If txtPnlSongPlay.Text = "movielist" Then
            Else

                If lbl_tampilan.Text = 1 Or lbl_tampilan.Text = 2 Then
                    songlist()
                ElseIf lbl_tampilan.Text = 3 Then
                    popular()
                End If

            End If

        End If

        ' Category code 7; see "indonesia".
        If e.command = "malaysia" Then
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
                txtCategory.Text = "7"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            Else
                FLoading.txtcat.Text = "2"
                txtCategory.Text = "7"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            End If

            If txtPnlSongPlay.Text = "movielist" Then
            Else

                If lbl_tampilan.Text = 1 Or lbl_tampilan.Text = 2 Then
                    songlist()
                ElseIf lbl_tampilan.Text = 3 Then
                    popular()
                End If

            End If

        End If


        ' Category code 8; see "indonesia".
        If e.command = "other" Then
            If FLoading.txtcat.Text = "2" Then
                FCategori.Close()
                FCategori.Dispose()
                FCategori = Nothing
                txtSearchSong.Enabled = True
                txtSearchSong.Focus()
                txtCategory.Text = "8"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            Else
                FLoading.txtcat.Text = "2"
                txtCategory.Text = "8"
                FLoading.txtcategory.Text = txtCategory.Text
                category()
                FLoading.txtcat.Text = "1"
            End If

            If txtPnlSongPlay.Text = "movielist" Then
            Else

                If lbl_tampilan.Text = 1 Or lbl_tampilan.Text = 2 Then
                    songlist()
                ElseIf lbl_tampilan.Text = 3 Then
                    popular()
                End If

            End If

        End If

        If e.command = "artist" Then artiss()
        If e.command = "title" Then titlee()
        ' The colon keeps both statements inside the single-line If, so the caret moves only for
        ' clear_search.
        If e.command = "clear_search" Then txtSearchSong.Text = "" : txtSearchSong.Select(txtSearchSong.Text.Length, 0)
        If e.command = "page_up" Then pageup()
        If e.command = "page_down" Then pagedown()

        ' Tempo and key commands form one chain; only one of them can run per event.
        If e.command = "tempo+" Then
            tempo_up()
        ElseIf e.command = "tempo-" Then
            tempo_down()
        ElseIf e.command = "key+" Then
            key_up()
        ElseIf e.command = "key-" Then
            key_down()
        End If

        ' Panel name and background are set to match the current view before atas() moves the
        ' selection. lbl_tampilan 2 is tested before "movielist", so the new-list view wins even
        ' when the panel reads movielist. songandplay_txt gets 3 for newlist, 4 for popularlist
        ' and 1 for songlist; movielist sends nothing. Any exception is swallowed, so a failed
        ' move leaves the menu running.
        If e.command = "atas" Then
            Try
                If lbl_tampilan.Text = 2 Then
                    txtPnlSongPlay.Text = "newlist"
                    txtPnlSongPlay.Text = "newlist"
                    txtBgName.Text = "newlist"
                    AxShockwaveFlash1.SetVariable("songandplay_txt.text", 3)
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    txtPnlSongPlay.Text = "movielist"
                    txtBgName.Text = "movielist"
                ElseIf lbl_tampilan.Text = 3 Then
                    txtPnlSongPlay.Text = "popularlist"
                    txtBgName.Text = "popularlist"
                    AxShockwaveFlash1.SetVariable("songandplay_txt.text", 4)
                ElseIf lbl_tampilan.Text = 1 Then
                    txtPnlSongPlay.Text = "songlist"
                    txtBgName.Text = "songlist"
                    AxShockwaveFlash1.SetVariable("songandplay_txt.text", 1)
                End If
                atas()
            Catch ex As Exception
            End Try

        End If

        ' Same view sync as "atas", followed by bawah().
        If e.command = "bawah" Then
            Try
                If lbl_tampilan.Text = 2 Then
                    txtPnlSongPlay.Text = "newlist"
                    txtPnlSongPlay.Text = "newlist"
                    txtBgName.Text = "newlist"
                    AxShockwaveFlash1.SetVariable("songandplay_txt.text", 3)
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    txtPnlSongPlay.Text = "movielist"
                    txtBgName.Text = "movielist"
                ElseIf lbl_tampilan.Text = 3 Then
                    txtPnlSongPlay.Text = "popularlist"
                    txtBgName.Text = "popularlist"
                    AxShockwaveFlash1.SetVariable("songandplay_txt.text", 4)
                ElseIf lbl_tampilan.Text = 1 Then
                    txtPnlSongPlay.Text = "songlist"
                    txtBgName.Text = "songlist"
                    AxShockwaveFlash1.SetVariable("songandplay_txt.text", 1)
                End If
                bawah()
            Catch ex As Exception
            End Try
        End If

        ' playlist() runs first so the queue grid is the active view. The current cell moves up
        ' one row in the same column and stops at row 0; an empty queue has no current cell. The
        ' new row index and that row's Cells(9) value are mirrored into FLoading.lbl_selected and
        ' playlist_id.
        If e.command = "atas_playlist" Then
            playlist()
            If FDgv3.dgvPlayList.CurrentCell IsNot Nothing AndAlso FDgv3.dgvPlayList.CurrentCell.RowIndex > 0 Then
                FDgv3.dgvPlayList.CurrentCell = FDgv3.dgvPlayList(FDgv3.dgvPlayList.CurrentCell.ColumnIndex, FDgv3.dgvPlayList.CurrentCell.RowIndex - 1)
                FLoading.lbl_selected.Text = FDgv3.dgvPlayList.CurrentCell.RowIndex
                FLoading.playlist_id.Text = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(9).Value
            End If
        End If
        ' Same as atas_playlist, moving down and stopping at the last row (RowCount - 1).
        If e.command = "bawah_playlist" Then
            playlist()
            If FDgv3.dgvPlayList.CurrentCell IsNot Nothing AndAlso FDgv3.dgvPlayList.CurrentCell.RowIndex < FDgv3.dgvPlayList.RowCount - 1 Then
                FDgv3.dgvPlayList.CurrentCell = FDgv3.dgvPlayList(FDgv3.dgvPlayList.CurrentCell.ColumnIndex, FDgv3.dgvPlayList.CurrentCell.RowIndex + 1)
                FLoading.lbl_selected.Text = FDgv3.dgvPlayList.CurrentCell.RowIndex
                FLoading.playlist_id.Text = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(9).Value
            End If
        End If


        ' mutenya 1 means the Windows Media Player output is muted. Volume up and down clear that
        ' mute before the level changes, so a muted player becomes audible again.
        If e.command = "naik" Then
            If mutenya = 1 Then
                formVideoPlayer.AxWMPvideo.settings.mute = False
            End If
            vol_up()

        ElseIf e.command = "normal" Then

            If mutenya = 1 Then
                formVideoPlayer.AxWMPvideo.settings.mute = False
                mutenya = 0
                AxShockwaveFlash1.SetVariable("txt_mute.text", 1)
            End If

            ' "normal" is a separate mute that uses the level itself. lnVolPos 0 means no level is
            ' saved: the current lblNoSound value is saved and the level set to 0. Otherwise the
            ' saved level is restored and lnVolPos cleared. Example: level 12 gives lnVolPos 12
            ' and level 0; the next press gives level 12 and lnVolPos 0. A saved level of 0 cannot
            ' be told apart from "nothing saved". SVol and lblNoSound are set before SetVol() is
            ' called.
            If lnVolPos = 0 Then
                lnVolPos = lblNoSound.Text
                SVol = 0
                lblNoSound.Text = SVol
                SetVol()
                AxShockwaveFlash1.SetVariable("txt_mute.text", 1)
                AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
            Else
                SVol = lnVolPos
                lblNoSound.Text = SVol
                SetVol()
                lnVolPos = 0
                AxShockwaveFlash1.SetVariable("txt_mute.text", 2)
                AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
            End If

        ElseIf e.command = "turun" Then

            If mutenya = 1 Then
                formVideoPlayer.AxWMPvideo.settings.mute = False
                mutenya = 0
            End If


            vol_down()

        ElseIf e.command = "mute" Then

            ' Toggles only the player mute and leaves lblNoSound untouched. While muted the menu
            ' shows volume 0; on unmute it shows the lblNoSound level again.
            If mutenya = 1 Then
                formVideoPlayer.AxWMPvideo.settings.mute = False
                mutenya = 0
                AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
                AxShockwaveFlash1.SetVariable("txt_mute.text", 2)
            ElseIf mutenya = 0 Then
                formVideoPlayer.AxWMPvideo.settings.mute = True
                mutenya = 1
                AxShockwaveFlash1.SetVariable("txt_vol.text", 0)
                AxShockwaveFlash1.SetVariable("txt_mute.text", 1)
            End If
        End If

        ' Shell returns without waiting for Chrome, so tm_close is started right after the launch.
        ' FYoutube is shown first.
        If e.command = "blackbox" Then blackbox()
        If e.command = "youtube" Then
            FYoutube.Show()
            Shell("C:\Program Files\Google\Chrome\Application\chrome_proxy.exe --start-fullscreen --profile-directory=Default --app-id=agimnkijcaahngcdmfeangaknmldooml", AppWinStyle.MinimizedFocus)
            tm_close.Start()
        End If

        If e.command = "google" Then
            FYoutube.Show()
            Dim receiveSourceDestination As String
            Const mySource As String = "source\execute\Preferences"
            Dim fileCopy As New System.IO.FileInfo(mySource)

            ' The Preferences file is copied, with overwrite, into the current Windows user's
            ' Chrome Default profile before Chrome is launched. mySource is a relative path, so it
            ' resolves against the process working directory. If the source is missing, CopyTo
            ' throws and Chrome is not started.
            receiveSourceDestination = "C:\Users\" & System.Environment.UserName & "\AppData\Local\Google\Chrome\User Data\Default\Preferences"
            fileCopy.CopyTo(receiveSourceDestination, True)
            ' The 64-bit install path is tried first. The x86 path is used whenever chrome.exe is
            ' absent there, without checking it exists.
            If File.Exists("C:\Program Files\Google\Chrome\Application\chrome.exe") Then
                Shell("C:\Program Files\Google\Chrome\Application\chrome.exe --start-fullscreen", AppWinStyle.MinimizedFocus)
            Else
                Shell("C:\Program Files (x86)\Google\Chrome\Application\chrome.exe --start-fullscreen", AppWinStyle.MinimizedFocus)
            End If
            tm_close.Start()

        End If
        If e.command = "qrcode" Then
            FQCode.Show()
        End If

        If e.command = "score" Then score()
        If e.command = "effect" Then preset()

        If e.command = "menu" Then menu_fnb()

        ' In the transport chain, "play" picks the routine by panel: playlist uses play_lagu1,
        ' movielist uses play_lagu3, and any other panel uses play_lagu.
        If e.command = "bforward" Then
            previous_lagu()
        ElseIf e.command = "fforward" Then
            next_lagu()
        ElseIf e.command = "repeat" Then
            ' "repeat" restarts the current media by seeking to 0. An exception, for example with
            ' no media loaded, is ignored.
            Try
                formVideoPlayer.AxWMPvideo.Ctlcontrols.currentPosition = 0
            Catch ex As Exception

            End Try
        ElseIf e.command = "play" Then
            If txtPnlSongPlay.Text = "playlist" Then
                play_lagu1()
            ElseIf txtPnlSongPlay.Text = "movielist" Then
                play_lagu3()
            Else
                play_lagu()
            End If
        ElseIf e.command = "pause" Then
            pause()
        ElseIf e.command = "stop" Then
            berhenti_lagu()
        End If
        ' vocal, vocal_on and vocal_off all call the same vocal(), so the resulting state depends
        ' on vocal() alone and not on the command name.
        If e.command = "vocal" Then vocal()
        If e.command = "vocal_on" Then vocal()
        If e.command = "vocal_off" Then vocal()

        ' "request" does nothing on the playlist panel and plays a movie directly on the movie
        ' panel. Elsewhere, an empty queue plays the song at once with play_lagu2; otherwise the
        ' song is appended with add_playlist.
        If e.command = "request" Then
            If txtPnlSongPlay.Text = "playlist" Then
            ElseIf txtPnlSongPlay.Text = "movielist" Then
                play_lagu3()
            Else
                If FDgv3.dgvPlayList.RowCount <= 0 Then
                    play_lagu2()
                Else
                    add_playlist()
                End If
            End If
        End If

        ' After a deletion the next-song label shows Cells(1) of the first queued row, or "No
        ' Song" when the queue is empty.
        If e.command = "del" Then
            FLoading.del_playlist()
            If FDgv3.dgvPlayList.Rows.Count > 0 Then
                formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
            Else
                formVideoPlayer.txtLblNextSongs2.Text = "No Song"
            End If
        End If

        ' Row 0 is read after prior_playlist() so the next-song label reflects the reordered
        ' queue, or "No Song" when the queue is empty.
        If e.command = "prior" Then
            FLoading.prior_playlist()
            If FDgv3.dgvPlayList.Rows.Count > 0 Then
                formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
            Else
                formVideoPlayer.txtLblNextSongs2.Text = "No Song"
            End If
        End If
        If e.command = "nilai" Then score()
        If e.command = "call" Then callwaiter()
        If e.command = "teknisi" Then teknisi()
        ' End stops the process at once, without running Dispose or Finalize.
        ' FLoading.close_load() runs first only when lbl_sistem reads "home".
        If e.command = "close" Then
            If FLoading.lbl_sistem.Text = "home" Then
                FLoading.close_load()
                End
            Else
                End
            End If
        End If

        'menu member
        If e.command = "load_member" Then
            ' Disabling this form blocks its input, including the Flash menu, while FMember is
            ' shown. Something outside this handler has to enable it again.
            FMember.Show()
            Me.Enabled = False
        End If



        ' Member songs are added only when a member is loaded (lbl_member not 0) and the queue
        ' panel is not showing. The song is queued by add_playlist() before FLoading.add_member()
        ' runs.
        If e.command = "add_member" Then

            If FLoading.lbl_member.Text = 0 Then
            Else

                If txtPnlSongPlay.Text = "playlist" Then
                Else
                    If FLoading.lbl_member.Text = 0 Then
                    Else
                        add_playlist()
                        FLoading.add_member()
                    End If
                End If

            End If
        End If

        ' Deleting from a member list is allowed only on the queue panel with a member loaded.
        If e.command = "del_member" Then
            If txtPnlSongPlay.Text = "playlist" And Not FLoading.lbl_member.Text = 0 Then
                FLoading.del_member()
            End If

        End If

        ' Same conditions as del_member.
        If e.command = "clear_member" Then
            If txtPnlSongPlay.Text = "playlist" And Not FLoading.lbl_member.Text = 0 Then
                FLoading.clear_member()
            End If
        End If

        ' btnN selects row N-1 of whichever grid is visible. For the song list, btn() also runs
        ' and lbl_btn records the 1-based button number.
        If e.command = "btn1" Then

            If txtPnlSongPlay.Text = "movielist" Then
                dgvMovieList.Rows(0).Selected = True
            Else
                dgvSongList.Rows(0).Selected = True
                btn()
                lbl_btn.Text = 1
            End If


        ElseIf e.command = "btn2" Then
            If txtPnlSongPlay.Text = "movielist" Then
                dgvMovieList.Rows(1).Selected = True
            Else
                dgvSongList.Rows(1).Selected = True
                btn()
                lbl_btn.Text = 2
            End If
        ElseIf e.command = "btn3" Then
            If txtPnlSongPlay.Text = "movielist" Then
                dgvMovieList.Rows(2).Selected = True
            Else
                dgvSongList.Rows(2).Selected = True
                btn()
                lbl_btn.Text = 3

            End If
        ElseIf e.command = "btn4" Then
            If txtPnlSongPlay.Text = "movielist" Then
                dgvMovieList.Rows(3).Selected = True
            Else
                dgvSongList.Rows(3).Selected = True
                btn()
                lbl_btn.Text = 4
            End If

        ElseIf e.command = "btn5" Then
            If txtPnlSongPlay.Text = "movielist" Then
                dgvMovieList.Rows(4).Selected = True
            Else
                dgvSongList.Rows(4).Selected = True
                btn()
                lbl_btn.Text = 5
            End If

        ElseIf e.command = "btn6" Then
            If txtPnlSongPlay.Text = "movielist" Then
                dgvMovieList.Rows(5).Selected = True
            Else
                dgvSongList.Rows(5).Selected = True
                btn()
                lbl_btn.Text = 6
            End If

        ElseIf e.command = "btn7" Then
            If txtPnlSongPlay.Text = "movielist" Then
                dgvMovieList.Rows(6).Selected = True
            Else
                dgvSongList.Rows(6).Selected = True
                btn()
                lbl_btn.Text = 7
            End If

        ElseIf e.command = "btn8" Then
            If txtPnlSongPlay.Text = "movielist" Then
                dgvMovieList.Rows(7).Selected = True
            Else
                dgvSongList.Rows(7).Selected = True
                btn()
                lbl_btn.Text = 8
            End If

        ElseIf e.command = "btn9" Then
            If txtPnlSongPlay.Text = "movielist" Then
                dgvMovieList.Rows(8).Selected = True
            Else
                dgvSongList.Rows(8).Selected = True
                btn()
            End If
            lbl_btn.Text = 9
        End If

        ' On-screen keyboard input is accepted only when no category splash is pending (txtcat
        ' "1") and txtpreset_form reads "1". On the queue panel btn() runs before each key. Every
        ' key appends one character and puts the caret at the end with Select(length, 0), so the
        ' next key appends after it.
        If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then

            If e.command = "A" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "A"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "B" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "B"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "C" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "C"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "D" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "D"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "E" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "E"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "F" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "F"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "G" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "G"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "H" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "H"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "I" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "I"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "J" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "J"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "K" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "K"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "L" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "L"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "M" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "M"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "N" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "N"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "O" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "O"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "P" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "P"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "Q" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "Q"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "R" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "R"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "S" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "S"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "T" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "T"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "U" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "U"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "V" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "V"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "W" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "W"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "X" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "X"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "Y" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "Y"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "Z" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "Z"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "0" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "0"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "1" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "1"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "2" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "2"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "3" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "3"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "4" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "4"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "5" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "5"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "6" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "6"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "7" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "7"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "8" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "8"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "9" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "9"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "Kutip" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "'"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "Tanya" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "?"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "Titik" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "."
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "Keong" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "@"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "Seru" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + "!"
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            ElseIf e.command = "bs" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                ' The length check keeps Remove from running on empty text; backspace on an empty
                ' box does nothing.
                If txtSearchSong.Text.Length > 0 Then
                    txtSearchSong.Text = txtSearchSong.Text.Remove(txtSearchSong.Text.Length - 1, 1)
                    txtSearchSong.Select(txtSearchSong.Text.Length, 0)
                End If

            ElseIf e.command = "Space" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    btn()
                End If
                txtSearchSong.Text = txtSearchSong.Text + " "
                txtSearchSong.Select(txtSearchSong.Text.Length, 0)

            End If
        End If
    End Sub

End Class

#End Region
