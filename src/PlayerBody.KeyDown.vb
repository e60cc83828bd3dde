' Routes each key press on the PlayerBody form to an action. The action depends on the key, its
' Ctrl or Alt modifier, and three text values used as mode flags: FLoading.lbl_remote (key layout
' "1" or "2"), FLoading.lbl_sistem ("outlet" or "home") and txtPnlSongPlay (the list shown:
' "playlist", "movielist" or anything else). The flags are read fresh on every press, so changing
' a flag's text changes the key map at once. Plain keys are matched in one Select Case, then each
' Ctrl and Alt letter is tested in its own If block, all run in turn. Several branches disable
' this form before showing another form.
Imports MySql.Data.MySqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Management
Imports WMPLib
Imports System.IO
Imports System.Data.OleDb
Imports System.Threading.Timer
Imports CoreAudio
Imports System.Drawing.Drawing2D
Imports System.Net.Sockets

Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' KeyCode holds the key without its modifiers, so the Select Case below also fires for a
    ''' modified key; for example Ctrl+Enter runs the Enter case. Letters A to Z have no case there,
    ''' so a bare letter does nothing and letter shortcuts need Ctrl or Alt.
    ''' </summary>
    Private Sub PlayerBody_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1 : karaoke()
            ' Disables this form and shows FYoutube, then starts an external program full-screen
            ' through Shell and starts the tm_close timer. Shell returns without waiting, so the
            ' timer starts while the program is still launching.
            Case Keys.F2 : Me.Enabled = False : FYoutube.Show() : Shell("C:\Program Files\Google\Chrome\Application\chrome_proxy.exe --start-fullscreen --profile-directory=Default --app-id=agimnkijcaahngcdmfeangaknmldooml") : tm_close.Start()
            Case Keys.F3
                ' F3 and the blackbox keys (F9, F10, Insert) act only when lbl_sistem reads
                ' "outlet".
                If FLoading.lbl_sistem.Text = "outlet" Then
                    movie()
                End If
            Case Keys.F4

            Case Keys.F5

            Case Keys.F6

            Case Keys.F7

            Case Keys.F8
                ' F8 toggles FQCode: once its handle exists it is closed and disposed, otherwise
                ' it is shown.
                If FLoading.lbl_activeandroid.Text = 1 Then
                    If FQCode.IsHandleCreated Then
                        FQCode.Close()
                        FQCode.Dispose()
                    ElseIf FQCode.IsHandleCreated = False Then
                        FQCode.Show()
                    End If
                End If
            Case Keys.F9
                ' In layout "1" F9 does nothing; only layout "2" reaches blackbox.
                If FLoading.lbl_remote.Text = "1" Then
                ElseIf FLoading.lbl_remote.Text = "2" Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        blackbox()
                    End If
                End If
            Case Keys.F10
                ' F10 in layout 1 chooses by list mode like Enter but has no play_lagu2 case:
                ' playlist calls play_lagu1, movielist calls play_lagu3 and any other mode calls
                ' play_lagu, even while a song is playing.
                If FLoading.lbl_remote.Text = "1" Then
                    If txtPnlSongPlay.Text = "playlist" Then
                        play_lagu1()
                    ElseIf txtPnlSongPlay.Text = "movielist" Then
                        play_lagu3()
                    Else
                        play_lagu()
                    End If
                ElseIf FLoading.lbl_remote.Text = "2" Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        blackbox()
                    End If
                End If
            Case Keys.F11
                ' F11 calls score in layout 1; in layout 2 it calls vocal unless the movie list is
                ' shown, the same as Tab.
                If FLoading.lbl_remote.Text = "1" Then
                    score()

                ElseIf FLoading.lbl_remote.Text = "2" Then
                    If txtPnlSongPlay.Text = "movielist" Then

                    Else
                        vocal()
                    End If
                End If
            Case Keys.F12
                ' Only the "home" system shows FClose, makes it topmost and disables this form; in
                ' "outlet" F12 does nothing.
                If FLoading.lbl_sistem.Text = "home" Then
                    FClose.Show() : FClose.TopMost = True : FClose.BringToFront() : Me.Enabled = False
                End If
            Case Keys.Delete
                ' Delete, PageDown, and Ctrl+T in layout 2 all call FLoading.del_playlist, each
                ' only while the playlist is shown.
                If txtPnlSongPlay.Text = "playlist" Then
                    FLoading.del_playlist()
                End If
            Case Keys.Down
                bawah()
            Case Keys.Up
                atas()
            Case Keys.Left
                kiri()
            Case Keys.Right
                kanan()
            Case Keys.Enter
                ' The list mode is checked first, so in playlist or movielist mode Enter never
                ' reaches play_lagu2, even when songs are queued.
                If txtPnlSongPlay.Text = "playlist" Then
                    play_lagu1()
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    play_lagu3()
                ElseIf dgvPlayList.RowCount > 0 Or txtPlayerState.Text = "Playing" Then
                    play_lagu2()
                Else
                    play_lagu()
                End If
            Case Keys.Back
                txtSearchSong.Focus()
            Case Keys.Tab
                ' Tab calls vocal in every mode except the movie list.
                If txtPnlSongPlay.Text = "movielist" Then

                Else
                    vocal()
                End If
            Case Keys.Prior
                ' PageUp acts only in layout 1 and in playlist mode; Ctrl+S does the same for
                ' layout 2.
                If FLoading.lbl_remote.Text = "1" Then
                    If txtPnlSongPlay.Text = "playlist" Then
                        FLoading.prior_playlist()
                        ' Row 0 is read right after prior_playlist, or "No Song" on an empty
                        ' playlist.
                        If dgvPlayList.Rows.Count > 0 Then
                            PlayerSingle.txtLblNextSongs.Text = dgvPlayList.Rows(0).Cells(1).Value
                        Else
                            PlayerSingle.txtLblNextSongs.Text = "No Song"
                        End If
                    End If
                End If
            Case Keys.Next
                If txtPnlSongPlay.Text = "playlist" Then
                    FLoading.del_playlist()
                End If

            Case Keys.Home
                ' Home pauses and End stops only in layout 1; layout 2 uses Ctrl+U and Ctrl+P for
                ' these.
                If FLoading.lbl_remote.Text = "1" Then
                    pause()
                End If
            Case Keys.End
                If FLoading.lbl_remote.Text = "1" Then
                    berhenti_lagu()
                End If
            Case Keys.Insert
                ' Insert is the layout 1 blackbox key; layout 2 uses F9 or F10.
                If FLoading.lbl_remote.Text = "1" Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        blackbox()
                    End If
                End If
        End Select

        ' Since = binds tighter, this is a non-short-circuit Boolean And of e.Control with the
        ' KeyCode test. The Ctrl and Alt blocks are not exclusive, so Ctrl+Alt+letter runs both
        ' actions for that letter. Ctrl+A does nothing.
        If e.Control And e.KeyCode = Keys.A Then
        End If

        ' Ctrl+B and Ctrl+D call songlist and newlist in both layouts and all modes.
        If e.Control And e.KeyCode = Keys.B Then
            songlist()
        End If

        If e.Control And e.KeyCode = Keys.C Then
        End If

        If e.Control And e.KeyCode = Keys.D Then
            newlist()
        End If

        If e.Control And e.KeyCode = Keys.E Then
            ' This single-line If has an empty Then, so popular runs only when the movie list is
            ' not shown; Ctrl+F does the same for playlist.
            If txtPnlSongPlay.Text = "movielist" Then Else popular()
        End If
        If e.Control And e.KeyCode = Keys.F Then
            If txtPnlSongPlay.Text = "movielist" Then Else playlist()
        End If

        ' Ctrl+G disables this form and shows FMember, in layout 2 only.
        If e.Control And e.KeyCode = Keys.G Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                FMember.Show() : Me.Enabled = False
            End If
        End If

        If e.Control And e.KeyCode = Keys.H Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                ' lbl_member is compared with the number 0. add_playlist and then
                ' FLoading.add_member run only when the member value is nonzero and the playlist
                ' is not shown. Example: member 3 in the song list runs both calls; member 3 in
                ' playlist mode runs neither.
                If FLoading.lbl_member.Text = 0 Then
                ElseIf txtPnlSongPlay.Text = "playlist" Or FLoading.lbl_member.Text = 0 Then
                Else
                    add_playlist() : FLoading.add_member()
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.I Then
            If FLoading.lbl_remote.Text = "1" Then
                If FLoading.txtpreset_form.Text = "1" And txtPnlSongPlay.Text <> "playlist" Then
                    kategory()
                End If
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "playlist" And FLoading.lbl_member.Text <> 0 Then
                    FLoading.del_member()
                End If
            End If
        End If
        If e.Control And e.KeyCode = Keys.J Then
            If FLoading.lbl_remote.Text = "1" Then
                If FLoading.txtpreset_form.Text = "1" And txtPnlSongPlay.Text <> "playlist" Then
                    kategory()
                End If
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "playlist" And FLoading.lbl_member.Text <> 0 Then
                    FLoading.clear_member()
                End If
            End If
        End If
        If e.Control And e.KeyCode = Keys.K Then
            ' Ctrl+K in layout 2 and Ctrl+O in layout 1 choose the play call from the list mode
            ' alone, using play_lagu2 for every mode other than playlist and movielist.
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    play_lagu1()
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    play_lagu3()
                Else

                    play_lagu2()
                End If
            End If
        End If
        If e.Control And e.KeyCode = Keys.L Then
            If FLoading.lbl_remote.Text = "1" Then
                ' FSaran opens only when both txtcat and txtpreset_form read "1"; in layout 2,
                ' Ctrl+V opens it and also needs the "outlet" system.
                If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
                    Me.Enabled = False : FSaran.Show()
                End If
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If FLoading.txtpreset_form.Text = "1" And txtPnlSongPlay.Text <> "playlist" Then
                    kategory()
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.M Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If FLoading.txtpreset_form.Text = "1" And txtPnlSongPlay.Text <> "playlist" Then
                    kategory()
                End If
            End If
        End If

        ' Ctrl+N calls titlee and Ctrl+O calls artiss in layout 2; layout 1 uses Ctrl+S and
        ' Ctrl+T. All of these are skipped in movielist mode.
        If e.Control And e.KeyCode = Keys.N Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "movielist" Then

                Else
                    titlee()
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.O Then
            If FLoading.lbl_remote.Text = "1" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    play_lagu1()
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    play_lagu3()
                Else

                    play_lagu2()
                End If
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "movielist" Then
                Else
                    artiss()
                End If
            End If
        End If


        ' Ctrl+P stops and Ctrl+U pauses, in layout 2 only.
        If e.Control And e.KeyCode = Keys.P Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                berhenti_lagu()
            End If
        End If

        ' Ctrl+Q in layout 2 makes the same choice as F10 in layout 1.
        If e.Control And e.KeyCode = Keys.Q Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    play_lagu1()
                ElseIf txtPnlSongPlay.Text = "movielist" Then
                    play_lagu3()
                Else
                    play_lagu()
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.R Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "movielist" Then
                ElseIf txtPnlSongPlay.Text = "playlist" Then
                Else

                    ' When the playlist grid is empty, the song plays directly through play_lagu2;
                    ' once the grid has a row, it is queued with add_playlist instead. Alt+R does
                    ' the same in layout 1.
                    If dgvPlayList.Rows.Count <= 0 Then
                        play_lagu2()
                    Else
                        add_playlist()
                    End If
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.S Then
            If FLoading.lbl_remote.Text = "1" Then
                If txtPnlSongPlay.Text = "movielist" Then
                Else
                    titlee()
                End If
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    FLoading.prior_playlist()
                    ' Same as PageUp in layout 1.
                    If dgvPlayList.Rows.Count > 0 Then
                        PlayerSingle.txtLblNextSongs.Text = dgvPlayList.Rows(0).Cells(1).Value
                    Else
                        PlayerSingle.txtLblNextSongs.Text = "No Song"
                    End If
                End If
            End If
        End If
        If e.Control And e.KeyCode = Keys.T Then
            If FLoading.lbl_remote.Text = "1" Then
                If txtPnlSongPlay.Text = "movielist" Then
                Else
                    artiss()
                End If

            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "playlist" Then
                    FLoading.del_playlist()
                End If
            End If
        End If
        If e.Control And e.KeyCode = Keys.U Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                pause()
            End If
        End If

        ' The help and about keys set FLoading.txthelp_about to "about" or "help" before FHelp is
        ' shown. They need txtcat and txtpreset_form at "1" and the "outlet" system. Layout 1 uses
        ' Ctrl+V for about and Ctrl+W for help; layout 2 uses Ctrl+W for about and Ctrl+X for
        ' help, and its Ctrl+V opens FSaran instead.
        If e.Control And e.KeyCode = Keys.V Then
            If FLoading.lbl_remote.Text = "1" Then
                If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        FLoading.txthelp_about.Text = "about" : Me.Enabled = False : FHelp.Show()
                    End If
                End If
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        Me.Enabled = False : FSaran.Show()
                    End If
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.W Then
            If FLoading.lbl_remote.Text = "1" Then
                If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        FLoading.txthelp_about.Text = "help" : Me.Enabled = False : FHelp.Show()
                    End If
                End If
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        FLoading.txthelp_about.Text = "about" : Me.Enabled = False : FHelp.Show()
                    End If
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.X Then
            ' Ctrl+X in layout 1 and Ctrl+Y in layout 2 show FCall and then call callwaiter, only
            ' in the "outlet" system and with no txtcat or preset check.
            If FLoading.lbl_remote.Text = "1" Then
                If FLoading.lbl_sistem.Text = "outlet" Then
                    FCall.Show() : callwaiter()
                End If
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If FLoading.txtcat.Text = "1" And FLoading.txtpreset_form.Text = "1" Then
                    If FLoading.lbl_sistem.Text = "outlet" Then
                        FLoading.txthelp_about.Text = "help" : Me.Enabled = False : FHelp.Show()
                    End If
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.Y Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If FLoading.lbl_sistem.Text = "outlet" Then
                    FCall.Show() : callwaiter()
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.Z Then
        End If

        If e.Alt And e.KeyCode = Keys.A Then
            vol_up()
        End If

        If e.Alt And e.KeyCode = Keys.B Then
            vol_down()
        End If
        If e.Alt And e.KeyCode = Keys.C Then
            key_up()
        End If

        If e.Alt And e.KeyCode = Keys.D Then
            key_down()
        End If

        If e.Alt And e.KeyCode = Keys.E Then
            tempo_up()
        End If

        If e.Alt And e.KeyCode = Keys.F Then
            tempo_down()
        End If

        If e.Alt And e.KeyCode = Keys.G Then

            ' The first Alt+G with txtpreset_form "1" switches the flag to "2", shows FPreset and
            ' clears TopMost, so this form no longer stays above it. Later presses see "2" and
            ' call FPreset.micup instead. Nothing happens when txtCom reads "COM0" or txtcat is
            ' not "1", and any exception is caught and dropped.
            Try
                If FLoading.txtcat.Text = "1" And txtPnlSongPlay.Text <> "movielist" Then
                    If FLoading.txtCom.Text <> "COM0" And FLoading.txtpreset_form.Text = "1" Then
                        FLoading.txtpreset_form.Text = "2"
                        FPreset.Show()
                        Me.TopMost = False
                    ElseIf FLoading.txtCom.Text <> "COM0" And FLoading.txtpreset_form.Text = "2" Then
                        FPreset.micup()
                    End If
                End If
            Catch ex As Exception
            End Try
        End If


        If e.Alt And e.KeyCode = Keys.H Then
            Try
                ' Alt+H uses the same two-step flag with FPreset.micdown, but unlike Alt+G it also
                ' works in movielist mode.
                If FLoading.txtcat.Text = "1" Then
                    If FLoading.txtCom.Text <> "COM0" And FLoading.txtpreset_form.Text = "1" Then
                        FLoading.txtpreset_form.Text = "2"
                        FPreset.Show()
                        Me.TopMost = False
                    ElseIf FLoading.txtCom.Text <> "COM0" And FLoading.txtpreset_form.Text = "2" Then
                        FPreset.micdown()
                    End If
                End If
            Catch ex As Exception
            End Try
        End If

        If e.Alt And e.KeyCode = Keys.I Then
            mic_up()
        End If
        If e.Alt And e.KeyCode = Keys.J Then
            mic_down()
        End If
        If e.Alt And e.KeyCode = Keys.K Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                If txtPnlSongPlay.Text = "movielist" Then
                Else
                    ' The txtPreset flag is set to "1" before FLoading.preset runs; this happens
                    ' in layout 2 outside movielist mode.
                    FLoading.txtPreset.Text = "1"
                    FLoading.preset()
                End If
            End If
        End If
        ' From here on, layout 2 shifts the transport keys one letter back. next_lagu is Alt+M in
        ' layout 1 and Alt+L in layout 2, previous_lagu is Alt+N then Alt+M, repeat is Alt+O then
        ' Alt+N, pageup is Alt+P then Alt+Q, and pagedown is Alt+Q then Alt+R. Layout 2 also has
        ' score on both Alt+O and Alt+P.
        If e.Alt And e.KeyCode = Keys.L Then
            If FLoading.lbl_remote.Text = "1" Then
            ElseIf FLoading.lbl_remote.Text = "2" Then
                next_lagu()
            End If
        End If
        If e.Alt And e.KeyCode = Keys.M Then
            If FLoading.lbl_remote.Text = "1" Then
                next_lagu()
            ElseIf FLoading.lbl_remote.Text = "2" Then
                previous_lagu()
            End If
        End If
        If e.Alt And e.KeyCode = Keys.N Then
            If FLoading.lbl_remote.Text = "1" Then
                previous_lagu()
            ElseIf FLoading.lbl_remote.Text = "2" Then
                repeat()
            End If
        End If
        If e.Alt And e.KeyCode = Keys.O Then
            If FLoading.lbl_remote.Text = "1" Then
                repeat()
            ElseIf FLoading.lbl_remote.Text = "2" Then
                score()
            End If
        End If
        If e.Alt And e.KeyCode = Keys.P Then
            If FLoading.lbl_remote.Text = "1" Then
                pageup()
            ElseIf FLoading.lbl_remote.Text = "2" Then
                score()
            End If
        End If
        If e.Alt And e.KeyCode = Keys.Q Then
            If FLoading.lbl_remote.Text = "1" Then
                pagedown()
            ElseIf FLoading.lbl_remote.Text = "2" Then
                pageup()
            End If
        End If

        If e.Alt And e.KeyCode = Keys.R Then
            ' Alt+R does nothing in movielist mode; in layout 1 it also does nothing in playlist
            ' mode.
            If txtPnlSongPlay.Text = "movielist" Then
            Else
                If FLoading.lbl_remote.Text = "1" Then
                    If txtPnlSongPlay.Text = "playlist" Then
                    Else
                        If dgvPlayList.Rows.Count <= 0 Then
                            play_lagu2()
                        Else
                            add_playlist()
                        End If
                    End If
                ElseIf FLoading.lbl_remote.Text = "2" Then
                    pagedown()
                End If
            End If
        End If

        ' Alt+S to Alt+Z, like Ctrl+Z and Ctrl+C, have no action.
        If e.Alt And e.KeyCode = Keys.S Then
        End If
        If e.Alt And e.KeyCode = Keys.T Then
        End If
        If e.Alt And e.KeyCode = Keys.U Then
        End If
        If e.Alt And e.KeyCode = Keys.V Then
        End If
        If e.Alt And e.KeyCode = Keys.W Then
        End If
        If e.Alt And e.KeyCode = Keys.X Then
        End If
        If e.Alt And e.KeyCode = Keys.Y Then
        End If
        If e.Alt And e.KeyCode = Keys.Z Then
        End If
    End Sub
End Class
