' Handles the player's key, tempo, volume and category controls, using text boxes on FLoading as
' the stored state for key (txtkey), tempo (txttempo) and category mode (txtcat, txtcategory). Key
' and tempo steps read that text as a number, move it, clamp it and map it onto a -5 to 5 label
' shown on FKey or FTempo. The value is then passed on to PlayerSingle. Volume lives in lblNoSound
' and the shared SVol field, with lnVolPos remembering the level while muted. Category stepping
' only acts after kategory has set txtcat to "2".
Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form

#Region "key++"

    ''' <summary>
    ''' Lowers the key by 0.1 on a 0.5 to 1.5 scale where 1 is normal. The text is converted to a
    ''' number implicitly, so "1" becomes 0.9, which the ladder below labels "-1". Any conversion
    ''' failure is swallowed and leaves the key as it was.
    ''' </summary>
    Public Sub key_down()
        Try
            FKey.Show()
            FKey.BringToFront()
            Me.TopMost = False
            Dim pitch As String
            pitch = FLoading.txtkey.Text
            pitch = Val(pitch - 0.1)

            FLoading.txtkey.Text = pitch

            ' Out-of-range values are clamped back into the text before labelling, so the stored
            ' key stays within 0.5 to 1.5. A value that matches no rung leaves the previous FKey
            ' label in place.
            If FLoading.txtkey.Text <= 0.5 Then
                FLoading.txtkey.Text = 0.5
                FKey.txt_key.Text = "-5"
            ElseIf FLoading.txtkey.Text = 0.6 Then
                FKey.txt_key.Text = "-4"
            ElseIf FLoading.txtkey.Text = 0.7 Then
                FKey.txt_key.Text = "-3"
            ElseIf FLoading.txtkey.Text = 0.8 Then
                FKey.txt_key.Text = "-2"
            ElseIf FLoading.txtkey.Text = 0.9 Then
                FKey.txt_key.Text = "-1"
            ElseIf FLoading.txtkey.Text = 1 Then
                FKey.txt_key.Text = "0"
            ElseIf FLoading.txtkey.Text = 1.1 Then
                FKey.txt_key.Text = "1"
            ElseIf FLoading.txtkey.Text = 1.2 Then
                FKey.txt_key.Text = "2"
            ElseIf FLoading.txtkey.Text = 1.3 Then
                FKey.txt_key.Text = "3"
            ElseIf FLoading.txtkey.Text = 1.4 Then
                FKey.txt_key.Text = "4"

            ElseIf FLoading.txtkey.Text >= 1.5 Then
                FLoading.txtkey.Text = 1.5
                FKey.txt_key.Text = "5"
            End If
            ' The kept key reaches the player through txtPitchDisplay, which each new song resets.
            PlayerSingle.txtPitchDisplay.Text = FLoading.txtkey.Text

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of key_down, stepping up by 0.1. From 1.5, another press gives 1.6, which the last
    ''' branch writes back as 1.5 and labels "5".
    ''' </summary>
    Public Sub key_up()
        Try
            FKey.Show()
            FKey.BringToFront()
            Me.TopMost = False
            Dim pitch As String
            pitch = FLoading.txtkey.Text
            pitch = Val(pitch + 0.1)

            FLoading.txtkey.Text = pitch

            If FLoading.txtkey.Text <= 0.5 Then
                FLoading.txtkey.Text = 0.5
                FKey.txt_key.Text = "-5"
            ElseIf FLoading.txtkey.Text = 0.6 Then
                FKey.txt_key.Text = "-4"
            ElseIf FLoading.txtkey.Text = 0.7 Then
                FKey.txt_key.Text = "-3"
            ElseIf FLoading.txtkey.Text = 0.8 Then
                FKey.txt_key.Text = "-2"
            ElseIf FLoading.txtkey.Text = 0.9 Then
                FKey.txt_key.Text = "-1"
            ElseIf FLoading.txtkey.Text = 1 Then
                FKey.txt_key.Text = "0"
            ElseIf FLoading.txtkey.Text = 1.1 Then
                FKey.txt_key.Text = "1"
            ElseIf FLoading.txtkey.Text = 1.2 Then
                FKey.txt_key.Text = "2"
            ElseIf FLoading.txtkey.Text = 1.3 Then
                FKey.txt_key.Text = "3"
            ElseIf FLoading.txtkey.Text = 1.4 Then
                FKey.txt_key.Text = "4"

            ElseIf FLoading.txtkey.Text >= 1.5 Then
                FLoading.txtkey.Text = 1.5
                FKey.txt_key.Text = "5"
            End If
            PlayerSingle.txtPitchDisplay.Text = FLoading.txtkey.Text

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resets the key to 1 and, unlike key_up and key_down, writes it directly to API.Pitch. FKey
    ''' is shown, but its label is not reset here.
    ''' </summary>
    Private Sub key_normal()
        Try
            FLoading.txtkey.Text = "1"
            Dim pitch As String
            pitch = 1
            FLoading.txtkey.Text = Val(pitch)
            PlayerSingle.acc.API.Pitch = Val(FLoading.txtkey.Text)
            FKey.Show()
            FKey.BringToFront()
            Me.TopMost = False
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "tempo++"

    ''' <summary>
    ''' This has no Try block, so non-numeric txttempo text makes tempo + 0.2 throw to the caller.
    ''' </summary>
    Private Sub tempo_up()
        FTempo.Show()
        FTempo.BringToFront()
        Me.TopMost = False

        Dim tempo As String
        tempo = FLoading.txttempo.Text

        ' Steps are 0.2 at or above 1 and 0.05 below it, so from "1" one press gives 1.2, which is
        ' labelled "1".
        If Val(FLoading.txttempo.Text) >= 1 Then
            tempo = Val(tempo + 0.2)
        ElseIf Val(FLoading.txttempo.Text) < 1 Then
            tempo = Val(tempo + 0.05)
        End If
        PlayerSingle.acc.API.Tempo = tempo
        ' The stored text is taken from what API.Tempo reports back after the assignment, not from
        ' the sum itself.
        tempo = PlayerSingle.acc.API.Tempo
        FLoading.txttempo.Text = tempo
        If Val(FLoading.txttempo.Text) <= 0.75 Then
            FLoading.txttempo.Text = 0.75
            FTempo.txt_tempo.Text = "-5"
        ElseIf FLoading.txttempo.Text = "0.8" Then
            FTempo.txt_tempo.Text = "-4"

        ElseIf FLoading.txttempo.Text = "0.85" Then
            FTempo.txt_tempo.Text = "-3"

        ElseIf FLoading.txttempo.Text = "0.9" Then
            FTempo.txt_tempo.Text = "-2"

        ElseIf FLoading.txttempo.Text = "0.95" Then
            FTempo.txt_tempo.Text = "-1"

        ElseIf FLoading.txttempo.Text = "1" Then
            FTempo.txt_tempo.Text = "0"

        ElseIf FLoading.txttempo.Text = "1.2" Then
            FTempo.txt_tempo.Text = "1"

        ElseIf FLoading.txttempo.Text = "1.4" Then
            FTempo.txt_tempo.Text = "2"

        ElseIf FLoading.txttempo.Text = "1.6" Then
            FTempo.txt_tempo.Text = "3"

        ElseIf FLoading.txttempo.Text = "1.8" Then
            FTempo.txt_tempo.Text = "4"

        ElseIf Val(FLoading.txttempo.Text) >= 2 Then
            FLoading.txttempo.Text = 2
            FTempo.txt_tempo.Text = "5"
        End If
        ' Sends the clamped value again, so the engine ends at 0.75 or 2 when a step went past
        ' either bound.
        PlayerSingle.acc.API.Tempo = FLoading.txttempo.Text

    End Sub
    Private Sub tempo_down()
        Try
            FTempo.Show()
            FTempo.BringToFront()
            Me.TopMost = False
            Dim tempo As String
            tempo = FLoading.txttempo.Text
            ' The threshold is strictly above 1 here but inclusive in tempo_up, so the two
            ' directions mirror each other around 1: down from 1 subtracts 0.05 to give 0.95, and
            ' up from 0.95 adds 0.05 to give 1.
            If Val(FLoading.txttempo.Text) > 1 Then
                tempo = Val(tempo - 0.2)
            ElseIf Val(FLoading.txttempo.Text) <= 1 Then
                tempo = Val(tempo - 0.05)
            End If
            PlayerSingle.acc.API.Tempo = tempo
            tempo = PlayerSingle.acc.API.Tempo
            FLoading.txttempo.Text = tempo
            If Val(FLoading.txttempo.Text) <= 0.75 Then
                FLoading.txttempo.Text = 0.75
                FTempo.txt_tempo.Text = "-5"
            ElseIf FLoading.txttempo.Text = "0.8" Then
                FTempo.txt_tempo.Text = "-4"

            ElseIf FLoading.txttempo.Text = "0.85" Then
                FTempo.txt_tempo.Text = "-3"

            ElseIf FLoading.txttempo.Text = "0.9" Then
                FTempo.txt_tempo.Text = "-2"

            ElseIf FLoading.txttempo.Text = "0.95" Then
                FTempo.txt_tempo.Text = "-1"

            ElseIf FLoading.txttempo.Text = "1" Then
                FTempo.txt_tempo.Text = "0"

            ElseIf FLoading.txttempo.Text = "1.2" Then
                FTempo.txt_tempo.Text = "1"

            ElseIf FLoading.txttempo.Text = "1.4" Then
                FTempo.txt_tempo.Text = "2"

            ElseIf FLoading.txttempo.Text = "1.6" Then
                FTempo.txt_tempo.Text = "3"

            ElseIf FLoading.txttempo.Text = "1.8" Then
                FTempo.txt_tempo.Text = "4"

            ElseIf Val(FLoading.txttempo.Text) >= 2 Then
                FLoading.txttempo.Text = 2
                FTempo.txt_tempo.Text = "5"
            End If
            PlayerSingle.acc.API.Tempo = FLoading.txttempo.Text
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resets tempo to 1 in both the stored text and the engine, with no Try block and no FTempo
    ''' label update.
    ''' </summary>
    Private Sub tempo_normal()

        FLoading.txttempo.Text = "1"
        PlayerSingle.acc.API.Tempo = 1

    End Sub
