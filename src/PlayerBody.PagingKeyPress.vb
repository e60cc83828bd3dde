Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restarts the current song by seeking the player to position 0. Any exception from the player
    ''' control is swallowed, so a failed seek leaves playback as it was.
    ''' </summary>
    Public Sub repeat()
        ' The Try wraps only the seek, and nothing else in this form is changed before or after
        ' it, so a caught exception leaves no state half-updated.
        Try
            ' currentPosition on the Windows Media Player control is measured in seconds from the
            ' start of the loaded item, so 0 is its very beginning.
            PlayerSingle.wmpKaraoke.Ctlcontrols.currentPosition = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves the current cell nine rows up on the grid for the active page. It acts only while
    ''' FLoading's txtcat and txtpreset_form both read "1"; otherwise the key does nothing.
    ''' </summary>
    Private Sub pageup()
        ' VB's And does not short-circuit, so all three comparisons run on every call, and the
        ' txtcat and txtpreset_form checks are repeated in each ElseIf. Any txtPnlSongPlay value
        ' other than the six listed leaves the cursor where it is. Under the default binary Option
        ' Compare the match is exact and case-sensitive, so "SongList" or a name with trailing
        ' spaces matches no branch.
        If txtPnlSongPlay.Text = "songlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' If the grid has no current cell, CurrentCell is Nothing and reading RowIndex throws.
            ' The empty Catch turns that into a no-op.
            Try
                ' Paging up is skipped when the cursor is already on the first row.
                If dgvSongList.CurrentCell.RowIndex > 0 Then
                    ' The column index is kept, so only the row changes.
                    dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, Math.Max(dgvSongList.CurrentCell.RowIndex - 9, 0))
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "playlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' Playlist and movielist are the only pages that move a grid other than dgvSongList.
            Try
                ' This is the same guard as on the song grid: a cursor on row 0 stays put, and a
                ' Nothing CurrentCell ends in the Catch.
                If dgvPlayList.CurrentCell.RowIndex > 0 Then
                    ' Worked example: from row 14 the target is Max(5, 0) = 5, and from row 4 it
                    ' is Max(-5, 0) = 0, so the top row is reached even when fewer than nine rows
                    ' lie above.
                    dgvPlayList.CurrentCell = dgvPlayList.Item(dgvPlayList.CurrentCell.ColumnIndex, Math.Max(dgvPlayList.CurrentCell.RowIndex - 9, 0))
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "hitlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' Hitlist, popularlist and newlist all move dgvSongList, so these three branches act
            ' exactly like the songlist branch. The page name only chooses which branch runs.
            Try
                ' Row 0 is the only row this guard rejects; every other row moves, at least as far
                ' as row 0.
                If dgvSongList.CurrentCell.RowIndex > 0 Then
                    ' Setting CurrentCell scrolls the grid so the new cell is visible. It can
                    ' throw if the target cell sits in a hidden row or column, and the Catch
                    ' swallows that as well.
                    dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, Math.Max(dgvSongList.CurrentCell.RowIndex - 9, 0))
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "popularlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' Same grid and same step of nine as the songlist branch.
            Try
                If dgvSongList.CurrentCell.RowIndex > 0 Then
                    dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, Math.Max(dgvSongList.CurrentCell.RowIndex - 9, 0))
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "newlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' This branch again moves dgvSongList; only the value of txtPnlSongPlay tells it apart
            ' from the branches above.
            Try
                If dgvSongList.CurrentCell.RowIndex > 0 Then
                    dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, Math.Max(dgvSongList.CurrentCell.RowIndex - 9, 0))
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "movielist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' Movielist moves dgvMovieList, whose RowIndex and RowCount are independent of the
            ' song grid's.
            Try
                If dgvMovieList.CurrentCell.RowIndex > 0 Then
                    ' From row 9 the target is Max(0, 0) = 0, and from row 30 it is 21.
                    dgvMovieList.CurrentCell = dgvMovieList.Item(dgvMovieList.CurrentCell.ColumnIndex, Math.Max(dgvMovieList.CurrentCell.RowIndex - 9, 0))
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Moves the current cell nine rows down on the grid for the active page, under the same txtcat
    ''' and txtpreset_form gate as pageup.
    ''' </summary>
    Private Sub pagedown()
        ' The mapping of pages to grids mirrors pageup: songlist, hitlist, popularlist and newlist
        ' use dgvSongList, playlist uses dgvPlayList and movielist uses dgvMovieList.
        If txtPnlSongPlay.Text = "songlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' A missing current cell makes CurrentCell.RowIndex throw, and the empty Catch turns
            ' the key into a no-op, as in pageup.
            Try
                ' This guard keeps the target row inside the grid, since RowIndex + 9 is at most
                ' RowCount - 1. With RowCount 20, row 10 moves to 19, while rows 11 to 19 stay
                ' put.
                If dgvSongList.CurrentCell.RowIndex < (dgvSongList.RowCount - 9) Then
                    ' Unlike pageup, there is no clamp toward the last row. A cursor within nine
                    ' rows of the end does not move at all, rather than landing on the final row.
                    dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex + 9)
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "playlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' The playlist branch applies the same rule to dgvPlayList's own rows.
            Try
                ' A grid with nine or fewer rows gives a bound of zero or less, so no row passes
                ' and the key never moves the cursor. With RowCount 9 the bound is 0. RowCount
                ' also counts the new-row placeholder when the grid allows adding rows, so that
                ' row can become the target.
                If dgvPlayList.CurrentCell.RowIndex < (dgvPlayList.RowCount - 9) Then
                    ' From row 3 in a 40-row grid the target is 12, which lies inside the grid
                    ' because 3 < 31.
                    dgvPlayList.CurrentCell = dgvPlayList.Item(dgvPlayList.CurrentCell.ColumnIndex, dgvPlayList.CurrentCell.RowIndex + 9)
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "hitlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' Hitlist pages dgvSongList, so it reaches the same rows as the songlist branch would.
            Try
                If dgvSongList.CurrentCell.RowIndex < (dgvSongList.RowCount - 9) Then
                    dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex + 9)
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "popularlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' Popularlist also moves dgvSongList with the same bound.
            Try
                If dgvSongList.CurrentCell.RowIndex < (dgvSongList.RowCount - 9) Then
                    dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex + 9)
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "newlist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' Newlist also moves dgvSongList with the same bound.
            Try
                If dgvSongList.CurrentCell.RowIndex < (dgvSongList.RowCount - 9) Then
                    dgvSongList.CurrentCell = dgvSongList.Item(dgvSongList.CurrentCell.ColumnIndex, dgvSongList.CurrentCell.RowIndex + 9)
                End If
            Catch ex As Exception

            End Try
        ElseIf txtPnlSongPlay.Text = "movielist" And FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            Try
                ' Same bound as the other pages, applied to the movie grid's own RowCount.
                If dgvMovieList.CurrentCell.RowIndex < (dgvMovieList.RowCount - 9) Then
                    ' With RowCount 50, row 40 moves to 49, the last row. Row 41 fails 41 < 41 and
                    ' stays.
                    dgvMovieList.CurrentCell = dgvMovieList.Item(dgvMovieList.CurrentCell.ColumnIndex, dgvMovieList.CurrentCell.RowIndex + 9)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Form-level key handler. It does nothing unless FLoading's txtcat and txtpreset_form both
    ''' read "1".
    ''' </summary>
    Private Sub PlayerBody_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The gate is checked once for the whole handler, and because And evaluates both operands,
        ' both text boxes are read on every key press.
        If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
            ' Every page other than "playlist" takes this branch, including pages with no grid
            ' mapping in pageup and pagedown.
            If txtPnlSongPlay.Text <> "playlist" Then
                ' backspace() runs for every character except Backspace itself, and before the
                ' letter and digit checks. So it also runs for characters that match no branch
                ' below.
                If e.KeyChar <> ChrW(Keys.Back) Then
                    ' ChrW(Keys.Back) is the backspace character, code 8, so that one character is
                    ' the only one that skips backspace().
                    backspace()
                End If
                ' Only lowercase a to z and digits 0 to 9 match. Uppercase letters, punctuation
                ' and spaces fall through with no focus change.
                If e.KeyChar = "a" Then
                    ' The form is focused first, then txtSearchSong. The same two calls repeat in
                    ' each of the 36 branches below, which differ only in the character matched.
                    Me.Focus()
                    ' After this call txtSearchSong holds the input focus.
                    txtSearchSong.Focus()
                    ' Handled stays False, so the key press is not suppressed by this handler.
                    e.Handled = False
                ElseIf e.KeyChar = "b" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "c" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "d" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "e" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "f" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "g" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "h" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "i" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "j" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "k" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "l" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "m" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "n" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "o" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "p" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "q" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "r" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "s" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "t" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "u" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "v" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "w" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "x" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "y" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "z" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "0" Then
                    ' Digits take the same path as letters, with no separate handling for numbers.
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "1" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "2" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "3" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "4" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "5" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "6" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "7" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "8" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    e.Handled = False
                ElseIf e.KeyChar = "9" Then
                    Me.Focus()
                    txtSearchSong.Focus()
                    ' A character that matches no branch still went through backspace() above, but
                    ' focus stays where it was.
                    e.Handled = False
                End If
            ElseIf txtPnlSongPlay.Text = "playlist" Then
                ' On the playlist page, the same lowercase letters and digits call songlist()
                ' instead of moving focus to the search box. Handled is not set here, and
                ' backspace() is not called on this page.
                If e.KeyChar = "a" Then
                    ' Each of the 36 branches makes the same single call, and the typed character
                    ' is not passed to songlist().
                    songlist()
                ElseIf e.KeyChar = "b" Then
                    songlist()
                ElseIf e.KeyChar = "c" Then
                    songlist()
                ElseIf e.KeyChar = "d" Then
                    songlist()
                ElseIf e.KeyChar = "e" Then
                    songlist()
                ElseIf e.KeyChar = "f" Then
                    songlist()
                ElseIf e.KeyChar = "g" Then
                    songlist()
                ElseIf e.KeyChar = "h" Then
                    songlist()
                ElseIf e.KeyChar = "i" Then
                    songlist()
                ElseIf e.KeyChar = "j" Then
                    songlist()
                ElseIf e.KeyChar = "k" Then
                    songlist()
                ElseIf e.KeyChar = "l" Then
                    songlist()
                ElseIf e.KeyChar = "m" Then
                    songlist()
                ElseIf e.KeyChar = "n" Then
                    songlist()
                ElseIf e.KeyChar = "o" Then
                    songlist()
                ElseIf e.KeyChar = "p" Then
                    songlist()
                ElseIf e.KeyChar = "q" Then
                    songlist()
                ElseIf e.KeyChar = "r" Then
                    songlist()
                ElseIf e.KeyChar = "s" Then
                    songlist()
                ElseIf e.KeyChar = "t" Then
                    songlist()
                ElseIf e.KeyChar = "u" Then
                    songlist()
                ElseIf e.KeyChar = "v" Then
                    songlist()
                ElseIf e.KeyChar = "w" Then
                    songlist()
                ElseIf e.KeyChar = "x" Then
                    songlist()
                ElseIf e.KeyChar = "y" Then
                    songlist()
                ElseIf e.KeyChar = "z" Then
                    songlist()
                ElseIf e.KeyChar = "0" Then
                    ' Digits also call songlist(), with the same result as a letter.
                    songlist()
                ElseIf e.KeyChar = "1" Then
                    songlist()
                ElseIf e.KeyChar = "2" Then
                    songlist()
                ElseIf e.KeyChar = "3" Then
                    songlist()
                ElseIf e.KeyChar = "4" Then
                    songlist()
                ElseIf e.KeyChar = "5" Then
                    songlist()
                ElseIf e.KeyChar = "6" Then
                    songlist()
                ElseIf e.KeyChar = "7" Then
                    songlist()
                ElseIf e.KeyChar = "8" Then
                    songlist()
                ElseIf e.KeyChar = "9" Then
                    ' Any other character, such as an uppercase letter, a space or Backspace,
                    ' leaves the playlist page untouched by this handler.
                    songlist()
                End If
            End If
        End If
    End Sub

End Class
