' Turns key presses on the player form into player, playlist and menu actions. The choice depends
' on the remote mode in FLoading.lbl_remote, the system kind in FLoading.lbl_sistem and the list
' shown in txtPnlSongPlay. One KeyDown handler first runs a Select Case over function, navigation
' and editing keys, then an If chain over Ctrl and Alt letter combinations; both parts run for the
' same press. Modes 1 and 2 put many actions on different keys, and mode 0 blocks several of them.
' Several branches disable this form before opening another one, and nothing in this handler
' enables it again.
Imports Cjwdev.WindowsApi
Imports System.Security
Imports System.IO.Ports
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Management
Imports CoreAudioApi

Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The labels are read fresh on every press. FLoading.lbl_remote.Text is a string compared
    ''' against number literals, so the text is converted to a number for each test and the label
    ''' must hold numeric text.
    ''' </summary>
    Private Sub PlayerDouble_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys not listed here do nothing in this part; letter keys are handled only by the
        ' Ctrl/Alt chain after the Select Case.
        Select Case e.KeyCode

            ' F1 calls karaoke() the same way in modes 1 and 2; with mode 0 or any other value it
            ' does nothing.
            Case Keys.F1
                If FLoading.lbl_remote.Text = 1 Then
                    karaoke()

                ElseIf FLoading.lbl_remote.Text = 2 Then
                    karaoke()

                End If


            Case Keys.F2

            ' F3 is blocked only for mode 0, so any other remote value, including 1 and 2, opens
            ' movie() on an outlet system.
            Case Keys.F3
                If FLoading.lbl_remote.Text = 0 Then
                Else
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        movie()
                    End If
                End If

            Case Keys.F4

            Case Keys.F5

            Case Keys.F6

            Case Keys.F7

            Case Keys.F8

            Case Keys.F9
                ' F9 acts only in mode 2, running blackbox on an outlet; mode 1 has that same
                ' action on Insert.
                If FLoading.lbl_remote.Text = 1 Then
                ElseIf FLoading.lbl_remote.Text = 2 Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        blackbox()
                    End If
                End If

            Case Keys.F10
                ' In mode 1, F10 starts playback with the routine that matches the shown list:
                ' play_lagu1 for the playlist, play_lagu3 for movies and play_lagu for any other
                ' list. In mode 2 it behaves the same as F9.
                If FLoading.lbl_remote.Text = 1 Then
                    If txtPnlSongPlay.Text = "playlist" Then
                        play_lagu1()
                    ElseIf txtPnlSongPlay.Text = "movielist" Then
                        play_lagu3()
                    Else
                        play_lagu()
                    End If

                ElseIf FLoading.lbl_remote.Text = 2 Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        blackbox()
                    End If
                End If

            Case Keys.F11
                ' F11 gives score in mode 1 and vocal in mode 2; in mode 2, vocal is skipped while
                ' the movie list is shown, as it is for Tab.
                If FLoading.lbl_remote.Text = 1 Then
                    score()
                ElseIf FLoading.lbl_remote.Text = 2 Then
                    If txtPnlSongPlay.Text = "movielist" Then
                    Else
                        vocal()
                    End If
                End If
            Case Keys.F12
                ' F12 works only on a home system: FClose is raised above other windows and this
                ' form is disabled, so it takes no further input until something else enables it.
                If FLoading.lbl_sistem.Text = "home" Then
                    FClose.Show()
                    FClose.TopMost = True
                    FClose.BringToFront()
                    Me.Enabled = False
                End If
            Case Keys.Delete
                ' The playlist row is removed through FLoading first. The next-song label on
                ' formVideoPlayer is then reread from cell 1 of the new first row, or set to "No
                ' Song" when no rows remain. Delete does this in every mode, PageDown only in mode
                ' 1 and Ctrl+T only in mode 2.
                FLoading.del_playlist()
                If FDgv3.dgvPlayList.Rows.Count > 0 Then
                    formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                Else
                    formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                End If

            ' The arrow keys call the four movement routines in every mode, with no label checks.
            Case Keys.Down
                bawah()

            Case Keys.Up
                atas()

            Case Keys.Left
                kiri()

            Case Keys.Right
                kanan()

            Case Keys.Enter
                ' Enter picks a start routine by the shown list. For the song list it uses
                ' play_lagu2 when the queue has rows or the player state reads Playing, and
                ' play_lagu only when the queue is empty and the state text is anything else.
                If txtPnlSongPlay.Text = "playlist" Then
                    play_lagu1()
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    play_lagu3()
                Else
                    ' Or evaluates both sides, and either condition alone is enough. Example: an
                    ' empty queue with txtPlayerState2 reading Playing still goes to play_lagu2.
                    If FDgv3.dgvPlayList.RowCount > 0 Or txtPlayerState2.Text = "Playing" Then
                        play_lagu2()
                    Else
                        play_lagu()
                    End If

                End If
            Case Keys.Back
                ' Backspace moves input focus to the search box in every mode.
                txtSearchSong.Focus()

            Case Keys.Tab
                ' Tab calls vocal() for any mode except 0, but not while the movie list is shown.
                If FLoading.lbl_remote.Text = 0 Then
                Else
                    If txtPnlSongPlay.Text = "movielist" Then
                    Else
                        vocal()
                    End If
                End If


            Case Keys.PageUp
                If FLoading.lbl_remote.Text = 1 Then
                    ' After moving the queue, the label shows row 0, or "No Song" on an empty queue.
                    FLoading.prior_playlist()
                    If FDgv3.dgvPlayList.Rows.Count > 0 Then
                        formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                    Else
                        formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                    End If
                End If

            Case Keys.PageDown
                ' PageDown repeats the Delete behaviour, but only in mode 1.
                If FLoading.lbl_remote.Text = 1 Then
                    FLoading.del_playlist()
                    If FDgv3.dgvPlayList.Rows.Count > 0 Then
                        formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                    Else
                        formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                    End If
                End If


            Case Keys.Home
                ' Home and End call pause and berhenti_lagu only in mode 1; mode 2 reaches the
                ' same routines through Ctrl+U and Ctrl+P.
                If FLoading.lbl_remote.Text = 1 Then
                    pause()
                End If

            Case Keys.End
                If FLoading.lbl_remote.Text = 1 Then
                    berhenti_lagu()
                End If

            Case Keys.Insert
                ' Insert is mode 1's blackbox key on an outlet; mode 2 uses F9 or F10 for it.
                If FLoading.lbl_remote.Text = 1 Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        blackbox()
                    End If
                End If

        End Select

        ' And binds looser than =, so each test reads e.Control And (e.KeyCode = key), a Boolean
        ' test that evaluates both sides. The chain is one ElseIf ladder, so when Ctrl and Alt are
        ' both held, the Ctrl branch for that letter wins and the Alt branch is never tried.
        If e.Control And e.KeyCode = Keys.A Then

        ElseIf e.Control And e.KeyCode = Keys.B Then
            ' Ctrl+B, Ctrl+D and Ctrl+E each open a song list view and then start timercat, in
            ' every mode except 0; the list call always runs before the timer starts.
            If FLoading.lbl_remote.Text = 0 Then
            Else
                songlist()
                timercat.Start()
            End If
        ElseIf e.Control And e.KeyCode = Keys.C Then
        ElseIf e.Control And e.KeyCode = Keys.D Then
            If FLoading.lbl_remote.Text = 0 Then
            Else
                newlist()
                timercat.Start()
            End If

        ElseIf e.Control And e.KeyCode = Keys.E Then
            If FLoading.lbl_remote.Text = 0 Then
            Else
                popular()
                timercat.Start()
            End If

        ElseIf e.Control And e.KeyCode = Keys.F Then
            ' Ctrl+F opens the playlist with no mode check, so it also works in mode 0.
            playlist()

        ElseIf e.Control And e.KeyCode = Keys.G Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                ' In mode 2, Ctrl+G shows FMember and then disables this form.
                FMember.Show()
                Me.Enabled = False
            End If

        ElseIf e.Control And e.KeyCode = Keys.H Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                ' Ctrl+H acts only in mode 2, when lbl_member is non-zero and the playlist is not
                ' on screen. It calls add_playlist first and then FLoading.add_member.
                If FLoading.lbl_member.Text = 0 Then
                Else
                    If txtPnlSongPlay.Text = "playlist" Then
                    ElseIf FLoading.lbl_member.Text = 0 Then



                    Else
                        add_playlist()
                        FLoading.add_member()
                    End If
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.I Then
            If FLoading.lbl_remote.Text = 1 Then
                If FLoading.txtpreset_form.Text = "1" And Not txtPnlSongPlay.Text = "playlist" Then
                    kategory()
                End If
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If txtPnlSongPlay.Text = "playlist" And Not FLoading.lbl_member.Text = 0 Then
                    FLoading.del_member()
                Else

                End If
            End If


        ElseIf e.Control And e.KeyCode = Keys.J Then
            If FLoading.lbl_remote.Text = 1 Then
                If FLoading.txtpreset_form.Text = "1" And Not txtPnlSongPlay.Text = "playlist" Then
                    kategory()
                End If

            ElseIf FLoading.lbl_remote.Text = 2 Then
                If txtPnlSongPlay.Text = "playlist" And Not FLoading.lbl_member.Text = 0 Then
                    FLoading.clear_member()
                Else

                End If
            End If
        ElseIf e.Control And e.KeyCode = Keys.K Then
            ' Ctrl+K is mode 2's play key and chooses the routine by the shown list; mode 1 gets
            ' the same choice through Ctrl+O.
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If txtPnlSongPlay.Text = "playlist" Then
                    play_lagu1()
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    play_lagu3()
                Else
                    play_lagu2()
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L calls saran in mode 1 and kategory in mode 2, and mode 2 reaches saran
            ' through Ctrl+V.
            If FLoading.lbl_remote.Text = 1 Then
                saran()
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If FLoading.txtpreset_form.Text = "1" And Not txtPnlSongPlay.Text = "playlist" Then
                    kategory()
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.M Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If FLoading.txtpreset_form.Text = "1" And Not txtPnlSongPlay.Text = "playlist" Then
                    kategory()
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.N Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If txtPnlSongPlay.Text = "movielist" Then
                Else
                    titlee()
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.O Then
            If FLoading.lbl_remote.Text = 1 Then
                If txtPnlSongPlay.Text = "playlist" Then
                    play_lagu1()
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    play_lagu3()
                Else
                    play_lagu2()
                End If
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If txtPnlSongPlay.Text = "movielist" Then

                Else
                    artiss()
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.P Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                berhenti_lagu()
            End If
        ElseIf e.Control And e.KeyCode = Keys.Q Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If txtPnlSongPlay.Text = "playlist" Then
                    play_lagu1()
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    play_lagu3()
                Else
                    play_lagu()
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.R Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If txtPnlSongPlay.Text = "movielist" Then
                ElseIf txtPnlSongPlay.Text = "playlist" Then
                Else
                    ' On the song list, this branch queues the song with add_playlist when the
                    ' queue already has rows and otherwise starts it directly with play_lagu2. It
                    ' does nothing on the movie list or the playlist, and Alt+R does the same in
                    ' mode 1.
                    If FDgv3.dgvPlayList.RowCount > 0 Then
                        add_playlist()
                    Else
                        play_lagu2()
                    End If

                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.S Then
            ' Mode 1 Ctrl+S and mode 2 Ctrl+N both call titlee, and both skip it on the movie
            ' list.
            If FLoading.lbl_remote.Text = 1 Then

                If txtPnlSongPlay.Text = "movielist" Then
                Else
                    titlee()
                End If
            ElseIf FLoading.lbl_remote.Text = 2 Then
                ' In mode 2, Ctrl+S moves the queue with prior_playlist only while the playlist is
                ' shown, then refreshes the next-song label the same way the other queue keys do.
                If txtPnlSongPlay.Text = "playlist" Then
                    FLoading.prior_playlist()
                    If FDgv3.dgvPlayList.Rows.Count > 0 Then
                        formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                    Else
                        formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                    End If
                Else

                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.T Then
            If FLoading.lbl_remote.Text = 1 Then
                If txtPnlSongPlay.Text = "movielist" Then
                Else
                    artiss()
                End If
            ElseIf FLoading.lbl_remote.Text = 2 Then
                FLoading.del_playlist()
                If FDgv3.dgvPlayList.Rows.Count > 0 Then
                    formVideoPlayer.txtLblNextSongs2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                Else
                    formVideoPlayer.txtLblNextSongs2.Text = "No Song"
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.U Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                pause()
            End If
        ElseIf e.Control And e.KeyCode = Keys.V Then
            If FLoading.lbl_remote.Text = 1 Then
                If FLoading.lbl_sistem.Text = "outlet" Then
                    ' The txthelp_about value is written and this form disabled before help() is
                    ' called. Ctrl+V in mode 1 and Ctrl+W or Ctrl+X in mode 2 set "about"; only
                    ' Ctrl+W in mode 1 sets "help".
                    FLoading.txthelp_about.Text = "about"
                    Me.Enabled = False
                    help()
                End If
            ElseIf FLoading.lbl_remote.Text = 2 Then
                saran()
            End If
        ElseIf e.Control And e.KeyCode = Keys.W Then
            If FLoading.lbl_remote.Text = 1 Then
                If FLoading.lbl_sistem.Text = "outlet" Then
                    FLoading.txthelp_about.Text = "help"
                    Me.Enabled = False
                    help()
                End If
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If FLoading.lbl_sistem.Text = "outlet" Then
                    FLoading.txthelp_about.Text = "about"
                    Me.Enabled = False
                    help()
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.X Then
            If FLoading.lbl_remote.Text = 1 Then
                If FLoading.lbl_sistem.Text = "outlet" Then
                    ' callwaiter is on Ctrl+X in mode 1 and Ctrl+Y in mode 2, and in both cases
                    ' only on an outlet system.
                    callwaiter()
                End If
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If FLoading.lbl_sistem.Text = "outlet" Then
                    FLoading.txthelp_about.Text = "about"
                    Me.Enabled = False
                    help()
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.Y Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                If FLoading.lbl_sistem.Text = "outlet" Then
                    callwaiter()
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.Z Then



        ElseIf e.Alt And e.KeyCode = Keys.A Then
            If FLoading.lbl_remote.Text = 0 Then
            Else
                vol_up()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.B Then
            If FLoading.lbl_remote.Text = 0 Then
            Else
                vol_down()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.C Then
            If FLoading.lbl_remote.Text = 0 Then
            Else
                key_up()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.D Then

            If FLoading.lbl_remote.Text = 0 Then
            Else
                key_down()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.E Then
        ElseIf e.Alt And e.KeyCode = Keys.F Then

        ElseIf e.Alt And e.KeyCode = Keys.G Then
            ' Alt+G and Alt+H work the preset form in two steps when txtcat reads "1" and txtCom
            ' names a port other than COM0. The first press, with txtpreset_form at "1", shows
            ' FPreset and clears this form's TopMost. Later presses, with the flag at "2", call
            ' micup or micdown on FPreset. Any exception in the block is caught and dropped, so a
            ' failing call ends the press with no message.
            Try
                If FLoading.lbl_remote.Text = 0 Then
                Else
                    If FLoading.txtcat.Text = "1" Then
                        If Not FLoading.txtCom.Text = "COM0" And FLoading.txtpreset_form.Text = "1" Then
                            ' Setting the flag to "2" before showing the form makes the next press
                            ' take the ElseIf branch instead of showing FPreset again.
                            FLoading.txtpreset_form.Text = "2"
                            FPreset.Show()
                            TopMost = False

                        ElseIf Not FLoading.txtCom.Text = "COM0" And FLoading.txtpreset_form.Text = "2" Then
                            ' This branch calls FPreset.micup without showing FPreset again.
                            FPreset.micup()
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try

        ElseIf e.Alt And e.KeyCode = Keys.H Then
            ' Alt+H follows the same two-step flow as Alt+G, but its later presses call micdown.
            Try
                If FLoading.lbl_remote.Text = 0 Then
                Else
                    If FLoading.txtcat.Text = "1" Then
                        If Not FLoading.txtCom.Text = "COM0" And FLoading.txtpreset_form.Text = "1" Then
                            FLoading.txtpreset_form.Text = "2"
                            FPreset.Show()
                            TopMost = False

                        ElseIf Not FLoading.txtCom.Text = "COM0" And FLoading.txtpreset_form.Text = "2" Then
                            FPreset.micdown()
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try

        ElseIf e.Alt And e.KeyCode = Keys.I Then
            If FLoading.lbl_remote.Text = 0 Then
            Else
                mic_up()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.J Then
            If FLoading.lbl_remote.Text = 0 Then
            Else
                mic_down()
            End If
        ElseIf e.Alt And e.KeyCode = Keys.K Then
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                ' Alt+K in mode 2 writes "1" into txtPreset before calling FLoading.preset, so
                ' that value is already in place when preset runs.
                FLoading.txtPreset.Text = "1"
                FLoading.preset()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.L Then
            ' Mode 2 puts next, previous and repeat one letter earlier than mode 1 (Alt+L, M, N
            ' against Alt+M, N, O) and pageup and pagedown one letter later (Alt+Q, R against
            ' Alt+P, Q). In mode 2, both Alt+O and Alt+P give score.
            If FLoading.lbl_remote.Text = 1 Then
            ElseIf FLoading.lbl_remote.Text = 2 Then
                next_lagu()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.M Then
            If FLoading.lbl_remote.Text = 1 Then
                next_lagu()
            ElseIf FLoading.lbl_remote.Text = 2 Then
                previous_lagu()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.N Then
            If FLoading.lbl_remote.Text = 1 Then
                previous_lagu()
            ElseIf FLoading.lbl_remote.Text = 2 Then
                repeat()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.O Then
            If FLoading.lbl_remote.Text = 1 Then
                repeat()
            ElseIf FLoading.lbl_remote.Text = 2 Then
                score()
            End If
        ElseIf e.Alt And e.KeyCode = Keys.P Then
            If FLoading.lbl_remote.Text = 1 Then
                pageup()
            ElseIf FLoading.lbl_remote.Text = 2 Then
                score()
            End If
        ElseIf e.Alt And e.KeyCode = Keys.Q Then
            If FLoading.lbl_remote.Text = 1 Then
                pagedown()
            ElseIf FLoading.lbl_remote.Text = 2 Then
                pageup()
            End If

        ElseIf e.Alt And e.KeyCode = Keys.R Then
            ' Alt+R in mode 1 does what Ctrl+R does in mode 2; in mode 2, Alt+R calls pagedown.
            If FLoading.lbl_remote.Text = 1 Then
                If txtPnlSongPlay.Text = "movielist" Then
                ElseIf txtPnlSongPlay.Text = "playlist" Then

                Else
                    If FDgv3.dgvPlayList.RowCount > 0 Then
                        add_playlist()
                    Else
                        play_lagu2()
                    End If

                End If

            ElseIf FLoading.lbl_remote.Text = 2 Then
                pagedown()
            End If


        ElseIf e.Alt And e.KeyCode = Keys.S Then

        ElseIf e.Alt And e.KeyCode = Keys.T Then
        ElseIf e.Alt And e.KeyCode = Keys.U Then
        ElseIf e.Alt And e.KeyCode = Keys.V Then


        ElseIf e.Alt And e.KeyCode = Keys.W Then

        ElseIf e.Alt And e.KeyCode = Keys.X Then

        ElseIf e.Alt And e.KeyCode = Keys.Y Then

        ElseIf e.Alt And e.KeyCode = Keys.Z Then
        End If
    End Sub



End Class
