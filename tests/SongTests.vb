Imports MainPLayer
Imports WMPLib

''' <summary>
''' Screen mode 1: the song lists, playback and the idle panel, driven through PlayerBody's own key
''' handlers (layout 1 or 2 of FLoading.lbl_remote).
''' </summary>
Public Class SongTests

    ''' <summary>
    ''' Each call reads My.Forms.PlayerSingle afresh, so the tests reach wmpKaraoke and the pitch
    ''' API through whatever PlayerSingle instance that collection holds at the moment of the call.
    ''' </summary>
    Friend Shared ReadOnly Property Video As PlayerSingle
        Get
            Return Global.MainPLayer.My.MyProject.Forms.PlayerSingle
        End Get
    End Property

    ''' <summary>
    ''' The titles (cell 1) of a grid's rows, top first.
    ''' </summary>
    Friend Shared Function Titles(ByVal grid As DataGridView) As String()
        ' Column 1 is read through Convert.ToString, so a cell holding Nothing or DBNull yields an
        ' empty string instead of throwing; the category picker's grid is read the same way, so
        ' its column 1 holds the category names.
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(1).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Plays the song on the selected row now (F10 in layout 1) and waits until it plays.
    ''' </summary>
    Friend Shared Sub PlayNow(ByVal body As PlayerBody)
        ' F10 acts on the selected row of dgvSongList, so a caller that wants a song other than
        ' the top one moves the selection first, as the tests do with Down.
        Key(body, Keys.F10)
        ' Callers go on to read lblNowPlaying, the royalty table or the pitch, and they rely on
        ' playback having reached wmppsPlaying here.
        Assert.True(Pump(Function() Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying))
    End Sub

    ''' <summary>
    ''' Lonely gets popular 9, Love Song 5 and Yesterday is left unset, so each key gives its own
    ''' order: Ctrl+D gives the reverse of the order the songs were added, Ctrl+E gives Lonely, Love
    ''' Song, Yesterday by popular, and F1 gives Love Song, Lonely, Yesterday, which is the order
    ''' they were added.
    ''' </summary>
    <Fact>
    Public Sub ListKeysShowNewPopularAndAllSongsEachOverItsPicture()
        Ui.Run(Sub()
                   Dim love As Integer = AddSong("Love Song", "Adele", "\pop\love.wav")
                   Dim lonely As Integer = AddSong("Lonely", "Akon", "\pop\lonely.wav")
                   AddSong("Yesterday", "Beatles", "\pop\yesterday.wav")
                   ' AddSong returns the lagu_id, which is passed as @p0.
                   Sql(Db1, "UPDATE t_lagu SET popular = 9 WHERE lagu_id = @p0", lonely)
                   Sql(Db1, "UPDATE t_lagu SET popular = 5 WHERE lagu_id = @p0", love)
                   Dim body As PlayerBody = Screen1()
                   Dim backdrop As BackgroundPlayer = Global.MainPLayer.My.MyProject.Forms.BackgroundPlayer
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 3))

                   ' The image is captured before each key, so NotSame shows that the key put a
                   ' different Image object on the backdrop, while txtBgName names the list.
                   Dim picture As System.Drawing.Image = backdrop.BackgroundImage
                   Key(body, Keys.Control Or Keys.D)
                   Assert.True(Pump(Function() Titles(body.dgvSongList).SequenceEqual({"Yesterday", "Lonely", "Love Song"})))
                   Assert.Equal("newlist", backdrop.txtBgName.Text)
                   Assert.NotSame(picture, backdrop.BackgroundImage)

                   picture = backdrop.BackgroundImage
                   Key(body, Keys.Control Or Keys.E)
                   Assert.True(Pump(Function() Titles(body.dgvSongList).SequenceEqual({"Lonely", "Love Song", "Yesterday"})))
                   Assert.Equal("popularlist", backdrop.txtBgName.Text)
                   Assert.NotSame(picture, backdrop.BackgroundImage)

                   picture = backdrop.BackgroundImage
                   Key(body, Keys.F1)
                   Assert.True(Pump(Function() Titles(body.dgvSongList).SequenceEqual({"Love Song", "Lonely", "Yesterday"})))
                   Assert.Equal("songlist", backdrop.txtBgName.Text)
                   Assert.NotSame(picture, backdrop.BackgroundImage)
                   ' Titles reads cell 1, so the row's artist in cell 0 shows that F1 keeps the
                   ' artist column first.
                   Assert.Equal("Adele", body.dgvSongList.Rows(0).Cells(0).Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' "Lo" matches Love Song and Lonely, which start with it, but not My Love, which only contains
    ''' "Love".
    ''' </summary>
    <Fact>
    Public Sub SearchByTitleOrArtistFindsWhatStartsWithTheTypedText()
        Ui.Run(Sub()
                   AddSong("Lonely", "Akon", "\pop\lonely.wav")
                   AddSong("Love Song", "Adele", "\pop\love.wav")
                   AddSong("My Love", "Westlife", "\pop\mylove.wav")
                   AddSong("Angel", "Lonestar", "\pop\angel.wav")
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 4))

                   ' The text is assigned straight to txtSearchSong after Ctrl+S, and no other key
                   ' follows, so the list filters on the text change itself.
                   Key(body, Keys.Control Or Keys.S)
                   body.txtSearchSong.Text = "Lo"
                   Assert.True(Pump(Function() Titles(body.dgvSongList).SequenceEqual({"Love Song", "Lonely"})))

                   ' lbl_remote on FLoading picks the key layout, and it stays "2" for the rest of
                   ' this Ui.Run, so the same body now answers layout-2 keys.
                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Control Or Keys.O)
                   ' With "Lo" still in the box, Ctrl+O switches the search to artists, and only
                   ' Angel's artist starts with "Lo".
                   Assert.True(Pump(Function() Titles(body.dgvSongList).SequenceEqual({"Angel"})))
                   Assert.True(body.pbArtist.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Movies come from t_movie, not t_lagu, and Enter on the movie list plays them unrecorded;
    ''' compare the royalty row that a song played from the song list leaves in
    ''' APlayedSongCountsAsPopularAndLeavesARoyaltyRecord.
    ''' </summary>
    <Fact>
    Public Sub F3ListsTheMoviesAndEnterPlaysOneUncounted()
        Ui.Run(Sub()
                   ' The file is written under /localhost/lagu, and the player later opens it as
                   ' \\localhost\lagu\movie\intro.wav, that share prefix plus the stored path
                   ' \movie\intro.wav.
                   WriteWav("/localhost/lagu/movie/intro.wav", 30)
                   Sql(Db1, "INSERT INTO t_movie (title, artist, path) VALUES ('Intro', 'Band', @p0)", "\movie\intro.wav")
                   AddSong("Lonely", "Akon", "\pop\lonely.wav")
                   Dim body As PlayerBody = Screen1()

                   Key(body, Keys.F3)
                   Assert.True(Pump(Function() body.dgvMovieList.RowCount = 1))
                   Assert.True(body.pnlMovieList.Visible)
                   Assert.Equal("Intro", body.dgvMovieList.Rows(0).Cells(0).Value)
                   Assert.Equal("movielist", Global.MainPLayer.My.MyProject.Forms.BackgroundPlayer.txtBgName.Text)

                   Key(body, Keys.Enter)
                   Assert.True(Pump(Function() Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying))
                   Assert.Equal("\\localhost\lagu\movie\intro.wav", Video.wmpKaraoke.URL)
                   ' The count is compared as a Long (0L), so an empty t_royalti is what proves
                   ' the movie left no record.
                   Assert.Equal(0L, Scalar(Db1, "SELECT COUNT(*) FROM t_royalti"))
               End Sub)
    End Sub

    ''' <summary>
    ''' cat_id 1, 2 and 3 are ALL, INDONESIA and BARAT, and each song is tied to one category id, so
    ''' choosing a category leaves exactly one song.
    ''' </summary>
    <Fact>
    Public Sub ACategoryPickedFromTCategoryNarrowsTheList()
        Ui.Run(Sub()
                   Sql(Db1, "INSERT INTO t_category (cat_id, cat_name) VALUES (1, 'ALL'), (2, 'INDONESIA'), (3, 'BARAT')")
                   Sql(Db1, "UPDATE t_lagu SET category = 2 WHERE lagu_id = @p0", AddSong("Kangen", "Dewa", "\id\kangen.wav"))
                   Sql(Db1, "UPDATE t_lagu SET category = 3 WHERE lagu_id = @p0", AddSong("Hello", "Adele", "\pop\hello.wav"))
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 2))

                   Key(body, Keys.Control Or Keys.I)
                   Dim picker As FCategori = Global.MainPLayer.My.MyProject.Forms.FCategori
                   Assert.Equal({"ALL", "INDONESIA", "BARAT"}, Titles(picker.dgvcategori))
                   ' While the picker is open the body is disabled; once a category is applied the
                   ' body is enabled again and the picker is disposed.
                   Assert.False(body.Enabled)
                   ' The DataGridView indexer takes column then row, so (1, 2) is the name cell of
                   ' the third row, BARAT (cat_id 3), which leaves only Hello.
                   picker.dgvcategori.CurrentCell = picker.dgvcategori(1, 2)
                   ' Enter is delivered by calling the private handler FCategori_KeyDown by name,
                   ' so renaming that handler breaks this test.
                   CallPrivate(picker, "FCategori_KeyDown", picker, New KeyEventArgs(Keys.Enter))
                   Assert.True(Pump(Function() Titles(body.dgvSongList).SequenceEqual({"Hello"})))
                   Assert.Equal("BARAT", body.txt_cat.Text)
                   Assert.True(body.Enabled)
                   Assert.True(picker.IsDisposed)

                   ' Layout 2 opens the picker with Ctrl+L; Left steps the category while it is open
                   ' and Enter on the player closes it and applies the category.
                   Loader.lbl_remote.Text = "2"
                   ' The picker is read from My.Forms again after the key because the earlier
                   ' instance was disposed.
                   Key(body, Keys.Control Or Keys.L)
                   picker = Global.MainPLayer.My.MyProject.Forms.FCategori
                   ' Opening the picker this way puts "2" in Loader.txtcat; Left then Enter leaves
                   ' only Kangen (category 2) and puts "1" back in txtcat.
                   Assert.Equal("2", Loader.txtcat.Text)
                   Key(body, Keys.Left)
                   Key(body, Keys.Enter)
                   Assert.True(Pump(Function() Titles(body.dgvSongList).SequenceEqual({"Kangen"})))
                   Assert.True(picker.IsDisposed)
                   Assert.Equal("1", Loader.txtcat.Text)
                   ' Nothing has played yet, so the undefined state shows that this Enter went to
                   ' the picker and did not start a song.
                   Assert.Equal(WMPPlayState.wmppsUndefined, Video.wmpKaraoke.playState)

                   ' Enter on the queue closes an open picker too.
                   Key(body, Keys.Control Or Keys.L)
                   picker = Global.MainPLayer.My.MyProject.Forms.FCategori
                   ' Ctrl+F moves to the queue before Enter, and txtcat still returns to "1" once
                   ' the picker closes.
                   Key(body, Keys.Control Or Keys.F)
                   Key(body, Keys.Enter)
                   Assert.True(picker.IsDisposed)
                   Assert.Equal("1", Loader.txtcat.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The queue is empty when Love Song plays, so the next-song label reads "No Song"; Down then
    ''' Enter in layout 1 queues Lonely without playing it.
    ''' </summary>
    <Fact>
    Public Sub PlayingASongNowShowsItAndTheNextQueuedOne()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   AddSong("Lonely", "Akon", "\pop\lonely.wav", 30)
                   AddSong("Yesterday", "Beatles", "\pop\yesterday.wav", 30)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 3))

                   PlayNow(body)
                   Assert.Equal("\\localhost\lagu\pop\love.wav", Video.wmpKaraoke.URL)
                   Assert.Equal("Love Song", body.lblNowPlaying.Text)
                   Assert.Equal("No Song", body.lblNextSong.Text)
                   Key(body, Keys.Down)
                   Key(body, Keys.Enter)
                   Assert.Equal("Lonely", body.lblNextSong.Text)

                   Loader.lbl_remote.Text = "2"
                   ' In layout 2, Down moves from Lonely (row 1) to Yesterday (row 2), and Ctrl+Q
                   ' plays that row at once, leaving Lonely as the next song.
                   Key(body, Keys.Down)
                   Key(body, Keys.Control Or Keys.Q)
                   Assert.True(Pump(Function() Video.wmpKaraoke.URL.EndsWith("yesterday.wav") And Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying))
                   Assert.Equal("Yesterday", body.lblNowPlaying.Text)
                   Assert.Equal("Lonely", body.lblNextSong.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Home in layout 1 and Ctrl+U in layout 2 each toggle between paused and playing on the same
    ''' media player.
    ''' </summary>
    <Fact>
    Public Sub PauseKeyPausesAndResumes()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 1))
                   PlayNow(body)

                   Key(body, Keys.Home)
                   Assert.True(Pump(Function() Video.wmpKaraoke.playState = WMPPlayState.wmppsPaused))
                   Key(body, Keys.Home)
                   Assert.True(Pump(Function() Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying))

                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Control Or Keys.U)
                   Assert.True(Pump(Function() Video.wmpKaraoke.playState = WMPPlayState.wmppsPaused))
                   Key(body, Keys.Control Or Keys.U)
                   Assert.True(Pump(Function() Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying))
               End Sub)
    End Sub

    ''' <summary>
    ''' The stop key in layout 1 (End) moves to Lonely, the one queued song, and takes it off both
    ''' dgvPlayList and t_playlist; with the queue empty, Ctrl+P in layout 2 stops playback
    ''' outright.
    ''' </summary>
    <Fact>
    Public Sub StopKeySkipsToTheNextQueuedSongOrStops()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   AddSong("Lonely", "Akon", "\pop\lonely.wav", 30)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 2))
                   PlayNow(body)
                   Key(body, Keys.Down)
                   Key(body, Keys.Enter)

                   Key(body, Keys.End)
                   Assert.True(Pump(Function() Video.wmpKaraoke.URL.EndsWith("lonely.wav") And Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying))
                   Assert.Equal(0, body.dgvPlayList.RowCount)
                   Assert.Equal(0L, Scalar(Db1, "SELECT COUNT(*) FROM t_playlist"))
                   Assert.Equal("No Song", body.lblNextSong.Text)

                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Control Or Keys.P)
                   Assert.True(Pump(Function() Video.wmpKaraoke.playState = WMPPlayState.wmppsStopped))
                   Assert.Equal("No Song", body.lblNowPlaying.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The song is paused first, so currentPosition stays fixed between the key presses and each
    ''' seek can be checked exactly against the saved position at.
    ''' </summary>
    <Fact>
    Public Sub SeekKeysMoveFiveSecondsAndRestartGoesToTheStart()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 60)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 1))
                   PlayNow(body)
                   Key(body, Keys.Home)
                   Assert.True(Pump(Function() Video.wmpKaraoke.playState = WMPPlayState.wmppsPaused))
                   Dim at As Double = Video.wmpKaraoke.Ctlcontrols.currentPosition

                   Key(body, Keys.Alt Or Keys.M)
                   Key(body, Keys.Alt Or Keys.M)
                   ' Two Alt+M presses give at + 10 and one Alt+N brings it to at + 5, so each
                   ' press moves 5 seconds; 3 is the decimal precision of the comparison.
                   Assert.Equal(at + 10, Video.wmpKaraoke.Ctlcontrols.currentPosition, 3)
                   Key(body, Keys.Alt Or Keys.N)
                   Assert.Equal(at + 5, Video.wmpKaraoke.Ctlcontrols.currentPosition, 3)
                   Key(body, Keys.Alt Or Keys.O)
                   Assert.Equal(0.0, Video.wmpKaraoke.Ctlcontrols.currentPosition)

                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Alt Or Keys.L)
                   Key(body, Keys.Alt Or Keys.L)
                   Key(body, Keys.Alt Or Keys.M)
                   ' Starting from 0, two Alt+L and one Alt+M reach 5.0, and Alt+N brings the
                   ' position back to 0 in layout 2.
                   Assert.Equal(5.0, Video.wmpKaraoke.Ctlcontrols.currentPosition)
                   Key(body, Keys.Alt Or Keys.N)
                   Assert.Equal(0.0, Video.wmpKaraoke.Ctlcontrols.currentPosition)
               End Sub)
    End Sub

    ''' <summary>
    ''' One play raises popular from 4 to 5 and writes one t_royalti row of lagu_id, room_id 1 and
    ''' the stored path.
    ''' </summary>
    <Fact>
    Public Sub APlayedSongCountsAsPopularAndLeavesARoyaltyRecord()
        Ui.Run(Sub()
                   Dim love As Integer = AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   Sql(Db1, "UPDATE t_lagu SET popular = 4 WHERE lagu_id = @p0", love)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 1))
                   PlayNow(body)

                   Assert.Equal(5, Scalar(Db1, "SELECT popular FROM t_lagu WHERE lagu_id = @p0", love))
                   Dim royalty As DataTable = Query(Db1, "SELECT lagu_id, room_id, path FROM t_royalti")
                   Assert.Equal(1, royalty.Rows.Count)
                   ' CObj(love) makes the expected array an Object array, so it can be compared
                   ' item by item with ItemArray; room_id must read back as the Integer 1.
                   Assert.Equal({CObj(love), 1, "\pop\love.wav"}, royalty.Rows(0).ItemArray)
                   ' The stored path \pop\love.wav is split after its last backslash into "\pop\"
                   ' and "love.wav".
                   Assert.Equal("\pop\", Loader.txtPathvalue1.Text)
                   Assert.Equal("love.wav", Loader.txtPathvalue2.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' ScoreState is set to false so that no score screen appears when the short Love Song ends,
    ''' and Lonely's file is deleted before the screen opens, so when the queue moves on it must
    ''' pass over Lonely to Yesterday.
    ''' </summary>
    <Fact>
    Public Sub WhenASongEndsTheQueueGoesOnPastASongMissingFromBothShares()
        Ui.Run(Sub()
                   Setting("ScoreState", "false")
                   AddSong("Love Song", "Adele", "\pop\love.wav", 1)
                   AddSong("Lonely", "Akon", "\pop\lonely.wav", 30)
                   AddSong("Yesterday", "Beatles", "\pop\yesterday.wav", 30)
                   IO.File.Delete("/localhost/lagu/pop/lonely.wav")
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 3))
                   Dim shown As New List(Of String)
                   ' Every text the now-playing label takes is recorded, including any it shows
                   ' only briefly between songs.
                   AddHandler body.lblNowPlaying.TextChanged, Sub() shown.Add(body.lblNowPlaying.Text)
                   PlayNow(body)
                   Key(body, Keys.Down)
                   Key(body, Keys.Enter)
                   Key(body, Keys.Down)
                   Key(body, Keys.Enter)
                   Assert.Equal({"Lonely", "Yesterday"}, Titles(body.dgvPlayList))

                   ' This wait has a longer limit because it spans the end of Love Song and the
                   ' skip over the missing file.
                   Assert.True(Pump(Function() Video.wmpKaraoke.URL.EndsWith("yesterday.wav") And Video.wmpKaraoke.playState = WMPPlayState.wmppsPlaying, 10000))
                   Assert.Equal("Yesterday", body.lblNowPlaying.Text)
                   ' From the last "No Song" onward, Distinct collapses repeats and leaves exactly
                   ' "No Song" then "Yesterday", so Lonely was never shown as playing.
                   Assert.Equal({"No Song", "Yesterday"}, shown.Skip(shown.LastIndexOf("No Song")).Distinct())
                   Assert.Equal(0, body.dgvPlayList.RowCount)
               End Sub)
    End Sub

    ''' <summary>
    ''' The texts go into Db2, not Db1; both rows reach Loader.dgvRunText by the time the screen
    ''' opens, and the label starts with the first one.
    ''' </summary>
    <Fact>
    Public Sub RunningTextFromMstRuntextScrollsOnTheIdlePanel()
        Ui.Run(Sub()
                   Sql(Db2, "INSERT INTO mst_runtext (runtext_desc) VALUES ('Happy hour until 7'), ('Order at the bar')")
                   Dim body As PlayerBody = Screen1()
                   Assert.Equal(2, Loader.dgvRunText.RowCount)
                   Assert.True(Pump(Function() body.lblRunText.Text = "Happy hour until 7"))
                   ' A Left more than 50 pixels short of the panel's width shows that the label
                   ' has moved away from the panel's right edge.
                   Assert.True(Pump(Function() body.lblRunText.Left < body.pnlRunText.Width - 50))
               End Sub)
    End Sub

    ''' <summary>
    ''' TimerMainForm asks the Windows API for the idle time, which this machine lacks, so the
    ''' switch it makes after 8 s idle (HideForm) and on input (ShowForm) is called directly.
    ''' </summary>
    <Fact>
    Public Sub IdleSwitchShowsTheIdlePanelAndClosesAnOpenPicker()
        Ui.Run(Sub()
                   Dim body As PlayerBody = Screen1()
                   Dim backdrop As BackgroundPlayer = Global.MainPLayer.My.MyProject.Forms.BackgroundPlayer
                   Key(body, Keys.Control Or Keys.J)
                   Dim picker As FCategori = Global.MainPLayer.My.MyProject.Forms.FCategori
                   Assert.True(picker.Visible)

                   body.HideForm()
                   Assert.False(body.pnlBody.Visible)
                   Assert.True(body.pnlIdle.Visible)
                   ' txtPanelStatus on the backdrop follows the switch, reading "hide" after
                   ' HideForm and "show" after ShowForm.
                   Assert.Equal("hide", backdrop.txtPanelStatus.Text)
                   Assert.True(picker.IsDisposed)
                   Assert.Equal("1", Loader.txtcat.Text)

                   body.ShowForm()
                   Assert.True(body.pnlBody.Visible)
                   Assert.False(body.pnlIdle.Visible)
                   Assert.True(body.pnlNow.Visible)
                   Assert.Equal("show", backdrop.txtPanelStatus.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The titles are padded with "00" (Song 01 … Song 12), so text order matches number order;
    ''' eleven Down presses select row 11.
    ''' </summary>
    <Fact>
    Public Sub PageUpFromTheFirstPageReachesTheTop()
        Ui.Run(Sub()
                   For i As Integer = 1 To 12
                       AddSong("Song " & i.ToString("00"), "Singer", "\pop\s" & i & ".wav")
                   Next
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 12))
                   For i As Integer = 1 To 11
                       Key(body, Keys.Down)
                   Next

                   ' Alt+P moves from row 11 to row 2, nine rows up; a second press from row 2
                   ' stops at row 0 instead of going negative.
                   Key(body, Keys.Alt Or Keys.P)
                   Assert.Equal(2, body.dgvSongList.CurrentCell.RowIndex)
                   Key(body, Keys.Alt Or Keys.P)
                   Assert.Equal(0, body.dgvSongList.CurrentCell.RowIndex)

                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Down)
                   Key(body, Keys.Down)
                   ' In layout 2 the page-up key is Alt+Q, and from row 2 it also stops at row 0.
                   Key(body, Keys.Alt Or Keys.Q)
                   Assert.Equal(0, body.dgvSongList.CurrentCell.RowIndex)
               End Sub)
    End Sub

    ''' <summary>
    ''' The first Alt+E shows step "1" with txttempo "1.2"; after six presses in all the step stays
    ''' at the upper limit "5" (txttempo "2"), and eleven Alt+F presses from 5 would reach -6 but
    ''' stop at "-5" (txttempo "0.75").
    ''' </summary>
    <Fact>
    Public Sub TempoKeysShowTheNewStepAndKeepTheLimits()
        Ui.Run(Sub()
                   Dim body As PlayerBody = Screen1()
                   ' FTempo is looked up through My.Forms on every call, so each read sees the
                   ' instance that is current at that moment.
                   Dim shown As Func(Of String) = Function() Global.MainPLayer.My.MyProject.Forms.FTempo.txt_tempo.Text
                   Key(body, Keys.Alt Or Keys.E)
                   Assert.Equal("1", shown())
                   Assert.Equal("1.2", Loader.txttempo.Text)
                   For i As Integer = 1 To 5
                       Key(body, Keys.Alt Or Keys.E)
                   Next
                   Assert.Equal("5", shown())
                   Assert.Equal("2", Loader.txttempo.Text)

                   For i As Integer = 1 To 11
                       Key(body, Keys.Alt Or Keys.F)
                   Next
                   Assert.Equal("-5", shown())
                   Assert.Equal("0.75", Loader.txttempo.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Two Alt+C presses set the pitch to 1.2, which fits the 0.1 per key step that SoundTests also
    ''' shows (5 gives 1.5, -5 gives 0.5); PlayNow puts the pitch back to 1.0 and lblNoPitch to "0".
    ''' </summary>
    <Fact>
    Public Sub ASongPlayedAfterAKeyChangeStartsAtTheNormalKey()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 1))
                   Key(body, Keys.Alt Or Keys.C)
                   Key(body, Keys.Alt Or Keys.C)
                   Assert.Equal(1.2F, Video.acc.API.Pitch, 3)

                   PlayNow(body)
                   Assert.Equal(1.0F, Video.acc.API.Pitch)
                   Assert.Equal("0", body.lblNoPitch.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ScoreShowsInTheLastSecondsOfASong()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 6)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 1))
                   ' A fixed pause comes before playback starts.
                   Pump(3500)
                   PlayNow(body)

                   ' The score shows as an open F70 form; once it appears, the body is hidden and
                   ' Loader.lbl_score reads "1".
                   Dim scored As Func(Of Boolean) = Function() Application.OpenForms.OfType(Of F70)().Any()
                   Assert.True(Pump(scored, 7000))
                   Assert.False(body.Visible)
                   Assert.Equal("1", Loader.lbl_score.Text)
               End Sub)
    End Sub
End Class
