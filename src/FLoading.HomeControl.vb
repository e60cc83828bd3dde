' Part of the FLoading form that reads the room's record and then brings up, tears down or shuts
' off the karaoke player windows, plus MySQL lookups of the room's guest name and time data into
' labels. ctrl_home calls room(), reads the id and condition from the first row of dg_room, and
' branches on the condition ("active", "tutup", "desktop", "restart", "shutdown") and on the
' screen count in txtScreen ("1", "2", "3"). noctrl_home runs the same startup without checking
' the condition. Hidden labels act as the shared state between these methods, so their text must
' be set before the branches that read them.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Partial Public Class FLoading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the statement built by standby and passed to ExecuteNonQuery; being a field, it keeps
    ''' the last statement after the call returns.
    ''' </summary>
    Protected SQL As String
    ''' <summary>
    ''' Used as the Flash movie source for the third screen when a three-screen room is closed.
    ''' </summary>
    Dim promo_playlist As String

    ''' <summary>
    ''' These labels serve as state as well as display: ctrl_home compares their Text against
    ''' literals such as "active", "1" or "COM0", and jam and tamu write query results into them.
    ''' </summary>
    Friend WithEvents txtRoomCondisi As System.Windows.Forms.Label
    Friend WithEvents txtRoom As System.Windows.Forms.Label
    Friend WithEvents txtScreen As System.Windows.Forms.Label
    Friend WithEvents txtPreset As System.Windows.Forms.Label
    Friend WithEvents txtCom As System.Windows.Forms.Label
    Friend WithEvents txtBlackbox As System.Windows.Forms.Label
    Friend WithEvents txt_kondisi As System.Windows.Forms.Label
    Friend WithEvents txt_checkin As System.Windows.Forms.Label
    Friend WithEvents txt_booking As System.Windows.Forms.Label
    Friend WithEvents txt_bonus As System.Windows.Forms.Label
    Friend WithEvents txt_extra As System.Windows.Forms.Label
    Friend WithEvents txt_statuscheckin As System.Windows.Forms.Label
    Friend WithEvents lbl_os As System.Windows.Forms.Label
    Friend WithEvents lbl_tamu As System.Windows.Forms.Label
    Friend WithEvents lbl_formmuncul As System.Windows.Forms.Label
    ''' <summary>
    ''' ctrl_home reads only row 0 of this grid: cell 0 as the room id and cell 4 as the room
    ''' condition.
    ''' </summary>
    Friend WithEvents dg_room As System.Windows.Forms.DataGridView
    Friend WithEvents txtIdroom As System.Windows.Forms.Label
    Friend WithEvents lbl_activeandroid As System.Windows.Forms.Label
    Friend WithEvents lbl_home As System.Windows.Forms.Label

#Region "JIKA KONDISI"

    ''' <summary>
    ''' Applies the room condition to the player windows; nothing after the condition branches runs
    ''' for "desktop", "restart" or "shutdown" because those end the process.
    ''' </summary>
    Private Sub ctrl_home()

        room()

        Try
            ' The id passes through Int16, so an id above 32767 overflows and lands in the Catch
            ' just like an empty grid with no row 0.
            txtIdroom.Text = Convert.ToInt16(dg_room.Rows(0).Cells(0).Value)
            txtRoomCondisi.Text = Convert.ToString(dg_room.Rows(0).Cells(4).Value)

        Catch ex As Exception
            ' End follows Me.Close so the process stops at once, and no branch below runs with an
            ' empty id or condition.
            MsgBox("NAMA ROOM LO CEK LAGI PEA !!", MsgBoxStyle.OkOnly, MessageBoxIcon.Error)
            Me.Close()
            End
        End Try


        ' The condition is matched against exact literals; a value matching none of the five skips
        ' every branch and goes straight to the OS and android steps below.
        If txtRoomCondisi.Text = "active" Then
            If txtScreen.Text = "1" Then

                PlayerSingle.Show()
                PlayerSingle.Visible = True
                BackgroundPlayer.Show()
                BackgroundPlayer.Visible = True
                PlayerSingle.TopMost = False
                ' BackgroundPlayer is kept above PlayerSingle in z-order while both are shown.
                BackgroundPlayer.TopMost = True
                PlayerBody.Show()
                PlayerBody.txt_guest.Text = lbl_home.Text
                PlayerBody.txt_time.Text = "UNLIMITED"
                PlayerBody.TimerMainForm.Start()
                PlayerSingle.NextSongTimer.Start()
                PlayerSingle.TimerDuration.Start()
                PlayerSingle.TimerNilai.Start()
                ' The billing timer panel is hidden because the time shown is "UNLIMITED".
                PlayerBody.pnlTimerBilling.Enabled = False
                PlayerBody.pnlTimerBilling.Visible = False
                PlayerBody.Activate()
                PlayerBody.Show()


                ' lbl_formmuncul picks which form gets activated last and so ends up in front.
                ' Codes 1 to 8 map to a form, for example "4" activates FKey, and any other number
                ' falls back to the player. The comparison with an Integer converts the label text
                ' to a number, so the label must hold numeric text.
                If lbl_formmuncul.Text = 1 Then
                    FSaran.Activate()
                ElseIf lbl_formmuncul.Text = 2 Then
                    FHelp.Activate()
                ElseIf lbl_formmuncul.Text = 3 Then
                    Fidlejalan.Activate()
                ElseIf lbl_formmuncul.Text = 4 Then
                    FKey.Activate()
                ElseIf lbl_formmuncul.Text = 5 Then
                    FTempo.Activate()
                ElseIf lbl_formmuncul.Text = 6 Then
                    FCategori.Activate()
                ElseIf lbl_formmuncul.Text = 7 Then
                    FClose.Activate()
                ElseIf lbl_formmuncul.Text = 8 Then
                    FMember.Activate()
                Else
                    PlayerBody.Activate()
                End If


            ElseIf txtScreen.Text = "2" Then

                PlayerDouble.Show()
                PlayerDouble.Visible = True
                PlayerDouble.Show()
                PlayerDouble.Visible = True

                ' In two-screen mode the single-screen MainPlayer is closed, disposed and its
                ' reference cleared, and the standby form is closed, so that only PlayerDouble
                ' remains.
                MainPlayer.Close()
                MainPlayer.Dispose()
                MainPlayer = Nothing
                FormStandby.Close()


                ' The double player shows guest and time inside its Flash movie, so the values go
                ' through SetVariable instead of label Text.
                PlayerDouble.AxShockwaveFlash1.SetVariable("txt_guest.text", lbl_home.Text)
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

                If lbl_formmuncul.Text = 1 Then
                    FSaran.Activate()
                ElseIf lbl_formmuncul.Text = 2 Then
                    FHelp.Activate()
                ElseIf lbl_formmuncul.Text = 3 Then
                    Fidlejalan.Activate()
                ElseIf lbl_formmuncul.Text = 4 Then
                    FKey.Activate()
                ElseIf lbl_formmuncul.Text = 5 Then
                    FTempo.Activate()
                ElseIf lbl_formmuncul.Text = 6 Then
                    FCategori.Activate()
                ElseIf lbl_formmuncul.Text = 7 Then
                    FClose.Activate()
                ElseIf lbl_formmuncul.Text = 8 Then
                    FMember.Activate()
                Else
                    PlayerDouble.Activate()
                End If


            ElseIf txtScreen.Text = "3" Then

                ' Three-screen startup repeats the two-screen steps and also writes the guest and
                ' time into FThirdScreen's Flash movie.
                PlayerDouble.Show()
                PlayerDouble.Visible = True
                PlayerDouble.Show()
                PlayerDouble.Visible = True
                MainPlayer.Close()
                MainPlayer.Dispose()
                MainPlayer = Nothing
                FormStandby.Close()

                PlayerDouble.AxShockwaveFlash1.SetVariable("txt_guest.text", lbl_home.Text)
                PlayerDouble.AxShockwaveFlash1.SetVariable("txt_time.text", "UNLIMITED")
                FThirdScreen.AxShockwaveFlash1.SetVariable("txt_guest.text", lbl_home.Text)
                FThirdScreen.AxShockwaveFlash1.SetVariable("txt_time.text", "UNLIMITED")

                PlayerDouble.TimerNext2.Start()
                PlayerDouble.TimerNow2.Start()
                formVideoPlayer.NextSongTimer2.Start()
                formVideoPlayer.TimerNilai2.Start()
                formVideoPlayer.TimerDuration2.Start()
                formDisplay.pnlTimerBilling.Enabled = False
                formDisplay.pnlTimerBilling.Visible = False
                PlayerDouble.Activate()
                Me.Hide()

                If lbl_formmuncul.Text = 1 Then
                    FSaran.Activate()
                ElseIf lbl_formmuncul.Text = 2 Then
                    FHelp.Activate()
                ElseIf lbl_formmuncul.Text = 3 Then
                    Fidlejalan.Activate()
                ElseIf lbl_formmuncul.Text = 4 Then
                    FKey.Activate()
                ElseIf lbl_formmuncul.Text = 5 Then
                    FTempo.Activate()
                ElseIf lbl_formmuncul.Text = 6 Then
                    FCategori.Activate()
                ElseIf lbl_formmuncul.Text = 7 Then
                    FClose.Activate()
                ElseIf lbl_formmuncul.Text = 8 Then
                    FMember.Activate()
                Else
                    PlayerDouble.Activate()
                End If

            End If

        ElseIf txtRoomCondisi.Text = "tutup" Then
            ' qcard runs first, before the closed-room teardown, and only when the android flag
            ' label holds 1.
            If lbl_activeandroid.Text = 1 Then
                qcard()
            End If
            ' Closing a single-screen room brings MainPlayer back and closes and disposes the
            ' three single-screen player forms.
            If txtScreen.Text = 1 Then

                MainPlayer.Show()
                MainPlayer.Visible = True
                PlayerSingle.Close()
                PlayerSingle.Dispose()
                BackgroundPlayer.Close()
                BackgroundPlayer.Dispose()
                PlayerBody.Close()
                PlayerBody.Dispose()
                Me.Hide()
                ' Not binds tighter than And here, so preset runs only when txtPreset is not "1"
                ' and txtCom is not "COM0". For example, preset "2" on "COM3" resets to "1" and
                ' calls preset(), whereas preset "2" on "COM0" only leaves it unchanged.
                If Not txtPreset.Text = "1" And Not txtCom.Text = "COM0" Then
                    txtPreset.Text = "1"
                    preset()
                End If
                ' blackbox is called only when the label is not already "0", after setting it to
                ' "0".
                If Not txtBlackbox.Text = "0" Then
                    txtBlackbox.Text = "0"
                    blackbox()
                End If

                PlayerBody.TimerMainForm.Stop()
                PlayerSingle.NextSongTimer.Stop()
                PlayerSingle.TimerDuration.Stop()
                PlayerSingle.TimerNilai.Stop()
                ' Each of the three screen branches of the closed state sets txt_kondisi to 1.
                txt_kondisi.Text = 1
            ElseIf txtScreen.Text = 2 Then

                Me.Hide()
                PlayerDouble.Close()
                PlayerDouble.Dispose()
                PlayerDouble.Visible = False
                FDgv3.Close()
                FDgv3.Dispose()

                formDisplay.Show()
                formVideoPlayer.Show()
                FlashTransparent.Show()
                MainPlayer.Show()
                MainPlayer.Visible = True
                ' Unlike the single-screen branch, the preset label is reset to "1"
                ' unconditionally, and only the preset() call depends on the COM port.
                txtPreset.Text = "1"

                If Not txtCom.Text = "COM0" Then
                    preset()
                End If

                ' The blackbox label is reset and blackbox() called every time in this branch,
                ' with no check of the previous value.
                txtBlackbox.Text = "0"
                blackbox()


                PlayerDouble.timercat.Stop()
                PlayerDouble.TimerNext2.Stop()
                PlayerDouble.TimerNow2.Stop()
                formVideoPlayer.NextSongTimer2.Stop()
                formVideoPlayer.TimerNilai2.Stop()
                formVideoPlayer.TimerDuration2.Stop()

                txt_kondisi.Text = "1"

            ElseIf txtScreen.Text = "3" Then
                Me.Hide()
                PlayerDouble.Close()
                PlayerDouble.Dispose()
                PlayerDouble.Visible = False
                FDgv3.Close()
                FDgv3.Dispose()

                formDisplay.Show()
                formVideoPlayer.Show()
                FlashTransparent.Show()
                MainPlayer.Show()
                MainPlayer.Visible = True
                txtPreset.Text = "1"

                If Not txtCom.Text = "COM0" Then
                    preset()
                End If

                txtBlackbox.Text = "0"
                blackbox()


                PlayerDouble.timercat.Stop()
                PlayerDouble.TimerNext2.Stop()
                PlayerDouble.TimerNow2.Stop()
                formVideoPlayer.NextSongTimer2.Stop()
                formVideoPlayer.TimerNilai2.Stop()
                formVideoPlayer.TimerDuration2.Stop()

                txt_kondisi.Text = "1"

                ' The third screen switches to the promo_playlist movie and starts playing it, and
                ' its playlist form is closed.
                FThirdScreen.AxShockwaveFlash1.Movie = promo_playlist
                FThirdScreen.AxShockwaveFlash1.AllowFullScreen = True
                FThirdScreen.AxShockwaveFlash1.Play()
                FThirdPlaylist.Close()
                FThirdPlaylist.Dispose()
            End If
            ' These run after whichever screen branch was taken for a closed room, including a
            ' screen value outside 1 to 3.
            FQCode.Close()
            FQCode.Dispose()
            clear_playlist()

        ElseIf txtRoomCondisi.Text = "desktop" Then
            If lbl_activeandroid.Text = 1 Then
                qcard()
            End If
            clear_playlist()
            close_load()
            ' "net use * /delete /y" removes every mapped network connection, and /y answers the
            ' confirmation prompt so no input is needed.
            System.Diagnostics.Process.Start("cmd", "/c net use * /delete /y")
            System.Diagnostics.Process.Start("cmd", "/c net use * /delete /y")
            ' End terminates the process, so the OS lockdown and android steps below never run for
            ' this condition.
            Me.Close()
            End

        ElseIf txtRoomCondisi.Text = "restart" Then
            If lbl_activeandroid.Text = 1 Then
                qcard()
            End If
            clear_playlist()
            ' Same pattern as "desktop": qcard when flagged, clear the playlist, then restart()
            ' before the process ends.
            restart()
            Me.Close()


            End
        ElseIf txtRoomCondisi.Text = "shutdown" Then
            If lbl_activeandroid.Text = 1 Then
                qcard()
            End If
            clear_playlist()
            ' Same pattern again with shutdown() as the final action before End.
            shutdown()
            Me.Close()

            End

        End If
        ' Only the "10" and "7" values of lbl_os hide the start button and taskbar; any other
        ' value skips both.
        If lbl_os.Text = "10" Then
            HideStartButton()
            HideTaskBar()
        ElseIf lbl_os.Text = "7" Then

            ' On "7" the WScript.Shell object writes DisableTaskMgr = 1 as a REG_DWORD under the
            ' current user's policy key, which turns off Task Manager for that user.
            Regkey = CreateObject("WScript.Shell")
            Regkey.RegWrite("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\System\DisableTaskMgr", 1, "REG_DWORD")

            HideStartButton()
            HideTaskBar()
        End If

        ' Reached only for "active", "tutup" or an unmatched condition, because the other three
        ' conditions have already ended the process.
        If lbl_activeandroid.Text = 1 Then
            android()
        End If
    End Sub

    ''' <summary>
    ''' Starts the players as for an "active" room without reading the condition, and here room()
    ''' sits inside the Try, so a failure inside it also ends the process. Only screen values "1"
    ''' and "2" are handled; any other value opens no player.
    ''' </summary>
    Private Sub noctrl_home()

        Try
            room()
            txtIdroom.Text = Convert.ToInt16(dg_room.Rows(0).Cells(0).Value)

        Catch ex As Exception
            MsgBox("NAMA ROOM LO CEK LAGI PEA !!", MsgBoxStyle.OkOnly, MessageBoxIcon.Error)
            Me.Close()
            End

        End Try
        If txtScreen.Text = "1" Then

            PlayerSingle.Show()
            PlayerSingle.Visible = True
            BackgroundPlayer.Show()
            BackgroundPlayer.Visible = True
            PlayerSingle.TopMost = False
            BackgroundPlayer.TopMost = True
            PlayerBody.Show()
            ' The single-screen guest name is the literal "HOME", while the two-screen branch
            ' below takes it from lbl_home.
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

            MainPlayer.Close()
            MainPlayer.Dispose()
            MainPlayer = Nothing
            FormStandby.Close()


            PlayerDouble.AxShockwaveFlash1.SetVariable("txt_guest.text", lbl_home.Text)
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

        If lbl_activeandroid.Text = 1 Then
            android()
        End If
    End Sub
