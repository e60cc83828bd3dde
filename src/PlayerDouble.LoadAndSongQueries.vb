' Sets up the dual-screen song browser when the form loads and fetches pages of songs from the
' MySQL table t_lagu into dgvSongList. Load reads its settings from text held in FLoading's
' controls, sizes the form and the Flash surface, pushes state into the Flash movie, and sets the
' shared search fields lcTextBy1, lcTextBy2, lcTextSearch and lcCatName before it runs
' QueryDataBaseLoad once. The QueryDataBase methods share those fields plus lbl_page, which holds
' the row offset of a nine-row page, and differ only in filter and sort order. The DBQuery methods
' start background threads from stored delegates, and the DataBindToDataGrid methods bind dtSource
' to the grid and choose which columns show.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Threading
Imports WMPLib
Imports System.Linq


Partial Public Class PlayerDouble
    Inherits Form

    Private Sub PlayerDouble_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        ' Only the exact text "outlet" starts FLoading's tm_abis_waktu timer; any other value
        ' leaves that timer as it is.
        If FLoading.lbl_sistem.Text = "outlet" Then
            FLoading.tm_abis_waktu.Start()
        End If


        ' Any text other than "4:3" falls through to 1280×720. The Flash control always gets the
        ' same size as the form so that it covers it.
        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New Size(1024, 768)
            Me.AxShockwaveFlash1.Width = 1024
            Me.AxShockwaveFlash1.Height = 768

        Else
            Me.Size = New Size(1280, 720)
            Me.AxShockwaveFlash1.Width = 1280
            Me.AxShockwaveFlash1.Height = 720

        End If

        ' Centering comes after the resize so that it uses the final 1024×768 or 1280×720 size.
        Me.CenterToScreen()
        ' The number 0 is stored as the text "0".
        FLoading.lbl_formmuncul.Text = 0

        Me.Activate()
        TwoScreen()
        FDgv3.Show()
        formDisplay.CreateControl()
        FlashTransparent.CreateControl()
        formVideoPlayer.CreateControl()

        txtBgName.Text = "songlist"
        lblMicVol.Text = "up"
        ' Every query connection string takes its server from txthostaddress, so the address must
        ' be copied from FLoading before QueryDataBaseLoad runs below.
        txthostaddress.Text = FLoading.txtAddress1.Text
        ' Loads the movie at BgFlashDualScreen and starts it. The SetVariable calls below write
        ' into text fields of this movie, so they come after it is set.
        AxShockwaveFlash1.Movie = BgFlashDualScreen
        AxShockwaveFlash1.AllowFullScreen = True
        AxShockwaveFlash1.Play()
        txtPnlSongPlay.Text = "songlist"
        TimerNow2.Enabled = True
        TimerNext2.Enabled = True
        ' Image.FromFile throws if the file at pbmic is missing, and Load has no Try, so that
        ' would stop the rest of this setup. The file stays locked while the image is in use.
        pb_mic.Image = Image.FromFile(pbmic)

        ' Only "true" or "false" changes scorestatus; any other text keeps its current value.
        If FLoading.txtScrore.Text = "true" Then
            formVideoPlayer.scorestatus = True
        ElseIf FLoading.txtScrore.Text = "false" Then
            formVideoPlayer.scorestatus = False
        End If

        txtSearchSong.Focus()
        txtSearchSong.Select()
        txtSearchSong.Cursor = Cursors.IBeam
        txtBy.Text = "title"

        ' Because the box is normally empty at load, SearchSong usually ends up False here.
        If txtSearchSong.Text = "" Then
            SearchSong = False
        Else
            SearchSong = True
        End If


        ' txtBy was just set to "title", so at load this picks title1 and title2. A value matching
        ' none of the three branches would leave lcTextBy1 and lcTextBy2 unchanged. Both names are
        ' later spliced into the SQL as column names, so they must name real t_lagu columns.
        If txtBy.Text = "" Then
            lcTextBy1 = "title1"
            lcTextBy2 = "title2"
        ElseIf txtBy.Text = "title" Then
            lcTextBy1 = "title1"
            lcTextBy2 = "title2"
        ElseIf txtBy.Text = "singer" Then
            lcTextBy1 = "singer1"
            lcTextBy2 = "singer2"
        End If

        ' The search text is copied into the shared field that every QueryDataBase method reads.
        lcTextSearch = txtSearchSong.Text

        ' The implicit conversion normalizes the text: "075" becomes 75 and the Flash field
        ' receives "75". Non-numeric text throws InvalidCastException and ends Load here.
        Dim vol As Integer = FLoading.txtVol.Text
        lblNoSound.Text = vol.ToString
        AxShockwaveFlash1.SetVariable("txt_vol.text", lblNoSound.Text)

        ' Only the exact text "COM0" sends 0 to the Flash field; every other port value sends 3.
        If FLoading.txtCom.Text = "COM0" Then
            AxShockwaveFlash1.SetVariable("txt_portproc.text", 0)
        Else
            AxShockwaveFlash1.SetVariable("txt_portproc.text", 3)
        End If

        mutenya = 0
        ' In every QueryDataBase method, category "1" means no category filter, so the first list
        ' covers all categories.
        txtCategory.Text = "1"
        lcCatName = 1
        ' This runs on the current thread, so the grid holds its first page before lbl_count reads
        ' the row count below.
        QueryDataBaseLoad()
        tryslidersonglist()
        ' RowCount reflects only the fetched page, not the whole table, because each query returns
        ' at most nine rows.
        lbl_count.Text = dgvSongList.RowCount
        txt_check.Text = "vocalnyaoff"
        ' Copies the next-song and now-playing captions from formVideoPlayer into the Flash movie
        ' so both screens start with the same text.
        AxShockwaveFlash1.SetVariable("txt_next.text", formVideoPlayer.txtLblNextSongs2.Text)
        AxShockwaveFlash1.SetVariable("txt_play.text", formVideoPlayer.txtLblNowPlaying2.Text)
        Me.Activate()
        FLoading.refresh_playlist()

        ' Comparing the label text with the number 1 is numeric, so "1" and "1.0" both match,
        ' while non-numeric text throws InvalidCastException.
        If FLoading.lbl_activeandroid.Text = 1 Then
            FQCode.Show()
        End If

        ' The same numeric comparison applies here: only text whose value is 3 shows FThirdScreen.
        If FLoading.txtScreen.Text = 3 Then
            FThirdScreen.Show()
        End If

    End Sub

    Private Sub PlayerDouble_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        ' A positive delta calls atas and a negative one calls bawah. One wheel notch is usually
        ' ±120, and a delta of exactly 1 calls neither.
        If e.Delta > 1 Then
            atas()
        ElseIf e.Delta < 1 Then
            bawah()
        End If
    End Sub


