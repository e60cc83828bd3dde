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
    End Sub

    Friend Sub add_playlist()
    End Sub

    Friend Sub del_playlist()
    End Sub

    Friend Sub prior_playlist()
    End Sub

    Private Sub clear_playlist()
    End Sub

    Private Sub update_kirim_lagu()
    End Sub

    Friend Sub update_popular()
    End Sub

    Friend Sub insert_royalti()
    End Sub

    Friend Sub value1()
    End Sub

    Friend Sub value2()
    End Sub

    Friend Sub add_member()
    End Sub

    Friend Sub del_member()
    End Sub

    Friend Sub clear_member()
    End Sub

    Friend Sub load_member()
    End Sub

    Friend Sub preset()
    End Sub

    Friend Sub mic_up()
    End Sub

    Friend Sub mic_down()
    End Sub

    Friend Sub blackbox()
    End Sub

    Friend Sub blackbox_nyala()
    End Sub

    Friend Sub blackbox_mate()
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
            Using connection As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db1.Text)
                Dim command As New MySqlCommand("UPDATE t_room SET qr_pass = @pass WHERE room_id = @room", connection)
                command.Parameters.AddWithValue("@pass", password)
                command.Parameters.AddWithValue("@room", txtIdroom.Text)
                connection.Open()
                command.ExecuteNonQuery()
            End Using
            txtQRpass.Text = password
        End If
    End Sub

    Private Sub restart()
    End Sub

    Private Sub shutdown()
    End Sub
End Class
