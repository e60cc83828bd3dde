' Switches the player window between a song-browsing view and an idle view according to how long
' the user has been inactive, and runs song list queries whenever the search text or search field
' changes. TimerMainForm reads the inactive time on each tick and calls HideForm or ShowForm, and
' each of those also reports its state to BackgroundPlayer through txtPanelStatus. Both
' TextChanged handlers copy form text into shared fields (lcTextBy1, lcTextBy2, lcCatName,
' lcTextSearch, lcPageSize) and then pick a DBQuery method based on txtPnlSongPlay. The other
' timers scroll the now-playing and next-song captions, run songlist once, or start another
' program and end the application.
Imports Cjwdev.WindowsApi
Imports System.Management
Imports System.Security.Cryptography
Imports System.Threading
Imports AxShockwaveFlashObjects
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient

Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the idle panel in place of the song browser and hides both caption strips. Any
    ''' exception ends the method silently, so later steps such as showing BackgroundPlayer may not
    ''' run.
    ''' </summary>
    Public Sub HideForm()
        lblSingle.Text = "hide"
        Try
            If lblSingle.Text = "hide" Then
                ' When FLoading.txtcat is "2", the category form is closed and disposed and the
                ' flag is reset to "1", so later calls on following ticks do not close it again.
                If FLoading.txtcat.Text = "2" Then
                    FCategori.Close()
                    FCategori.Dispose()
                    FLoading.txtcat.Text = "1"
                End If
                pnlBody.Hide()
                pnlIdle.Show()
                pnlNow.Visible = False
                pnlNext.Visible = False
                ' BackgroundPlayer receives the text "hide" set at the top of the method, and
                ' ShowForm sends "show" the same way.
                BackgroundPlayer.txtPanelStatus.Text = lblSingle.Text
                BackgroundPlayer.Show()
                BackgroundPlayer.Visible = True
                Me.Focus()
            End If
        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reverses HideForm and puts keyboard focus in the search box. Because TimerMainForm calls it
    ''' on every active tick, focus returns to txtSearchSong each time.
    ''' </summary>
    Public Sub ShowForm()
        lblSingle.Text = "show"
        Try
            If lblSingle.Text = "show" Then
                pnlBody.Show()
                pnlIdle.Hide()
                pnlNow.Visible = True
                pnlNext.Visible = True
                BackgroundPlayer.txtPanelStatus.Text = lblSingle.Text
                BackgroundPlayer.Show()
                BackgroundPlayer.Visible = True
                Me.Focus()
                txtSearchSong.Focus()
            End If
        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub

    Private Sub TimerMainForm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMainForm.Tick

        Dim idle As New cIdleTimeStool

        ' GetInactiveTime can give Nothing. In that case neither HideForm nor ShowForm runs and
        ' the view stays as it is.
        Dim iIdle As Nullable(Of TimeSpan) = idle.GetInactiveTime

        If iIdle IsNot Nothing Then

            ' After more than 8 seconds without input, AdvanceProgressBar runs before the browser is
            ' hidden. Any input brings the browser back on the next tick.
            If iIdle.Value.TotalSeconds > 8 Then

                AdvanceProgressBar()
                HideForm()
            Else
                ' ShowForm runs on every tick with 8 seconds or less of inactivity, not only when
                ' the view changes. Exactly 8.0 seconds still counts as active because the test is
                ' strictly greater than 8.
                ShowForm()
            End If

        End If

    End Sub

    Private Sub TimerVocal_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TimerScore_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerScore.Tick

    End Sub

    Private Sub TimerCategory_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Closes FCategori without the Dispose call or the txtcat reset that HideForm performs.
        FCategori.Close()
    End Sub

    Private Sub txtBy_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBy.Leave

    End Sub

    ''' <summary>
    ''' Runs the same query routing as txtSearchSong_TextChanged, here triggered when the search
    ''' field changes, for example between title and singer.
    ''' </summary>
    Private Sub txtBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBy.TextChanged
        If txtSearchSong.Text = "" Then
            SearchSong = False
        Else
            SearchSong = True
        End If

        ' Only "title" and "singer" set the column names. Any other value leaves lcTextBy1 and
        ' lcTextBy2 as an earlier call left them.
        If txtBy.Text = "title" Then
            lcTextBy1 = "title1"
            lcTextBy2 = "title2"
        Else
            If txtBy.Text = "singer" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If
        End If
        lcCatName = txtCategory.Text
        lcTextSearch = txtSearchSong.Text
        lcPageSize = txtPageSize.Text

        ' Empty search text loads the whole list without paging. Nonempty text uses the
        ' DBQuerySearch methods, which also take lcRecNo and lcPageSize. The movie list takes only
        ' the search text and category in both cases, and a txtPnlSongPlay value that matches no
        ' branch queries nothing.
        If SearchSong = False Then
            If txtPnlSongPlay.Text = "songlist" Then
                DBQueryLoad(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
            Else
                If txtPnlSongPlay.Text = "hitlist" Then
                    DBQueryHits(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
                Else
                    If txtPnlSongPlay.Text = "newlist" Then
                        DBQueryNew(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
                    Else
                        If txtPnlSongPlay.Text = "popularlist" Then
                            DBQueryPopular(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
                        Else
                            If txtPnlSongPlay.Text = "movielist" Then
                                DBQueryMovie(lcTextSearch, lcCatName)
                            End If
                        End If
                    End If
                End If
            End If
        Else
            If txtPnlSongPlay.Text = "songlist" Then
                DBQuerySearch(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
            Else
                If txtPnlSongPlay.Text = "hitlist" Then
                    DBQuerySearchHits(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
                Else
                    If txtPnlSongPlay.Text = "newlist" Then
                        DBQuerySearchNew(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
                    Else
                        If txtPnlSongPlay.Text = "popularlist" Then
                            DBQuerySearchPopular(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
                        Else
                            If txtPnlSongPlay.Text = "movielist" Then
                                DBQuerySearchMovie(lcTextSearch, lcCatName)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtSearchSong_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchSong.KeyDown
        Select Case e.KeyCode
            Case Keys.Up 'arrowtop
                ' The Up arrow sends an End keystroke to the focused control, which moves the
                ' caret to the end of the search text.
                SendKeys.Send("{end}")
        End Select
    End Sub

    ''' <summary>
    ''' Fires on every keystroke, so each character typed reruns the selected query with the current
    ''' text.
    ''' </summary>
    Private Sub txtSearchSong_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchSong.TextChanged
        If txtSearchSong.Text = "" Then
            SearchSong = False
        Else
            SearchSong = True
        End If
        If txtBy.Text = "title" Then
            lcTextBy1 = "title1"
            lcTextBy2 = "title2"
        Else
            If txtBy.Text = "singer" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If
        End If
        lcCatName = txtCategory.Text
        lcTextSearch = txtSearchSong.Text
        lcPageSize = txtPageSize.Text

        If SearchSong = False Then
            If txtPnlSongPlay.Text = "songlist" Then
                DBQueryLoad(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
            Else
                If txtPnlSongPlay.Text = "hitlist" Then
                    DBQueryHits(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
                Else
                    If txtPnlSongPlay.Text = "newlist" Then
                        DBQueryNew(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
                    Else
                        If txtPnlSongPlay.Text = "popularlist" Then
                            DBQueryPopular(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
                        Else
                            If txtPnlSongPlay.Text = "movielist" Then
                                DBQueryMovie(lcTextSearch, lcCatName)
                            End If
                        End If
                    End If
                End If
            End If
        Else
            If txtPnlSongPlay.Text = "songlist" Then
                DBQuerySearch(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
            Else
                If txtPnlSongPlay.Text = "hitlist" Then
                    DBQuerySearchHits(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
                Else
                    If txtPnlSongPlay.Text = "newlist" Then
                        DBQuerySearchNew(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
                    Else
                        If txtPnlSongPlay.Text = "popularlist" Then
                            DBQuerySearchPopular(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch, lcRecNo, lcPageSize)
                        Else
                            If txtPnlSongPlay.Text = "movielist" Then
                                DBQuerySearchMovie(lcTextSearch, lcCatName)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub lblNoSound_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNoSound.TextChanged
        ' The label text is stored in SVol before SetVol is called, so a change to this label
        ' drives the volume update.
        SVol = lblNoSound.Text
        SetVol()
    End Sub

    Private Sub TimerNow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblNowPlaying.Text = PlayerSingle.txtLblNowPlaying.Text
        ' Moves the caption 6 pixels left per tick. Once its right edge reaches 0 it is fully off
        ' the left side and restarts at the panel's right edge.
        If lblNowPlaying.Right <= 0 Then
            lblNowPlaying.Left = pnlNow.Width
        Else
            lblNowPlaying.Left -= 6
        End If
    End Sub

    Private Sub TimerNext_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblNextSong.Text = PlayerSingle.txtLblNextSongs.Text
        ' The caption moves right 1 pixel, then 5 more unless it wraps, so from Left 100 it ends
        ' at 106. At or past the panel's client width it restarts at minus its own width and
        ' enters again from the left.
        lblNextSong.Left += 1
        If lblNextSong.Left >= pnlNext.ClientSize.Width Then
            lblNextSong.Left = -lblNextSong.Width
        Else
            lblNextSong.Left += 5
        End If
    End Sub

    Private Sub txtCheckPlaystate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCheckPlaystate.TextChanged
        ' Only the exact texts "True" and "False" change CheckPlay. Any other text leaves it
        ' unchanged.
        If txtCheckPlaystate.Text = "True" Then
            CheckPlay = True
        ElseIf txtCheckPlaystate.Text = "False" Then
            CheckPlay = False
        End If
    End Sub

    Private Sub timercat2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timercat2.Tick
        If txtPnlSongPlay.Text = "newlist" Then
            songlist()
        End If
        ' The timer stops itself after its first tick, so songlist runs at most once each time
        ' timercat2 is started.
        timercat2.Stop()
    End Sub

    Private Sub tm_close_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_close.Tick
        ' Starts the external program at a fixed path, then End stops this application at once
        ' without the normal form closing sequence.
        Process.Start("C:\KARAOKE PLAYER\Utube.exe")
        End
    End Sub


End Class
