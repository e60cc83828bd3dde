' Switches the karaoke screen between its list views: songs, movies, hits, new, popular and the
' playlist, plus a menu overlay and two search-mode toggles. Most view methods follow the same
' path. They restore the dual-screen Flash background when leaving the movie view, then record the
' active view in txtPnlSongPlay and txtBgName and push state into the Flash movie through
' SetVariable. After focusing the search box, they copy the search text, category and search-by
' mode into the lc fields right before a QueryDataBase call and a slider call. The form's text
' boxes and labels serve as shared state between these methods, and every method ends in an empty
' Catch, so a failure part-way leaves whatever was already changed.
Imports System.Management

Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

#Region "click3"
    ''' <summary>
    ''' Opens the menu form as a modal-like overlay: this form and the FDgv3 grid form are disabled
    ''' so input can only reach FMenu, which is then forced topmost, raised and activated.
    ''' </summary>
    Private Sub menu_fnb()
        FMenu.Show()
        Me.Enabled = False

        Me.Enabled = False
        FDgv3.Enabled = False
        FMenu.TopMost = True
        FMenu.BringToFront()
        FMenu.Activate()
    End Sub

#End Region

    ''' <summary>
    ''' Loads the song list reset to category 1, unlike songlist, which keeps an existing category;
    ''' it also tells Flash that the category is 1.
    ''' </summary>
    Private Sub karaoke()
        Try
            ' Leaving the movie view: the dual-screen background movie is reloaded, the playlist
            ' grid is shown again, and the current search text, lblNoSound and lbl_btn values are
            ' pushed into the reloaded movie.
            If txtPnlSongPlay.Text = "movielist" Then

                AxShockwaveFlash1.Movie = BgFlashDualScreen
                AxShockwaveFlash1.AllowFullScreen = True
                AxShockwaveFlash1.Play()

                FDgv3.dgvPlayList.Visible = True
                pb_mic.Visible = False
                AxShockwaveFlash1.SetVariable("search_artist_title_txt.text", txtSearchSong.Text)
                AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
            End If
            ' lbl_tampilan holds a view number: 1 for the song list here and in songlist, 2 for
            ' newlist and 3 for popular.
            lbl_tampilan.Text = 1
            txtPnlSongPlay.Text = "songlist"
            txtBgName.Text = "songlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False
            txtSearchSong.BackColor = Color.White
            AxShockwaveFlash1.SetVariable("songandplay_txt.text", 1)
            AxShockwaveFlash1.SetVariable("kategory.text", 1)

            ' With txtBgName just set to songlist, the first branch is the one taken; it focuses
            ' and selects the search box and shows an I-beam cursor.
            If txtBgName.Text = "songlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "playlist" Then
                txtSearchSong.SendToBack()
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam


            ElseIf txtBgName.Text = "movielist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "popularlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Text = ""
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "hitlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "newlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            End If

            ' The category is forced to 1 in three places, lcCatName, this form's txtCategory and
            ' FLoading's txtcategory, so all three agree before the query runs.
            lcCatName = 1
            txtCategory.Text = 1
            FLoading.txtcategory.Text = 1

            ' Maps the search-by mode to a pair of column names: "title" gives title1/title2 and
            ' "singer" gives singer1/singer2; any other value leaves lcTextBy1 and lcTextBy2 as
            ' the previous call set them.
            If txtBy.Text = "title" Then
                lcTextBy1 = "title1"
                lcTextBy2 = "title2"
            ElseIf txtBy.Text = "singer" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If

            ' Captured after the focus branch, so the search text handed to the query is whatever
            ' the box holds at that point.
            lcTextSearch = txtSearchSong.Text

            ' Reloads the song data, then runs the slider routine; the row count is read only
            ' after both, so lbl_count shows the refreshed grid, e.g. 250 rows give "250".
            QueryDataBaseLoad()
            tryslidersonglist()
            lbl_count.Text = dgvSongList.RowCount
            ' Flash's txt1_text is set back to 1 after every load, whereas the movie-restore block
            ' above sends lbl_btn's value instead.
            AxShockwaveFlash1.SetVariable("txt1_text.text", 1)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Switches to the movie view: loads the movie background, hides both the song grid and the
    ''' playlist grid, clears the search and queries the movie list into dgvMovieList.
    ''' </summary>
    Private Sub movie()

        Try
            AxShockwaveFlash1.Movie = BgFlashDualMovie
            dgvSongList.Visible = False
            FDgv3.dgvPlayList.Visible = False
            pb_mic.Visible = False
            AxShockwaveFlash1.Movie = BgFlashDualMovie
            AxShockwaveFlash1.AllowFullScreen = True
            AxShockwaveFlash1.Play()
            txtPnlSongPlay.Text = "movielist"
            txtBgName.Text = "movielist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False
            ' The search box is cleared before its text is sent to Flash, so the Flash search
            ' field and lcTextSearch both end up empty for the movie query.
            txtSearchSong.Clear()
            AxShockwaveFlash1.SetVariable("search_artist_title_txt.text", txtSearchSong.Text)
            AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
            AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)

            ' txtBgName was set to movielist just above, so the movielist branch is the one taken.
            If txtBgName.Text = "songlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "playlist" Then
                txtSearchSong.SendToBack()
                txtSearchSong.Focus()
                txtSearchSong.Text = ""
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam


            ElseIf txtBgName.Text = "movielist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "hitlist" Then
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "popularlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "newlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            End If
            lcTextSearch = txtSearchSong.Text

            ' Only this form's category and lcCatName are reset to 1; FLoading's category and
            ' Flash's kategory variable are left as they were.
            txtCategory.Text = 1

            lcCatName = 1

            QueryDataBaseMovie()
            tryslidermovielist()

            ' The count comes from dgvMovieList rather than dgvSongList, since the movie query
            ' fills the movie grid.
            lbl_count.Text = dgvMovieList.RowCount

            ' An empty movie list has no row to select.
            If dgvMovieList.RowCount > 0 Then dgvMovieList.Rows(0).Selected = True

            AxShockwaveFlash1.SetVariable("txt1_text.text", 1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Public entry for the song list view; unlike karaoke it keeps a non-empty txtCategory as the
    ''' active category and does not clear the search box.
    ''' </summary>
    Public Sub songlist()

        Try
            ' Same restore as the other views when coming back from movies: dual-screen
            ' background, visible playlist grid, and the search, volume and button values pushed
            ' into the reloaded movie.
            If txtPnlSongPlay.Text = "movielist" Then
                AxShockwaveFlash1.Movie = BgFlashDualScreen
                AxShockwaveFlash1.AllowFullScreen = True
                AxShockwaveFlash1.Play()

                FDgv3.dgvPlayList.Visible = True
                AxShockwaveFlash1.SetVariable("search_artist_title_txt.text", txtSearchSong.Text)
                AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
            End If

            txtPnlSongPlay.Text = "songlist"
            txtBgName.Text = "songlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False
            txtSearchSong.BackColor = Color.White
            AxShockwaveFlash1.SetVariable("songandplay_txt.text", 1)
            lbl_tampilan.Text = 1

            If txtBgName.Text = "songlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "playlist" Then
                txtSearchSong.SendToBack()
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam


            ElseIf txtBgName.Text = "movielist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "popularlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "hitlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "newlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam
            End If

            ' An empty category falls back to 1, which is written to FLoading and sent to Flash; a
            ' non-empty category text goes to lcCatName as is, without telling Flash.
            If txtCategory.Text = "" Then
                lcCatName = 1
                FLoading.txtcategory.Text = 1
                AxShockwaveFlash1.SetVariable("kategory.text", FLoading.txtcategory.Text)
            Else
                lcCatName = txtCategory.Text
            End If

            If txtBy.Text = "title" Then
                lcTextBy1 = "title1"
                lcTextBy2 = "title2"
            ElseIf txtBy.Text = "singer" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If
            ' The search-by mapping above and this search text are both fixed just before
            ' QueryDataBaseLoad, so typing in the box filters the reloaded list.
            lcTextSearch = txtSearchSong.Text

            QueryDataBaseLoad()
            tryslidersonglist()
            lbl_count.Text = dgvSongList.RowCount
            AxShockwaveFlash1.SetVariable("txt1_text.text", 1)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Shows the hits list: the song grid is made visible and the playlist grid hidden, the search
    ''' is cleared, and QueryDataBaseHits fills dgvSongList; lbl_tampilan and songandplay_txt are
    ''' not changed here.
    ''' </summary>
    Private Sub hits()
        Try
            If txtPnlSongPlay.Text = "movielist" Then
                AxShockwaveFlash1.Movie = BgFlashDualScreen
                AxShockwaveFlash1.AllowFullScreen = True
                AxShockwaveFlash1.Play()

                FDgv3.dgvPlayList.Visible = True
                pb_mic.Visible = False
                AxShockwaveFlash1.SetVariable("search_artist_title_txt.text", txtSearchSong.Text)
                AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
            End If

            dgvSongList.Visible = True
            FDgv3.dgvPlayList.Visible = False
            txtPnlSongPlay.Text = "hitlist"
            txtBgName.Text = "hitlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False
            txtSearchSong.BackColor = Color.White

            ' Clearing the search means the hits list is loaded unfiltered.
            txtSearchSong.Clear()

            If txtBgName.Text = "songlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "playlist" Then
                txtSearchSong.SendToBack()
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "movielist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "hitlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "popularlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "newlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam
            End If
            ' Unlike songlist and popular, an empty category here only sets lcCatName to 1 and
            ' leaves txtCategory, FLoading and Flash untouched.
            If txtCategory.Text = "" Then
                lcCatName = 1
            Else
                lcCatName = txtCategory.Text
            End If

            ' SearchSong records whether a search text is present; because the box was cleared
            ' above, this normally comes out False in this method.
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
            lcTextSearch = txtSearchSong.Text

            ' Hits use their own query, but the result still goes through tryslidersonglist and is
            ' counted from dgvSongList.
            QueryDataBaseHits()

            tryslidersonglist()
            lbl_count.Text = dgvSongList.RowCount
            AxShockwaveFlash1.SetVariable("txt1_text.text", 1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the newest-songs list as view 2 (songandplay_txt 3); the search text is kept, so a
    ''' typed filter still applies, and no category is set here.
    ''' </summary>
    Private Sub newlist()
        Try
            ' The page label is reset to 0 before anything else, so the new list starts from its
            ' first page.
            lbl_page.Text = 0
            If txtPnlSongPlay.Text = "movielist" Then
                AxShockwaveFlash1.Movie = BgFlashDualScreen
                AxShockwaveFlash1.AllowFullScreen = True
                AxShockwaveFlash1.Play()

                FDgv3.dgvPlayList.Visible = True
                pb_mic.Visible = False

                AxShockwaveFlash1.SetVariable("search_artist_title_txt.text", txtSearchSong.Text)
                AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
            End If
            lbl_tampilan.Text = 2
            AxShockwaveFlash1.SetVariable("songandplay_txt.text", 3)
            txtPnlSongPlay.Text = "newlist"
            txtBgName.Text = "newlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False
            txtSearchSong.BackColor = Color.White



            If txtBgName.Text = "songlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "playlist" Then
                txtSearchSong.SendToBack()
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "movielist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "hitlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "popularlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "newlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam
            End If

            ' SearchSong is True whenever the box holds any text, e.g. "a" gives True and an empty
            ' box gives False.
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

            lcTextSearch = txtSearchSong.Text

            QueryDataBaseNew()
            tryslidersonglist()
            lbl_count.Text = dgvSongList.RowCount
            ' lbl_btn is set to 1 here, so a later return from the movie view sends 1 to Flash's
            ' txt1_text.
            lbl_btn.Text = 1
            AxShockwaveFlash1.SetVariable("txt1_text.text", 1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the popular list as view 3 with songandplay_txt 4; the value is also sent inside the
    ''' movie-restore block, and both sends carry the same number.
    ''' </summary>
    Private Sub popular()

        Try
            If txtPnlSongPlay.Text = "movielist" Then
                AxShockwaveFlash1.Movie = BgFlashDualScreen
                AxShockwaveFlash1.AllowFullScreen = True
                AxShockwaveFlash1.Play()

                FDgv3.dgvPlayList.Visible = True
                AxShockwaveFlash1.SetVariable("songandplay_txt.text", 4)
                AxShockwaveFlash1.SetVariable("search_artist_title_txt.text", txtSearchSong.Text)
                AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
                pb_mic.Visible = False
            End If
            lbl_tampilan.Text = 3
            txtPnlSongPlay.Text = "popularlist"
            txtBgName.Text = "popularlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False
            txtSearchSong.BackColor = Color.White

            AxShockwaveFlash1.SetVariable("songandplay_txt.text", 4)

            If txtBgName.Text = "songlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "playlist" Then
                txtSearchSong.SendToBack()
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "movielist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "hitlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "popularlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "newlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam
            End If

            ' An empty category becomes 1 on lcCatName, FLoading, this form's txtCategory and
            ' Flash; popular is the one view that also writes txtCategory back, so later views see
            ' "1".
            If txtCategory.Text = "" Then
                lcCatName = 1
                FLoading.txtcategory.Text = 1
                txtCategory.Text = 1
                AxShockwaveFlash1.SetVariable("kategory.text", FLoading.txtcategory.Text)
            Else
                lcCatName = txtCategory.Text
            End If

            ' SearchSong follows the current text because popular does not clear the search box.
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
            lcTextSearch = txtSearchSong.Text

            ' Loads the popular songs into dgvSongList; the slider and count steps follow the same
            ' order as the other song views.
            QueryDataBasePopular()
            tryslidersonglist()
            lbl_count.Text = dgvSongList.RowCount
            AxShockwaveFlash1.SetVariable("txt1_text.text", 1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Public entry for the playlist view; it only switches the view and Flash state and runs no
    ''' query, so the playlist grid keeps whatever rows it already holds.
    ''' </summary>
    Public Sub playlist()
        Try
            ' When coming back from movies, the search text is not pushed to Flash here, unlike
            ' the other views, only the volume and button values.
            If txtPnlSongPlay.Text = "movielist" Then

                AxShockwaveFlash1.Movie = BgFlashDualScreen
                AxShockwaveFlash1.AllowFullScreen = True
                AxShockwaveFlash1.Play()

                FDgv3.dgvPlayList.Visible = True
                pb_mic.Visible = False
                AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)
                AxShockwaveFlash1.SetVariable("txt1_text.text", lbl_btn.Text)
            End If

            ' songandplay_txt 2 marks the playlist view in Flash; no lbl_tampilan value is set for
            ' it.
            AxShockwaveFlash1.SetVariable("songandplay_txt.text", 2)
            txtPnlSongPlay.Text = "playlist"
            txtBgName.Text = "playlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False

            ' No branch tests for playlist, so with txtBgName just set to it none of these runs
            ' and focus stays where it was.
            If txtBgName.Text = "songlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam
                txtSearchSong.SendToBack()
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam


            ElseIf txtBgName.Text = "movielist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "hitlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            ElseIf txtBgName.Text = "newlist" Then
                txtSearchSong.Focus()
                txtSearchSong.Select()
                txtSearchSong.Cursor = Cursors.IBeam

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Switches the search-by mode to singer; the mode is read the next time a view loads its list,
    ''' through the title/singer mapping above.
    ''' </summary>
    Private Sub artiss()
        Try
            txtBy.Text = "singer"
            ' Selecting all of the existing search text lets the next keystroke replace it.
            txtSearchSong.SelectAll()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Switches the search-by mode back to title, which the next list load maps to title1/title2.
    ''' </summary>
    Private Sub titlee()
        Try
            txtBy.Text = "title"
            ' The whole search text is selected so the user can retype it for the new mode.
            txtSearchSong.SelectAll()
        Catch ex As Exception

        End Try

    End Sub
End Class
