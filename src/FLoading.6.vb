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

    Private Sub room()
    End Sub

    Private Sub ExecuteNonQuery(ByVal sql As String)
    End Sub

    Friend Sub refresh_playlist()
        Dim connection As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db1.Text & "")
        connection.Open()
        Dim dt_playlist As New DataTable
        Dim command As New MySqlCommand("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id, playlist_id FROM t_playlist WHERE room_id = @room_id ORDER BY seq_id", connection)
        command.Parameters.AddWithValue("@room_id", txtIdroom.Text)
        Dim da_playlist As New MySqlDataAdapter(command)
        da_playlist.Fill(dt_playlist)
        connection.Close()
        connection.Dispose()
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
        Dim connection As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db1.Text & "")
        connection.Open()
        ' The song goes to the end of this room's queue.
        Dim command As New MySqlCommand("INSERT INTO t_playlist (singer1, title1, path, vol, vocal, category, hits, popular, lagu_id, room_id, seq_id) SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id, @room_id, (SELECT seq FROM (SELECT IFNULL(MAX(seq_id), 0) + 1 AS seq FROM t_playlist WHERE room_id = @room_id) AS tail) FROM t_lagu WHERE lagu_id = @lagu_id", connection)
        command.Parameters.AddWithValue("@room_id", txtIdroom.Text)
        command.Parameters.AddWithValue("@lagu_id", id_lagu.Text)
        command.ExecuteNonQuery()
        connection.Close()
        connection.Dispose()
        refresh_playlist()
    End Sub

    Friend Sub del_playlist()
        Dim connection As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db1.Text & "")
        connection.Open()
        Dim command As New MySqlCommand("DELETE FROM t_playlist WHERE playlist_id = @playlist_id", connection)
        command.Parameters.AddWithValue("@playlist_id", playlist_id.Text)
        command.ExecuteNonQuery()
        connection.Close()
        connection.Dispose()
        refresh_playlist()
    End Sub

    Friend Sub prior_playlist()
        Dim connection As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db1.Text & "")
        connection.Open()
        ' The entry takes a place before the head of this room's queue.
        Dim command As New MySqlCommand("UPDATE t_playlist SET seq_id = (SELECT seq FROM (SELECT IFNULL(MIN(seq_id), 0) - 1 AS seq FROM t_playlist WHERE room_id = @room_id) AS head) WHERE playlist_id = @playlist_id", connection)
        command.Parameters.AddWithValue("@room_id", txtIdroom.Text)
        command.Parameters.AddWithValue("@playlist_id", playlist_id.Text)
        command.ExecuteNonQuery()
        connection.Close()
        connection.Dispose()
        refresh_playlist()
    End Sub

    Private Sub clear_playlist()
    End Sub

    Private Sub update_kirim_lagu()
    End Sub

    Friend Sub update_popular()
        Dim connection As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db1.Text & "")
        connection.Open()
        Dim command As New MySqlCommand("UPDATE t_lagu SET popular = @popular WHERE lagu_id = @lagu_id", connection)
        command.Parameters.AddWithValue("@popular", txtpopular.Text)
        command.Parameters.AddWithValue("@lagu_id", lbl_idlaguroyalti.Text)
        command.ExecuteNonQuery()
        connection.Close()
        connection.Dispose()
    End Sub

    Friend Sub insert_royalti()
        Dim connection As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db1.Text & "")
        connection.Open()
        Dim command As New MySqlCommand("INSERT INTO t_royalti (lagu_id, room_id, path) VALUES (@lagu_id, @room_id, @path)", connection)
        command.Parameters.AddWithValue("@lagu_id", lbl_idlaguroyalti.Text)
        command.Parameters.AddWithValue("@room_id", txtIdroom.Text)
        command.Parameters.AddWithValue("@path", txtPathvalue.Text)
        command.ExecuteNonQuery()
        connection.Close()
        connection.Dispose()
    End Sub

    ''' <summary>
    ''' The folder of the song being played: txtPathvalue "\pop\a.wav" gives "\pop\".
    ''' </summary>
    Friend Sub value1()
        txtPathvalue1.Text = Strings.Left(txtPathvalue.Text, InStrRev(txtPathvalue.Text, "\"))
    End Sub

    ''' <summary>
    ''' The file name of the song being played: "\pop\a.wav" gives "a.wav".
    ''' </summary>
    Friend Sub value2()
        txtPathvalue2.Text = Mid(txtPathvalue.Text, InStrRev(txtPathvalue.Text, "\") + 1)
    End Sub

    Friend Sub add_member()
    End Sub

    Friend Sub del_member()
    End Sub

    Friend Sub clear_member()
    End Sub

    Friend Sub load_member()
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

    Friend Sub qcard()
    End Sub

    Private Sub restart()
    End Sub

    Private Sub shutdown()
    End Sub
End Class
