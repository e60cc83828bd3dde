''' <summary>
''' Moves focus to the search box on PlayerDouble when certain keys arrive on this form, so typing
''' here is redirected there.
''' </summary>
Public Class FDgv
    Private Sub dgvSongList_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSongList.CellDoubleClick

    End Sub

    Private Sub FDgv_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.F16
                PlayerDouble.txtSearchSong.Focus()

        End Select
        ' Keys.A to Keys.Z are contiguous codes, so this matches any letter held with Ctrl.
        If e.Control = True And e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Then
            PlayerDouble.txtSearchSong.Focus()
        End If
        If e.Alt = True And e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Then
            PlayerDouble.txtSearchSong.Focus()
        End If
    End Sub

    Private Sub FDgv_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' IndexOf is case-sensitive: uppercase letters and digits match, a lowercase "a" gives -1.
        If "ABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890".IndexOf(e.KeyChar) >= 0 Or e.KeyChar = ControlChars.Back Then
            PlayerDouble.txtSearchSong.Focus()

        End If
    End Sub
End Class
