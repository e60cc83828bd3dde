' Member login popup: digits from the Flash keypad build an id in txt_id, and Enter, Ctrl+K or the
' keypad's "ok" command look that id up. login_member runs the member query on one database and
' the member-song query on another. Only when the member grid has more than one row does it store
' the id on FLoading, call FLoading.load_member, load the room playlist and close. Both
' connections are built from FLoading's controls when the form is created, so those must already
' hold the server and login values. Closing returns focus to PlayerBody or PlayerDouble, chosen by
' FLoading.txtScreen.
Imports MySql.Data.MySqlClient


Partial Public Class FMember

    ''' <summary>
    ''' Connection to the database named in lbl_db2, used by search_member; the string is fixed when
    ''' the form is built, so later edits on FLoading don't reach an open form.
    ''' </summary>
    Dim conn As New MySqlConnection("server=" & FLoading.txtAddress1.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db2.Text & "")
    ''' <summary>
    ''' Connection to the database named in lbl_db1, shared by song_member and playlist.
    ''' </summary>
    Dim conn1 As New MySqlConnection("server=" & FLoading.txtAddress1.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text & "")

    Private Sub search_member()
        conn.Open()

        Dim dt1 As New DataTable

        ' The id is bound as a parameter, so the typed digits are sent as a value, not as SQL
        ' text.
        Dim sqlda As New MySqlDataAdapter("SELECT * from mst_member where cmember_id = @id ", conn)
        sqlda.SelectCommand.Parameters.AddWithValue("@id", txt_id.Text)
        sqlda.Fill(dt1)
        ' The row count of this grid is what login_member tests to decide whether the login
        ' succeeded.
        dg_member.DataSource = dt1
        dg_member.Refresh()

        conn.Close()
        conn.Dispose()
    End Sub

    Private Sub song_member()
        conn1.Open()

        Dim dt1 As New DataTable

        Dim sqlda As New MySqlDataAdapter("SELECT * from t_pmember where id_member = @id ", conn1)
        sqlda.SelectCommand.Parameters.AddWithValue("@id", txt_id.Text)
        sqlda.Fill(dt1)
        DataGridView1.DataSource = dt1
        DataGridView1.Refresh()

        conn1.Close()
        conn1.Dispose()
    End Sub


    Private Sub playlist()
        conn1.Open()

        Dim dt1 As New DataTable

        ' Filtered by the room id held on FLoading and sorted by seq_id so the grid lists the
        ' queue in order.
        Dim sqlda As New MySqlDataAdapter("SELECT * from t_playlist where room_id = @room order by seq_id", conn1)
        sqlda.SelectCommand.Parameters.AddWithValue("@room", FLoading.txtIdroom.Text)
        sqlda.Fill(dt1)
        DataGridView2.DataSource = dt1
        DataGridView2.Refresh()

        conn1.Close()
        conn1.Dispose()
    End Sub

    Private Sub tutup()
        If FLoading.txtScreen.Text = "1" Then
            Me.Close()
            Me.Dispose()
        Else
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub login_member()

        Call search_member()
        Call song_member()

        ' Login goes through only when the member grid holds more than one row; otherwise the id
        ' is cleared so the user can type it again.
        If dg_member.RowCount > 1 Then
            ' The id is stored on FLoading before load_member runs, and FormClosed later tests
            ' this same value.
            FLoading.lbl_member.Text = txt_id.Text

            FLoading.load_member()

            Call playlist()
            Call tutup()
        Else
            txt_id.Text = ""
        End If

    End Sub

    Private Sub FMember_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        ' "1" selects PlayerBody and any other value selects PlayerDouble, the same split
        ' FMember_Load uses for sizing.
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Enabled = True
            PlayerBody.Activate()
            PlayerBody.txtSearchSong.Focus()

            ' A non-zero lbl_member means a login went through, so the player shows its member
            ' indicator.
            If FLoading.lbl_member.Text <> 0 Then
                PlayerBody.pc_member.Visible = True
            End If
        Else
            PlayerDouble.Enabled = True
            PlayerDouble.Activate()
            PlayerDouble.txtSearchSong.Focus()

            If FLoading.lbl_member.Text <> 0 Then
                PlayerDouble.AxShockwaveFlash1.SetVariable("member_txt.text", "1")
            End If
        End If

        ' Resets the marker that FMember_Load set to 8.
        FLoading.lbl_formmuncul.Text = 0

        Me.Dispose()

    End Sub


    Private Sub FMember_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode


            Case Keys.F1

            Case Keys.F2
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
            Case Keys.F6
            Case Keys.F7
            Case Keys.F8
            Case Keys.F9
            Case Keys.F10
            Case Keys.F11

            Case Keys.Delete

            Case Keys.Down
            Case Keys.Up
            Case Keys.Left
            Case Keys.Right
            Case Keys.Enter
                ' Enter submits the typed id; the other listed cases do nothing.
                Call login_member()
            Case Keys.Back
            Case Keys.Tab
            Case Keys.LineFeed
            Case Keys.LButton Or Keys.RButton Or Keys.Back
            Case Keys.Clear
        End Select

        ' Checked after the Select, so Ctrl+G closes and Ctrl+K submits whichever case matched
        ' above.
        If e.Control And e.KeyCode = Keys.G Then
            Call tutup()
        ElseIf e.Control And e.KeyCode = Keys.K Then
            Call login_member()
        End If
    End Sub


    Private Sub FMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AxShockwaveFlash1.Movie = System.Windows.Forms.Application.StartupPath & "\source\animation\member"
        AxShockwaveFlash1.Play()

        ' Both layouts keep a 400x300 Flash control; only the form height differs, 100 for screen
        ' "1" and 300 otherwise.
        If FLoading.txtScreen.Text = 1 Then
            Me.Size = New System.Drawing.Size(400, 100)
            AxShockwaveFlash1.Width = 400
            AxShockwaveFlash1.Height = 300
        Else
            Me.Size = New System.Drawing.Size(400, 300)

            AxShockwaveFlash1.Width = 400
            AxShockwaveFlash1.Height = 300
        End If

        ' Marks on FLoading that this form is showing; FormClosed sets it back to 0.
        FLoading.lbl_formmuncul.Text = 8

        Me.TopMost = True
    End Sub

    Private Sub AxShockwaveFlash1_FSCommand(ByVal sender As System.Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles AxShockwaveFlash1.FSCommand
        ' Each digit command appends to txt_id and puts the caret at the end. For example, "1"
        ' then "2" then "bs" leaves "1", while "bs" on an empty box does nothing.
        If e.command = "1" Then
            txt_id.Text += "1"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "2" Then
            txt_id.Text += "2"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "3" Then
            txt_id.Text += "3"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "4" Then
            txt_id.Text += "4"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "5" Then
            txt_id.Text += "5"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "6" Then
            txt_id.Text += "6"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "7" Then
            txt_id.Text += "7"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "8" Then
            txt_id.Text += "8"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "9" Then
            txt_id.Text += "9"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "0" Then
            txt_id.Text += "0"
            txt_id.Select(txt_id.Text.Length, 0)
        ElseIf e.command = "bs" Then
            If txt_id.Text.Length > 0 Then
                txt_id.Text = txt_id.Text.Remove(txt_id.Text.Length - 1, 1)
                txt_id.Select(txt_id.Text.Length, 0)
            End If
        ElseIf e.command = "ok" Then
            Call login_member()
        ElseIf e.command = "close" Then
            Call tutup()
        End If
    End Sub


    Private Sub txt_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_id.TextChanged
        ' Echoes every change, including the clear after a failed login, back to the Flash
        ' display.
        AxShockwaveFlash1.SetVariable("idmember_txt.text", txt_id.Text)
    End Sub
End Class
