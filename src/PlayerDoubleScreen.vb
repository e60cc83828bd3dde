' Handles keyboard, text and timer events for a player form that keeps song list grids, an
' embedded AxShockwaveFlash1 control and scrolling labels on formDisplay in step with each other.
' Typing in txtSearchSong or changing txtBy fills the search fields lcTextBy1, lcTextBy2,
' lcCatName, lcTextSearch and lcPageSize. It then runs the QueryDataBase routine picked by the
' mode text in txtPnlSongPlay, and afterwards refreshes the row count label and a slider. Timers
' copy now-playing and next-song text from formVideoPlayer to labels on formDisplay and to Flash
' variables. The handlers that use Try have empty Catch blocks, so a failing step silently skips
' the rest of that handler.
Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Acts only while txtPnlSongPlay reads exactly "playlist". Each lowercase letter a–z and digit
    ''' 0–9 calls btn() with no argument, so btn() is not told which key was pressed. Uppercase
    ''' letters, punctuation and control keys match no branch and do nothing. For example, "a" calls
    ''' btn() but Shift+A does not.
    ''' </summary>
    Private Sub PlayerDouble_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If txtPnlSongPlay.Text = "playlist" Then


            ' The branches are tested in order and all do the same thing, so supporting another
            ' key means adding one more ElseIf that calls btn().
            If e.KeyChar = "a" Then
                btn()
            ElseIf e.KeyChar = "b" Then
                btn()
            ElseIf e.KeyChar = "c" Then
                btn()
            ElseIf e.KeyChar = "d" Then
                btn()
            ElseIf e.KeyChar = "e" Then
                btn()
            ElseIf e.KeyChar = "f" Then
                btn()
            ElseIf e.KeyChar = "g" Then
                btn()
            ElseIf e.KeyChar = "h" Then
                btn()
            ElseIf e.KeyChar = "i" Then
                btn()
            ElseIf e.KeyChar = "j" Then
                btn()
            ElseIf e.KeyChar = "k" Then
                btn()
            ElseIf e.KeyChar = "l" Then
                btn()
            ElseIf e.KeyChar = "m" Then
                btn()
            ElseIf e.KeyChar = "n" Then
                btn()
            ElseIf e.KeyChar = "o" Then
                btn()
            ElseIf e.KeyChar = "p" Then
                btn()
            ElseIf e.KeyChar = "q" Then
                btn()
            ElseIf e.KeyChar = "r" Then
                btn()
            ElseIf e.KeyChar = "s" Then
                btn()
            ElseIf e.KeyChar = "t" Then
                btn()
            ElseIf e.KeyChar = "u" Then
                btn()
            ElseIf e.KeyChar = "v" Then
                btn()
            ElseIf e.KeyChar = "w" Then
                btn()
            ElseIf e.KeyChar = "x" Then
                btn()
            ElseIf e.KeyChar = "y" Then
                btn()
            ElseIf e.KeyChar = "z" Then
                btn()
            ElseIf e.KeyChar = "0" Then
                btn()
            ElseIf e.KeyChar = "1" Then
                btn()
            ElseIf e.KeyChar = "2" Then
                btn()
            ElseIf e.KeyChar = "3" Then
                btn()
            ElseIf e.KeyChar = "4" Then
                btn()
            ElseIf e.KeyChar = "5" Then
                btn()
            ElseIf e.KeyChar = "6" Then
                btn()
            ElseIf e.KeyChar = "7" Then
                btn()
            ElseIf e.KeyChar = "8" Then
                btn()
            ElseIf e.KeyChar = "9" Then
                btn()
            End If

        End If

    End Sub


    Private Sub txtSearchSong_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchSong.KeyPress

        ' Both FLoading text boxes must read exactly "1". VB's And evaluates both sides, so both
        ' Text properties are always read.
        If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' For a lowercase letter or digit, focus moves to txtSearchSong and Handled stays
            ' False, so the text box still inserts the character. Any other character gets the
            ' default handling with no focus change.
            If e.KeyChar = "a" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "b" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "c" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "d" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "e" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "f" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "g" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "h" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "i" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "j" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "k" Then
                txtSearchSong.Focus()
                e.Handled = False


            ElseIf e.KeyChar = "l" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "m" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "n" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "o" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "p" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "q" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "r" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "s" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "t" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "u" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "v" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "w" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "x" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "y" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "z" Then
                txtSearchSong.Focus()
                e.Handled = False


            ElseIf e.KeyChar = "0" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "1" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "2" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "3" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "4" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "5" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "6" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "7" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "8" Then
                txtSearchSong.Focus()
                e.Handled = False

            ElseIf e.KeyChar = "9" Then
                txtSearchSong.Focus()
                e.Handled = False

            End If
        End If

    End Sub


    Private Sub txtSearchSong_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchSong.KeyDown
        ' Pressing Up queues an End keystroke through SendKeys, which moves the caret to the end
        ' of the text in the focused search box.
        Select Case e.KeyCode
            Case Keys.Up
                SendKeys.Send("{end}")
        End Select

    End Sub

    Private Sub lblNoSound_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' SVol is assigned from the label text before SetVol is called.
        SVol = lblNoSound.Text
        SetVol()


    End Sub


    Private Sub txtBy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBy.Leave
        ' Leaving txtBy sends focus back to txtSearchSong, so typing goes to the search box again.
        txtSearchSong.Focus()
    End Sub

    Private Sub txtBy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBy.TextChanged
        ' Re-runs the query for the current list whenever the search-by mode changes. SearchSong
        ' is False only for empty search text.
        Try
            If txtSearchSong.Text = "" Then
                SearchSong = False
            Else
                SearchSong = True
                ' A non-empty search resets lbl_page to 0, lbl_btn to 1 and the Flash variable
                ' txt1_text to 1, so each new search starts from the first page.
                lbl_page.Text = 0
                lbl_btn.Text = 1
                AxShockwaveFlash1.SetVariable("txt1_text.text", 1)


            End If

            ' "title" selects the column pair title1/title2 and sets at_txt to 5, while "singer"
            ' selects singer1/singer2 and sets it to 2. Any other text keeps the previous
            ' lcTextBy1/lcTextBy2 and at_txt values.
            If txtBy.Text = "title" Then
                Me.lcTextBy1 = "title1"
                Me.lcTextBy2 = "title2"
                AxShockwaveFlash1.SetVariable("at_txt.text", 5)

            ElseIf txtBy.Text = "singer" Then
                Me.lcTextBy1 = "singer1"
                Me.lcTextBy2 = "singer2"
                AxShockwaveFlash1.SetVariable("at_txt.text", 2)

            End If

            ' These fields are filled from the current controls before any query routine is
            ' called.
            Me.lcCatName = txtCategory.Text
            Me.lcTextSearch = txtSearchSong.Text
            Me.lcPageSize = txtPageSize.Text

            ' When SearchSong is False, the plain loader for the mode runs; when it is True, the
            ' matching Search variant runs. For example, search text "lo" in "hitlist" mode runs
            ' QueryDataBaseHitsSearch. Mode text that matches none of the five names runs no
            ' query, but the count and slider below are still updated.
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
            ' "movielist" reports dgvMovieList's row count and calls tryslidermovielist. Every
            ' other mode, including unmatched ones, reports dgvSongList's row count and calls
            ' tryslidersonglist.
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

    Private Sub txtSearchSong_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchSong.TextChanged
        ' Follows the same steps as txtBy_TextChanged, but it leaves at_txt alone and maps
        ' "artist" rather than "singer" to singer1/singer2. It also ends by sending the search
        ' text to Flash.
        Try
            If txtSearchSong.Text = "" Then
                SearchSong = False
            Else
                SearchSong = True
                lbl_page.Text = 0
                lbl_btn.Text = 1
                AxShockwaveFlash1.SetVariable("txt1_text.text", 1)
            End If

            If txtBy.Text = "title" Then
                Me.lcTextBy1 = "title1"
                Me.lcTextBy2 = "title2"

            ElseIf txtBy.Text = "artist" Then
                Me.lcTextBy1 = "singer1"
                Me.lcTextBy2 = "singer2"

            End If

            Me.lcCatName = txtCategory.Text
            Me.lcTextSearch = txtSearchSong.Text
            Me.lcPageSize = txtPageSize.Text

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

            If txtPnlSongPlay.Text = "movielist" Then
                lbl_count.Text = dgvMovieList.RowCount
                tryslidermovielist()

            Else
                lbl_count.Text = dgvSongList.RowCount
                tryslidersonglist()

            End If

            ' This runs last, so if a query or slider call throws, the Catch is reached first and
            ' Flash does not get the new search text.
            AxShockwaveFlash1.SetVariable("search_artist_title_txt.text", txtSearchSong.Text)
        Catch ex As Exception

        End Try

    End Sub
    'change data right to left

    Private Sub TimerNow2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerNow2.Tick
        Try 'incase error

            ' Each tick copies the now-playing text and moves the label 6 pixels left. Once its
            ' right edge reaches 0 or less, the label jumps to the panel's width and re-enters
            ' from the right. For example, with width 200 and Left at -194, Right is 6, so Left
            ' becomes -200. On the next tick Right is 0, so Left is set to pnlNow2.Width.
            formDisplay.lblNowPlaying2.Text = formVideoPlayer.txtLblNowPlaying2.Text

            If formDisplay.lblNowPlaying2.Right <= 0 Then
                formDisplay.lblNowPlaying2.Left = formDisplay.pnlNow2.Width
            Else
                formDisplay.lblNowPlaying2.Left -= 6
            End If

            AxShockwaveFlash1.SetVariable("txt_play.text", formVideoPlayer.txtLblNowPlaying2.Text)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TimerNext2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerNext2.Tick
        Try
            ' Each tick adds 1 to Left. If Left has reached the panel's client width, the label is
            ' reset to minus its own width so it re-enters from the left; otherwise it adds 5
            ' more, for 6 pixels per tick. For example, with a panel width of 300 and Left at 294,
            ' Left goes to 295 and then 300. On the next tick it becomes 301, which resets it to
            ' -Width.
            formDisplay.lblNextSong2.Text = formVideoPlayer.txtLblNextSongs2.Text
            formDisplay.lblNextSong2.Left += 1

            If formDisplay.lblNextSong2.Left >= formDisplay.pnlNext2.ClientSize.Width Then
                'start text from left again
                formDisplay.lblNextSong2.Left = -formDisplay.lblNextSong2.Width
            Else
                formDisplay.lblNextSong2.Left += 5
            End If

            AxShockwaveFlash1.SetVariable("txt_next.text", formVideoPlayer.txtLblNextSongs2.Text)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtCheckPlaystate2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCheckPlaystate2.TextChanged
        Try
            ' Only the exact strings "True" and "False" change CheckPlay. Any other text,
            ' including different casing, leaves it unchanged.
            If txtCheckPlaystate2.Text = "True" Then
                CheckPlay = True

            ElseIf txtCheckPlaystate2.Text = "False" Then
                CheckPlay = False

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TimerVocal2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.BringToFront() 'stay on top 
    End Sub

    Private Sub timercat_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timercat.Tick
        Try
            ' The timer stops itself before doing any work, so each Start gives exactly one tick,
            ' even if SetVariable then throws. It then pushes FLoading.txtcategory into the Flash
            ' variable kategory.text.
            timercat.Stop()
            AxShockwaveFlash1.SetVariable("kategory.text", FLoading.txtcategory.Text)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub timercat2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timercat2.Tick
        ' songlist() runs only in "newlist" mode. In every mode the timer is then stopped, so it
        ' fires once per Start.
        If txtPnlSongPlay.Text = "newlist" Then
            songlist() 'display new song
        End If

        timercat2.Stop()
    End Sub

    'close the player
    Private Sub tm_close_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_close.Tick
        'sub program youtube
        Process.Start("C:\KARAOKE PLAYER\Utube.exe")
        End


    End Sub

End Class
