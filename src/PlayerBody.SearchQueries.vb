' Runs song and movie lookups against a MySQL database and shows the rows in the form's two grids,
' dgvSongList and dgvMovieList. Each DBQuery method only starts a named background thread from a
' stored start delegate. The QueryDataBase methods read the form-level search fields
' (lcTextSearch, lcTextBy1, lcTextBy2, lcCatName), fill the shared dtSource table and then post
' the matching DataBindToDataGrid method to the UI thread with BeginInvoke. Since dtSource, da, ds
' and sqlQRY are shared form fields, a query that finishes later replaces the table an earlier,
' still-pending bind will show. A lcCatName of "1" means no category filter; any other value keeps
' only rows of that category.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Runtime.InteropServices.Marshal
Imports System.Threading
Imports WMPLib
Imports System.Net.Sockets
Imports System.IO

Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain song search: matches the search text as a prefix in either of two columns, sorts by
    ''' singer and then title, and returns at most 1000 rows. Any exception is swallowed, so on
    ''' failure no bind is posted and the grid keeps its previous rows.
    ''' </summary>
    Private Sub QueryDataBaseSearch()
        Try

            ' Writes the escaped text back into the shared field, so "O'Neil" becomes "O\'Neil"
            ' and then, with the appended wildcard, the LIKE pattern "O\'Neil%". In a MySQL LIKE
            ' pattern, \' matches a single quote.
            lcTextSearch = lcTextSearch.Replace("'", "\'")
            Dim cn As MySqlConnection
            ' A new connection is built on every run from the host text box and the user, password
            ' and database labels on FLoading, so changing any of those affects the next query.
            cn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' "1" selects every category. For example, "5" takes the other branch and keeps only
            ' rows whose category equals "5".
            If lcCatName = "1" Then
                ' The column names in lcTextBy1 and lcTextBy2 are joined into the SQL text because
                ' a parameter can carry only a value, not a column name. This branch has no other
                ' condition, so the two LIKE tests need no parentheses.
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where " & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search order by singer1 ASC, title1 ASC limit 1000 "
            Else
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) AND category = @cat order by singer1 ASC, title1 ASC limit 1000 "
            End If
            Dim cmd As New MySqlCommand(sqlQRY, cn)
            ' The trailing % makes this a prefix match. "lov" becomes "lov%", which matches
            ' "lovely" but not "glove".
            cmd.Parameters.AddWithValue("@search", lcTextSearch & "%")
            cmd.Parameters.AddWithValue("@cat", lcCatName)
            da = New MySqlDataAdapter(cmd)
            ds = New DataSet
            ' The connection is already open, so Fill runs the command on it. The rows land in a
            ' table named t_lagu, and dtSource takes that table.
            da.Fill(ds, "t_lagu")
            dtSource = ds.Tables("t_lagu")
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            ' WinForms controls may only be touched from the thread that created them. BeginInvoke
            ' queues the bind on the UI thread and returns at once without waiting.
            Me.BeginInvoke(CallDataBindToDataGridSearch)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' IsBackground lets the application exit without waiting for this thread. The thread name
    ''' makes it easy to find in a debugger.
    ''' </summary>
    Private Sub DBQuerySearchHits(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String, ByVal lcRecNo As String, ByVal lcPageSize As String)
        programHitsSearch = New System.Threading.Thread(programHitsSearchStart)
        programHitsSearch.IsBackground = True
        programHitsSearch.Name = "UpdateThreadSearchHits"
        programHitsSearch.Start()
    End Sub
    ''' <summary>
    ''' With AutoGenerateColumns off, the grid keeps its own column definitions and dtSource only
    ''' supplies their values. Indexes 0 through 7 must exist. If one is missing, the exception is
    ''' swallowed partway and leaves a partial layout.
    ''' </summary>
    Private Sub DataBindToDataGridHitsSearch()
        Try
            dgvSongList.AutoGenerateColumns = False
            dgvSongList.DataSource = dtSource
            ' Only the first two grid columns stay visible. The hidden ones still hold row data
            ' that other code can read from the bound rows.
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
            ' The second visible column is right-aligned in both its header and its cells, so it
            ' lines up against the grid's right edge.
            dgvSongList.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvSongList.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same search as QueryDataBaseSearch, but restricted to rows whose hits column equals '1'. The
    ''' result is still sorted by singer and title and capped at 1000 rows.
    ''' </summary>
    Private Sub QueryDataBaseHitsSearch()
        Try

            lcTextSearch = lcTextSearch.Replace("'", "\'")
            Dim cn As MySqlConnection
            cn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If lcCatName = "1" Then
                ' Here the parentheses are needed: without them, AND would bind only to the second
                ' LIKE test, and rows matching the first column would skip the hits filter.
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) AND hits = '1' order by singer1 ASC, title1 ASC limit 1000 "
            Else
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) AND category = @cat AND hits = '1' order by singer1 ASC, title1 ASC limit 1000 "
            End If
            Dim cmd As New MySqlCommand(sqlQRY, cn)
            cmd.Parameters.AddWithValue("@search", lcTextSearch & "%")
            cmd.Parameters.AddWithValue("@cat", lcCatName)
            da = New MySqlDataAdapter(cmd)
            ds = New DataSet
            da.Fill(ds, "t_lagu")
            dtSource = ds.Tables("t_lagu")
            If cn.State = ConnectionState.Open Then
                cn.Close()
                ' Disposing the connection releases its resources once the rows are in memory. The
                ' DataSet does not need the connection after Fill.
                cn.Dispose()
                cn = Nothing
            End If
            Me.BeginInvoke(CallDataBindToDataGridHitsSearch)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Starts the popular-search thread. As with the other starters, the thread's work comes from
    ''' the stored delegate, not from these arguments.
    ''' </summary>
    Private Sub DBQuerySearchPopular(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String, ByVal lcRecNo As String, ByVal lcPageSize As String)
        programPopularSearch = New System.Threading.Thread(programPopularSearchStart)
        programPopularSearch.IsBackground = True
        programPopularSearch.Name = "UpdateThreadSearchPopular"
        programPopularSearch.Start()
    End Sub
    ''' <summary>
    ''' Gives the song grid the same column layout as the hits bind, so the result views look alike.
    ''' </summary>
    Private Sub DataBindToDataGridPopularSearch()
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
    ''' Matches the search text the same way but sorts by the popular column first. For example,
    ''' rows with popular 9 and 3 come out 9 then 3, and equal values fall back to singer and then
    ''' title order.
    ''' </summary>
    Private Sub QueryDataBasePopularSearch()
        Try

            lcTextSearch = lcTextSearch.Replace("'", "\'")
            Dim cn As MySqlConnection
            cn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If lcCatName = "1" Then
                ' Without a category filter there is no hits or category condition, yet the
                ' parentheses still group the two LIKE tests.
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) ORDER BY popular DESC, singer1 ASC, title1 ASC limit 1000 "
            Else
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) AND category = @cat ORDER BY popular DESC, singer1 ASC, title1 ASC limit 1000 "
            End If
            Dim cmd As New MySqlCommand(sqlQRY, cn)
            cmd.Parameters.AddWithValue("@search", lcTextSearch & "%")
            cmd.Parameters.AddWithValue("@cat", lcCatName)
            da = New MySqlDataAdapter(cmd)
            ds = New DataSet
            da.Fill(ds, "t_lagu")
            dtSource = ds.Tables("t_lagu")
            If cn.State = ConnectionState.Open Then
                cn.Close()
                cn.Dispose()
                cn = Nothing
            End If
            Me.BeginInvoke(CallDataBindToDataGridPopularSearch)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Starts the thread for the newest-songs search.
    ''' </summary>
    Private Sub DBQuerySearchNew(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String, ByVal lcRecNo As String, ByVal lcPageSize As String)
        programNewSearch = New System.Threading.Thread(programNewSearchStart)
        programNewSearch.IsBackground = True
        programNewSearch.Name = "UpdateThreadSearchNew"
        programNewSearch.Start()
    End Sub
    ''' <summary>
    ''' Same column layout as the other song binds, applied to the newest-songs result.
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
    ''' Returns only 200 rows, ordered by lagu_id descending, so the highest ids come first. Singer
    ''' and title only break ties between equal ids.
    ''' </summary>
    Private Sub QueryDataBaseNewSearch()
        Try

            lcTextSearch = lcTextSearch.Replace("'", "\'")
            Dim cn As MySqlConnection
            cn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If lcCatName = "1" Then
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where " & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search order by lagu_id desc, singer1 ASC, title1 ASC limit 200"
            ElseIf lcCatName <> "1" Then
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search)  AND category = @cat  order by lagu_id desc, singer1 ASC, title1 ASC limit 200"
            End If
            Dim cmd As New MySqlCommand(sqlQRY, cn)
            cmd.Parameters.AddWithValue("@search", lcTextSearch & "%")
            cmd.Parameters.AddWithValue("@cat", lcCatName)
            da = New MySqlDataAdapter(cmd)
            ds = New DataSet
            da.Fill(ds, "t_lagu")
            dtSource = ds.Tables("t_lagu")
            If cn.State = ConnectionState.Open Then
                cn.Close()
                cn.Dispose()
                cn = Nothing
            End If
            Me.BeginInvoke(CallDataBindToDataGridNewSearch)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Starts the thread that loads the movie list.
    ''' </summary>
    Private Sub DBQueryMovie(ByVal lcTextSearch As String, ByVal lcCatName As String)
        programMovie = New System.Threading.Thread(programMovieStart)
        programMovie.IsBackground = True
        programMovie.Name = "UpdateThreadMovie"
        programMovie.Start()
    End Sub
    ''' <summary>
    ''' The movie grid shows only its first column, centered. The other three hide but keep path and
    ''' volume data in the bound rows.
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
            ' The visible title column gets a fixed 690-pixel width. The hidden columns get 5
            ' pixels, which has no visible effect while they stay hidden.
            dgvMovieList.Columns(0).Width = 690
            dgvMovieList.Columns(1).Width = 5
            dgvMovieList.Columns(2).Width = 5
            dgvMovieList.Columns(3).Width = 5
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lists movies without any text filter, optionally by category, capped at 1000 rows.
    ''' lcTextSearch is escaped here, but this query does not use it.
    ''' </summary>
    Private Sub QueryDataBaseMovie()
        Try

            lcTextSearch = lcTextSearch.Replace("'", "\'")
            Dim cn As MySqlConnection
            cn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If lcCatName = "1" Then
                ' With no ORDER BY, the row order is whatever the server returns, so it can differ
                ' between runs.
                sqlQRY = "select title, artist, path, vol, category from t_movie limit 1000"
            Else
                sqlQRY = "select title, artist, path, vol, category from t_movie where category = @cat limit 1000 "
            End If
            Dim cmd As New MySqlCommand(sqlQRY, cn)
            cmd.Parameters.AddWithValue("@cat", lcCatName)
            da = New MySqlDataAdapter(cmd)
            ds = New DataSet
            da.Fill(ds, "t_movie")
            dtSource = ds.Tables("t_movie")
            If cn.State = ConnectionState.Open Then
                cn.Close()
                cn.Dispose()
                cn = Nothing
            End If
            Me.BeginInvoke(CallDataBindToDataGridMovie)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DBQuerySearchMovie(ByVal lcTextSearch As String, ByVal lcCatName As String)
        programMovieSearch = New System.Threading.Thread(programMovieSearchStart)
        programMovieSearch.IsBackground = True
        programMovieSearch.Name = "UpdateThreadSearchMovie"
        programMovieSearch.Start()
    End Sub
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
    ''' Filters movies by a title prefix and an optional category. Unlike the list query, this one
    ''' has no row limit and no ordering.
    ''' </summary>
    Private Sub QueryDataBaseMovieSearch()
        Try

            lcTextSearch = lcTextSearch.Replace("'", "\'")
            Dim cn As MySqlConnection
            cn = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text + ";password=" + FLoading.lbl_pass.Text + ";database=" + FLoading.lbl_db1.Text + "")
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If lcCatName = "1" Then
                ' Selects four columns, without category, which matches the four grid columns the
                ' movie search bind formats.
                sqlQRY = "select title, artist, path, vol from t_movie where title Like @search"
            Else
                sqlQRY = "select title, artist, path, vol from t_movie where title Like @search And category = @cat"
            End If
            Dim cmd As New MySqlCommand(sqlQRY, cn)
            cmd.Parameters.AddWithValue("@search", lcTextSearch & "%")
            cmd.Parameters.AddWithValue("@cat", lcCatName)
            da = New MySqlDataAdapter(cmd)
            ds = New DataSet
            da.Fill(ds, "t_movie")
            dtSource = ds.Tables("t_movie")
            If cn.State = ConnectionState.Open Then
                cn.Close()
                cn.Dispose()
                cn = Nothing
            End If
            ' Posts the movie-search layout to the UI thread. If the query threw before this
            ' point, nothing is posted and the grid is left unchanged.
            Me.BeginInvoke(CallDataBindToDataGridMovieSearch)
        Catch ex As Exception
        End Try
    End Sub
End Class