#Region "DBQUERYLOAD"

    ''' <summary>
    ''' Fetches one page of songs whose lcTextBy1 or lcTextBy2 column starts with lcTextSearch,
    ''' limited to category lcCatName unless it is "1", and binds the result to dgvSongList. Any
    ''' failure, from a bad connection to non-numeric lbl_page text, is swallowed and leaves the
    ''' grid showing its previous page.
    ''' </summary>
    Private Sub QueryDataBaseLoad()

        Try
            Dim substring As String = "'"

            ' Every ' in lcTextSearch gets a backslash in front. The result is written back to the
            ' shared field rather than to a local copy.
            lcTextSearch = lcTextSearch.Replace(substring, "\" & substring)


            ' The server comes from txthostaddress, and the user, password and database come from
            ' FLoading's labels. Each call opens its own connection.
            Dim thisConnection As MySqlConnection = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text + "")
            thisConnection.Open()

            Dim thisDataTable As New DataTable
            ' Category "1" drops the category filter; any other value adds category = @category.
            If lcCatName = "1" Then
                ' Column names are concatenated into the SQL, while the search text and page go in
                ' as parameters. LIMIT @page, 9 treats lbl_page as a row offset. For example, with
                ' "18" and the search "lo", MySQL returns the 19th to 27th matching rows.
                Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where " + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search limit @page ,9  ", thisConnection)
                ' Appending % makes this a prefix match. An empty search becomes '%' and matches
                ' every non-null value.
                thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
                thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
                thisAdapter.Fill(thisDataTable)
            ElseIf lcCatName <> "1" Then
                Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) AND category = @category limit @page ,9  ", thisConnection)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
                thisAdapter.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
                thisAdapter.Fill(thisDataTable)
            End If

            ' The new DataTable replaces the grid's source outright, so an empty result shows an
            ' empty grid.
            dgvSongList.DataSource = thisDataTable

            dgvSongList.Refresh()

            thisConnection.Close()
            thisConnection.Dispose()
            thisConnection = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs the delegate held in programLoadStart on a new background thread and returns at once. A
    ''' background thread does not keep the process alive when the forms close, and the name
    ''' identifies it while debugging.
    ''' </summary>
    Private Sub DBQueryLoad(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String)
        programLoad = New Thread(programLoadStart)
        programLoad.IsBackground = True
        programLoad.Name = "UpdateThreadLoad"
        programLoad.Start()
    End Sub

    ''' <summary>
    ''' With AutoGenerateColumns off, dtSource fills the grid's existing columns, and only the first
    ''' two stay visible. The grid needs at least eight columns: with fewer, an index throws, the
    ''' Catch swallows it, and the remaining visibility and alignment settings are skipped.
    ''' </summary>
    Private Sub DataBindToDataGridLoad()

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

