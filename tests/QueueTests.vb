Imports MainPLayer
Imports WMPLib
Imports Tests.SongTests

''' <summary>
''' The room's queue (db1 t_playlist) on screen 1 through PlayerBody's keys, and FLoading's queue
''' methods for screens 2 and 3.
''' </summary>
Public Class QueueTests

    ''' <summary>
    ''' Screen 1 with a long song playing (so the next-song timer starts nothing) and songs of the
    ''' given titles queued in that order through FLoading.add_playlist.
    ''' </summary>
    Private Shared Function PlayingWithQueue(ParamArray titles() As String) As PlayerBody
        ' Intro is added before the queued titles, so the song list ends up one row longer than
        ' the titles. It is also the song that PlayNow leaves playing while the queue is built.
        AddSong("Intro", "Band", "\pop\intro.wav", 60)
        ' Each title gets a path built from the title itself, for example "Two" becomes
        ' \pop\Two.wav. The Enter test relies on this when it matches the player's URL. The ids
        ' stay in title order.
        Dim ids() As Integer = titles.Select(Function(t) AddSong(t, "Singer " & t, "\pop\" & t & ".wav", 30)).ToArray()
        Dim body As PlayerBody = Screen1()
        ' PlayNow and the keys act on the song grid, so the test waits until every added song has
        ' a row. For three titles that is 3 + 1 = 4 rows.
        Assert.True(Pump(Function() body.dgvSongList.RowCount = titles.Length + 1))
        PlayNow(body)
        ' add_playlist takes its song from the loader's id_lagu box, so each id is written there
        ' before the call. Because of this loop, the queue order matches the order of the titles.
        For Each id As Integer In ids
            Loader.id_lagu.Text = id
            Loader.add_playlist()
        Next
        Return body
    End Function

    <Fact>
    Public Sub EnterWhilePlayingQueuesTheSelectedSongAtTheEnd()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   AddSong("Lonely", "Akon", "\pop\lonely.wav", 30)
                   Dim yesterday As Integer = AddSong("Yesterday", "Beatles", "\pop\yesterday.wav", 30)
                   ' Yesterday gets values that differ from the other songs for vol, vocal and
                   ' popular. The check below can then see that these columns are copied into its
                   ' queue row.
                   Sql(Db1, "UPDATE t_lagu SET vol = 70, vocal = 'L', popular = 3 WHERE lagu_id = @p0", yesterday)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 3))
                   PlayNow(body)

                   ' While a song plays, Enter on Lonely (one Down from the first row) queues it
                   ' instead of playing it, and it becomes the next song.
                   Key(body, Keys.Down)
                   Key(body, Keys.Enter)
                   Assert.Equal("Lonely", body.lblNextSong.Text)
                   Key(body, Keys.Down)
                   ' Alt+R queues Yesterday, the third row, while lbl_remote has its default
                   ' value. After lbl_remote reads 2, the same action is checked on Ctrl+R for
                   ' Love Song, two rows up.
                   Key(body, Keys.Alt Or Keys.R)
                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Up)
                   Key(body, Keys.Up)
                   Key(body, Keys.Control Or Keys.R)

                   Assert.Equal({"Lonely", "Yesterday", "Love Song"}, Titles(body.dgvPlayList))
                   Dim queued As DataTable = Query(Db1, "SELECT title1, playlist_id FROM t_playlist WHERE room_id = 1 ORDER BY seq_id")
                   ' The grid order must equal the database order by seq_id, so seq_id follows the
                   ' order in which songs were queued.
                   Assert.Equal(Titles(body.dgvPlayList), queued.Rows.Cast(Of DataRow)().Select(Function(r) r(0)))
                   With body.dgvPlayList.Rows(1)
                       ' The queue grid's columns are read by position: 2 path, 3 vol, 4 vocal, 7
                       ' popular, 8 lagu_id and 9 playlist_id. The last value comes from the
                       ' database row.
                       Assert.Equal({"\pop\yesterday.wav", 70, "L", 3, yesterday, queued.Rows(1)(1)},
                                    { .Cells(2).Value, .Cells(3).Value, .Cells(4).Value, .Cells(7).Value, .Cells(8).Value, .Cells(9).Value})
                   End With
                   ' Queueing more songs leaves the next-song label on the first queued entry and
                   ' leaves love.wav playing.
                   Assert.Equal("Lonely", body.lblNextSong.Text)
                   Assert.EndsWith("love.wav", Video.wmpKaraoke.URL)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteKeysRemoveTheSelectedEntry()
        Ui.Run(Sub()
                   Dim body As PlayerBody = PlayingWithQueue("One", "Two", "Three", "Four")
                   ' Ctrl+F opens the queue panel and also sets the background player's name to
                   ' "playlist".
                   Key(body, Keys.Control Or Keys.F)
                   Assert.True(body.pnlPlayList.Visible)
                   Assert.Equal("playlist", Global.MainPLayer.My.MyProject.Forms.BackgroundPlayer.txtBgName.Text)

                   Key(body, Keys.Down)
                   ' Delete removes the selected entry, Two. PageDown (Keys.Next) removes Three,
                   ' and after lbl_remote reads 2, Ctrl+T removes Four.
                   Key(body, Keys.Delete)
                   Assert.Equal({"One", "Three", "Four"}, Titles(body.dgvPlayList))
                   Key(body, Keys.Down)
                   Key(body, Keys.Next)
                   Assert.Equal({"One", "Four"}, Titles(body.dgvPlayList))
                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Down)
                   Key(body, Keys.Control Or Keys.T)
                   Assert.Equal({"One"}, Titles(body.dgvPlayList))
                   ' Only one row is left, so GROUP_CONCAT needs no ORDER BY here.
                   Assert.Equal("One", Scalar(Db1, "SELECT GROUP_CONCAT(title1) FROM t_playlist"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PageUpPutsTheSelectedEntryFirst()
        Ui.Run(Sub()
                   Dim body As PlayerBody = PlayingWithQueue("One", "Two", "Three")
                   Key(body, Keys.Control Or Keys.F)
                   Key(body, Keys.Down)
                   Key(body, Keys.Down)

                   ' PageUp on the third row moves Three to the top, and it becomes the next song.
                   Key(body, Keys.PageUp)
                   Assert.Equal({"Three", "One", "Two"}, Titles(body.dgvPlayList))
                   Assert.Equal("Three", body.lblNextSong.Text)
                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Down)
                   Key(body, Keys.Down)
                   ' With the grid as Three, One, Two, the two Downs end on Two, which Ctrl+S
                   ' moves to the top.
                   Key(body, Keys.Control Or Keys.S)
                   Assert.Equal({"Two", "Three", "One"}, Titles(body.dgvPlayList))
                   Assert.Equal("Two", body.lblNextSong.Text)
                   ' The ORDER BY seq_id inside GROUP_CONCAT shows the database order was
                   ' renumbered as well, not only the grid.
                   Assert.Equal("Two,Three,One", Scalar(Db1, "SELECT GROUP_CONCAT(title1 ORDER BY seq_id) FROM t_playlist"))
               End Sub)
        ' On an empty queue both keys show that no song is next.
        Ui.Run(Sub()
                   Dim body As PlayerBody = Screen1()
                   Key(body, Keys.Control Or Keys.F)
                   Key(body, Keys.PageUp)
                   Assert.Equal("No Song", Video.txtLblNextSongs.Text)
                   Loader.lbl_remote.Text = "2"
                   ' The label is cleared before Ctrl+S, so "No Song" can only come from that key
                   ' and not from the earlier PageUp.
                   Video.txtLblNextSongs.Text = ""
                   Key(body, Keys.Control Or Keys.S)
                   Assert.Equal("No Song", Video.txtLblNextSongs.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EnterOnTheQueuePlaysTheSelectedEntryAndTakesItOut()
        Ui.Run(Sub()
                   Dim body As PlayerBody = PlayingWithQueue("One", "Two", "Three")
                   Key(body, Keys.Control Or Keys.F)
                   Key(body, Keys.Down)

                   Key(body, Keys.Enter)
                   Assert.True(Pump(Function() Video.wmpKaraoke.URL.EndsWith("Two.wav") And Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying))
                   Assert.Equal("Two", body.lblNowPlaying.Text)
                   Assert.Equal({"One", "Three"}, Titles(body.dgvPlayList))
                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Control Or Keys.K)
                   Assert.True(Pump(Function() Video.wmpKaraoke.URL.EndsWith("One.wav") And Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying))
                   Assert.Equal({"Three"}, Titles(body.dgvPlayList))
                   Assert.Equal("Three", Scalar(Db1, "SELECT GROUP_CONCAT(title1) FROM t_playlist"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RefreshShowsThisRoomsQueueInSeqOrderOnScreensTwoAndThree()
        Ui.Run(Sub()
                   Setting("screentype", "3")
                   Dim f As FLoading = BehindCheck()
                   ' The loader's database timer is stopped so only the explicit refresh_playlist
                   ' call fills the grids. The room id is set by hand for the same reason.
                   f.tm_db.Stop()
                   f.txtIdroom.Text = "1"
                   ' The rows are inserted out of seq order, plus one row for room 2. The checks
                   ' therefore cover both the sort by seq_id and the filter by room.
                   Sql(Db1, "INSERT INTO t_playlist (title1, path, lagu_id, room_id, seq_id) VALUES ('Second', '', 2, 1, 2), ('First', '', 1, 1, 1), ('Elsewhere', '', 1, 2, 0)")
                   Dim queue As FDgv3 = Global.MainPLayer.My.MyProject.Forms.FDgv3
                   Dim third As FThirdPlaylist = Global.MainPLayer.My.MyProject.Forms.FThirdPlaylist
                   queue.Show()
                   third.Show()

                   f.refresh_playlist()
                   ' Take(2) compares only the first two rows, so any rows after them do not
                   ' affect the check.
                   Assert.Equal({"First", "Second"}, Titles(queue.dgvPlayList).Take(2))
                   Assert.Equal({"First", "Second"}, Titles(third.dgvPlayList).Take(2))
                   ' On the third screen's grid too, cell 9 holds the queue row's playlist_id.
                   Assert.Equal(Scalar(Db1, "SELECT playlist_id FROM t_playlist WHERE title1 = 'First'"), third.dgvPlayList.Rows(0).Cells(9).Value)
               End Sub)
    End Sub
End Class