#End Region

#Region "JIKA DBALL"
    ''' <summary>
    ''' Marks the current room as 'tutup' in t_room; the room name is escaped with
    ''' MySqlHelper.EscapeString before it is placed inside the quoted literal.
    ''' </summary>
    Private Sub standby()
        Dim conn As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";;password=" & lbl_pass.Text & ";database=" & lbl_db1.Text & "")
        SQL = "UPDATE t_room set room_condition ='tutup' where room_name ='" & MySqlHelper.EscapeString(txtRoom.Text) & "'"
        ExecuteNonQuery(SQL)
    End Sub
    ''' <summary>
    ''' Looks up the guest name for the room in mst_trxroom and shows it in lbl_tamu.
    ''' </summary>
    Private Sub tamu()
        Dim Sqle As MySqlCommand
        Dim conn As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db2.Text & ";Convert Zero Datetime=True")
        Dim query As String
        ' The column is aliased as status, and ExecuteScalar returns the first column of the first
        ' row. With no matching row the result is Nothing, and Convert.ToString turns it into "",
        ' so lbl_tamu is cleared.
        query = "select cguest_name status from mst_trxroom where croom_name=@room"
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If
        ' Nothing here catches errors, so a failed open or query propagates to the caller and
        ' skips the close below.
        Sqle = New MySqlCommand(query, conn)
        Sqle.Parameters.AddWithValue("@room", txtRoom.Text)
        lbl_tamu.Text = Convert.ToString(Sqle.ExecuteScalar())
        If conn.State = ConnectionState.Open Then
            conn.Close()
            conn.Dispose()
            conn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Loads the room's start time, booking, extra and bonus time and check-in flag from
    ''' mst_trxroom into the five time labels.
    ''' </summary>
    Private Sub jam()
        Dim Sqle, A, B, C, D As MySqlCommand
        Dim dstart_time As Date
        Dim cextra_time As Integer
        Dim cbooking_time As Integer
        Dim cbonus_time As Integer
        Dim lcheckin As Integer
        Dim conn As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";password=" & lbl_pass.Text & ";database=" & lbl_db2.Text & ";Convert Zero Datetime=True")
        Dim queryb As String
        Dim querya As String
        Dim queryc As String
        Dim queryd As String
        Dim querye As String
        ' Each value comes from its own single-column query, all run in order on one open
        ' connection with the same @room parameter.
        queryc = "select dstart_time from mst_trxroom where croom_name=@room"
        queryb = "select cbooking_time from mst_trxroom where croom_name=@room"
        querya = "select cextra_time from mst_trxroom where croom_name=@room"
        queryd = "select cbonus_time from mst_trxroom where croom_name=@room"
        querye = "select lcheckin from mst_trxroom where croom_name=@room"

        ' Any failure here is swallowed, and the catch closes the connection.
        Try
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            A = New MySqlCommand(queryc, conn)
            B = New MySqlCommand(queryb, conn)
            C = New MySqlCommand(querya, conn)
            D = New MySqlCommand(queryd, conn)
            Sqle = New MySqlCommand(querye, conn)
            A.Parameters.AddWithValue("@room", txtRoom.Text)
            B.Parameters.AddWithValue("@room", txtRoom.Text)
            C.Parameters.AddWithValue("@room", txtRoom.Text)
            D.Parameters.AddWithValue("@room", txtRoom.Text)
            Sqle.Parameters.AddWithValue("@room", txtRoom.Text)
            ' If no row matches, the scalar is Nothing, which becomes "", and converting "" to
            ' Date throws. The Catch is then reached before any label changes.
            dstart_time = Convert.ToString(A.ExecuteScalar())
            ' Int16 conversion: a stored 90 becomes 90, but a value above 32767 or a DBNull throws
            ' and goes to the Catch.
            cbooking_time = Convert.ToInt16(B.ExecuteScalar())
            cextra_time = Convert.ToInt16(C.ExecuteScalar())
            ' Bonus time is read as a string and then implicitly converted to Integer, so "15"
            ' becomes 15, while non-numeric text throws.
            cbonus_time = Convert.ToString(D.ExecuteScalar())
            lcheckin = Convert.ToInt16(Sqle.ExecuteScalar())

            ' The labels are written only after all five reads succeed, so a failure in any read
            ' leaves all five labels holding their previous values.
            txt_checkin.Text = dstart_time
            txt_booking.Text = cbooking_time
            txt_extra.Text = cextra_time
            txt_bonus.Text = cbonus_time
            txt_statuscheckin.Text = lcheckin
            If conn.State = ConnectionState.Open Then
                conn.Close()
                conn.Dispose()
                conn = Nothing
            End If
        Catch ex As Exception
            ' Dispose also closes the connection if it is still open.
            conn.Dispose()
        End Try

    End Sub

#End Region

End Class
