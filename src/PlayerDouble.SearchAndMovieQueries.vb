' Runs paged lookups against a MySQL song table and movie table and shows the results in two
' grids. Each DBQuery sub starts a named background thread from a ThreadStart field set up
' elsewhere. That thread runs a QueryDataBase routine, which opens its own connection, fills a
' DataTable with at most nine rows starting at the offset held in lbl_page, and binds it to
' dgvSongList or dgvMovieList. The DataBindToDataGrid routines bind dtSource and set which columns
' show and how they align. The queries share class-level state: lcTextBy1 and lcTextBy2 name the
' searched columns, lcCatName picks the category filter ("1" meaning none), and lcTextSearch holds
' search text.
Imports MySql.Data.MySqlClient
Imports System.Threading

Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

#Region " DGV LIST SONG SEARCH HIT "

    ' create thread object
    ' create ThreadStart delegate for DBQuerySearchPopular sub

    Private Sub DBQuerySearchPopular(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String, ByVal lcRecNo As String, ByVal lcPageSize As String)

        ' create thread with new delegate referencing new QueryDataBase sub
        programPopularSearch = New Thread(programPopularSearchStart)
        ' As a background thread it does not keep the process alive once the form's foreground
        ' threads end, so a slow query cannot block shutdown.
        programPopularSearch.IsBackground = True
        ' The name only labels the thread in debugger and thread listings; the delegate in
        ' programPopularSearchStart decides what code runs.
        programPopularSearch.Name = "UpdateThreadSearchPopular"
        ' start thread
        programPopularSearch.Start()

    End Sub

    ''' <summary>
    ''' Binds the shared dtSource table to the song grid and shows only its first two columns, with
    ''' the first left-aligned and the second right-aligned.
    ''' </summary>
    Private Sub DataBindToDataGridPopularSearch()
        Try

            ' With auto-generation off, the grid keeps its existing column set instead of building
            ' one from the table's columns, so the index-based settings below refer to those
            ' columns.
            dgvSongList.AutoGenerateColumns = False
            dgvSongList.DataSource = dtSource


            ' Indexes run from 0 to 7, so the grid needs at least eight columns; a missing index
            ' throws, and the Catch ends the method with the later settings not applied.
            dgvSongList.Columns(0).Visible = True
            dgvSongList.Columns(1).Visible = True
            dgvSongList.Columns(2).Visible = False
            dgvSongList.Columns(3).Visible = False
            dgvSongList.Columns(4).Visible = False
            dgvSongList.Columns(5).Visible = False
            dgvSongList.Columns(6).Visible = False
            dgvSongList.Columns(7).Visible = False

            dgvSongList.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgvSongList.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            dgvSongList.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvSongList.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Worker body for the popular search: prefix-matches the typed text against two caller-chosen
    ''' columns and sorts by popularity, then singer and title.
    ''' </summary>
    Private Sub QueryDataBasePopularSearch()
        Try

            Dim lcTextSearchs As String = txtSearchSong.Text
            ' The escaped copy goes into the shared lcTextSearch field, while the query itself
            ' uses the raw text through a parameter.
            lcTextSearch = lcTextSearchs.Replace("'", "\'")

            Dim conn As MySqlConnection
            ' The connection is opened per query from the host box and the credential labels on
            ' FLoading, so it reflects their values at the moment the thread runs.
            conn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            conn.Open()


            Dim dt As New DataTable

            ' Category "1" means no category filter; any other value, including Nothing, takes the
            ' filtered branch.
            If lcCatName = "1" Then
                ' The column names are joined in as SQL text because parameters can only carry
                ' values. "limit X ,9" skips X rows and returns up to nine, so lbl_page holds a
                ' row offset: with "18" the grid shows rows 19 to 27.
                Dim da As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) ORDER BY popular DESC, singer1 ASC, title1 ASC limit " + lbl_page.Text + " ,9 ", conn)
                ' Appending "%" makes this a prefix match, so "lo" becomes "lo%" and matches
                ' values beginning with "lo". An empty box gives "%", which matches any non-null
                ' value.
                da.SelectCommand.Parameters.AddWithValue("@search", lcTextSearchs + "%")
                da.Fill(dt)

            ElseIf lcCatName <> "1" Then
                Dim da As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) AND category = @category ORDER BY popular DESC, singer1 ASC, title1 ASC limit " + lbl_page.Text + " ,9 ", conn)
                da.SelectCommand.Parameters.AddWithValue("@search", lcTextSearchs + "%")
                da.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
                da.Fill(dt)
            End If


            ' Assigning a new table replaces whatever the grid showed before, so each search shows
            ' only the current page.
            dgvSongList.DataSource = dt
            dgvSongList.Refresh()
            ' The connection is closed only after the table has been filled and bound.
            conn.Close()
            conn.Dispose()
            conn = Nothing

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " DGV LIST SONG SEARCH NEW "

    ' create thread object
    ' create ThreadStart delegate for DBQuerySearchNew sub

    Private Sub DBQuerySearchNew(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String, ByVal lcRecNo As String, ByVal lcPageSize As String)

        ' create thread with new delegate referencing new QueryDataBase sub
        programNewSearch = New Thread(programNewSearchStart)
        ' Background flag, as in the popular search, so this query thread does not hold the
        ' process open.
        programNewSearch.IsBackground = True
        programNewSearch.Name = "UpdateThreadSearchNew"
        ' start thread
        programNewSearch.Start()

    End Sub

    ''' <summary>
    ''' Same binding and column layout as the popular search, applied to the song grid for the
    ''' newest-first listing.
    ''' </summary>
    Private Sub DataBindToDataGridNewSearch()
        Try
            dgvSongList.AutoGenerateColumns = False
            dgvSongList.DataSource = dtSource

            dgvSongList.Columns(0).Visible = True
            dgvSongList.Columns(1).Visible = True
            dgvSongList.Columns(2).Visible = False
            dgvSongList.Columns(3).Visible = False
            dgvSongList.Columns(4).Visible = False
            dgvSongList.Columns(5).Visible = False
            dgvSongList.Columns(6).Visible = False
            dgvSongList.Columns(7).Visible = False

            dgvSongList.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgvSongList.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            dgvSongList.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvSongList.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Worker body for the "new" search: the same prefix match as the popular search, but ordered
    ''' by lagu_id descending so the highest ids come first.
    ''' </summary>
    Private Sub QueryDataBaseNewSearch()
        Try

            Dim lcTextSearchs As String = txtSearchSong.Text
            lcTextSearch = lcTextSearchs.Replace("'", "\'")

            Dim conn As MySqlConnection
            conn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            conn.Open()


            Dim dt As New DataTable

            If lcCatName = "1" Then
                ' Without a category there is no other condition, so the missing parentheses
                ' around the OR do not change the result.
                Dim da As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where " + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search order by lagu_id desc limit " + lbl_page.Text + " ,9 ", conn)
                da.SelectCommand.Parameters.AddWithValue("@search", lcTextSearchs + "%")
                da.Fill(dt)

            ElseIf lcCatName <> "1" Then
                ' Here the parentheses matter: they make the category test apply to both LIKE
                ' arms, not just the second.
                Dim da As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) AND category = @category order by lagu_id desc, singer1 ASC, title1 ASC limit " + lbl_page.Text + " ,9  ", conn)
                da.SelectCommand.Parameters.AddWithValue("@search", lcTextSearchs + "%")
                da.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
                da.Fill(dt)
            End If


            dgvSongList.DataSource = dt
            dgvSongList.Refresh()
            conn.Close()
            conn.Dispose()
            conn = Nothing

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " DGV LIST MOVIE (SONG)"

    ' create thread object
    ' create ThreadStart delegate for DBQueryMovie sub

    Private Sub DBQueryMovie(ByVal lcTextSearch As String, ByVal lcCatName As String)
        ' create thread with new delegate referencing new QueryDataBase sub
        programMovie = New Thread(programMovieStart)
        ' Background flag so the movie listing thread does not keep the process running.
        programMovie.IsBackground = True
        programMovie.Name = "UpdateThreadMovie"
        ' start thread
        programMovie.Start()

    End Sub

    ''' <summary>
    ''' Binds dtSource to the movie grid and shows only its first column, centred and 690 pixels
    ''' wide; the hidden columns get a token width of 5.
    ''' </summary>
    Private Sub DataBindToDataGridMovie()
        Try

            dgvMovieList.AutoGenerateColumns = False
            dgvMovieList.DataSource = dtSource

            dgvMovieList.Columns(0).Visible = True
            dgvMovieList.Columns(1).Visible = False
            dgvMovieList.Columns(2).Visible = False
            dgvMovieList.Columns(3).Visible = False

            dgvMovieList.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvMovieList.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Width assignments also need four columns, otherwise the Catch skips the rest.
            dgvMovieList.Columns(0).Width = 690
            dgvMovieList.Columns(1).Width = 5
            dgvMovieList.Columns(2).Width = 5
            dgvMovieList.Columns(3).Width = 5


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists movies page by page with no text filter, optionally limited to one category.
    ''' </summary>
    Private Sub QueryDataBaseMovie()
        Try

            Dim lcTextSearchs As String = txtSearchSong.Text
            lcTextSearch = lcTextSearchs.Replace("'", "\'")

            Dim conn As MySqlConnection
            conn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            conn.Open()


            Dim dt As New DataTable

            If lcCatName = "1" Then
                ' Category "1" returns every movie in table order, nine at a time from the
                ' lbl_page offset.
                Dim da As New MySqlDataAdapter("select title, artist, path, vol, movie_id from t_movie limit " + lbl_page.Text + " ,9 ", conn)
                da.Fill(dt)

            ElseIf lcCatName <> "1" Then
                ' For any other value, only rows whose category equals lcCatName are returned.
                Dim da As New MySqlDataAdapter("select title, artist, path, vol, movie_id from t_movie where category = @category  limit " + lbl_page.Text + " ,9 ", conn)
                da.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
                da.Fill(dt)
            End If


            dgvMovieList.DataSource = dt
            dgvMovieList.Refresh()
            conn.Close()
            conn.Dispose()
            conn = Nothing

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " DGV LIST MOVIE SEARCH (SONG)"

    ' create thread object
    ' create ThreadStart delegate for DBQuerysearchMovie sub

    Private Sub DBQuerySearchMovie(ByVal lcTextSearch As String, ByVal lcCatName As String)
        ' create thread with new delegate referencing new QueryDataBase sub
        programMovieSearch = New Thread(programMovieSearchStart)
        ' Background flag so the movie search thread does not keep the process running.
        programMovieSearch.IsBackground = True
        programMovieSearch.Name = "UpdateThreadSearchMovie"
        ' start thread
        programMovieSearch.Start()

    End Sub

    ''' <summary>
    ''' Same column layout as the plain movie listing, used after a movie title search.
    ''' </summary>
    Private Sub DataBindToDataGridMovieSearch()
        Try

            dgvMovieList.AutoGenerateColumns = False
            dgvMovieList.DataSource = dtSource

            dgvMovieList.Columns(0).Visible = True
            dgvMovieList.Columns(1).Visible = False
            dgvMovieList.Columns(2).Visible = False
            dgvMovieList.Columns(3).Visible = False

            dgvMovieList.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvMovieList.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            dgvMovieList.Columns(0).Width = 690
            dgvMovieList.Columns(1).Width = 5
            dgvMovieList.Columns(2).Width = 5
            dgvMovieList.Columns(3).Width = 5


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Worker body for the movie search; it matches titles only, against the start of the text.
    ''' </summary>
    Private Sub QueryDataBaseMovieSearch()
        Try

            ' Unlike the other workers, this one reads the text from the lcTextSearch field rather
            ' than from txtSearchSong, so that field must hold the search text before the thread
            ' starts.
            Dim lcTextSearchs As String = lcTextSearch
            lcTextSearch = lcTextSearchs.Replace("'", "\'")

            Dim conn As MySqlConnection
            conn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            conn.Open()


            Dim dt As New DataTable

            If lcCatName = "1" Then
                ' The search value is the unescaped text plus "%", so "star" matches titles
                ' beginning with "star".
                Dim da As New MySqlDataAdapter("select title, artist, path, vol, movie_id from t_movie where title Like @search limit " + lbl_page.Text + " ,9 ", conn)
                da.SelectCommand.Parameters.AddWithValue("@search", lcTextSearchs + "%")
                da.Fill(dt)

            ElseIf lcCatName <> "1" Then
                ' Adds the category test to the title match; both must hold for a row to be
                ' returned.
                Dim da As New MySqlDataAdapter("select title, artist, path, vol, movie_id from t_movie where title Like @search And category = @category  limit " + lbl_page.Text + " ,9 ", conn)
                da.SelectCommand.Parameters.AddWithValue("@search", lcTextSearchs + "%")
                da.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
                da.Fill(dt)
            End If


            dgvMovieList.DataSource = dt
            dgvMovieList.Refresh()
            conn.Close()
            conn.Dispose()
            conn = Nothing

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " DGV LIST SONG SEARCH HIT "

    ''' <summary>
    ''' Worker body for the hits search: the same two-column prefix match, kept to rows whose hits
    ''' column equals '1', sorted by singer then title.
    ''' </summary>
    Private Sub QueryDataBaseHitsSearch()
        Try

            Dim lcTextSearchs As String = txtSearchSong.Text
            lcTextSearch = lcTextSearchs.Replace("'", "\'")

            Dim conn As MySqlConnection
            conn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            conn.Open()


            Dim dt As New DataTable

            If lcCatName = "1" Then
                ' The hits test joins the parenthesised OR with AND, so only flagged rows are
                ' returned whichever column matched.
                Dim da As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search )AND hits = '1'  order by singer1 ASC, title1 ASC limit " + lbl_page.Text + " ,9 ", conn)
                da.SelectCommand.Parameters.AddWithValue("@search", lcTextSearchs + "%")
                da.Fill(dt)

            ElseIf lcCatName <> "1" Then
                ' Both the category and hits tests apply on top of the text match.
                Dim da As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) AND category = @category and hits = '1' order by singer1 ASC, title1 ASC limit " + lbl_page.Text + " ,9 ", conn)
                da.SelectCommand.Parameters.AddWithValue("@search", lcTextSearchs + "%")
                da.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
                da.Fill(dt)
            End If


            dgvSongList.DataSource = dt
            dgvSongList.Refresh()
            conn.Close()
            conn.Dispose()
            conn = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moving focus back on Leave keeps txtSearchSong the active control, so typing keeps going
    ''' into the search box.
    ''' </summary>
    Private Sub txtSearchSong_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchSong.Leave
        txtSearchSong.Focus()
    End Sub

#End Region
End Class
