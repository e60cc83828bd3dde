Imports MainPLayer
Imports WMPLib
Imports Tests.SongTests

''' <summary>
''' Screen modes 2 and 3: PlayerDouble driven through its Flash face (FSCommand) and its keys, with
''' formVideoPlayer playing, formDisplay and the Flash showing now and next, and FDgv3 holding the
''' room's queue.
''' </summary>
Public Class DoubleTests

    ''' <summary>
    ''' Each of these three properties returns the program's default form instance through My.Forms,
    ''' so the tests read and drive the same windows that PlayerDouble itself uses.
    ''' </summary>
    Private Shared ReadOnly Property Video As formVideoPlayer
        Get
            Return Global.MainPLayer.My.MyProject.Forms.formVideoPlayer
        End Get
    End Property

    Private Shared ReadOnly Property Display As formDisplay
        Get
            Return Global.MainPLayer.My.MyProject.Forms.formDisplay
        End Get
    End Property

    ''' <summary>
    ''' The overlay's dgvPlayList mirrors the room's queue; the tests read its column 1 for the
    ''' title and its column 9 for the t_playlist playlist_id.
    ''' </summary>
    Private Shared ReadOnly Property Overlay As FDgv3
        Get
            Return Global.MainPLayer.My.MyProject.Forms.FDgv3
        End Get
    End Property

    ''' <summary>
    ''' The titles in the Flash's nine slots, empty slots left out.
    ''' </summary>
    Private Shared Function Slots(ByVal player As PlayerDouble) As String()
        ' Reads ttxt1.text through ttxt9.text in slot order and drops empty strings. With two
        ' songs loaded it yields a two-element array, so an equality assertion on it also checks
        ' that slots three to nine are blank.
        Return Enumerable.Range(1, 9).Select(Function(i) player.AxShockwaveFlash1.GetVariable("ttxt" & i & ".text")).Where(Function(t) t <> "").ToArray()
    End Function

    ''' <summary>
    ''' The room's queue as stored, in order.
    ''' </summary>
    Private Shared Function Queued() As String
        ' GROUP_CONCAT joins the titles with commas in seq_id order, so a queue of One, Two and
        ' Three reads "One,Two,Three". Only rows of room_id 1 count, and the tests that drain the
        ' queue expect an empty string from it.
        Return Convert.ToString(Scalar(Db1, "SELECT GROUP_CONCAT(title1 ORDER BY seq_id) FROM t_playlist WHERE room_id = 1"))
    End Function

    Private Shared Function Playing(ByVal file As String) As Boolean
        ' And, not AndAlso, is used, so the URL and the play state are both read each time the
        ' condition is tested. EndsWith lets callers pass only a file name such as "s3.wav",
        ' whatever the share prefix of the URL.
        Return Pump(Function() Video.AxWMPvideo.URL.EndsWith(file) And Video.AxWMPvideo.playState = WMPPlayState.wmppsPlaying)
    End Function

    ''' <summary>
    ''' Screen 2 with the first of the songs playing (requested on an idle player) and the others
    ''' queued after it, in that order.
    ''' </summary>
    Private Shared Function PlayingWithQueue(ParamArray titles() As String) As PlayerDouble
        ' Each title becomes a song whose file is \pop\<title>.wav, so the names that Playing
        ' checks are the titles themselves.
        For Each title As String In titles
            AddSong(title, "Singer " & title, "\pop\" & title & ".wav", 60)
        Next
        Dim player As PlayerDouble = Screen2()
        ' Each pass requests the song under the cursor and then moves the cursor down one with
        ' bawah. The song list keeps the order of adding, so the first request lands on the idle
        ' player and starts it, and each later one is queued behind it in the given order.
        For Each title As String In titles
            player.AxShockwaveFlash1.RaiseFSCommand("request", "")
            player.AxShockwaveFlash1.RaiseFSCommand("bawah", "")
        Next
        ' Only the first title plays; callers count on the rest being in the queue, and this
        ' assertion stops them early if the first request did not start playback.
        Assert.True(Playing(titles(0) & ".wav"))
        Return player
    End Function

    <Fact>
    Public Sub TheNineSlotsFollowTheCursorTheSlotButtonsAndThePages()
        Ui.Run(Sub()
                   For i As Integer = 1 To 20
                       AddSong("Song " & i.ToString("00"), "Singer", "\pop\s" & i & ".wav", 30)
                   Next
                   Dim player As PlayerDouble = Screen2()
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1
                   ' With 20 songs, the first page holds the first nine, Song 01 to Song 09.
                   Assert.Equal(Enumerable.Range(1, 9).Select(Function(i) "Song 0" & i), Slots(player))

                   ' Two moves down from the first slot put the cursor on the third, which
                   ' txt1_text shows as "3". The request on the idle player starts s3.wav instead
                   ' of queuing it.
                   flash.RaiseFSCommand("bawah", "")
                   flash.RaiseFSCommand("bawah", "")
                   Assert.Equal("3", flash.GetVariable("txt1_text.text"))
                   flash.RaiseFSCommand("request", "")
                   Assert.True(Playing("s3.wav"))
                   ' btn7 puts the cursor on the seventh slot and atas moves it up one, so the
                   ' counter reads 6. The request then queues Song 06, because s3 is already
                   ' playing.
                   flash.RaiseFSCommand("btn7", "")
                   flash.RaiseFSCommand("atas", "")
                   Assert.Equal("6", flash.GetVariable("txt1_text.text"))
                   flash.RaiseFSCommand("request", "")

                   ' page_down shows Song 10 to Song 18 with the cursor on the ninth slot, so the
                   ' next request queues Song 18. page_up returns to Song 01 with the cursor on
                   ' the first slot, giving the final order Song 06, Song 18, Song 01.
                   flash.RaiseFSCommand("page_down", "")
                   Assert.Equal("Song 10", Slots(player)(0))
                   Assert.Equal("9", flash.GetVariable("txt1_text.text"))
                   flash.RaiseFSCommand("request", "")
                   flash.RaiseFSCommand("page_up", "")
                   Assert.Equal("Song 01", Slots(player)(0))
                   Assert.Equal("1", flash.GetVariable("txt1_text.text"))
                   flash.RaiseFSCommand("request", "")
                   Assert.Equal("Song 06,Song 18,Song 01", Queued())
               End Sub)
    End Sub

    <Fact>
    Public Sub SearchFindsTitlesOrSingersSpelledOnTheFlashOrTyped()
        Ui.Run(Sub()
                   AddSong("Lonely", "Akon", "\pop\lonely.wav")
                   AddSong("Love Song", "Adele", "\pop\love.wav")
                   AddSong("My Love", "Westlife", "\pop\mylove.wav")
                   AddSong("Angel", "Lonestar", "\pop\angel.wav")
                   Dim player As PlayerDouble = Screen2()
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1

                   ' L, O and V followed by bs leave "LO". Only titles that begin with it are
                   ' shown, so My Love (Love not at the start) and Angel (whose singer, Lonestar,
                   ' begins with it) are left out.
                   flash.RaiseFSCommand("L", "")
                   flash.RaiseFSCommand("O", "")
                   flash.RaiseFSCommand("V", "")
                   flash.RaiseFSCommand("bs", "")
                   Assert.Equal({"Love Song", "Lonely"}, Slots(player))
                   Assert.Equal("LO", flash.GetVariable("search_artist_title_txt.text"))

                   ' artist switches the field that is searched, which at_txt shows as "2". The
                   ' same "LO" now matches the singer Lonestar, so Angel is the only song left.
                   flash.RaiseFSCommand("artist", "")
                   Assert.Equal("2", flash.GetVariable("at_txt.text"))
                   Assert.Equal({"Angel"}, Slots(player))
                   ' Typing into the text box directly also searches, still by singer, so "West"
                   ' finds Westlife's My Love. Switching back to titles with that text matches
                   ' nothing.
                   player.txtSearchSong.Text = "West"
                   Assert.Equal({"My Love"}, Slots(player))
                   flash.RaiseFSCommand("title", "")
                   Assert.Empty(Slots(player))
                   ' clear_search drops the filter, so all four songs come back.
                   flash.RaiseFSCommand("clear_search", "")
                   Assert.Equal(4, Slots(player).Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewPopularAndHitsEachListInTheirOrder()
        Ui.Run(Sub()
                   Dim love As Integer = AddSong("Love Song", "Adele", "\pop\love.wav")
                   Dim lonely As Integer = AddSong("Lonely", "Akon", "\pop\lonely.wav")
                   Dim yesterday As Integer = AddSong("Yesterday", "Beatles", "\pop\yesterday.wav")
                   Sql(Db1, "UPDATE t_lagu SET popular = 9 WHERE lagu_id = @p0", lonely)
                   Sql(Db1, "UPDATE t_lagu SET popular = 5 WHERE lagu_id = @p0", love)
                   Sql(Db1, "UPDATE t_lagu SET hits = 1 WHERE lagu_id = @p0", yesterday)
                   Dim player As PlayerDouble = Screen2()
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1

                   ' new lists the latest song added first, the reverse of the three AddSong
                   ' calls, and songandplay_txt reads 3 for this list.
                   flash.RaiseFSCommand("new", "")
                   Assert.Equal({"Yesterday", "Lonely", "Love Song"}, Slots(player))
                   Assert.Equal("3", flash.GetVariable("songandplay_txt.text"))
                   ' popular sorts by the popular column, highest first: Lonely with 9, then Love
                   ' Song with 5, then Yesterday, which was never given a value.
                   flash.RaiseFSCommand("popular", "")
                   Assert.Equal({"Lonely", "Love Song", "Yesterday"}, Slots(player))
                   Assert.Equal("4", flash.GetVariable("songandplay_txt.text"))
                   ' hits lists only Yesterday, the one song whose hits column was set above.
                   flash.RaiseFSCommand("hits", "")
                   Assert.Equal({"Yesterday"}, Slots(player))
                   ' songlist goes back to the plain list in the order of adding, with
                   ' songandplay_txt back at 1.
                   flash.RaiseFSCommand("songlist", "")
                   Assert.Equal({"Love Song", "Lonely", "Yesterday"}, Slots(player))
                   Assert.Equal("1", flash.GetVariable("songandplay_txt.text"))
               End Sub)
    End Sub

    <Fact>
    Public Sub CategoryButtonsAndThePickerNarrowTheList()
        Ui.Run(Sub()
                   Sql(Db1, "INSERT INTO t_category (cat_id, cat_name) VALUES (1, 'ALL'), (2, 'INDONESIA'), (3, 'BARAT')")
                   Sql(Db1, "UPDATE t_lagu SET category = 2 WHERE lagu_id = @p0", AddSong("Kangen", "Dewa", "\id\kangen.wav"))
                   Sql(Db1, "UPDATE t_lagu SET category = 3 WHERE lagu_id = @p0", AddSong("Hello", "Adele", "\pop\hello.wav"))
                   Dim player As PlayerDouble = Screen2()
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1

                   ' indonesia keeps only the songs of cat_id 2, which kategory shows as "2"; all
                   ' brings both songs back.
                   flash.RaiseFSCommand("indonesia", "")
                   Assert.Equal({"Kangen"}, Slots(player))
                   Assert.Equal("2", flash.GetVariable("kategory.text"))
                   flash.RaiseFSCommand("all", "")
                   Assert.Equal({"Kangen", "Hello"}, Slots(player))

                   ' category opens the FCategori picker and disables the player until the picker
                   ' is closed.
                   flash.RaiseFSCommand("category", "")
                   Dim picker As FCategori = Open(Of FCategori)()
                   Assert.False(player.Enabled)
                   ' Column 1 of row 2 is the third category, BARAT with cat_id 3, as txt_cat
                   ' shows afterwards. Enter applies it, so only Hello, which was set to category
                   ' 3, is left.
                   picker.dgvcategori.CurrentCell = picker.dgvcategori(1, 2)
                   Key(picker, Keys.Enter)
                   Assert.True(picker.IsDisposed And player.Enabled)
                   Assert.Equal({"Hello"}, Slots(player))
                   Assert.Equal("BARAT", flash.GetVariable("txt_cat.text"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheMovieListComesFromTMovieAndPlaysUncounted()
        Ui.Run(Sub()
                   ' Only this test writes a real wav, because it plays the movie; the path stored
                   ' below, \movie\intro.wav, is played from the share as the URL asserted later
                   ' shows.
                   WriteWav("/localhost/lagu/movie/intro.wav", 30)
                   Sql(Db1, "INSERT INTO t_movie (title, artist, path) VALUES ('Intro', 'Band', @p0)", "\movie\intro.wav")
                   AddSong("Lonely", "Akon", "\pop\lonely.wav")
                   Dim player As PlayerDouble = Screen2()
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1

                   ' movie loads a Flash movie whose name ends in two_movie, and its slots are
                   ' read from atxt1 onward instead of ttxt.
                   flash.RaiseFSCommand("movie", "")
                   Assert.EndsWith("two_movie", flash.Movie)
                   Assert.Equal("Intro", flash.GetVariable("atxt1.text"))
                   flash.RaiseFSCommand("play", "")
                   Assert.True(Playing("\\localhost\lagu\movie\intro.wav"))
                   ' Playing from the movie list leaves t_royalti empty.
                   Assert.Equal(0L, Scalar(Db1, "SELECT COUNT(*) FROM t_royalti"))

                   ' songlist loads two_songlist again, and its slots hold the song Lonely.
                   flash.RaiseFSCommand("songlist", "")
                   Assert.EndsWith("two_songlist", flash.Movie)
                   Assert.Equal({"Lonely"}, Slots(player))
               End Sub)
    End Sub

    <Fact>
    Public Sub SearchByOnTheMovieListKeepsTheMovieCountAndSlots()
        Ui.Run(Sub()
                   ' Both movie rows share one path through @p0; no file is written, because
                   ' nothing is played here.
                   Sql(Db1, "INSERT INTO t_movie (title, artist, path) VALUES ('Intro', 'Band', @p0), ('Outro', 'Band', @p0)", "\movie\intro.wav")
                   AddSong("Lonely", "Akon", "\pop\lonely.wav")
                   Dim player As PlayerDouble = Screen2()
                   player.AxShockwaveFlash1.RaiseFSCommand("movie", "")
                   ' artist on the movie list must keep the movie list: lbl_count stays at the two
                   ' t_movie rows and atxt1 still shows Intro.
                   player.AxShockwaveFlash1.RaiseFSCommand("artist", "")
                   Assert.Equal({"2", "Intro"}, {player.lbl_count.Text, player.AxShockwaveFlash1.GetVariable("atxt1.text")})
               End Sub)
    End Sub

    <Fact>
    Public Sub EveryLetterTypedOnTheVideoWindowGoesToTheSearchBox()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   For Each letter As Char In "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                       ' The video form is focused first, then each letter goes to its private
                       ' KeyPress handler. The check is that focus moves to the player's search
                       ' box, and the letter is passed as the assertion message so that a failure
                       ' names the key.
                       Video.Focus()
                       CallPrivate(Video, "formVideoPlayer_KeyPress", Video, New KeyPressEventArgs(letter))
                       Assert.True(player.txtSearchSong.Focused, letter)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub RequestPlaysOnAnIdlePlayerThenQueuesAndTheTickersShowNowAndNext()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   AddSong("Lonely", "Akon", "\pop\lonely.wav", 30)
                   Dim player As PlayerDouble = Screen2()
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1

                   ' The first request on the idle player plays Love Song and leaves the queue,
                   ' and therefore the overlay grid, empty.
                   flash.RaiseFSCommand("request", "")
                   Assert.True(Playing("love.wav"))
                   Assert.Equal(0, Overlay.dgvPlayList.RowCount)
                   flash.RaiseFSCommand("bawah", "")
                   ' After a move down, the second request queues Lonely. The overlay row carries
                   ' its title and the playlist_id of the single t_playlist row.
                   flash.RaiseFSCommand("request", "")
                   Assert.Equal("Lonely", Queued())
                   Assert.Equal("Lonely", Overlay.dgvPlayList.Rows(0).Cells(1).Value)
                   Assert.Equal(Scalar(Db1, "SELECT playlist_id FROM t_playlist"), Overlay.dgvPlayList.Rows(0).Cells(9).Value)

                   ' The label positions are taken before the 500 pump, so the test can see the
                   ' tickers move: now playing scrolls left and next song scrolls right. The
                   ' display labels and the Flash's txt_play and txt_next must agree.
                   Dim nowLeft As Integer = Display.lblNowPlaying2.Left, nextLeft As Integer = Display.lblNextSong2.Left
                   Pump(500)
                   Assert.Equal({"Love Song", "Lonely"}, {Display.lblNowPlaying2.Text, Display.lblNextSong2.Text})
                   Assert.Equal({"Love Song", "Lonely"}, {flash.GetVariable("txt_play.text"), flash.GetVariable("txt_next.text")})
                   Assert.True(Display.lblNowPlaying2.Left < nowLeft)
                   Assert.True(Display.lblNextSong2.Left > nextLeft)
               End Sub)
    End Sub

    <Fact>
    Public Sub DelAndPriorActOnTheQueueEntryUnderTheCursor()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = PlayingWithQueue("Intro", "One", "Two", "Three")
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1
                   Assert.Equal("One,Two,Three", Queued())

                   ' After one bawah_playlist the queue cursor is on Two, the second entry. del
                   ' removes Two from both t_playlist and the overlay grid.
                   flash.RaiseFSCommand("bawah_playlist", "")
                   Assert.Equal("2", flash.GetVariable("songandplay_txt.text"))
                   flash.RaiseFSCommand("del", "")
                   Assert.Equal("One,Three", Queued())
                   Assert.Equal({"One", "Three"}, Titles(Overlay.dgvPlayList))
                   ' With the cursor then on Three, as the result shows, prior moves that entry to
                   ' the head, so the video form's next-song label becomes Three.
                   flash.RaiseFSCommand("bawah_playlist", "")
                   flash.RaiseFSCommand("prior", "")
                   Assert.Equal("Three,One", Queued())
                   Assert.Equal("Three", Video.txtLblNextSongs2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub OnAnEmptyQueueItsCommandsAndKeysShowNoNextSong()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   ' On an empty queue, these commands and PageUp must not create an entry, so the
                   ' next-song label still reads "No Song".
                   For Each command As String In {"atas_playlist", "bawah_playlist", "prior"}
                       player.AxShockwaveFlash1.RaiseFSCommand(command, "")
                   Next
                   Key(player, Keys.PageUp)
                   Assert.Equal("No Song", Video.txtLblNextSongs2.Text)
               End Sub)
        ' A second run, with the remote setting at "2", tries Control+F and Control+S on an empty
        ' queue in the same way.
        Ui.Run(Sub()
                   Setting("remote", "2")
                   Dim player As PlayerDouble = Screen2()
                   Key(player, Keys.Control Or Keys.F)
                   Key(player, Keys.Control Or Keys.S)
                   Assert.Equal("No Song", Video.txtLblNextSongs2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PlayOnTheQueuePlaysTheEntryUnderTheCursorAndTakesThatOneOut()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = PlayingWithQueue("Intro", "One", "Two", "Three")
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1
                   flash.RaiseFSCommand("bawah_playlist", "")
                   ' Requesting Intro again reloads the queue, and its cursor goes back to the head.
                   flash.RaiseFSCommand("btn1", "")
                   flash.RaiseFSCommand("request", "")
                   Assert.Equal("One,Two,Three,Intro", Queued())

                   ' Control+F then Enter plays the entry under the queue cursor. The cursor went
                   ' back to the head, so that entry is One, not Two; One leaves the queue and Two
                   ' becomes next.
                   Key(player, Keys.Control Or Keys.F)
                   Key(player, Keys.Enter)
                   Assert.True(Playing("One.wav"))
                   Assert.Equal("Two,Three,Intro", Queued())
                   Assert.Equal("Two", Video.txtLblNextSongs2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PlayOnTheSongListPlaysTheSelectedSongNowAndKeepsTheQueue()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = PlayingWithQueue("Intro", "One", "Two")
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1
                   ' Slot 3 holds Two, the third song added. play starts it at once in place of
                   ' Intro and leaves the queue, including its own Two entry, as it was.
                   flash.RaiseFSCommand("btn3", "")
                   flash.RaiseFSCommand("play", "")
                   Assert.True(Playing("Two.wav"))
                   Assert.Equal("Two", Video.txtLblNowPlaying2.Text)
                   Assert.Equal("One,Two", Queued())
                   Assert.Equal("One", Video.txtLblNextSongs2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub WhenASongEndsTheNextQueuedOneStartsByItself()
        Ui.Run(Sub()
                   Setting("ScoreState", "false")
                   ' Alpha gets 1 where Bravo gets 30, and the longer wait of 10000 below lets
                   ' Alpha finish within the test, so Bravo has to start without another command.
                   AddSong("Alpha", "A", "\pop\alpha.wav", 1)
                   AddSong("Bravo", "B", "\pop\bravo.wav", 30)
                   Dim player As PlayerDouble = Screen2()
                   ' Enter and Down on the player form do what request and bawah do on the Flash:
                   ' Alpha plays on the idle player and Bravo is queued.
                   Key(player, Keys.Enter)
                   Assert.True(Playing("alpha.wav"))
                   Key(player, Keys.Down)
                   Key(player, Keys.Enter)
                   Assert.Equal("Bravo", Queued())

                   Assert.True(Pump(Function() Video.AxWMPvideo.URL.EndsWith("bravo.wav") And Video.AxWMPvideo.playState = WMPPlayState.wmppsPlaying, 10000))
                   ' Once Bravo has started it is gone from t_playlist, and the display's labels
                   ' then show Bravo as now playing and No Song as next.
                   Assert.Equal("", Queued())
                   Assert.True(Pump(Function() Display.lblNowPlaying2.Text = "Bravo" And Display.lblNextSong2.Text = "No Song"))
               End Sub)
    End Sub

    ''' <summary>
    ''' Stop goes on to the queue's head. Its now-playing title is not asserted: the media player
    ''' stand-in reports Stopped only when its deferred event is raised, after the new song is set.
    ''' </summary>
    <Fact>
    Public Sub PauseSeekRepeatAndStopWorkOnThePlayingSong()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = PlayingWithQueue("Intro", "One")
                   Dim flash As AxShockwaveFlashObjects.AxShockwaveFlash = player.AxShockwaveFlash1
                   Dim controls As WMPControls = Video.AxWMPvideo.Ctlcontrols

                   flash.RaiseFSCommand("pause", "")
                   Assert.True(Pump(Function() Video.AxWMPvideo.playState = WMPPlayState.wmppsPaused))
                   ' Positions are compared with the paused position to three decimal places. Two
                   ' fforward steps add 10, so each adds 5, and one bforward takes 5 back.
                   Dim at As Double = controls.currentPosition
                   flash.RaiseFSCommand("fforward", "")
                   flash.RaiseFSCommand("fforward", "")
                   Assert.Equal(at + 10, controls.currentPosition, 3)
                   flash.RaiseFSCommand("bforward", "")
                   Assert.Equal(at + 5, controls.currentPosition, 3)
                   ' repeat rewinds to exactly 0.0, and a second pause resumes playback.
                   flash.RaiseFSCommand("repeat", "")
                   Assert.Equal(0.0, controls.currentPosition)
                   flash.RaiseFSCommand("pause", "")
                   Assert.True(Pump(Function() Video.AxWMPvideo.playState = WMPPlayState.wmppsPlaying))

                   ' The first stop moves on to One and empties the queue. The second stop, with
                   ' nothing queued, leaves the player Stopped and the now-playing label at No
                   ' Song.
                   flash.RaiseFSCommand("stop", "")
                   Assert.True(Playing("One.wav"))
                   Assert.Equal("", Queued())
                   Assert.Equal("No Song", Video.txtLblNextSongs2.Text)
                   flash.RaiseFSCommand("stop", "")
                   Assert.True(Pump(Function() Video.AxWMPvideo.playState = WMPPlayState.wmppsStopped))
                   Assert.Equal("No Song", Video.txtLblNowPlaying2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PreviewPlaysTheSelectedSongInItsOwnPlayerUntilItsCloseButton()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   AddSong("Lonely", "Akon", "\pop\lonely.wav", 30)
                   Dim player As PlayerDouble = Screen2()
                   player.AxShockwaveFlash1.RaiseFSCommand("bawah", "")
                   player.AxShockwaveFlash1.RaiseFSCommand("preview", "")

                   Dim preview As FPreview = Open(Of FPreview)()
                   ' The preview's buttons are a separate Flash control, btn_flash, which Find
                   ' locates by searching child controls as well.
                   Dim buttons As AxShockwaveFlashObjects.AxShockwaveFlash = preview.Controls.Find("btn_flash", True)(0)
                   Dim own As AxWMPLib.AxWindowsMediaPlayer = preview.AxWindowsMediaPlayer1
                   Assert.Equal("Akon - Lonely", preview.lbl_artist_title.Text)
                   ' Lonely, under the cursor, plays in the preview's own player from the share
                   ' path. The main player's URL stays empty, and both the player form and the
                   ' overlay stay disabled until close.
                   Assert.True(Pump(Function() own.URL = "\\localhost\lagu\pop\lonely.wav" And own.playState = WMPPlayState.wmppsPlaying))
                   Assert.Equal("", Video.AxWMPvideo.URL)
                   Assert.False(player.Enabled Or Overlay.Enabled)

                   buttons.RaiseFSCommand("pause", "")
                   Assert.True(Pump(Function() own.playState = WMPPlayState.wmppsPaused))
                   buttons.RaiseFSCommand("stop", "")
                   Assert.True(Pump(Function() own.playState = WMPPlayState.wmppsStopped))
                   buttons.RaiseFSCommand("play", "")
                   Assert.True(Pump(Function() own.playState = WMPPlayState.wmppsPlaying))
                   buttons.RaiseFSCommand("close", "")
                   Assert.True(preview.IsDisposed And player.Enabled And Overlay.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpAboutAndTheSuggestionBoxOpenFromTheKeysAndGiveThePlayerBack()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   ' Control+W and Control+V open the same FHelp form; only the word left in
                   ' Loader.txthelp_about tells the two apart.
                   For Each pair In {Tuple.Create(Keys.W, "help"), Tuple.Create(Keys.V, "about")}
                       Key(player, Keys.Control Or pair.Item1)
                       Dim help As FHelp = Open(Of FHelp)()
                       Assert.Equal(pair.Item2, Loader.txthelp_about.Text)
                       Assert.NotNull(help.BackgroundImage)
                       Assert.False(player.Enabled)
                       Key(help, Keys.Enter)
                       Assert.True(help.IsDisposed And player.Enabled)
                   Next

                   ' Control+L opens the suggestion form, which also disables the overlay. Enter
                   ' in its text box goes to the form's private handler, which has to close the
                   ' form and enable both windows again.
                   Key(player, Keys.Control Or Keys.L)
                   Dim saran As FSaran = Open(Of FSaran)()
                   Assert.False(player.Enabled Or Overlay.Enabled)
                   CallPrivate(saran, "txtsaran_KeyDown", saran.txtsaran, New KeyEventArgs(Keys.Enter))
                   Assert.True(saran.IsDisposed And player.Enabled And Overlay.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CallAndTechnicianLeaveTheirRowsInTCallWaiter()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   player.AxShockwaveFlash1.RaiseFSCommand("call", "")
                   player.AxShockwaveFlash1.RaiseFSCommand("teknisi", "")
                   ' Both forms must open at a Left of at least 1280.
                   Assert.True(Open(Of FCall)().Left >= 1280 And Open(Of FTeknisi)().Left >= 1280)
                   ' Rows are read in id order. call writes panggilan 1 and teknisi writes 2, each
                   ' with this machine's name as room_name and status 0.
                   Dim calls As DataTable = Query(Db2, "SELECT room_name, status, panggilan FROM t_call_waiter ORDER BY id")
                   Assert.Equal({Environment.MachineName, 0, 1}, calls.Rows(0).ItemArray)
                   Assert.Equal({Environment.MachineName, 0, 2}, calls.Rows(1).ItemArray)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCloseCommandEndsTheProgram()
        ' The close command ends the program, so this scenario is passed by name to RunInChild,
        ' and its result must be 0.
        Assert.Equal(0, RunInChild("DoubleTests.CloseOnTheFlash"))
    End Sub

    Private Shared Sub CloseOnTheFlash()
        Dim player As PlayerDouble = Screen2()
        ' Loader.lbl_sistem is set to "home" first; this is the state in which close is expected
        ' to end the program with code 0.
        Loader.lbl_sistem.Text = "home"
        player.AxShockwaveFlash1.RaiseFSCommand("close", "")
    End Sub

    <Fact>
    Public Sub OnThreeScreensTheThirdShowsTheQueueAndTheTitles()
        Ui.Run(Sub()
                   AddSong("Love Song", "Adele", "\pop\love.wav", 30)
                   AddSong("Lonely", "Akon", "\pop\lonely.wav", 30)
                   ' Screen mode 3 opens FThirdScreen and FThirdPlaylist as well, and Open finds
                   ' both.
                   Dim player As PlayerDouble = Screen2("3")
                   Dim third As FThirdScreen = Open(Of FThirdScreen)()
                   Dim thirdQueue As FThirdPlaylist = Open(Of FThirdPlaylist)()
                   Key(player, Keys.Enter)
                   Assert.True(Playing("love.wav"))
                   Key(player, Keys.Down)
                   Key(player, Keys.Enter)

                   ' The third screen follows the queue in two places: Lonely in its grid's title
                   ' column, and Love Song as now playing and Lonely as next on its Flash.
                   Assert.Equal("Lonely", thirdQueue.dgvPlayList.Rows(0).Cells(1).Value)
                   Assert.Equal("Love Song", third.AxShockwaveFlash1.GetVariable("txt_play.text"))
                   Assert.Equal("Lonely", third.AxShockwaveFlash1.GetVariable("txt_next.text"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TempoDownStopsAtMinusFive()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = Screen2()
                   ' Eight tempo- presses, but only five take effect. Five steps of 0.05 from 1.0
                   ' give 0.75 in Loader.txttempo, the Flash shows -5, and the DSP tempo stays at
                   ' 0.7 or above.
                   For i As Integer = 1 To 8
                       player.AxShockwaveFlash1.RaiseFSCommand("tempo-", "")
                   Next
                   Assert.Equal("0.75", Loader.txttempo.Text)
                   Assert.Equal("-5", player.AxShockwaveFlash1.GetVariable("txt_tempo.text"))
                   Assert.True(Video.acc.API.Tempo >= 0.7F)
               End Sub)
    End Sub

    <Fact>
    Public Sub ANewSongStartsAtTheNormalKey()
        Ui.Run(Sub()
                   Dim player As PlayerDouble = PlayingWithQueue("Intro", "One")
                   ' Two key+ presses raise the DSP pitch from 1.0 to 1.2, 0.1 each, compared to
                   ' three decimal places.
                   player.AxShockwaveFlash1.RaiseFSCommand("key+", "")
                   player.AxShockwaveFlash1.RaiseFSCommand("key+", "")
                   Assert.Equal(1.2F, Video.acc.API.Pitch, 3)

                   ' stop moves on to One, the queued song. The new song resets the pitch to 1.0
                   ' and Loader.txtkey to "1".
                   player.AxShockwaveFlash1.RaiseFSCommand("stop", "")
                   Assert.True(Playing("One.wav"))
                   Assert.Equal(1.0F, Video.acc.API.Pitch)
                   Assert.Equal("1", Loader.txtkey.Text)
               End Sub)
    End Sub
End Class
