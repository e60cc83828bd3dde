' The form's handlers for stepping tempo, stepping and muting volume, moving a category index, and
' moving a selection cursor through song, movie and playlist grids. Shared state is kept as
' control text, not fields: FLoading's text boxes (txttempo, txtcat, txtpreset_form, txtcategory)
' act as mode flags read across forms, and lbl_btn, lbl_page and lbl_count hold the cursor row,
' page and visible row count. After each change the new value goes to the Flash overlay through
' AxShockwaveFlash1.SetVariable so the display matches the state. Most handlers end in an empty
' Catch, so a conversion error or a missing row stops the handler partway through with no message.
Imports AxWMPLib
Imports Cjwdev.WindowsApi
Imports System.Windows.Forms.Screen
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

#Region "acc"

    ''' <summary>
    ''' Does nothing unless more than one screen is attached. It centres this form on the first
    ''' screen's working area, shows FTempo, lowers the tempo one step, and then puts FTempo on the
    ''' second screen.
    ''' </summary>
    Private Sub tempo_down()
        Try
            Dim arrScreens As Screen() = Screen.AllScreens
            If arrScreens.Length > 1 Then 'dualscreen
                With Me
                    .Left = CInt(arrScreens(0).WorkingArea.Width / 2 - Me.Width / 2)
                    .Top = CInt(arrScreens(0).WorkingArea.Height / 2 - Me.Height / 2)
                End With
                FTempo.Show()
                FTempo.BringToFront()
                TopMost = False
                Dim tempo As String
                tempo = FLoading.txttempo.Text
                ' The step size depends on the current tempo: above 1 it drops by 0.2, and at or
                ' below 1 it drops by 0.05. For example, 1.2 becomes 1.0, and 1.0 becomes 0.95.
                ' The text is compared with numbers through late-bound conversion of the string.
                If FLoading.txttempo.Text > 1 Then
                    FLoading.txttempo.Text = Val(FLoading.txttempo.Text - 0.2)
                ElseIf FLoading.txttempo.Text <= 1 Then
                    FLoading.txttempo.Text = Val(FLoading.txttempo.Text - 0.05)
                End If
                ' The player first gets the stepped value before any clamping, so 0.75 briefly
                ' becomes 0.70 here. The clamped value is applied again further down.
                formVideoPlayer.acc.API.Tempo = FLoading.txttempo.Text
                ' Maps the tempo to a step label from -5 to 5 and clamps the range to 0.75 to 2. A
                ' value that matches none of the listed points leaves txt_tempo.Text unchanged.
                If FLoading.txttempo.Text <= 0.75 Then
                    FLoading.txttempo.Text = 0.75
                    FTempo.txt_tempo.Text = "-5"
                ElseIf FLoading.txttempo.Text = 0.8 Then
                    FTempo.txt_tempo.Text = "-4"
                ElseIf FLoading.txttempo.Text = 0.85 Then
                    FTempo.txt_tempo.Text = "-3"
                ElseIf FLoading.txttempo.Text = 0.9 Then
                    FTempo.txt_tempo.Text = "-2"
                ElseIf FLoading.txttempo.Text = 0.95 Then
                    FTempo.txt_tempo.Text = "-1"
                ElseIf FLoading.txttempo.Text = 1 Then
                    FTempo.txt_tempo.Text = "0"
                ElseIf FLoading.txttempo.Text = 1.2 Then
                    FTempo.txt_tempo.Text = "1"
                ElseIf FLoading.txttempo.Text = 1.4 Then
                    FTempo.txt_tempo.Text = "2"
                ElseIf FLoading.txttempo.Text = 1.6 Then
                    FTempo.txt_tempo.Text = "3"
                ElseIf FLoading.txttempo.Text = 1.8 Then
                    FTempo.txt_tempo.Text = "4"
                ElseIf FLoading.txttempo.Text >= 2 Then
                    FLoading.txttempo.Text = 2
                    FTempo.txt_tempo.Text = "5"
                End If
                ' Reapplies the tempo after the clamp, so the player never stays below 0.75.
                formVideoPlayer.acc.API.Tempo = FLoading.txttempo.Text
                tempo = FLoading.txttempo.Text
                ' The Flash overlay gets the step label, such as "-1", not the raw tempo factor.
                AxShockwaveFlash1.SetVariable("txt_tempo.text", FTempo.txt_tempo.Text)
                With FTempo
                    ' Only Left is set, so FTempo keeps its Top. For example, with a first screen
                    ' 1920 wide, a second working area 1920 wide and FTempo 400 wide, Left = 1920
                    ' + 960 - 200 = 2680.
                    .Left = CInt(arrScreens(0).Bounds.Width + (arrScreens(1).WorkingArea.Width / 2) - (FTempo.Width / 2))
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' lblNoSound holds the current level as text, and SVol is set from it before SetVol is called.
    ''' If the player is muted, it is unmuted first, so pressing a volume key always brings the
    ''' sound back.
    ''' </summary>
    Public Sub vol_down()
        Try
            If mutenya = 1 Then
                formVideoPlayer.AxWMPvideo.settings.mute = False
                mutenya = 0
            End If
            Dim currentVol As Integer
            currentVol = lblNoSound.Text
            ' Steps by 5 and clamps to 0 to 100. For example, 3 gives -2, which is clamped to 0.
            SVol = currentVol - 5
            If SVol < 0 Then SVol = 0
            If SVol > 100 Then SVol = 100
            lblNoSound.Text = SVol.ToString
            SetVol()

            AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
            ' A txt_mute value of 2 tells the overlay that sound is on.
            AxShockwaveFlash1.SetVariable("txt_mute.text", 2)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Works like vol_down but raises the level. For example, 98 gives 103, which is clamped to
    ''' 100.
    ''' </summary>
    Public Sub vol_up()
        Try
            If mutenya = 1 Then
                formVideoPlayer.AxWMPvideo.settings.mute = False
                mutenya = 0
            End If
            Dim currentVol As Integer
            currentVol = lblNoSound.Text
            SVol = currentVol + 5
            If SVol < 0 Then SVol = 0
            If SVol > 100 Then SVol = 100
            lblNoSound.Text = SVol.ToString
            SetVol()
            AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
            AxShockwaveFlash1.SetVariable("txt_mute.text", 2)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Toggles mutenya between 0 and 1 and sets the player's mute flag to match. Any other value of
    ''' mutenya changes nothing.
    ''' </summary>
    Public Sub vol_mute()
        Try
            ' lblNoSound is left unchanged, so the next vol_up or vol_down continues from the
            ' stored level. Flash shows volume 0 and txt_mute 1 while muted, the level and 2 after.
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
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "tombol karaoke"

