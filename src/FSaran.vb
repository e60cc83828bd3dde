Imports MySql.Data.MySqlClient
Public Class FSaran
    ''' <summary>
    ''' The guest types a suggestion in txtsaran; Enter stores it with the room's name in db2 and
    ''' closes. The player (with FDgv3 on two or three screens), disabled by the caller, is enabled
    ''' again on close.
    ''' </summary>
    Dim saran As String = Application.StartupPath & "\source\image\saran.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Private Sub FSaran_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.Enabled = True
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.Enabled = True
            FDgv3.Enabled = True
            PlayerDouble.txtSearchSong.Focus()
        End If
        FLoading.lbl_formmuncul.Text = 0
        Me.Dispose()
    End Sub

    Private Sub FSaran_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Image.FromFile(saran)
        FLoading.lbl_formmuncul.Text = 1
    End Sub

    Private Sub txtsaran_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsaran.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim mysqlConn As New MySqlConnection("server=" & FLoading.txtAddress1.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db2.Text & "")
            Dim cmd As New MySqlCommand("INSERT INTO t_saran (room_name, saran) VALUES (@room, @saran)", mysqlConn)
            cmd.Parameters.AddWithValue("@room", FLoading.txtRoom.Text)
            cmd.Parameters.AddWithValue("@saran", txtsaran.Text)
            mysqlConn.Open()
            cmd.ExecuteNonQuery()
            mysqlConn.Close()
            Me.Close()
        End If
    End Sub
End Class