#End Region

#Region "DBQUERYHITS"

    ''' <summary>
    ''' Uses the same search, category and paging as QueryDataBaseLoad, but keeps only rows with
    ''' hits = '1'.
    ''' </summary>
    Private Sub QueryDataBaseHits()

        Try
            Dim substring As String = "'"

            lcTextSearch = lcTextSearch.Replace(substring, "\" & substring)


            Dim thisConnection As MySqlConnection = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text + "")
            thisConnection.Open()

            Dim thisDataTable As New DataTable
            If lcCatName = "1" Then
                ' The OR pair is in parentheses so that hits = '1' applies to both column matches.
                Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) and hits = '1' limit @page ,9 ", thisConnection)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
                thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
                thisAdapter.Fill(thisDataTable)
            ElseIf lcCatName <> "1" Then
                ' With a category, all three conditions must hold: a prefix match on either
                ' column, the category, and hits = '1'.
                Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) AND category = @category And hits = '1' limit @page ,9 ", thisConnection)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
                thisAdapter.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
                thisAdapter.Fill(thisDataTable)
            End If

            dgvSongList.DataSource = thisDataTable
            dgvSongList.Refresh()

            thisConnection.Close()
            thisConnection.Dispose()
            thisConnection = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs the delegate held in programHitsStart on a new background thread and returns
    ''' immediately.
    ''' </summary>
    Private Sub DBQueryHits(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String)
        programHits = New Thread(programHitsStart)
        programHits.IsBackground = True
        programHits.Name = "UpdateThreadHits"
        programHits.Start()
    End Sub

    ''' <summary>
    ''' Applies the same column layout as DataBindToDataGridLoad and has the same eight-column
    ''' requirement.
    ''' </summary>
    Private Sub DataBindToDataGridHits()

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

#End Region

