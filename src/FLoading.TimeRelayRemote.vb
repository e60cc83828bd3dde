' Tracks room time, drives a USB relay through a native library and carries out remote commands
' for this form. waktu_abis reads label text on each call: in standby it arms and checks a
' 15-minute window, and in use it derives checkout and warning times and pushes the guest name and
' elapsed time to whichever player forms the screen mode selects. android reads a command code and
' song id from the room grid, dispatches to the single-screen or double-screen player, then resets
' the room row. con_blackbox must set deviceHandle before openOne or closeOne can switch a relay
' channel.
Imports System.Data.OleDb
Imports System.Net.Sockets
Imports System.Net
Imports System.IO
Imports Cjwdev.WindowsApi
Imports System.Management
Imports System.Security.Cryptography
Partial Public Class FLoading
    Inherits System.Windows.Forms.Form

    Private hostEntry As System.Net.IPHostEntry
    ''' <summary>
    ''' Compared with 3 in waktu_abis to decide whether the third screen's Flash display also gets
    ''' the guest name and time.
    ''' </summary>
    Private screentype As String
    ''' <summary>
    ''' Set by con_blackbox and passed to every relay channel call; it stays 0 until a device has
    ''' been opened.
    ''' </summary>
    Private deviceHandle As Integer
    ''' <summary>
    ''' Native relay entry points. The callers treat a non-zero return from init, open-channel and
    ''' close-channel as failure, a zero count from enumerate as no device, and a zero handle from
    ''' open as failure.
    ''' </summary>
    Private Declare Function usb_relay_device_close_one_relay_channel Lib "usb_relay_device.dll" (ByVal handle_Renamed As Integer, ByVal channel As Integer) As Integer
    Private Declare Function usb_relay_device_open_one_relay_channel Lib "usb_relay_device.dll" (ByVal handle_Renamed As Integer, ByVal channel As Integer) As Integer
    Private Declare Function usb_relay_device_enumerate Lib "usb_relay_device.dll" () As Integer
    Private Declare Function usb_relay_device_open Lib "usb_relay_device.dll" (ByVal usbrdi As Integer) As Integer
    Private Declare Function usb_relay_init Lib "usb_relay_device.dll" () As Integer

    Friend WithEvents txt_kirimlagu As System.Windows.Forms.Label
    Friend WithEvents lbl_jam As System.Windows.Forms.Label
    Friend WithEvents txt_checkout As System.Windows.Forms.Label
    Friend WithEvents txt_warning As System.Windows.Forms.Label
    Friend WithEvents txt_control As System.Windows.Forms.Label
    Friend WithEvents tm_home As System.Windows.Forms.Timer
    Friend WithEvents lbl_warningmuncul As System.Windows.Forms.Label
    Friend WithEvents tm_muncul As System.Windows.Forms.Timer
    Friend WithEvents playlist_id As System.Windows.Forms.Label
    Friend WithEvents lbl_androidcode As System.Windows.Forms.Label
    Friend WithEvents lbl_idlaguplay As System.Windows.Forms.Label
    Friend WithEvents txt_vocal As System.Windows.Forms.Label
    Friend WithEvents tm_map1 As System.Windows.Forms.Timer
    Friend WithEvents tm_map2 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Branches on txt_statuscheckin: "0" is standby and "1" is in use. Every value is parsed from
    ''' label text, so a label that does not convert to a number or date throws and is caught below.
    ''' </summary>
    Private Sub waktu_abis()
        Try
            If txt_statuscheckin.Text = 0 Then 'standby
                ' Formatting to a string and converting back drops fractions of a second, so
                ' comparisons against other label times work in whole seconds.
                Dim time_now As Date = Format(Now(), "yyyy-MM-dd H:mm:ss")
                lbl_jam.Text = time_now
                If txt_statuscheckin.Text = "0" And txtRoomCondisi.Text = "active" Then

                    If txt_control.Text = "0" Then
                        ' The deadline is stored as text in txt_control. For example, a tick at
                        ' 20:00 stores 20:15, and until then the else branch only compares against
                        ' it.
                        Dim tm_control As Date = Format(DateAdd(DateInterval.Minute, 15, time_now), " yyyy-MM-dd H:mm:ss")
                        txt_control.Text = tm_control
                        ' Screen 1 writes to PlayerBody labels. Screen 2 sets variables in the
                        ' Flash movie on PlayerDouble.
                        If txtScreen.Text = 1 Then
                            PlayerBody.txt_guest.Text = "CHECK"
                            PlayerBody.txt_time.Text = "Unlimited"
                        ElseIf txtScreen.Text = 2 Then
                            PlayerDouble.AxShockwaveFlash1.SetVariable("txt_guest.text", "CHECK")
                            PlayerDouble.AxShockwaveFlash1.SetVariable("txt_time.text", "UNLIMITED")
                        End If
                    ElseIf txt_control.Text <> "0" Then
                        ' The stored deadline is read back as a date. When the clock passes it,
                        ' standby() runs and txt_control goes back to "0", so the next tick arms a
                        ' new 15-minute window.
                        If time_now > CDate(txt_control.Text) Then
                            standby()
                            txt_control.Text = "0"
                        End If
                    End If

                    Exit Sub
                End If
            ElseIf txt_statuscheckin.Text = 1 Then 'sedang digunakan
                ' Worked example: check-in 19:00, bonus 30 min, booking 2 h, extra 1 h.
                ' time_kosong becomes 19:30, total_durasi is 3, time_stop is 22:30 and warning is
                ' 22:15.
                Dim time_now As Date = Format(Now(), "yyyy-MM-dd H:mm:ss")
                Dim durasi As Integer = txt_booking.Text
                Dim time_in As Date = txt_checkin.Text
                Dim ops As Integer = txt_extra.Text
                Dim bon As Integer = txt_bonus.Text
                Dim total_durasi As Integer = durasi + ops
                Dim time_kosong As Date = Format(DateAdd(DateInterval.Minute, bon, time_in), " yyyy-MM-dd H:mm:ss")
                Dim time_stop As Date = Format(DateAdd(DateInterval.Hour, total_durasi, time_kosong), " yyyy-MM-dd H:mm:ss")
                Dim warning As Date = Format(DateAdd(DateInterval.Minute, -15, time_stop), " yyyy-MM-dd H:mm:ss")
                ' Elapsed time since check-in. At 20:05:30 after a 19:00:00 check-in, jam is 1,
                ' menit is 65 Mod 60 = 5 and sekon is 3930 Mod 60 = 30, shown as "1:5:30" with no
                ' zero padding.
                Dim jam As Integer = DateDiff("h", time_in, time_now)
                Dim menit As Integer = DateDiff("n", time_in, time_now)
                Dim sekon As Integer = DateDiff("s", time_in, time_now)
                jam = (jam Mod 60)
                menit = (menit Mod 60)
                sekon = (sekon Mod 60)
                lbl_jam.Text = time_now
                txt_checkout.Text = time_stop
                txt_warning.Text = warning
                ' Screen 1 updates PlayerBody. Any other screen value goes through formDisplay and
                ' the PlayerDouble Flash movie, and also FThirdScreen when screentype is 3.
                If txtScreen.Text = 1 Then
                    PlayerBody.txt_guest.Text = lbl_tamu.Text
                    PlayerBody.txt_time.Text = jam & ":" & menit & ":" & sekon
                Else
                    formDisplay.txt_tamu.Text = lbl_tamu.Text
                    formDisplay.txtTimerBak.Text = jam & ":" & menit & ":" & sekon
                    ' In home mode the guest field shows lbl_home and the time shows UNLIMITED in
                    ' place of the running clock.
                    If lbl_sistem.Text = "home" Then
                        PlayerDouble.AxShockwaveFlash1.SetVariable("txt_guest.text", lbl_home.Text)
                        PlayerDouble.AxShockwaveFlash1.SetVariable("txt_time.text", "UNLIMITED")
                        If screentype = 3 Then
                            FThirdScreen.AxShockwaveFlash1.SetVariable("txt_guest.text", lbl_home.Text)
                            FThirdScreen.AxShockwaveFlash1.SetVariable("txt_time.text", "UNLIMITED")
                        End If
                    Else
                        PlayerDouble.AxShockwaveFlash1.SetVariable("txt_guest.text", formDisplay.txt_tamu.Text)
                        PlayerDouble.AxShockwaveFlash1.SetVariable("txt_time.text", formDisplay.txtTimerBak.Text)
                        If screentype = 3 Then
                            FThirdScreen.AxShockwaveFlash1.SetVariable("txt_guest.text", formDisplay.txt_tamu.Text)
                            FThirdScreen.AxShockwaveFlash1.SetVariable("txt_time.text", formDisplay.txtTimerBak.Text)
                        End If
                    End If
                End If
                ' Starts tm_muncul once the clock passes the warning time, for example at 22:16
                ' with a warning at 22:15. It starts only while the room is active and
                ' lbl_warningmuncul is 0.
                If time_now > warning And txtRoomCondisi.Text = "active" And lbl_warningmuncul.Text = 0 Then
                    tm_muncul.Start()
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Switches one relay channel using the handle opened by con_blackbox. A non-zero return is
    ''' shown in a message box with its code.
    ''' </summary>
    Private Sub closeOne(ByRef channel As Integer)
        Dim ret As Integer

        ret = usb_relay_device_close_one_relay_channel(deviceHandle, channel)
        If ret <> 0 Then
            MsgBox("usb_relay_device_close_one_relay_channel fail " & ret)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same as closeOne but for the open-channel call. Failure is reported with the returned code.
    ''' </summary>
    Private Sub openOne(ByRef channel As Integer)
        Dim ret As Integer

        ret = usb_relay_device_open_one_relay_channel(deviceHandle, channel)
        If ret <> 0 Then
            MsgBox("usb_relay_device_open_one_relay_channel fail " & ret)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Runs init, then enumerate, then open, and stops at the first failing step with a message
    ''' box. deviceHandle is only assigned when the open step is reached.
    ''' </summary>
    Private Sub con_blackbox()
        Dim ret As Integer
        Dim deviceCount As Integer

        ret = usb_relay_init()
        If ret <> 0 Then
            MsgBox("usb_relay_init fail " & ret)
            Exit Sub
        End If

        deviceCount = usb_relay_device_enumerate()
        If deviceCount = 0 Then
            MsgBox("usb_relay_device_enumerate fail")
            Exit Sub
        End If

        ' The count returned by enumerate is the argument handed to open. A returned handle of 0
        ' is treated as failure.
        deviceHandle = usb_relay_device_open(deviceCount + 0)
        If deviceHandle = 0 Then
            MsgBox("usb_relay_device_open fail")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Calls room(), then reads the song id and the command code from cells 7 and 8 of dg_room's
    ''' first row. These reads sit outside the Try, so an empty grid or an unconvertible cell throws
    ''' to the caller.
    ''' </summary>
    Private Sub android()
        room()
        lbl_idlaguplay.Text = Convert.ToInt64(dg_room.Rows(0).Cells(7).Value)
        lbl_androidcode.Text = Convert.ToInt64(dg_room.Rows(0).Cells(8).Value)

        ' Code 0 means no pending command. The method returns without touching the room row.
        If lbl_androidcode.Text = 0 Then
            Exit Sub
        End If

        Try
            ' Codes 1, 2, 3, 9, 10 and 11 have empty branches. They still reach the reset below,
            ' so the command is consumed with no action.
            If lbl_androidcode.Text = 1 Then

            ElseIf lbl_androidcode.Text = 2 Then


            ElseIf lbl_androidcode.Text = 3 Then


            ElseIf lbl_androidcode.Text = 4 Then


                ' Code 4 starts the next song only when nothing is playing and the playlist grid
                ' holds exactly one row. The row's id, path and vocal are copied into labels
                ' before kirim_lagu sends them, and del_playlist follows.
                If txtScreen.Text = 1 Then
                    refresh_playlist()
                    If PlayerSingle.txtLblNowPlaying.Text = "No Song" Or PlayerSingle.txtLblNowPlaying.Text = "" Then
                        If PlayerBody.dgvPlayList.RowCount = 1 Then
                            playlist_id.Text = PlayerBody.dgvPlayList.Rows(0).Cells(9).Value
                            txt_kirimlagu.Text = PlayerBody.dgvPlayList.Rows(0).Cells(2).Value

                            PlayerBody.kirim_lagu()
                            PlayerSingle.txtLblNowPlaying.Text = PlayerBody.dgvPlayList.Rows(0).Cells(1).Value
                            txt_vocal.Text = PlayerBody.dgvPlayList.Rows(0).Cells(4).Value
                            del_playlist()
                        End If
                    End If
                Else
                    refresh_playlist()
                    If formVideoPlayer.txtLblNowPlaying2.Text = "No Song" Or formVideoPlayer.txtLblNowPlaying2.Text = "" Then
                        If FDgv3.dgvPlayList.RowCount = 1 Then
                            playlist_id.Text = FDgv3.dgvPlayList.Rows(0).Cells(9).Value
                            txt_kirimlagu.Text = FDgv3.dgvPlayList.Rows(0).Cells(2).Value
                            PlayerDouble.kirim_lagu()
                            formVideoPlayer.txtLblNowPlaying2.Text = FDgv3.dgvPlayList.Rows(0).Cells(1).Value
                            txt_vocal.Text = FDgv3.dgvPlayList.Rows(0).Cells(4).Value
                            del_playlist()
                            ' Reached only when txtScreen is not 1. On screen 3 the two labels are
                            ' overwritten from FThirdPlaylist's first row after the song has
                            ' already been sent.
                            If txtScreen.Text = 3 Then
                                playlist_id.Text = FThirdPlaylist.dgvPlayList.Rows(0).Cells(9).Value
                                txt_kirimlagu.Text = FThirdPlaylist.dgvPlayList.Rows(0).Cells(2).Value
                            End If
                        End If
                    End If
                End If


            ElseIf lbl_androidcode.Text = 5 And Not (lbl_idlaguplay.Text = "") Then
                ' Connection details come from form labels. The song id from cell 7 is bound as a
                ' parameter in all three lookups.
                Dim constring As String = "server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db1.Text & ";Convert Zero Datetime=True"
                Dim sqlPath As String = "select path from t_lagu where lagu_id = @lagu_id"
                Dim sqlTitle As String = "select title1 from t_lagu where lagu_id = @lagu_id"
                Dim sqlVocal As String = "select vocal from t_lagu where lagu_id = @lagu_id"
                Dim conn As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection(constring)

                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
                Dim command As New MySql.Data.MySqlClient.MySqlCommand(sqlPath, conn)
                command.Parameters.AddWithValue("@lagu_id", lbl_idlaguplay.Text)
                Dim command2 As New MySql.Data.MySqlClient.MySqlCommand(sqlTitle, conn)
                command2.Parameters.AddWithValue("@lagu_id", lbl_idlaguplay.Text)
                Dim command3 As New MySql.Data.MySqlClient.MySqlCommand(sqlVocal, conn)
                command3.Parameters.AddWithValue("@lagu_id", lbl_idlaguplay.Text)
                ' Three separate scalar queries on one open connection return the path, title and
                ' vocal for the same song id.
                Dim songPath As String = Convert.ToString(command.ExecuteScalar())
                Dim songTitle As String = Convert.ToString(command2.ExecuteScalar())
                Dim songVocal As String = Convert.ToString(command3.ExecuteScalar())
                txt_kirimlagu.Text = songPath
                txt_vocal.Text = songVocal
                ' Screen 1 also shows the title on PlayerSingle. Other screens only send the song.
                If txtScreen.Text = 1 Then
                    PlayerBody.kirim_lagu()
                    PlayerSingle.txtLblNowPlaying.Text = songTitle
                Else
                    PlayerDouble.kirim_lagu()
                End If
                ' Runs after the song is sent, then the playlist is refreshed.
                update_kirim_lagu()
                refresh_playlist()
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                    conn.Dispose()
                    conn = Nothing
                End If


            ElseIf lbl_androidcode.Text = 6 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.pause()
                Else
                    PlayerDouble.pause()
                End If
            ElseIf lbl_androidcode.Text = 7 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.berhenti_lagu()
                Else
                    PlayerDouble.berhenti_lagu()
                End If
            ElseIf lbl_androidcode.Text = 8 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.vocal()
                Else
                    PlayerDouble.vocal()
                End If

            ElseIf lbl_androidcode.Text = 9 Then


            ElseIf lbl_androidcode.Text = 10 Then


            ElseIf lbl_androidcode.Text = 11 Then


            ElseIf lbl_androidcode.Text = 12 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.vol_up()
                    FVol.Show()
                Else
                    PlayerDouble.vol_up()
                End If

            ElseIf lbl_androidcode.Text = 13 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.vol_down()
                    FVol.Show()
                Else
                    PlayerDouble.vol_down()
                End If

            ElseIf lbl_androidcode.Text = 14 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.mic_up()
                Else
                    PlayerDouble.mic_up()
                End If
            ElseIf lbl_androidcode.Text = 15 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.mic_down()
                Else
                    PlayerDouble.mic_down()
                End If

            ElseIf lbl_androidcode.Text = 16 Then
                ' Unlike the neighbouring codes, code 16 has no Else. A screen value other than 1
                ' or 2 does nothing.
                If txtScreen.Text = 1 Then
                    PlayerBody.key_up()
                ElseIf txtScreen.Text = 2 Then
                    PlayerDouble.key_up()
                End If
            ElseIf lbl_androidcode.Text = 17 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.key_down()
                Else
                    PlayerDouble.key_down()
                End If

            ElseIf lbl_androidcode.Text = 18 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.score()
                Else
                    PlayerDouble.score()
                End If
            ElseIf lbl_androidcode.Text = 19 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.vol_mute()
                Else
                    PlayerDouble.vol_mute()
                End If
            ElseIf lbl_androidcode.Text = 20 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.callwaiter()
                Else
                    PlayerDouble.callwaiter()
                End If
                ' The FCall form is shown for code 20 on every screen mode.
                FCall.Show()
            ElseIf lbl_androidcode.Text = 21 Then
                If txtScreen.Text = 1 Then
                    PlayerBody.repeat()
                Else
                    PlayerDouble.repeat()
                End If
            End If

            ' Clearing the command and song id makes each remote command run once; a handler that
            ' throws has the row cleared in the catch, so it is not read again on the next call.
            SQL = "UPDATE t_room SET id_remote = 0, lagu_id = 0 WHERE room_id = '" & txtIdroom.Text & "'"
            ExecuteNonQuery(SQL)
        Catch ex As Exception
            ' Same reset as the normal path, with the room id bound as a parameter.
            ExecuteNonQuery("UPDATE t_room SET id_remote = 0, lagu_id = 0 WHERE room_id = @room", "@room", txtIdroom.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Switches the room into home mode for the current screen setting. tm_home is started whatever
    ''' txtScreen holds, even when neither branch runs.
    ''' </summary>
    Private Sub start_home()
        If txtScreen.Text = "1" Then
            PlayerSingle.Show()
            PlayerSingle.Visible = True
            BackgroundPlayer.Show()
            BackgroundPlayer.Visible = True
            PlayerSingle.TopMost = False
            ' BackgroundPlayer is kept above PlayerSingle. The billing timer panel is then hidden
            ' and disabled, since home mode shows UNLIMITED.
            BackgroundPlayer.TopMost = True
            PlayerBody.Show()
            PlayerBody.txt_guest.Text = "HOME"
            PlayerBody.txt_time.Text = "UNLIMITED"
            PlayerBody.TimerMainForm.Start()
            PlayerSingle.NextSongTimer.Start()
            PlayerSingle.TimerDuration.Start()
            PlayerSingle.TimerNilai.Start()
            PlayerBody.pnlTimerBilling.Enabled = False
            PlayerBody.pnlTimerBilling.Visible = False
            PlayerBody.Activate()
            PlayerBody.Show()
        ElseIf txtScreen.Text = "2" Then
            PlayerDouble.Show()
            PlayerDouble.Visible = True
            PlayerDouble.Show()
            PlayerDouble.Visible = True
            ' Screen 2 closes and disposes MainPlayer and closes FormStandby before starting the
            ' double-screen timers. This form is then hidden.
            My.Forms.MainPlayer.Close()
            My.Forms.MainPlayer.Dispose()
            My.Forms.MainPlayer = Nothing
            FormStandby.Close()
            PlayerDouble.AxShockwaveFlash1.SetVariable("txt_guest.text", "HOME KARAOKE")
            PlayerDouble.AxShockwaveFlash1.SetVariable("txt_time.text", "UNLIMITED")
            PlayerDouble.TimerNext2.Start()
            PlayerDouble.TimerNow2.Start()
            formVideoPlayer.NextSongTimer2.Start()
            formVideoPlayer.TimerNilai2.Start()
            formVideoPlayer.TimerDuration2.Start()
            formDisplay.pnlTimerBilling.Enabled = False
            formDisplay.pnlTimerBilling.Visible = False
            PlayerDouble.Activate()
            Me.Hide()
        End If
        tm_home.Start()
    End Sub
    ''' <summary>
    ''' The timer stops itself first, so each Start leads to one mappingnya call.
    ''' </summary>
    Private Sub tm_map1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_map1.Tick
        tm_map1.Stop()
        mappingnya()
    End Sub
    ''' <summary>
    ''' Same one-shot pattern as tm_map1. Both timers call mappingnya.
    ''' </summary>
    Private Sub tm_map2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_map2.Tick
        tm_map2.Stop()
        mappingnya()
    End Sub
End Class
