''' <summary>
''' Sends keyboard focus from this grid form back to the PlayerDouble form on F16 and letter keys,
''' and a grid cell click sets PlayerDouble's panel name, background name and Flash variable from
''' PlayerDouble's and FLoading's current state.
''' </summary>
Public Class FDgv2

    Private Sub FDgv2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F16
                PlayerDouble.Focus()
        End Select


        If e.Control And e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Then
            PlayerDouble.Focus()
        End If

        If e.Alt And e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Then
            PlayerDouble.Focus()
        End If

        If e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z And e.KeyCode <> Keys.E Then
            PlayerDouble.Focus()
        End If

    End Sub

    Private Sub dgvSongList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSongList.CellClick


        ' Branches are checked in order, so the playlist case wins over lbl_tampilan; text
        ' compares to numbers through implicit conversion, and if no branch matches nothing
        ' changes.
        If PlayerDouble.txtPnlSongPlay.Text = "playlist" And FLoading.txtcategory.Text = 9 Then

            PlayerDouble.txtPnlSongPlay.Text = "newlist"
            PlayerDouble.txtBgName.Text = "newlist"
            PlayerDouble.AxShockwaveFlash1.SetVariable("songandplay_txt.text", 3)
            PlayerDouble.txtSearchSong.BringToFront()

        ElseIf PlayerDouble.lbl_tampilan.Text = 3 Then

            PlayerDouble.txtPnlSongPlay.Text = "popularlist"
            PlayerDouble.txtBgName.Text = "popularlist"
            PlayerDouble.AxShockwaveFlash1.SetVariable("songandplay_txt.text", 4)
            PlayerDouble.txtSearchSong.BringToFront()

        ElseIf PlayerDouble.lbl_tampilan.Text = 1 Then

            PlayerDouble.txtPnlSongPlay.Text = "songlist"
            PlayerDouble.txtBgName.Text = "songlist"
            PlayerDouble.AxShockwaveFlash1.SetVariable("songandplay_txt.text", 1)
            PlayerDouble.txtSearchSong.BringToFront()

        End If

    End Sub
End Class