#Region "DBQUERYPOPULAR"

    ''' <summary>
    ''' Uses the same filters as QueryDataBaseLoad, but sorts by popular, highest first, before the
    ''' nine-row page is cut. Offset 0 therefore gives the nine most popular matches, and offset 9
    ''' gives the next nine.
    ''' </summary>
    Private Sub QueryDataBasePopular()

        Try

            Dim substring As String = "'"

            lcTextSearch = lcTextSearch.Replace(substring, "\" & substring)

            Dim thisConnection As MySqlConnection = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text + "")
            thisConnection.Open()

            Dim thisDataTable As New DataTable
            If lcCatName = "1" Then
                ' Because ORDER BY comes before LIMIT, the page is taken from the whole sorted
                ' result, not from an unordered subset.
                Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) ORDER BY popular DESC limit @page ,9 ", thisConnection)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
                thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
                thisAdapter.Fill(thisDataTable)
            ElseIf lcCatName <> "1" Then
                Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) AND category = @category ORDER BY popular DESC limit @page ,9 ", thisConnection)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
                thisAdapter.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
                thisAdapter.Fill(thisDataTable)
            End If

            dgvSongList.DataSource = thisDataTable

            dgvSongList.Refresh()

            thisConnection.Close()
            thisConnection.Dispose()
            thisConnection = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs the delegate held in programPopularStart on a new background thread and returns
    ''' immediately.
    ''' </summary>
    Private Sub DBQueryPopular(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String)
        programPopular = New Thread(programPopularStart)
        programPopular.IsBackground = True
        programPopular.Name = "UpdateThreadPopular"
        programPopular.Start()
    End Sub

    ''' <summary>
    ''' Applies the same column layout as DataBindToDataGridLoad and has the same eight-column
    ''' requirement.
    ''' </summary>
    Private Sub DataBindToDataGridPopular()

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

#End Region

#Region "DBQUERYNEW"
    ''' <summary>
    ''' Uses the same filters as QueryDataBaseLoad, sorted by lagu_id descending. Offset 0 gives the
    ''' nine matches with the highest lagu_id values.
    ''' </summary>
    Private Sub QueryDataBaseNew()

        Try
            Dim substring As String = "'"

            lcTextSearch = lcTextSearch.Replace(substring, "\" & substring)

            Dim thisConnection As MySqlConnection = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text + "")
            thisConnection.Open()

            Dim thisDataTable As New DataTable
            If lcCatName = "1" Then
                Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) order by lagu_id desc limit @page ,9  ", thisConnection)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
                thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
                thisAdapter.Fill(thisDataTable)
            ElseIf lcCatName <> "1" Then
                Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search)  AND category = @category order by lagu_id desc limit @page ,9  ", thisConnection)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
                thisAdapter.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
                thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
                thisAdapter.Fill(thisDataTable)
            End If

            dgvSongList.DataSource = thisDataTable

            dgvSongList.Refresh()

            thisConnection.Close()
            thisConnection.Dispose()
            thisConnection = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs the delegate held in programNewStart on a new background thread and returns
    ''' immediately.
    ''' </summary>
    Private Sub DBQueryNew(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String)
        programNew = New Thread(programNewStart)
        programNew.IsBackground = True
        programNew.Name = "UpdateThreadNew"
        programNew.Start()
    End Sub

    ''' <summary>
    ''' Applies the same column layout as DataBindToDataGridLoad and has the same eight-column
    ''' requirement.
    ''' </summary>
    Private Sub DataBindToDataGridNew()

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
#End Region

#Region "DBQUERYSEARCH"

    ''' <summary>
    ''' Unlike the other queries, this one reloads lcTextSearch from txtSearchSong and has no Try. A
    ''' failed connection or non-numeric lbl_page text therefore raises an exception to the caller
    ''' and leaves the connection open. Results are sorted by singer1 and then title1, both
    ''' ascending, before paging.
    ''' </summary>
    Private Sub QueryDataBaseSearch()

        Dim substring As String = "'"

        ' Taking the text straight from the box means a search reflects what is typed now,
        ' whatever lcTextSearch held before.
        lcTextSearch = txtSearchSong.Text

        lcTextSearch = lcTextSearch.Replace(substring, "\" & substring)

        Dim thisConnection As MySqlConnection = New MySqlConnection("server=" + txthostaddress.Text + ";User Id=" + FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text + "")
        thisConnection.Open()

        Dim thisDataTable As New DataTable
        If lcCatName = "1" Then
            ' Without a category, the OR pair is the whole WHERE clause, so it needs no
            ' parentheses before ORDER BY.
            Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where " + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search  order by singer1 ASC, title1 ASC limit @page ,9  ", thisConnection)
            thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
            thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
            thisAdapter.Fill(thisDataTable)
        ElseIf lcCatName <> "1" Then
            ' With a category, the parentheses make the category test apply to both column
            ' matches.
            Dim thisAdapter As New MySqlDataAdapter("SELECT singer1, title1, path, vol, vocal, category, hits, popular, lagu_id FROM t_lagu where (" + lcTextBy1 + " Like @search or " + lcTextBy2 + " Like @search) AND category = @category order by singer1 ASC, title1 ASC limit @page ,9  ", thisConnection)
            thisAdapter.SelectCommand.Parameters.AddWithValue("@search", lcTextSearch & "%")
            thisAdapter.SelectCommand.Parameters.AddWithValue("@category", lcCatName)
            thisAdapter.SelectCommand.Parameters.AddWithValue("@page", CInt(lbl_page.Text))
            thisAdapter.Fill(thisDataTable)
        End If

        dgvSongList.DataSource = thisDataTable
        dgvSongList.Refresh()

        thisConnection.Close()
        thisConnection.Dispose()
        thisConnection = Nothing

    End Sub

    ''' <summary>
    ''' Runs the delegate held in programLoadSearchStart on a new background thread and returns
    ''' immediately.
    ''' </summary>
    Private Sub DBQuerySearch(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String, ByVal lcRecNo As String, ByVal lcPageSize As String)
        programLoadSearch = New Thread(programLoadSearchStart)
        programLoadSearch.IsBackground = True
        programLoadSearch.Name = "UpdateThreadSearch"
        programLoadSearch.Start()
    End Sub

    ''' <summary>
    ''' Applies the same column layout as DataBindToDataGridLoad and has the same eight-column
    ''' requirement.
    ''' </summary>
    Private Sub DataBindToDataGridSearch()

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
#End Region

#Region "DBQUERYSEARCHHITS"

    ''' <summary>
    ''' Runs the delegate held in programHitsSearchStart on a new background thread and returns
    ''' immediately.
    ''' </summary>
    Private Sub DBQuerySearchHits(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String, ByVal lcRecNo As String, ByVal lcPageSize As String)
        programHitsSearch = New Thread(programHitsSearchStart)
        programHitsSearch.IsBackground = True
        programHitsSearch.Name = "UpdateThreadSearchHits"
        programHitsSearch.Start()
    End Sub

    ''' <summary>
    ''' This Sub has no access modifier, so it is Public by default, unlike the Private binders
    ''' above. It applies the same column layout and has the same eight-column requirement.
    ''' </summary>
    Sub DataBindToDataGridHitsSearch()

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

#End Region

End Class
