' Switches the player form between its song, movie and playlist panels and starts the matching
' database query for each list mode. Each list method follows the same path: it shows one panel
' and hides the others, and it records the mode name in txtPnlSongPlay and
' BackgroundPlayer.txtBgName. It then sets the background search panel and the header images, and
' turns txtBy, txtCategory and txtSearchSong into the shared fields lcTextBy1, lcTextBy2,
' lcCatName, lcTextSearch and SearchSong before calling a DBQuery method. artiss and titlee only
' change txtBy, so their choice of search column takes effect on the next list call. callwaiter
' inserts a row into t_call_waiter through MySQL, and blackbox flips a 0/1 flag on FLoading before
' calling its blackbox method.
Imports System.Net
Imports System.Drawing.Imaging
Imports System.Net.Mail
Imports MySql.Data.MySqlClient.MySqlConnection
Imports System.Media
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports System.Management

Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the song list and loads it through DBQueryLoad, with the same steps as songlist except
    ''' that its songlist branch below also focuses the search box. Any exception, such as an image
    ''' file that cannot be loaded, is swallowed and ends the method before the query runs.
    ''' </summary>
    Public Sub karaoke()
        Try
            pnlSongList.Visible = True
            pnlPlayList.Visible = False
            pnlMovieList.Visible = False

            txtPnlSongPlay.Text = "songlist"
            BackgroundPlayer.txtBgName.Text = "songlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False

            ' txtBgName was set to "songlist" just above, so only the first branch of this chain
            ' runs here: the background search panel is hidden and the search box gets focus.
            If BackgroundPlayer.txtBgName.Text = "songlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()

            ElseIf BackgroundPlayer.txtBgName.Text = "playlist" Then

                pnlBgSearch.Visible = True
                pnlBgSearch.BringToFront()

            ElseIf BackgroundPlayer.txtBgName.Text = "movielist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()

            ElseIf BackgroundPlayer.txtBgName.Text = "hitlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()

            ElseIf BackgroundPlayer.txtBgName.Text = "popular" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()

            ElseIf BackgroundPlayer.txtBgName.Text = "newlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()

            End If
            ' Image.FromFile throws if the path in BgPbArtist or BgPbTiitle cannot be loaded, and
            ' the empty Catch then skips the category, search and query steps.
            pbArtist.Image = Image.FromFile(BgPbArtist)
            pbTitle.Image = Image.FromFile(BgPbTiitle)
            ' Only "title" shows the title header; any other txtBy value, including "singer" or an
            ' empty box, shows the artist header.
            If txtBy.Text = "title" Then
                pbTitle.Visible = True
                pbArtist.Visible = False
            Else
                pbTitle.Visible = False
                pbArtist.Visible = True
            End If


            ' An empty category, or one that compares at or above "8", resets to category 1 and
            ' writes 1 back to FLoading.txtcategory. The comparison is between strings, so "8" and
            ' "9" reset, while "10" compares below "8" because its first character "1" is lower,
            ' and passes through unchanged.
            If txtCategory.Text = "" Or txtCategory.Text >= "8" Then
                lcCatName = 1
                FLoading.txtcategory.Text = 1
            Else
                lcCatName = txtCategory.Text
            End If

            ' SearchSong is a shared flag, False for an empty search box and True otherwise, and
            ' it is set before the query call.
            If txtSearchSong.Text = "" Then
                SearchSong = False
            Else
                SearchSong = True
            End If

            ' txtBy picks the pair of column names passed to the query. If it is neither "title"
            ' nor "singer", lcTextBy1 and lcTextBy2 keep whatever the previous call left in them.
            If txtBy.Text = "title" Then
                lcTextBy1 = "title1"
                lcTextBy2 = "title2"
            ElseIf txtBy.Text = "singer" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If
            lcTextSearch = txtSearchSong.Text

            ' All four arguments come from the shared fields assigned just above, so those
            ' assignments must stay ahead of this call.
            DBQueryLoad(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Shows the movie panel, hides both header images and the microphone picture, and queries with
    ''' DBQueryMovie, which takes only the search text and the category and no search column.
    ''' </summary>
    Private Sub movie()
        Try
            pnlSongList.Visible = False
            pnlPlayList.Visible = False
            pnlMovieList.Visible = True
            txtPnlSongPlay.Text = "movielist"
            BackgroundPlayer.txtBgName.Text = "movielist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False
            pb_mic.Visible = False
            pbTitle.Visible = False
            pbArtist.Visible = False


            ' txtBgName is now "movielist", so only the movielist branch runs: the background
            ' search panel is hidden and the search box is focused.
            If BackgroundPlayer.txtBgName.Text = "songlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "playlist" Then

                pnlBgSearch.Visible = True
                pnlBgSearch.BringToFront()
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "movielist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "hitlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "popular" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "newlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            End If
            lcTextSearch = txtSearchSong.Text
            ' There is no upper-bound check on the category here, and FLoading.txtcategory is not
            ' touched; only an empty box becomes 1.
            If txtCategory.Text = "" Then
                lcCatName = 1
            Else
                lcCatName = txtCategory.Text
            End If

            DBQueryMovie(lcTextSearch, lcCatName)
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Follows the same sequence as karaoke and loads through DBQueryLoad. Here the songlist branch
    ''' of the chain hides the background search panel but does not move focus to the search box.
    ''' </summary>
    Public Sub songlist()
        Try
            pnlSongList.Visible = True
            pnlPlayList.Visible = False
            pnlMovieList.Visible = False

            txtPnlSongPlay.Text = "songlist"
            BackgroundPlayer.txtBgName.Text = "songlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False

            If BackgroundPlayer.txtBgName.Text = "songlist" Then

                pnlBgSearch.Visible = False

            ElseIf BackgroundPlayer.txtBgName.Text = "playlist" Then
                pnlBgSearch.Visible = True
                pnlBgSearch.BringToFront()
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "movielist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "hitlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "popular" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "newlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            End If
            pbArtist.Image = Image.FromFile(BgPbArtist)
            pbTitle.Image = Image.FromFile(BgPbTiitle)
            If txtBy.Text = "title" Then
                pbTitle.Visible = True
                pbArtist.Visible = False
            Else
                pbTitle.Visible = False
                pbArtist.Visible = True
            End If


            ' Same category rule as karaoke: an empty value, or one at or above "8" by string
            ' comparison, becomes 1 and is written back to FLoading.
            If txtCategory.Text = "" Or txtCategory.Text >= "8" Then
                lcCatName = 1
                FLoading.txtcategory.Text = 1
            Else
                lcCatName = txtCategory.Text
            End If

            If txtSearchSong.Text = "" Then
                SearchSong = False
            Else
                SearchSong = True
            End If

            If txtBy.Text = "title" Then
                lcTextBy1 = "title1"
                lcTextBy2 = "title2"
            ElseIf txtBy.Text = "singer" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If
            lcTextSearch = txtSearchSong.Text

            DBQueryLoad(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Reuses the song list panel but stores the mode name "hitlist" and queries through
    ''' DBQueryHits, passing the same column, category and search arguments.
    ''' </summary>
    Private Sub hits()
        Try
            pnlSongList.Visible = True
            pnlPlayList.Visible = False
            pnlMovieList.Visible = False

            txtPnlSongPlay.Text = "hitlist"
            BackgroundPlayer.txtBgName.Text = "hitlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False


            If BackgroundPlayer.txtBgName.Text = "songlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "playlist" Then

                pnlBgSearch.Visible = True
                pnlBgSearch.BringToFront()
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "movielist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "hitlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "popular" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "newlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            End If
            pbArtist.Image = Image.FromFile(BgPbArtist)
            pbTitle.Image = Image.FromFile(BgPbTiitle)
            If txtBy.Text = "title" Then
                pbTitle.Visible = True
                pbArtist.Visible = False
            Else
                pbTitle.Visible = False
                pbArtist.Visible = True
            End If
            ' Only an empty category is replaced by 1 here; any other text, including values at or
            ' above "8", goes to the query as typed.
            If txtCategory.Text = "" Then
                lcCatName = 1
            Else
                lcCatName = txtCategory.Text
            End If

            If txtSearchSong.Text = "" Then
                SearchSong = False
            Else
                SearchSong = True
            End If

            If txtBy.Text = "title" Then
                lcTextBy1 = "title1"
                lcTextBy2 = "title2"
            ElseIf txtBy.Text = "singer" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If
            lcTextSearch = txtSearchSong.Text

            DBQueryHits(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Reuses the song list panel with the mode name "popularlist" and queries through
    ''' DBQueryPopular. The "popularlist" branch of the chain below is the one that matches, and
    ''' lblMicVol keeps its current visibility.
    ''' </summary>
    Private Sub popular()
        Try
            pnlSongList.Visible = True
            pnlPlayList.Visible = False
            pnlMovieList.Visible = False

            txtPnlSongPlay.Text = "popularlist"
            BackgroundPlayer.txtBgName.Text = "popularlist"
            lblNoPitch.Visible = False


            If BackgroundPlayer.txtBgName.Text = "songlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "playlist" Then

                pnlBgSearch.Visible = True
                pnlBgSearch.BringToFront()
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "movielist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "hitlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "popularlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "newlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            End If
            pbArtist.Image = Image.FromFile(BgPbArtist)
            pbTitle.Image = Image.FromFile(BgPbTiitle)
            If txtBy.Text = "title" Then
                pbTitle.Visible = True
                pbArtist.Visible = False
            Else
                pbTitle.Visible = False
                pbArtist.Visible = True
            End If
            ' Same category rule as karaoke and songlist, including the write-back of 1 to
            ' FLoading.txtcategory.
            If txtCategory.Text = "" Or txtCategory.Text >= "8" Then
                lcCatName = 1
                FLoading.txtcategory.Text = 1
            Else
                lcCatName = txtCategory.Text
            End If

            If txtSearchSong.Text = "" Then
                SearchSong = False
            Else
                SearchSong = True
            End If

            If txtBy.Text = "title" Then
                lcTextBy1 = "title1"
                lcTextBy2 = "title2"
            ElseIf txtBy.Text = "singer" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If
            lcTextSearch = txtSearchSong.Text

            DBQueryPopular(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Reuses the song list panel with the mode name "newlist" and queries through DBQueryNew. As
    ''' in hits, only an empty category is given a default.
    ''' </summary>
    Private Sub newlist()
        Try
            pnlSongList.Visible = True
            pnlPlayList.Visible = False
            pnlMovieList.Visible = False

            txtPnlSongPlay.Text = "newlist"
            BackgroundPlayer.txtBgName.Text = "newlist"
            lblNoPitch.Visible = False


            If BackgroundPlayer.txtBgName.Text = "songlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "playlist" Then

                pnlBgSearch.Visible = True
                pnlBgSearch.BringToFront()
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "movielist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "hitlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "newlist" Then
                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            End If
            pbArtist.Image = Image.FromFile(BgPbArtist)
            pbTitle.Image = Image.FromFile(BgPbTiitle)
            If txtBy.Text = "title" Then
                pbTitle.Visible = True
                pbArtist.Visible = False
            Else
                pbTitle.Visible = False
                pbArtist.Visible = True
            End If
            If txtCategory.Text = "" Then
                lcCatName = 1
            Else
                lcCatName = txtCategory.Text
            End If

            If txtSearchSong.Text = "" Then
                SearchSong = False
            Else
                SearchSong = True
            End If

            If txtBy.Text = "title" Then
                lcTextBy1 = "title1"
                lcTextBy2 = "title2"
            ElseIf txtBy.Text = "singer" Then
                lcTextBy1 = "singer1"
                lcTextBy2 = "singer2"
            End If
            lcTextSearch = txtSearchSong.Text

            DBQueryNew(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Shows the playlist panel, asks FLoading to refresh the playlist and brings the background
    ''' search panel to the front. It runs no DBQuery call and does not read the category, search or
    ''' txtBy boxes.
    ''' </summary>
    Public Sub playlist()
        Try
            pnlSongList.Visible = False
            pnlPlayList.Visible = True
            pnlMovieList.Visible = False

            txtPnlSongPlay.Text = "playlist"
            ' The refresh runs before txtBgName becomes "playlist", so BackgroundPlayer still
            ' holds the previous mode name while it runs.
            FLoading.refresh_playlist()
            BackgroundPlayer.txtBgName.Text = "playlist"
            lblNoPitch.Visible = False
            lblMicVol.Visible = False
            pbTitle.Visible = False
            pbArtist.Visible = False

            If BackgroundPlayer.txtBgName.Text = "songlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "playlist" Then
                pnlBgSearch.Visible = True
                pnlBgSearch.BringToFront()
            ElseIf BackgroundPlayer.txtBgName.Text = "movielist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "hitlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            ElseIf BackgroundPlayer.txtBgName.Text = "newlist" Then

                pnlBgSearch.Visible = False
                txtSearchSong.Focus()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Switches the search column to singer, which the next karaoke, songlist, hits, popular or
    ''' newlist call maps to singer1 and singer2. SelectAll lets the next keystroke replace the old
    ''' search text.
    ''' </summary>
    Private Sub artiss()
        Try
            txtBy.Text = "singer"
            txtSearchSong.Focus()
            txtSearchSong.SelectAll()
            pbTitle.Visible = False
            pbArtist.Visible = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Switches the search column to title, which the next list call maps to title1 and title2, and
    ''' selects the search text so new typing replaces it.
    ''' </summary>
    Private Sub titlee()
        Try
            txtBy.Text = "title"
            txtSearchSong.Focus()
            txtSearchSong.SelectAll()
            pbTitle.Visible = True
            pbArtist.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Records a waiter call by inserting the machine name as room_name, with status 0, into
    ''' t_call_waiter on the connection given by cnStringbilling.
    ''' </summary>
    Sub callwaiter()
        Dim compname As String = Environment.MachineName
        ' This runs outside the Try, so hostEntry must already be assigned and hold at least one address.
        ' Otherwise the exception reaches the caller.
        ipaddress = hostEntry.AddressList.GetValue(0).ToString
        Dim roomname As String = ipaddress
        Dim macadd As String = getMacAddress()
        ' Created before the Try so the Finally block can reach it.
        Dim sqlConnection1 As System.Data.Common.DbConnection = New MySql.Data.MySqlClient.MySqlConnection(cnStringbilling)
        Try


            Dim nm As String = compname
            Dim nos As Integer
            nos = 0 'qty


            ' A newly created connection starts closed, so this opens it on every call.
            If sqlConnection1.State = ConnectionState.Closed Then
                sqlConnection1.Open()
            End If
            Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
            Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter()

            Dim cmdText As String
            cmd.Connection = sqlConnection1
            da.SelectCommand = cmd

            ' Only room_name is passed as a parameter; the status is the integer nos joined into
            ' the text, so the statement ends in values (@room_name,0).
            cmdText = "INSERT INTO t_call_waiter (room_name,status) values (@room_name," & nos & ")"

            cmd.CommandText = cmdText
            ' nm holds Environment.MachineName, not the IP address read above.
            cmd.Parameters.AddWithValue("@room_name", nm)
            ' Only MySqlException is caught and ignored; any other exception reaches the caller
            ' after the Finally block has run.
            cmd.ExecuteNonQuery()
        Catch myerror As MySql.Data.MySqlClient.MySqlException

        Finally
            ' The connection is closed and disposed whether or not the insert succeeded, if it is
            ' still open.
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
                sqlConnection1.Dispose()
                sqlConnection1 = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Toggles FLoading.txtBlackbox between "1" and "0" and then calls FLoading.blackbox(). Any
    ''' other text is left unchanged, but the call still happens.
    ''' </summary>
    Private Sub blackbox()
        Try
            If FLoading.txtBlackbox.Text = "1" Then
                FLoading.txtBlackbox.Text = "0"
            ElseIf FLoading.txtBlackbox.Text = "0" Then
                FLoading.txtBlackbox.Text = "1"
            End If
            FLoading.blackbox()
        Catch ex As Exception
        End Try

    End Sub
End Class
