Imports MainPLayer
Imports Tests.SongTests

''' <summary>
''' Members (db2 mst_member) signing in on FMember, and their saved songs (db1 t_pmember) moving to
''' and from this room's queue, on both screens.
''' </summary>
Public Class MemberTests

    <Fact>
    Public Sub SignInWithAnUnknownThenAKnownNumber()
        Ui.Run(Sub()
                   Setting("remote", "2")
                   Dim one As Integer = AddSong("One", "Band", "\pop\one.wav", 30)
                   Dim two As Integer = AddSong("Two", "Band", "\pop\two.wav", 30)
                   Sql(Db2, "INSERT INTO mst_member (cmember_id, cmember_name) VALUES ('123', 'Ani')")
                   Sql(Db1, "INSERT INTO t_pmember (id_member, lagu_id) VALUES ('123', @p0), ('123', @p1), ('77', @p0)", two, one)
                   Dim body As PlayerBody = Screen1()
                   Key(body, Keys.Control Or Keys.G)
                   Dim member As FMember = Open(Of FMember)()
                   For Each c As String In {"9", "9", "ok"}
                       member.AxShockwaveFlash1.RaiseFSCommand(c, "")
                   Next
                   Assert.Equal("", member.txt_id.Text)
                   Assert.Equal("", member.AxShockwaveFlash1.GetVariable("idmember_txt.text"))
                   Assert.False(member.IsDisposed)
                   Assert.Equal("0", Loader.lbl_member.Text)
                   For Each c As String In {"1", "2", "3", "ok"}
                       member.AxShockwaveFlash1.RaiseFSCommand(c, "")
                   Next
                   Assert.True(member.IsDisposed And body.Enabled)
                   Assert.Equal("123", Loader.lbl_member.Text)
                   Assert.True(body.pc_member.Visible)
                   Assert.Equal({"Two", "One"}, Titles(body.dgvPlayList))
               End Sub)
    End Sub

    ''' <summary>
    ''' Three rows must be in the song list before PlayNow. After sign-in the playlist holds only
    ''' member 123's saved Two, so Intro is not in it by then.
    ''' </summary>
    <Fact>
    Public Sub SavedSongsAreAddedDeletedAndClearedFromTheKeysOfScreenOne()
        Ui.Run(Sub()
                   AddSong("Intro", "Band", "\pop\intro.wav", 60)
                   Dim one As Integer = AddSong("One", "Band", "\pop\one.wav", 30)
                   Dim two As Integer = AddSong("Two", "Band", "\pop\two.wav", 30)
                   Sql(Db2, "INSERT INTO mst_member (cmember_id) VALUES ('123')")
                   Sql(Db1, "INSERT INTO t_pmember (id_member, lagu_id) VALUES ('123', @p0), ('77', @p1)", two, one)
                   Dim body As PlayerBody = Screen1()
                   Assert.True(Pump(Function() body.dgvSongList.RowCount = 3))
                   PlayNow(body)
                   ' The remote value is set on Loader after startup rather than through Setting,
                   ' and before Ctrl+G opens the member form.
                   Loader.lbl_remote.Text = "2"
                   Key(body, Keys.Control Or Keys.G)
                   Dim member As FMember = Open(Of FMember)()
                   member.txt_id.Text = "123"
                   Key(member, Keys.Enter)
                   Assert.Equal({"Two"}, Titles(body.dgvPlayList))

                   ' Down moves the song list selection onto One, and Ctrl+H both queues it and
                   ' saves it for member 123. The pmember_id ordering shows it was appended after
                   ' Two.
                   Key(body, Keys.Down)
                   Key(body, Keys.Control Or Keys.H)
                   Assert.Equal({"Two", "One"}, Titles(body.dgvPlayList))
                   Assert.Equal("Two,One", Scalar(Db1, "SELECT GROUP_CONCAT(t_lagu.title1 ORDER BY pmember_id) FROM t_pmember JOIN t_lagu USING (lagu_id) WHERE id_member = '123'"))

                   Key(body, Keys.Control Or Keys.F)
                   Key(body, Keys.Down)
                   Key(body, Keys.Control Or Keys.I)
                   Assert.Equal("Two", Scalar(Db1, "SELECT GROUP_CONCAT(t_lagu.title1) FROM t_pmember JOIN t_lagu USING (lagu_id) WHERE id_member = '123'"))
                   Assert.Equal({"Two", "One"}, Titles(body.dgvPlayList))

                   ' Ctrl+J deletes every saved song of member 123, while member 77's row stays.
                   Key(body, Keys.Control Or Keys.J)
                   Assert.Equal("77", Scalar(Db1, "SELECT GROUP_CONCAT(id_member) FROM t_pmember"))
               End Sub)
    End Sub

    ''' <summary>
    ''' On screen 2 the playlist lives in the default FDgv3 instance, and member actions arrive as
    ''' FSCommands from the player's Flash. After sign-in, member_txt.text reads "1" and member 5's
    ''' single saved song is queued.
    ''' </summary>
    <Fact>
    Public Sub TheSecondScreensFlashSignsInAndKeepsTheMembersSongs()
        Ui.Run(Sub()
                   AddSong("One", "Band", "\pop\one.wav", 30)
                   Dim two As Integer = AddSong("Two", "Band", "\pop\two.wav", 30)
                   Sql(Db2, "INSERT INTO mst_member (cmember_id) VALUES ('5')")
                   Sql(Db1, "INSERT INTO t_pmember (id_member, lagu_id) VALUES ('5', @p0)", two)
                   Dim player As PlayerDouble = Screen2()
                   Dim grid As FDgv3 = Global.MainPLayer.My.MyProject.Forms.FDgv3
                   player.AxShockwaveFlash1.RaiseFSCommand("load_member", "")
                   Dim member As FMember = Open(Of FMember)()
                   member.AxShockwaveFlash1.RaiseFSCommand("5", "")
                   member.AxShockwaveFlash1.RaiseFSCommand("ok", "")
                   Assert.True(member.IsDisposed And player.Enabled)
                   Assert.Equal("1", player.AxShockwaveFlash1.GetVariable("member_txt.text"))
                   Assert.Equal({"Two"}, Titles(grid.dgvPlayList))

                   player.AxShockwaveFlash1.RaiseFSCommand("add_member", "")
                   Assert.Equal({"Two", "One"}, Titles(grid.dgvPlayList))
                   ' A count of 2 shows that add_member saved the added song for member 5 as well
                   ' as queuing it.
                   Assert.Equal(2L, Scalar(Db1, "SELECT COUNT(*) FROM t_pmember WHERE id_member = '5'"))
                   ' bawah_playlist moves the playlist selection down to One, so del_member
                   ' removes One and leaves Two saved.
                   player.AxShockwaveFlash1.RaiseFSCommand("bawah_playlist", "")
                   player.AxShockwaveFlash1.RaiseFSCommand("del_member", "")
                   Assert.Equal("Two", Scalar(Db1, "SELECT GROUP_CONCAT(t_lagu.title1) FROM t_pmember JOIN t_lagu USING (lagu_id)"))
                   player.AxShockwaveFlash1.RaiseFSCommand("clear_member", "")
                   ' The count reaches 0 because member 5 owned every row left in t_pmember.
                   Assert.Equal(0L, Scalar(Db1, "SELECT COUNT(*) FROM t_pmember"))
               End Sub)
    End Sub
End Class
