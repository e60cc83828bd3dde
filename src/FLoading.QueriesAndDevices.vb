Imports MySql.Data.MySqlClient

Partial Public Class FLoading
    Inherits System.Windows.Forms.Form

    Public passhome As String
    Private show_form As Integer

    ''' <summary>
    ''' Connects to the song share of each server, then lets the licence check run.
    ''' </summary>
    Private Sub mappingnya()
        Shell("net use \\" & server1 & "\lagu", AppWinStyle.Hide)
        Shell("net use \\" & server2 & "\lagu", AppWinStyle.Hide)
        tm_check.Start()
    End Sub

    ''' <summary>
    ''' Undoes the kiosk lock before the program ends.
    ''' </summary>
    Friend Sub close_load()
        ShowTaskBar()
        ShowStartButton()
        Regkey = CreateObject("WScript.Shell")
        Regkey.RegWrite("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\System\DisableTaskMgr", 0, "REG_DWORD")
        Module1.UnHookMouse()
        UnJam()
        System.Windows.Forms.Cursor.Show()
        SerialPort1.Close()
    End Sub

    ''' <summary>
    ''' Fills dg_room with this room's row of t_room, its columns in the table's order.
    ''' </summary>
    Private Sub room()
        dg_room.DataSource = ExecuteTable("SELECT * FROM t_room WHERE room_name = @room", "@room", txtRoom.Text)
        dg_room.Refresh()
    End Sub

    ''' <summary>
    ''' Runs a statement on db1; its parameters come as name and value pairs.
    ''' </summary>
    Private Sub ExecuteNonQuery(ByVal sql As String, ParamArray parameters() As Object)
        Using command As MySqlCommand = Db1Command(sql, parameters)
            command.Connection.Open()
            command.ExecuteNonQuery()
            command.Connection.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' The rows that a query on db1 answers; its parameters come as name and value pairs.
    ''' </summary>
    Private Function ExecuteTable(ByVal sql As String, ParamArray parameters() As Object) As DataTable
        Dim table As New DataTable
        Using command As MySqlCommand = Db1Command(sql, parameters)
            Dim adapter As New MySqlDataAdapter(command)
            adapter.Fill(table)
            command.Connection.Dispose()
        End Using
        Return table
    End Function

    Private Function Db1Command(ByVal sql As String, ByVal parameters() As Object) As MySqlCommand
        Dim command As New MySqlCommand(sql, New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db1.Text))
        For i As Integer = 0 To parameters.Length - 1 Step 2
            command.Parameters.AddWithValue(parameters(i), parameters(i + 1))
        Next
        Return command
    End Function

    Friend Sub refresh_playlist()
        Dim dt_playlist As DataTable = ExecuteTable("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id, playlist_id FROM t_playlist WHERE room_id = @room_id ORDER BY seq_id", "@room_id", txtIdroom.Text)
        ' The callers read the cells by index (1 title ... 9 playlist_id) and row 0 right after
        ' this call, so the grids are bound here, not on another thread.
        If txtScreen.Text = 1 Then
            PlayerBody.dgvPlayList.DataSource = dt_playlist
            For i As Integer = 2 To 9
                PlayerBody.dgvPlayList.Columns(i).Visible = False
            Next
        Else
            FDgv3.dgvPlayList.DataSource = dt_playlist
            If txtScreen.Text = 3 Then
                FThirdPlaylist.dgvPlayList.DataSource = dt_playlist
            End If
        End If
    End Sub

    Friend Sub add_playlist()
        ' The song goes to the end of this room's queue.
        ExecuteNonQuery("INSERT INTO t_playlist (singer1, title1, path, vol, vocal, category, hits, popular, lagu_id, room_id, seq_id) SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id, @room_id, (SELECT seq FROM (SELECT IFNULL(MAX(seq_id), 0) + 1 AS seq FROM t_playlist WHERE room_id = @room_id) AS tail) FROM t_lagu WHERE lagu_id = @lagu_id", "@room_id", txtIdroom.Text, "@lagu_id", id_lagu.Text)
        refresh_playlist()
    End Sub

    Friend Sub del_playlist()
        ExecuteNonQuery("DELETE FROM t_playlist WHERE playlist_id = @playlist_id", "@playlist_id", playlist_id.Text)
        refresh_playlist()
    End Sub

    Friend Sub prior_playlist()
        ' The entry takes a place before the head of this room's queue.
        ExecuteNonQuery("UPDATE t_playlist SET seq_id = (SELECT seq FROM (SELECT IFNULL(MIN(seq_id), 0) - 1 AS seq FROM t_playlist WHERE room_id = @room_id) AS head) WHERE playlist_id = @playlist_id", "@room_id", txtIdroom.Text, "@playlist_id", playlist_id.Text)
        refresh_playlist()
    End Sub

    ''' <summary>
    ''' Empties this room's queue.
    ''' </summary>
    Private Sub clear_playlist()
        ExecuteNonQuery("DELETE FROM t_playlist WHERE room_id = @room", "@room", txtIdroom.Text)
        refresh_playlist()
    End Sub

    ''' <summary>
    ''' Clears the song pushed to this room (t_room's column 14), so it plays once.
    ''' </summary>
    Private Sub update_kirim_lagu()
        ExecuteNonQuery("UPDATE t_room SET kirim_lagu = '' WHERE room_id = @room", "@room", txtIdroom.Text)
    End Sub

    Friend Sub update_popular()
        ExecuteNonQuery("UPDATE t_lagu SET popular = @popular WHERE lagu_id = @lagu_id", "@popular", txtpopular.Text, "@lagu_id", lbl_idlaguroyalti.Text)
    End Sub

    Friend Sub insert_royalti()
        ExecuteNonQuery("INSERT INTO t_royalti (lagu_id, room_id, path) VALUES (@lagu_id, @room_id, @path)", "@lagu_id", lbl_idlaguroyalti.Text, "@room_id", txtIdroom.Text, "@path", txtPathvalue.Text)
    End Sub

    ''' <summary>
    ''' The folder of the song being played: txtPathvalue "\pop\a.wav" gives "\pop\".
    ''' </summary>
    Friend Sub song_folder()
        txtPathvalue1.Text = Strings.Left(txtPathvalue.Text, InStrRev(txtPathvalue.Text, "\"))
    End Sub

    ''' <summary>
    ''' The file name of the song being played: "\pop\a.wav" gives "a.wav".
    ''' </summary>
    Friend Sub song_file()
        txtPathvalue2.Text = Mid(txtPathvalue.Text, InStrRev(txtPathvalue.Text, "\") + 1)
    End Sub

    Friend Sub add_member()
        ExecuteNonQuery("INSERT INTO t_pmember (id_member, lagu_id) VALUES (@id_member, @lagu_id)", "@id_member", lbl_member.Text, "@lagu_id", id_lagu.Text)
    End Sub

    Friend Sub del_member()
        ExecuteNonQuery("DELETE FROM t_pmember WHERE id_member = @id_member AND lagu_id = (SELECT lagu_id FROM t_playlist WHERE playlist_id = @playlist_id)", "@id_member", lbl_member.Text, "@playlist_id", playlist_id.Text)
    End Sub

    Friend Sub clear_member()
        ExecuteNonQuery("DELETE FROM t_pmember WHERE id_member = @id_member", "@id_member", lbl_member.Text)
    End Sub

    Friend Sub load_member()
        ' Each saved song joins the end of the queue the way a chosen song does.
        For Each row As DataRow In ExecuteTable("SELECT lagu_id FROM t_pmember WHERE id_member = @id_member ORDER BY pmember_id", "@id_member", lbl_member.Text).Rows
            id_lagu.Text = row(0)
            add_playlist()
        Next
    End Sub

    ''' <summary>
    ''' Sends the effect preset in txtPreset to the audio processor on SerialPort1 as one line,
    ''' "PRESET 2" for preset 2. The port is open only when txtCom is not "COM0", and the remote's
    ''' Alt+K calls this without looking at txtCom.
    ''' </summary>
    Friend Sub preset()
        If SerialPort1.IsOpen Then SerialPort1.WriteLine("PRESET " & txtPreset.Text)
    End Sub

    ''' <summary>
    ''' Sends "MIC UP" (one step louder) to the audio processor on SerialPort1.
    ''' </summary>
    Friend Sub mic_up()
        SerialPort1.WriteLine("MIC UP")
    End Sub

    ''' <summary>
    ''' Sends "MIC DOWN" (one step softer) to the audio processor on SerialPort1.
    ''' </summary>
    Friend Sub mic_down()
        SerialPort1.WriteLine("MIC DOWN")
    End Sub

    ''' <summary>
    ''' Switches the blackbox (relay channel 1) as txtBlackbox says: "1" on, "0" off.
    ''' </summary>
    Friend Sub blackbox()
        If txtBlackbox.Text = "1" Then
            blackbox_nyala()
        Else
            blackbox_mate()
        End If
    End Sub

    Friend Sub blackbox_nyala()
        If deviceHandle = 0 Then con_blackbox()
        openOne(1)
    End Sub

    Friend Sub blackbox_mate()
        If deviceHandle = 0 Then con_blackbox()
        closeOne(1)
    End Sub

    ''' <summary>
    ''' Keeps this room's QR password (t_room.qr_pass, "0" for none): an active room gets a new one
    ''' where it has none, and a room that closes drops it, so an old pairing stops working.
    ''' </summary>
    Friend Sub qcard()
        Dim password As String = "0"
        If txtRoomCondisi.Text = "active" Then
            password = txtQRpass.Text
            If password = "0" Then
                Dim bytes(3) As Byte
                Security.Cryptography.RandomNumberGenerator.Create().GetBytes(bytes)
                password = (BitConverter.ToUInt32(bytes, 0) Mod 900000UI + 100000UI).ToString()
            End If
        End If
        If password <> txtQRpass.Text Then
            ExecuteNonQuery("UPDATE t_room SET qr_pass = @pass WHERE room_id = @room", "@pass", password, "@room", txtIdroom.Text)
            txtQRpass.Text = password
        End If
    End Sub

    Private Sub restart()
        Shell("shutdown /r /t 0", AppWinStyle.Hide)
    End Sub

    Private Sub shutdown()
        Shell("shutdown /s /t 0", AppWinStyle.Hide)
    End Sub
End Class