#Region "enter"

    ''' <summary>
    ''' Acts only while FLoading.txtcat is "2", the mode set by kategory. It lowers the category by
    ''' one with a floor of 1, so 1 becomes 0 and is then set back to 1.
    ''' </summary>
    Private Sub kiri()
        If FLoading.txtcat.Text = "2" Then
            txtCategory.Text = txtCategory.Text - 1
            If txtCategory.Text <= 1 Then txtCategory.Text = 1
            ' Flash is given the value after the clamp to 1.
            AxShockwaveFlash1.SetVariable("kategory.text", txtCategory.Text)
            ' The value is copied into FLoading.txtcategory so other forms read the same category.
            FLoading.txtcategory.Text = txtCategory.Text
        End If
    End Sub
    ''' <summary>
    ''' Raises the category by one. Both branches apply the same upper limit of 8, so the movie list
    ''' and the other lists share that limit.
    ''' </summary>
    Private Sub kanan()
        If FLoading.txtcat.Text = "2" Then
            txtCategory.Text = txtCategory.Text + 1
            If txtPnlSongPlay.Text = "movielist" Then
                If txtCategory.Text >= 8 Then
                    txtCategory.Text = 8
                End If
            Else
                If txtCategory.Text >= 8 Then
                    txtCategory.Text = 8
                End If
            End If
            ' Flash is given the value after the clamp to 8, so the category range stays 1 to 8.
            AxShockwaveFlash1.SetVariable("kategory.text", txtCategory.Text)
            FLoading.txtcategory.Text = txtCategory.Text
        End If
    End Sub
    ''' <summary>
    ''' In mode "1" this only moves focus to the search box; it clears nothing.
    ''' </summary>
    Private Sub backspace()
        If FLoading.txtcat.Text = "1" Then
            txtSearchSong.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens FCategori on top, disables this form and sets txtcat to "2". In that mode kiri and
    ''' kanan change the category, while atas and bawah, which need "1", do nothing.
    ''' </summary>
    Private Sub kategory()
        Try
            FCategori.Show()
            FCategori.TopMost = True
            FCategori.BringToFront()
            Me.Enabled = False
            FLoading.txtcat.Text = "2"
            FCategori.dgvcategori.Focus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When txtpreset_form is "2", the key goes to FPreset.micup. Otherwise the cursor moves up one
    ''' row in the active list.
    ''' </summary>
    Private Sub atas()
        Try
            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.micup()
            Else
                Try
                    If txtPnlSongPlay.Text = "playlist" And FLoading.txtcat.Text = "1" Then
                        ' This check holds for any valid current cell. On the first row, the
                        ' indexer is given row -1 and throws; the inner Catch handles it, so the
                        ' selection stays where it is.
                        If FDgv3.dgvPlayList.CurrentCell.RowIndex <= FDgv3.dgvPlayList.RowCount - 1 Then
                            FDgv3.dgvPlayList.CurrentCell = FDgv3.dgvPlayList(FDgv3.dgvPlayList.CurrentCell.ColumnIndex, FDgv3.dgvPlayList.CurrentCell.RowIndex - 1)
                            FLoading.lbl_selected.Text = FDgv3.dgvPlayList.CurrentCell.RowIndex
                            ' Column 9 of the playlist grid is copied into FLoading.playlist_id
                            ' for the selected row.
                            FLoading.playlist_id.Text = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(9).Value
                        End If
                    ElseIf txtPnlSongPlay.Text = "movielist" And FLoading.txtcat.Text = "1" Then
                        ' lbl_btn is the 1-based row within a page of at most 9 rows. Moving above
                        ' row 1 goes back one page and stays on row 1, with the page floored at 0.
                        ' For example, row 1 on page 3 becomes row 1 on page 2. The overlay gets 0
                        ' for a moment, then 1.
                        lbl_btn.Text = lbl_btn.Text - 1
                        AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                        If lbl_btn.Text < 1 Then
                            lbl_btn.Text = 1
                            lbl_page.Text = lbl_page.Text - 1
                            If lbl_page.Text < 0 Then lbl_page.Text = 0
                            AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                        End If
                        ' The query runs again after every move, so the grid shows the page in
                        ' lbl_page. An empty search box reloads the full list; otherwise the
                        ' search query runs.
                        If txtSearchSong.Text = "" Then
                            QueryDataBaseMovie()
                        Else
                            QueryDataBaseMovieSearch()
                        End If

                        tryslidermovielist()
                        ' lbl_count records how many rows the page holds; bawah uses this to find
                        ' the last row.
                        lbl_count.Text = dgvMovieList.RowCount
                        ' Subtracts 1 from lbl_btn to turn it into the grid's zero-based row
                        ' index.
                        dgvMovieList.Rows(lbl_btn.Text - 1).Selected = True
                    ElseIf FLoading.txtcat.Text = "1" Then
                        ' Covers every list mode other than playlist and movielist, using the same
                        ' paging rules as the movie branch.
                        lbl_btn.Text = lbl_btn.Text - 1
                        AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                        If lbl_btn.Text < 1 Then
                            lbl_btn.Text = 1
                            lbl_page.Text = lbl_page.Text - 1
                            If lbl_page.Text < 0 Then lbl_page.Text = 0
                            AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                        End If
                        ' txtPnlSongPlay decides which of the four query pairs runs; the repeated
                        ' txtcat test is already true here.
                        If txtPnlSongPlay.Text = "songlist" Then
                            If txtSearchSong.Text = "" Then
                                QueryDataBaseLoad()
                            Else
                                QueryDataBaseSearch()
                            End If
                        ElseIf txtPnlSongPlay.Text = "hitlist" And FLoading.txtcat.Text = "1" Then
                            If txtSearchSong.Text = "" Then
                                QueryDataBaseHits()
                            Else
                                QueryDataBaseHitsSearch()
                            End If
                        ElseIf txtPnlSongPlay.Text = "popularlist" And FLoading.txtcat.Text = "1" Then
                            If txtSearchSong.Text = "" Then
                                QueryDataBasePopular()
                            Else
                                QueryDataBasePopularSearch()
                            End If
                        ElseIf txtPnlSongPlay.Text = "newlist" And FLoading.txtcat.Text = "1" Then
                            If txtSearchSong.Text = "" Then
                                QueryDataBaseNew()
                            Else
                                QueryDataBaseNewSearch()
                            End If
                        End If
                        tryslidersonglist()
                        lbl_count.Text = dgvSongList.RowCount
                        dgvSongList.Rows(lbl_btn.Text - 1).Selected = True
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When txtpreset_form is "2", the key goes to FPreset.micdown. Otherwise the cursor moves down
    ''' one row, paging forward after row 9.
    ''' </summary>
    Private Sub bawah()
        Try
            If FLoading.txtpreset_form.Text = "2" Then
                FPreset.micdown()
            Else
                Try
                    If txtPnlSongPlay.Text = "playlist" And FLoading.txtcat.Text = "1" Then
                        ' Uses a strict less-than, so the cursor does not move past the last
                        ' playlist row.
                        If FDgv3.dgvPlayList.CurrentCell.RowIndex < FDgv3.dgvPlayList.RowCount - 1 Then
                            FDgv3.dgvPlayList.CurrentCell = FDgv3.dgvPlayList(FDgv3.dgvPlayList.CurrentCell.ColumnIndex, FDgv3.dgvPlayList.CurrentCell.RowIndex + 1)
                            FLoading.lbl_selected.Text = FDgv3.dgvPlayList.CurrentCell.RowIndex
                            FLoading.playlist_id.Text = FDgv3.dgvPlayList.Rows(FDgv3.dgvPlayList.CurrentCell.RowIndex).Cells(9).Value
                        End If
                    ElseIf txtPnlSongPlay.Text = "movielist" And FLoading.txtcat.Text = "1" Then
                        ' If the page shows fewer than 9 rows and the cursor is already on the
                        ' last one, it stays there and that row is selected again. For example,
                        ' with lbl_count 5 and lbl_btn 5, the cursor remains on row 5.
                        If lbl_count.Text < 9 And lbl_count.Text = lbl_btn.Text Then

                            dgvMovieList.Rows(lbl_btn.Text - 1).Selected = True
                        Else
                            lbl_btn.Text = lbl_btn.Text + 1
                            AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                            ' Moving past row 9 goes forward one page and stays on row 9. Unlike
                            ' atas, there is no upper limit on the page here.
                            If lbl_btn.Text > 9 Then
                                lbl_btn.Text = 9
                                lbl_page.Text = lbl_page.Text + 1
                                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                            End If
                            If txtSearchSong.Text = "" Then
                                QueryDataBaseMovie()
                            Else
                                QueryDataBaseMovieSearch()
                            End If

                            lbl_count.Text = dgvMovieList.RowCount
                            tryslidermovielist()
                            ' After the query runs again, the cursor is pulled back to the last
                            ' row if the new page is shorter. For example, if row 9 moves to a
                            ' page with 4 rows, lbl_btn becomes 4.
                            If lbl_count.Text < 9 AndAlso lbl_count.Text < lbl_btn.Text Then
                                lbl_btn.Text = lbl_count.Text
                                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                            End If
                            dgvMovieList.Rows(lbl_btn.Text - 1).Selected = True
                        End If
                    ElseIf txtPnlSongPlay.Text <> "playlist" And FLoading.txtcat.Text = "1" Then
                        If lbl_count.Text < 9 And lbl_count.Text = lbl_btn.Text Then
                            dgvSongList.Rows(lbl_btn.Text - 1).Selected = True
                        Else
                            lbl_btn.Text = lbl_btn.Text + 1
                            AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                            If lbl_btn.Text > 9 Then
                                lbl_btn.Text = 9
                                lbl_page.Text = lbl_page.Text + 1
                                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                            End If

                            If txtPnlSongPlay.Text = "songlist" Then
                                If txtSearchSong.Text = "" Then
                                    QueryDataBaseLoad()
                                Else
                                    QueryDataBaseSearch()
                                End If
                            ElseIf txtPnlSongPlay.Text = "hitlist" And FLoading.txtcat.Text = "1" Then
                                If txtSearchSong.Text = "" Then
                                    QueryDataBaseHits()
                                Else
                                    QueryDataBaseHitsSearch()
                                End If
                            ElseIf txtPnlSongPlay.Text = "popularlist" And FLoading.txtcat.Text = "1" Then
                                If txtSearchSong.Text = "" Then
                                    QueryDataBasePopular()
                                Else
                                    QueryDataBasePopularSearch()
                                End If
                            ElseIf txtPnlSongPlay.Text = "newlist" And FLoading.txtcat.Text = "1" Then
                                If txtSearchSong.Text = "" Then
                                    QueryDataBaseNew()
                                Else
                                    QueryDataBaseNewSearch()
                                End If
                            End If

                            lbl_count.Text = dgvSongList.RowCount
                            tryslidersonglist()
                            If lbl_count.Text < 9 AndAlso lbl_count.Text < lbl_btn.Text Then
                                lbl_btn.Text = lbl_count.Text
                                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                            End If
                            ' Selects a row only while lbl_btn is between 1 and 9.
                            If lbl_btn.Text < 10 Then
                                dgvSongList.Rows(lbl_btn.Text - 1).Selected = True
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing while FLoading.txtCom is "COM0". Otherwise it switches txtpreset_form: "1"
    ''' becomes "2" and FPreset is shown, which sends atas and bawah to the mic methods; "2" calls
    ''' mic_enter and then goes back to "1".
    ''' </summary>
    Private Sub preset()
        Try
            If FLoading.txtCom.Text <> "COM0" And FLoading.txtpreset_form.Text = "1" Then
                FLoading.txtpreset_form.Text = "2"
                FPreset.Show()
            ElseIf FLoading.txtCom.Text <> "COM0" And FLoading.txtpreset_form.Text = "2" Then
                FPreset.mic_enter()

                FLoading.txtpreset_form.Text = "1"
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region
#End Region
End Class
