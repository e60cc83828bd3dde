' Runs a preview player: a Flash button panel raises FSCommand strings, and one handler maps each
' string onto a Windows Media Player control. Label1.Text holds the player state ("play", "pause"
' or "kosong"), and each branch reads or changes it. While the form is open, FDgv2 and FDgv3 stay
' disabled. The "close" command enables them again and moves focus to one of them according to
' PlayerDouble.txtPnlSongPlay before disposing the form.
Imports System.Data.OleDb

Public Class FPreview

    Private Sub FPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FDgv2.Enabled = False
        FDgv3.Enabled = False

        ' Label1 starts as "play", so the first play command resumes whatever the player already
        ' holds. lbl_path is loaded only after a stop has set "kosong".
        btn_flash.Movie = flash
        btn_flash.Play()
        Label1.Text = "play"

    End Sub

    ''' <summary>
    ''' Field initializers run while the form is constructed, before Load fires, so the path is
    ''' ready when Load assigns it to the Flash control.
    ''' </summary>
    Dim flash As String = Application.StartupPath & "\source\animation\preview"

    Private Sub btn_flash_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles btn_flash.FSCommand

        Try

            If e.command = "play" Then
                If Label1.Text = "kosong" Then
                    AxWindowsMediaPlayer1.URL = lbl_path.Text
                    AxWindowsMediaPlayer1.Ctlcontrols.play()
                    Label1.Text = "play"
                Else
                    AxWindowsMediaPlayer1.Ctlcontrols.play()
                    Label1.Text = "play"
                End If

            ElseIf e.command = "stop" Then
                Label1.Text = "kosong"
                AxWindowsMediaPlayer1.Ctlcontrols.stop()
                ' Clearing the playlist empties the player, which is why the "kosong" state makes
                ' the next play reassign the URL from lbl_path.
                AxWindowsMediaPlayer1.currentPlaylist.clear()

            ElseIf e.command = "repeat" Then
                AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 0
            ElseIf e.command = "pause" Then
                ' Toggles between "play" and "pause"; after a stop ("kosong") it does nothing, so the
                ' next play reloads lbl_path.
                If Label1.Text = "play" Then
                    Label1.Text = "pause"
                    AxWindowsMediaPlayer1.Ctlcontrols.pause()
                ElseIf Label1.Text = "pause" Then
                    AxWindowsMediaPlayer1.Ctlcontrols.play()
                    Label1.Text = "play"
                End If
            ElseIf e.command = "bforward" Then
                ' currentPosition is in seconds, so this steps back five seconds. For example,
                ' 12.3 becomes 7.3.
                AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = Val(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition) - 5
            ElseIf e.command = "fforward" Then
                AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = Val(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition) + 5
            ElseIf e.command = "close" Then
                ' Clearing lbl_path means a reopened preview has no path until one is set again.
                lbl_path.Text = ""
                PlayerDouble.Enabled = True
                FDgv2.TopMost = True
                FDgv2.Enabled = True
                FDgv3.TopMost = True
                FDgv3.Enabled = True

                If PlayerDouble.txtPnlSongPlay.Text = "songlist" Then
                    FDgv2.Focus()
                ElseIf PlayerDouble.txtPnlSongPlay.Text = "playlist" Then
                    FDgv3.Focus()
                End If
                ' Dispose after Close releases the form's ActiveX controls at once.
                Me.Close()
                Me.Dispose()

            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
