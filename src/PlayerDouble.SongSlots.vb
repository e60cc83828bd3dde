' Plays the selected song in a preview window, maps a numeric display mode to list names, and
' copies the song grid into nine artist/title text slot pairs on the Flash control. The preview
' reads the row that the SelectionChanged handler keeps as the only selection. It plays that file
' from a network share named in the loading form's address box. The slot fill is driven by row
' count: tryslidersonglist picks the sliderN routine whose number equals the grid's rows, and each
' one copies that many rows and blanks the rest. tryslidermovielist applies the same dispatch to
' the movie grid. btn turns the mode held in lbl_tampilan into text box values and a value for the
' Flash movie.
Imports System.IO.Ports
Imports AxWMPLib
Imports WMPLib
Imports MySql.Data.MySqlClient

Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens FPreview over this form and starts playing the selected song. Values are read by
    ''' position in SelectedCells, which assumes one selected row whose cells come back in column
    ''' order. Position 0 is the artist, 1 the title, 2 the path, 3 and 4 go to volume and
    ''' formatsong, and 7 to popularity. With no selected cell, SelectedCells(0) throws, and by then
    ''' this form has already been disabled.
    ''' </summary>
    Private Sub preview()
        Dim spare1 As String
        Dim songPath As String = ""
        Dim popularity, formatsong As String
        Dim volume As String = ""
        Dim artist As String = ""
        Dim spare2 As String
        Dim title As String = ""
        spare2 = ""
        spare1 = ""
        ' Disabling this form and clearing its TopMost lets FPreview, made topmost below, stay in
        ' front and take the input. The form is still disabled when this routine returns.
        Me.Enabled = False
        Me.TopMost = False

        ' Show, BringToFront and TopMost are applied in that order so the preview comes up above
        ' the now-disabled form.
        FPreview.Show()
        FPreview.BringToFront()
        FPreview.TopMost = True

        ' Trim strips padding from the stored cell text before it reaches the label and the file
        ' path.
        artist = dgvSongList.SelectedCells(0).Value.ToString.Trim
        title = dgvSongList.SelectedCells(1).Value.ToString.Trim
        songPath = dgvSongList.SelectedCells(2).Value.ToString.Trim
        volume = dgvSongList.SelectedCells(3).Value.ToString.Trim
        formatsong = dgvSongList.SelectedCells(4).Value.ToString.Trim
        popularity = dgvSongList.SelectedCells(7).Value.ToString.Trim
        FPreview.lbl_artist_title.Text = artist & " - " & title
        ' The player URL is a UNC path built by plain concatenation, and songPath is appended
        ' straight after "\lagu" with no separator added, so it must begin with a backslash.
        ' Example: an address box holding "srv" and a path of "\pop\a.mp3" give
        ' "\\srv\lagu\pop\a.mp3".
        FPreview.AxWindowsMediaPlayer1.URL = "\\" & FLoading.txtAddress1.Text & "\lagu" & songPath
        ' The label is built from the same pieces, so it shows exactly the path handed to the
        ' player.
        FPreview.lbl_path.Text = "\\" & FLoading.txtAddress1.Text & "\lagu" & songPath
        FPreview.AxWindowsMediaPlayer1.Ctlcontrols.play()
    End Sub

    ''' <summary>
    ''' Maps the display mode in lbl_tampilan to list names and a Flash value: 1 gives songlist and
    ''' 1, 2 gives newlist and 3, 3 gives popularlist and 4. Any other number leaves both text boxes
    ''' and the Flash variable unchanged. Comparing Text with an integer relies on late numeric
    ''' conversion, so non-numeric text, including an empty label, throws InvalidCastException
    ''' rather than matching no branch.
    ''' </summary>
    Private Sub btn()
        If lbl_tampilan.Text = 2 Then
            txtPnlSongPlay.Text = "newlist"
            txtBgName.Text = "newlist"
            ' The value sent to the Flash movie is not the mode number (mode 2 sends 3), so a new
            ' mode needs its own entry on both scales.
            AxShockwaveFlash1.SetVariable("songandplay_txt.text", 3)
        ElseIf lbl_tampilan.Text = 3 Then
            txtPnlSongPlay.Text = "popularlist"
            txtBgName.Text = "popularlist"
            AxShockwaveFlash1.SetVariable("songandplay_txt.text", 4)
        ElseIf lbl_tampilan.Text = 1 Then
            txtPnlSongPlay.Text = "songlist"
            txtBgName.Text = "songlist"
            AxShockwaveFlash1.SetVariable("songandplay_txt.text", 1)
        End If
    End Sub

    ''' <summary>
    ''' The lists select a row with Rows(n).Selected and read it back through SelectedCells. With
    ''' MultiSelect off that row replaces the one selected before, but Mono keeps both, so the row
    ''' selected last (SelectedRows(0)) is made the only one.
    ''' </summary>
    Private Sub dgvSongList_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvSongList.SelectionChanged, dgvMovieList.SelectionChanged
        ' sender is typed Object and used late-bound, so this one line serves both grids. If
        ' setting CurrentCell raises this event again, the selection is by then down to one row,
        ' and the Count guard ends the repeat.
        If sender.SelectedRows.Count > 1 Then sender.CurrentCell = sender.SelectedRows(0).Cells(0)
    End Sub

    ''' <summary>
    ''' Fills the Flash control's nine slot pairs from the song grid by calling the sliderN routine
    ''' whose N equals the row count. Example: 4 rows call slider4, which fills slots 1 to 4 from
    ''' rows 0 to 3 and blanks slots 5 to 9. With 10 or more rows no branch matches, and the slots
    ''' keep whatever they showed before.
    ''' </summary>
    Private Sub tryslidersonglist()
        If dgvSongList.Rows.Count = 0 Then
            slider0()
        ElseIf dgvSongList.Rows.Count = 1 Then
            slider1()
        ElseIf dgvSongList.Rows.Count = 2 Then
            slider2()
        ElseIf dgvSongList.Rows.Count = 3 Then
            slider3()
        ElseIf dgvSongList.Rows.Count = 4 Then
            slider4()
        ElseIf dgvSongList.Rows.Count = 5 Then
            slider5()
        ElseIf dgvSongList.Rows.Count = 6 Then
            slider6()
        ElseIf dgvSongList.Rows.Count = 7 Then
            slider7()
        ElseIf dgvSongList.Rows.Count = 8 Then
            slider8()
        ElseIf dgvSongList.Rows.Count = 9 Then
            slider9()
        End If

    End Sub
    ''' <summary>
    ''' Copies rows 0 to 8 into all nine slots without blanking any, so the grid must have at least
    ''' nine rows. With fewer, Item throws ArgumentOutOfRangeException for the first missing row.
    ''' tryslidersonglist never selects this routine.
    ''' </summary>
    Sub slider()
        ' Item takes the column index first and the row index second. Column 0 goes to an atxt
        ' slot, column 1 to a ttxt slot, and slot N reads row N-1. The raw cell Value is passed
        ' without the Trim that preview applies.
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvSongList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvSongList.Item(1, 1).Value)
        AxShockwaveFlash1.SetVariable("atxt3.text", dgvSongList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvSongList.Item(1, 2).Value)
        AxShockwaveFlash1.SetVariable("atxt4.text", dgvSongList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvSongList.Item(1, 3).Value)
        AxShockwaveFlash1.SetVariable("atxt5.text", dgvSongList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvSongList.Item(1, 4).Value)
        AxShockwaveFlash1.SetVariable("atxt6.text", dgvSongList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvSongList.Item(1, 5).Value)
        AxShockwaveFlash1.SetVariable("atxt7.text", dgvSongList.Item(0, 6).Value)
        AxShockwaveFlash1.SetVariable("ttxt7.text", dgvSongList.Item(1, 6).Value)
        AxShockwaveFlash1.SetVariable("atxt8.text", dgvSongList.Item(0, 7).Value)
        AxShockwaveFlash1.SetVariable("ttxt8.text", dgvSongList.Item(1, 7).Value)
        AxShockwaveFlash1.SetVariable("atxt9.text", dgvSongList.Item(0, 8).Value)
        AxShockwaveFlash1.SetVariable("ttxt9.text", dgvSongList.Item(1, 8).Value)
    End Sub

    ''' <summary>
    ''' Blanks every slot pair, so an empty song grid leaves no names from an earlier list on the
    ''' Flash control.
    ''' </summary>
    Sub slider0()
        AxShockwaveFlash1.SetVariable("atxt1.text", "")
        AxShockwaveFlash1.SetVariable("ttxt1.text", "")
        AxShockwaveFlash1.SetVariable("atxt2.text", "")
        AxShockwaveFlash1.SetVariable("ttxt2.text", "")
        AxShockwaveFlash1.SetVariable("atxt3.text", "")
        AxShockwaveFlash1.SetVariable("ttxt3.text", "")
        AxShockwaveFlash1.SetVariable("atxt4.text", "")
        AxShockwaveFlash1.SetVariable("ttxt4.text", "")
        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")
        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")
        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")
        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub
    ''' <summary>
    ''' Each sliderN fills slots 1 to N from columns 0 and 1 of rows 0 to N-1 and sets slots N+1 to
    ''' 9 to an empty string. The blanking matters because SetVariable changes only what it is
    ''' given. A list that shrinks from 5 rows to 1 would otherwise still show slots 2 to 5 from the
    ''' old list.
    ''' </summary>
    Sub slider1()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        ' Blanking starts at the first slot past the row count, here slot 2.
        AxShockwaveFlash1.SetVariable("atxt2.text", "")
        AxShockwaveFlash1.SetVariable("ttxt2.text", "")
        AxShockwaveFlash1.SetVariable("atxt3.text", "")
        AxShockwaveFlash1.SetVariable("ttxt3.text", "")
        AxShockwaveFlash1.SetVariable("atxt4.text", "")
        AxShockwaveFlash1.SetVariable("ttxt4.text", "")
        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")
        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")
        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")
        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Two rows: slots 1 and 2 are filled from rows 0 and 1, and slots 3 to 9 are cleared.
    ''' </summary>
    Sub slider2()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvSongList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvSongList.Item(1, 1).Value)
        AxShockwaveFlash1.SetVariable("atxt3.text", "")
        AxShockwaveFlash1.SetVariable("ttxt3.text", "")
        AxShockwaveFlash1.SetVariable("atxt4.text", "")
        AxShockwaveFlash1.SetVariable("ttxt4.text", "")
        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")
        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")
        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")
        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub
    ''' <summary>
    ''' Three rows: rows 0 to 2 fill slots 1 to 3, and the last six slot pairs are cleared.
    ''' </summary>
    Sub slider3()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvSongList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvSongList.Item(1, 1).Value)
        AxShockwaveFlash1.SetVariable("atxt3.text", dgvSongList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvSongList.Item(1, 2).Value)
        AxShockwaveFlash1.SetVariable("atxt4.text", "")
        AxShockwaveFlash1.SetVariable("ttxt4.text", "")
        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")
        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")
        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")
        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Four rows: slots 1 to 4 are filled, and slots 5 to 9 are cleared.
    ''' </summary>
    Sub slider4()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvSongList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvSongList.Item(1, 1).Value)
        AxShockwaveFlash1.SetVariable("atxt3.text", dgvSongList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvSongList.Item(1, 2).Value)
        AxShockwaveFlash1.SetVariable("atxt4.text", dgvSongList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvSongList.Item(1, 3).Value)
        AxShockwaveFlash1.SetVariable("atxt5.text", "")
        AxShockwaveFlash1.SetVariable("ttxt5.text", "")
        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")
        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")
        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub
    ''' <summary>
    ''' Five rows: slots 1 to 5 are filled, and slots 6 to 9 are cleared.
    ''' </summary>
    Sub slider5()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvSongList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvSongList.Item(1, 1).Value)
        AxShockwaveFlash1.SetVariable("atxt3.text", dgvSongList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvSongList.Item(1, 2).Value)
        AxShockwaveFlash1.SetVariable("atxt4.text", dgvSongList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvSongList.Item(1, 3).Value)
        AxShockwaveFlash1.SetVariable("atxt5.text", dgvSongList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvSongList.Item(1, 4).Value)
        AxShockwaveFlash1.SetVariable("atxt6.text", "")
        AxShockwaveFlash1.SetVariable("ttxt6.text", "")
        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")
        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Six rows: slots 1 to 6 are filled, and slots 7 to 9 are cleared.
    ''' </summary>
    Sub slider6()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvSongList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvSongList.Item(1, 1).Value)
        AxShockwaveFlash1.SetVariable("atxt3.text", dgvSongList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvSongList.Item(1, 2).Value)
        AxShockwaveFlash1.SetVariable("atxt4.text", dgvSongList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvSongList.Item(1, 3).Value)
        AxShockwaveFlash1.SetVariable("atxt5.text", dgvSongList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvSongList.Item(1, 4).Value)
        AxShockwaveFlash1.SetVariable("atxt6.text", dgvSongList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvSongList.Item(1, 5).Value)
        AxShockwaveFlash1.SetVariable("atxt7.text", "")
        AxShockwaveFlash1.SetVariable("ttxt7.text", "")
        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Seven rows: slots 1 to 7 are filled, and slots 8 and 9 are cleared.
    ''' </summary>
    Sub slider7()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvSongList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvSongList.Item(1, 1).Value)
        AxShockwaveFlash1.SetVariable("atxt3.text", dgvSongList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvSongList.Item(1, 2).Value)
        AxShockwaveFlash1.SetVariable("atxt4.text", dgvSongList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvSongList.Item(1, 3).Value)
        AxShockwaveFlash1.SetVariable("atxt5.text", dgvSongList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvSongList.Item(1, 4).Value)
        AxShockwaveFlash1.SetVariable("atxt6.text", dgvSongList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvSongList.Item(1, 5).Value)
        AxShockwaveFlash1.SetVariable("atxt7.text", dgvSongList.Item(0, 6).Value)
        AxShockwaveFlash1.SetVariable("ttxt7.text", dgvSongList.Item(1, 6).Value)
        AxShockwaveFlash1.SetVariable("atxt8.text", "")
        AxShockwaveFlash1.SetVariable("ttxt8.text", "")
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Eight rows: slots 1 to 8 are filled, and only slot 9 is cleared.
    ''' </summary>
    Sub slider8()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvSongList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvSongList.Item(1, 1).Value)
        AxShockwaveFlash1.SetVariable("atxt3.text", dgvSongList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvSongList.Item(1, 2).Value)
        AxShockwaveFlash1.SetVariable("atxt4.text", dgvSongList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvSongList.Item(1, 3).Value)
        AxShockwaveFlash1.SetVariable("atxt5.text", dgvSongList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvSongList.Item(1, 4).Value)
        AxShockwaveFlash1.SetVariable("atxt6.text", dgvSongList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvSongList.Item(1, 5).Value)
        AxShockwaveFlash1.SetVariable("atxt7.text", dgvSongList.Item(0, 6).Value)
        AxShockwaveFlash1.SetVariable("ttxt7.text", dgvSongList.Item(1, 6).Value)
        AxShockwaveFlash1.SetVariable("atxt8.text", dgvSongList.Item(0, 7).Value)
        AxShockwaveFlash1.SetVariable("ttxt8.text", dgvSongList.Item(1, 7).Value)
        AxShockwaveFlash1.SetVariable("atxt9.text", "")
        AxShockwaveFlash1.SetVariable("ttxt9.text", "")
    End Sub

    ''' <summary>
    ''' Nine rows fill every slot, so nothing is cleared, and the writes match slider exactly. Nine
    ''' is the largest count tryslidersonglist handles.
    ''' </summary>
    Sub slider9()
        AxShockwaveFlash1.SetVariable("atxt1.text", dgvSongList.Item(0, 0).Value)
        AxShockwaveFlash1.SetVariable("ttxt1.text", dgvSongList.Item(1, 0).Value)
        AxShockwaveFlash1.SetVariable("atxt2.text", dgvSongList.Item(0, 1).Value)
        AxShockwaveFlash1.SetVariable("ttxt2.text", dgvSongList.Item(1, 1).Value)
        AxShockwaveFlash1.SetVariable("atxt3.text", dgvSongList.Item(0, 2).Value)
        AxShockwaveFlash1.SetVariable("ttxt3.text", dgvSongList.Item(1, 2).Value)
        AxShockwaveFlash1.SetVariable("atxt4.text", dgvSongList.Item(0, 3).Value)
        AxShockwaveFlash1.SetVariable("ttxt4.text", dgvSongList.Item(1, 3).Value)
        AxShockwaveFlash1.SetVariable("atxt5.text", dgvSongList.Item(0, 4).Value)
        AxShockwaveFlash1.SetVariable("ttxt5.text", dgvSongList.Item(1, 4).Value)
        AxShockwaveFlash1.SetVariable("atxt6.text", dgvSongList.Item(0, 5).Value)
        AxShockwaveFlash1.SetVariable("ttxt6.text", dgvSongList.Item(1, 5).Value)
        AxShockwaveFlash1.SetVariable("atxt7.text", dgvSongList.Item(0, 6).Value)
        AxShockwaveFlash1.SetVariable("ttxt7.text", dgvSongList.Item(1, 6).Value)
        AxShockwaveFlash1.SetVariable("atxt8.text", dgvSongList.Item(0, 7).Value)
        AxShockwaveFlash1.SetVariable("ttxt8.text", dgvSongList.Item(1, 7).Value)
        AxShockwaveFlash1.SetVariable("atxt9.text", dgvSongList.Item(0, 8).Value)
        AxShockwaveFlash1.SetVariable("ttxt9.text", dgvSongList.Item(1, 8).Value)
    End Sub

    ''' <summary>
    ''' Uses the same dispatch as tryslidersonglist but on the movie grid's row count, calling the
    ''' Mslider routine with the matching number. With 10 or more rows none is called and the
    ''' display is left untouched.
    ''' </summary>
    Private Sub tryslidermovielist()
        If dgvMovieList.Rows.Count = 0 Then
            Mslider0()
        ElseIf dgvMovieList.Rows.Count = 1 Then
            Mslider1()
        ElseIf dgvMovieList.Rows.Count = 2 Then
            Mslider2()
        ElseIf dgvMovieList.Rows.Count = 3 Then
            Mslider3()
        ElseIf dgvMovieList.Rows.Count = 4 Then
            Mslider4()
        ElseIf dgvMovieList.Rows.Count = 5 Then
            Mslider5()
        ElseIf dgvMovieList.Rows.Count = 6 Then
            Mslider6()
        ElseIf dgvMovieList.Rows.Count = 7 Then
            Mslider7()
        ElseIf dgvMovieList.Rows.Count = 8 Then
            Mslider8()
        ElseIf dgvMovieList.Rows.Count = 9 Then
            Mslider9()
        End If
    End Sub

End Class