#End Region

#Region "vol++"

    ''' <summary>
    ''' Lowers volume by 5, clamped to 0–100. A label that is not an integer makes CType throw,
    ''' which is caught, so nothing changes.
    ''' </summary>
    Public Sub vol_down()
        Try
            Dim currentVol As Integer = CType(Me.lblNoSound.Text, Integer)
            SVol = currentVol - 5
            If SVol < 0 Then SVol = 0
            If SVol > 100 Then SVol = 100
            Me.lblNoSound.Text = SVol.ToString
            ' SVol and the label are both set before SetVol is called.
            SetVol()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Raises volume by 5 under the same clamp, so 98 becomes 103 and is stored as 100.
    ''' </summary>
    Public Sub vol_up()
        Try
            Dim currentVol As Integer = CType(Me.lblNoSound.Text, Integer)
            SVol = currentVol + 5
            If SVol < 0 Then SVol = 0
            If SVol > 100 Then SVol = 100
            Me.lblNoSound.Text = SVol.ToString
            SetVol()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In category mode this also moves the category up by one, capped at 8 as in kanan, before
    ''' toggling mute.
    ''' </summary>
    Public Sub vol_mute()
        Try
            If FLoading.txtcat.Text = "2" Then
                FLoading.txtcategory.Text += 1
                If FLoading.txtcategory.Text >= 8 Then
                    FLoading.txtcategory.Text = "8"
                End If
            End If
            ' An lnVolPos of 0 means not muted: the first call saves the label's level and sets 0,
            ' and the next restores it and clears lnVolPos. Muting at level 0 saves 0, so the
            ' following call takes the mute branch again.
            If lnVolPos = 0 Then
                lnVolPos = Me.lblNoSound.Text
                SVol = 0
                Me.lblNoSound.Text = SVol
                SetVol()
            Else
                SVol = lnVolPos
                Me.lblNoSound.Text = SVol
                SetVol()
                lnVolPos = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "kategory"

#Region "vol+,-"

    ''' <summary>
    ''' Moves the category down by one, floored at 1, and only while txtcat is "2". The floor test
    ''' compares strings, which orders the single-digit values 1 to 8 the same way as numbers.
    ''' </summary>
    Private Sub kiri()
        Try
            If FLoading.txtcat.Text = "2" Then
                FLoading.txtcategory.Text = FLoading.txtcategory.Text - 1
                If FLoading.txtcategory.Text <= "1" Then
                    FLoading.txtcategory.Text = "1"
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the category up while txtcat is "2". The += on the text adds numerically, so "3"
    ''' becomes 4, and the result is capped at 8.
    ''' </summary>
    Private Sub kanan()
        Try
            If FLoading.txtcat.Text = "2" Then
                FLoading.txtcategory.Text += 1
                If FLoading.txtcategory.Text >= 8 Then
                    FLoading.txtcategory.Text = "8"
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Focuses the search box only in mode "1". With no Try block, any exception reaches the
    ''' caller.
    ''' </summary>
    Private Sub backspace()
        If FLoading.txtcat.Text = "1" Then
            Me.txtSearchSong.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Opens FCategori on top and disables this form. Setting txtcat to "2" is what lets kiri,
    ''' kanan and vol_mute step the category.
    ''' </summary>
    Private Sub kategory()
        Try
            FCategori.Show()
            FCategori.TopMost = True
            FCategori.BringToFront()
            Me.Enabled = False
            FLoading.txtcat.Text = "2"
            FCategori.dgvcategori.Focus()
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
