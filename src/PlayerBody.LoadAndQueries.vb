' Sets up the karaoke song browser form and fills its song grid from the MySQL table t_lagu. The
' Load handler sizes the form for a 4:3 or widescreen layout, shows the PlayerSingle and
' BackgroundPlayer windows, stores the default search state (title columns, category "1", the
' search box text) in class-level fields, and starts the first query. The Load, Hits, Popular and
' New variants each have three parts: a DBQuery* starter that launches a background thread from a
' stored delegate, a QueryDataBase* method that builds the SQL from those shared fields, stores
' the result in dtSource and posts a stored callback with BeginInvoke, and a DataBindToDataGrid*
' method that binds dtSource to dgvSongList. DBProgramLoad runs a similar query and binds the grid
' in one synchronous call. A timer scrolls run text leftward across pnlRunText.
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Threading
Imports System.Drawing.Imaging

Partial Public Class PlayerBody
    Inherits Form

#Region "Load Database From Mysql Else Reload Application"
    ''' <summary>
    ''' Runs once when the form opens. Sizing happens before CenterToScreen so centering uses the
    ''' final size. txthostaddress is filled before DBQueryLoad because every query builds its
    ''' connection string from that text box.
    ''' </summary>
    Private Sub PlayerBody_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load form nya
        If FLoading.lbl_sistem.Text = "outlet" Then
            FLoading.tm_abis_waktu.Start()
        End If
        ' Any value other than exactly "4:3" takes the widescreen branch, so an empty label gives
        ' 1280x720. The run-text strip keeps a height of 50 pixels in both layouts and only takes
        ' the form width.
        If FLoading.lbl_resolusi.Text = "4:3" Then
            Me.Size = New Size(1024, 768)
            pnlBody.Size = New Size(1024, 768)
            pnlIdle.Size = New Size(1024, 768)
            tblMainBody.Size = New Size(1024, 768)
            pnlRunText.Size = New Size(1024, 50)
        Else
            Me.Size = New Size(1280, 720)
            pnlBody.Size = New Size(1280, 720)
            pnlIdle.Size = New Size(1280, 720)
            tblMainBody.Size = New Size(1280, 720)
            pnlRunText.Size = New Size(1280, 50)
            ' Only the widescreen layout moves pnlBody, starting it 130 pixels from the left edge;
            ' the 4:3 layout keeps its designer location.
            pnlBody.Location = New Point(130, 0)
        End If
        Me.CenterToScreen()
        FLoading.lbl_formmuncul.Text = 0
        PlayerSingle.Show()
        PlayerSingle.Visible = True
        BackgroundPlayer.Show()
        BackgroundPlayer.Visible = True
        BackgroundPlayer.txtBgName.Text = "songlist"
        ' BackgroundPlayer is made topmost first and this form last, followed by BringToFront, so
        ' this form ends up above both player windows.
        PlayerSingle.TopMost = False
        BackgroundPlayer.TopMost = True
        ' Every query below connects to the server named here, so this copy must happen before the
        ' first DBQueryLoad call.
        txthostaddress.Text = FLoading.txtAddress1.Text
        Me.BringToFront()
        Me.TopMost = True

        panelPreset = False
        pnlBgSearch.Visible = False

        ' mengambil gambar picturebox mic
        pb_mic.Image = System.Drawing.Bitmap.FromFile(pbmic)

        ' The song list panel starts as the only visible list panel, and txtPnlSongPlay is set to
        ' the matching name.
        pnlSongList.Visible = True
        pnlPlayList.Visible = False
        pnlMovieList.Visible = False

        txtPnlSongPlay.Text = "songlist"

        ' Informasi lagu yang sekarang dinyanyikan pada player single
        PlayerSingle.txtLblNowPlaying.Text = "No Song"
        pnlNow.Visible = False

        ' Informasi lagu selanjutnya pada player single
        PlayerSingle.txtLblNextSongs.Text = "No Song"
        pnlNext.Visible = False

        SearchSong = False

        ' txtCategory is set to "1" just before the check, so the empty branch is not taken here.
        ' lcCatName becomes "1", which the queries treat as no category filter.
        txtCategory.Text = "1"

        If txtCategory.Text = "" Then
            lcCatName = 1
        Else
            lcCatName = txtCategory.Text
        End If

        Dim VolNya As Integer
        ' The text is converted to Integer implicitly, so "80" shows as "80" in lblNoSound.
        ' Non-numeric text throws here, and this handler has no Try.
        VolNya = FLoading.txtVol.Text
        lblNoSound.Text = VolNya.ToString

        ' Sort Berdasarkan title atau singer


        txtBy.Text = "title"

        pbArtist.Image = System.Drawing.Bitmap.FromFile(BgPbArtist)

        pbTitle.Image = System.Drawing.Bitmap.FromFile(BgPbTiitle)

        ' With txtBy fixed to "title" above, the title image is the one shown and the artist image
        ' is hidden.
        If (txtBy.Text = "title") Then
            pbTitle.Visible = True
            pbArtist.Visible = False

        Else
            pbTitle.Visible = False
            pbArtist.Visible = True

        End If

        ' SearchSong is true only when txtSearchSong holds any text.
        If txtSearchSong.Text = "" Then
            SearchSong = False
        Else
            SearchSong = True
        End If

        ' Maps the sort choice to the two columns the queries search: empty or "title" gives
        ' title1/title2, and "singer" gives singer1/singer2. Any other value leaves lcTextBy1 and
        ' lcTextBy2 unchanged.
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

        ' These are class-level fields. The QueryDataBase* methods read these fields rather than
        ' the DBQuery* parameters, so they must be set before each DBQuery* call.
        lcTextSearch = txtSearchSong.Text

        ' Starts the first song list fill in the background. The grid is filled later on the UI
        ' thread, so the code after this line runs before any rows appear.
        DBQueryLoad(lcTextBy1, lcTextBy2, lcCatName, lcTextSearch)


        lblMicVol.Text = "up"

        txtPreset.Text = "1"

        FLoading.RunningText()

        _inactiveTimeRetriever = New cIdleTimeStool()

        ' Any value other than exactly "true" or "false" leaves PlayerSingle.scorestatus as it
        ' was.
        If FLoading.txtScrore.Text = "true" Then
            PlayerSingle.scorestatus = True
        ElseIf FLoading.txtScrore.Text = "false" Then
            PlayerSingle.scorestatus = False
        End If


        txt_check.Text = "vocalnyaoff"

        Activate() 'Biar pas masuk ke layer depan
        txtSearchSong.Focus()

        FLoading.refresh_playlist()


    End Sub
#End Region

#Region "Function Run Text dengan animasi berjalan dari Sebelah Kanan"
    ' fungsi agar mengambil data dari run text
    Private Sub textnya()
        ' The tick handler calls this only after the label has scrolled fully off the left edge.
        ' There its X is negative and so never above the text length, so this test passes on that
        ' path. Rows of column 0 in FLoading.dgvRunText are shown in order by the run index: with
        ' 3 rows, the calls show rows 0, 1 and 2, and the fourth call reaches the else branch.
        If lblRunText.Location.X <= Len(lblRunText.Text) Then
            If run < FLoading.dgvRunText.RowCount Then
                lblRunText.Text = FLoading.dgvRunText.Item(0, run).Value

                run = run + 1
            Else
                ' In outlet mode the welcome line built from FLoading.outlet is shown, and run
                ' resets to 0 so the next cycle starts at row 0 again. Outside outlet mode neither
                ' the text nor run changes, so the last text repeats.
                If FLoading.lbl_sistem.Text = "outlet" Then
                    lblRunText.Text = "SELAMAT DATANG DI KARAOKE " + FLoading.outlet
                    run = 0
                End If
            End If
        End If
    End Sub

    ' fungsi agara run text berjalan 
    Private Sub TimerRunText_Tick(sender As Object, e As EventArgs) Handles TimerRunText.Tick
        ' Each tick moves the label 7 pixels left while its right edge is still inside the panel
        ' (Left above minus Width). After that the next text is loaded and the label restarts at
        ' the panel's right edge. For example, a 300-pixel label keeps moving until Left reaches
        ' -300 or less.
        If lblRunText.Left > 0 - lblRunText.Width Then
            lblRunText.Left = lblRunText.Left - 7
        Else
            textnya()
            lblRunText.Left = pnlRunText.Width
        End If

    End Sub
#End Region

#Region "Logic Pencarian untuk search"
    ' Jadi Query untuk lordevo utama nya yang di lakukan dengan group kayak gini
    ' 1. Logic di dalam pencarian yaitu pilihan ini :
    ' 2. Ada Namanya dengan
    '   a. title1  Like '%%' OR title2 Like '%%' ( Jika dipilih kategori semua ) 
    '   b. singer1 Like '%%' OR singer2 Like '%%' ( Jika dipilih kategori semua )
    ' 3. Ada Namanya dengan (title1 Like '%%' OR title2 Like '%%' OR singer1 Like '%%' OR singer2 Like '%%') AND category = '' ( Jika ada kategori yang diinputkan )


    ' Untuk pencarian yang ada dropdownnya 
    Private Sub DBProgramLoad(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String)
        ' Runs the query on the calling thread and binds dgvSongList directly, unlike the threaded
        ' variants below. The search text is matched anywhere in the column: "cinta" becomes
        ' "%cinta%", which matches "aku cinta kamu".
        Try

            Dim connection As MySqlConnection
            ' An apostrophe gets a backslash in front of it, so O'Brien becomes O\'Brien before it
            ' is wrapped in the pattern.
            lcTextSearch = lcTextSearch.Replace("'", "\'")
            ' A new connection is made on each call from FLoading's user, password and database
            ' labels plus the host in txthostaddress.
            connection = New MySqlConnection("server=" & txthostaddress.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text & "")
            If connection.State = ConnectionState.Closed Then connection.Open()

            ' A category of "1" drops the category filter. Any other value adds category =
            ' @category, so "3" returns only rows of category 3. Both forms cap the result at 1000
            ' rows.
            If (lcCatName = "1") Then
                ' The searched column names from lcTextBy1 and lcTextBy2 go into the SQL as text,
                ' so they must be real t_lagu columns such as title1/title2 or singer1/singer2.
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  FROM t_lagu where " & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search limit 1000 "
            Else
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) AND category = @category limit 1000 "
            End If

            ' File ini berisi daftar semua lagu karaoke yang ada di server --- sbg list menu karaoke

            Dim command As New MySqlCommand(sqlQRY, connection)
            command.Parameters.AddWithValue("@search", "%" & lcTextSearch & "%")
            command.Parameters.AddWithValue("@category", lcCatName)
            da = New MySqlDataAdapter(command)

            ds = New DataSet
            ' Each call fills a new DataSet. dtSource then points at its t_lagu table, which is
            ' the same field the DataBindToDataGrid* methods bind.
            da.Fill(ds, "t_lagu")
            dtSource = ds.Tables("t_lagu")
            ' With AutoGenerateColumns off, the grid keeps its designer columns. Columns(0) to
            ' Columns(7) must exist, or the indexing throws and the remaining setup in this Try is
            ' skipped.
            dgvSongList.AutoGenerateColumns = False
            dgvSongList.DataSource = dtSource ' Dtgv nama objek dari tampilan data

            dgvSongList.Columns(0).Visible = True
            dgvSongList.Columns(1).Visible = True

            dgvSongList.Columns(2).Visible = False
            dgvSongList.Columns(3).Visible = False
            dgvSongList.Columns(4).Visible = False
            dgvSongList.Columns(5).Visible = False
            dgvSongList.Columns(6).Visible = False
            dgvSongList.Columns(7).Visible = False

            ' Column 0 is aligned left and column 1 right, so the two shown values sit at opposite
            ' edges of each row; columns 2 to 7 stay hidden.
            dgvSongList.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgvSongList.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            dgvSongList.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvSongList.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            'Untuk Jarak Antara Judul dan penyanyi kiri kanan


            If connection.State = ConnectionState.Open Then connection.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new background thread from the stored programLoadStart delegate on each call and
    ''' returns at once. Being a background thread, it does not keep the process alive when the
    ''' application closes.
    ''' </summary>
    Private Sub DBQueryLoad(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String)

        programLoad = New Thread(programLoadStart)
        programLoad.IsBackground = True
        programLoad.Name = "UpdateThreadLoad"
        programLoad.Start()

    End Sub

    ''' <summary>
    ''' Touches dgvSongList, so it must run on the form's thread. QueryDataBaseLoad posts
    ''' CallDataBindToDataGridLoad with BeginInvoke after setting dtSource, and this method binds
    ''' whatever dtSource holds when it runs.
    ''' </summary>
    Private Sub DataBindToDataGridLoad()

        Try
            ' Fungsi Menampilkan data ke dalam dataGridView dan variable dtSource adalah data hasil query pada method DBQuery
            ' File ini yang menampilkan data tersebut pada dataGridView
            dgvSongList.AutoGenerateColumns = False
            dgvSongList.DataSource = dtSource ' Dtgv nama objek dari tampilan data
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
    ''' Builds the Load query from the class-level lcTextBy1, lcTextBy2, lcCatName and lcTextSearch
    ''' fields, so whatever PlayerBody_Load or another caller last stored there decides the result.
    ''' </summary>
    Private Sub QueryDataBaseLoad()
        Try

            Dim connection As MySqlConnection

            ' The escaped text is written back to the shared lcTextSearch field, not to a local
            ' copy.
            lcTextSearch = lcTextSearch.Replace("'", "\'")

            connection = New MySqlConnection("server=" & txthostaddress.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text & "")

            If connection.State = ConnectionState.Closed Then connection.Open()

            If (lcCatName = "1") Then
                ' lagu_id is listed twice here, giving ten result columns against nine in the
                ' other queries.
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id , lagu_id FROM t_lagu where " & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search limit 1000 "
            Else
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id , lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) AND category = @category limit 1000 "
            End If

            ' File ini berisi daftar semua lagu karaoke yang ada di server --- sbg list menu karaoke

            Dim command As New MySqlCommand(sqlQRY, connection)
            ' Unlike DBProgramLoad, this pattern only appends %, so it matches from the start of
            ' the value: "cin" becomes "cin%", which matches "cinta" but not "aku cinta". An empty
            ' search becomes "%" and matches every non-null value.
            command.Parameters.AddWithValue("@search", lcTextSearch & "%")
            command.Parameters.AddWithValue("@category", lcCatName)
            da = New MySqlDataAdapter(command)
            ds = New DataSet
            da.Fill(ds, "t_lagu")


            ' dtSource is shared with the UI thread and is assigned before BeginInvoke, so the
            ' bind sees the new table.
            dtSource = ds.Tables("t_lagu")
            If connection.State = ConnectionState.Open Then
                connection.Close()
                connection.Dispose()
                connection = Nothing
            End If
            ' Controls may only be touched on the thread that created them, so the grid update is
            ' posted to the form's thread instead of being done here. BeginInvoke returns without
            ' waiting for it.
            Me.BeginInvoke(CallDataBindToDataGridLoad)

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Logic Pencarian untuk Hits"


    ''' <summary>
    ''' Same thread pattern as DBQueryLoad, started from the programHitsStart delegate.
    ''' </summary>
    Private Sub DBQueryHits(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String)

        programHits = New Thread(programHitsStart)
        programHits.IsBackground = True
        programHits.Name = "UpdateThreadHits"
        programHits.Start()

    End Sub

    ''' <summary>
    ''' UI-thread binding step for the hits list, with the same column layout as
    ''' DataBindToDataGridLoad.
    ''' </summary>
    Private Sub DataBindToDataGridHits()

        Try
            ' Fungsi Menampilkan data ke dalam dataGridView dan variable dtSource adalah data hasil query pada method DBQuery
            ' File ini yang menampilkan data tersebut pada dataGridView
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
    ''' Adds hits = '1' to the Load filter, so only rows flagged as hits come back. Matching is
    ''' still by prefix and capped at 1000 rows.
    ''' </summary>
    Private Sub QueryDataBaseHits()
        Try

            Dim connection As MySqlConnection

            lcTextSearch = lcTextSearch.Replace("'", "\'")

            connection = New MySqlConnection("server=" & txthostaddress.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text & "")

            If connection.State = ConnectionState.Closed Then connection.Open()

            If (lcCatName = "1") Then
                ' The two LIKE tests are in parentheses so the hits and category conditions apply
                ' to both of them, not just to the second OR branch.
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) and hits = '1' limit 1000 "
            Else
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) And hits = '1' AND category = @category limit 1000 "
            End If

            ' File ini berisi daftar semua lagu karaoke yang ada di server --- sbg list menu karaoke

            Dim command As New MySqlCommand(sqlQRY, connection)
            command.Parameters.AddWithValue("@search", lcTextSearch & "%")
            command.Parameters.AddWithValue("@category", lcCatName)
            da = New MySqlDataAdapter(command)
            ds = New DataSet
            da.Fill(ds, "t_lagu")

            dtSource = ds.Tables("t_lagu")
            If connection.State = ConnectionState.Open Then
                connection.Close()
                connection.Dispose()
                connection = Nothing
            End If
            Me.BeginInvoke(CallDataBindToDataGridHits)

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Logic Pencarian untuk Popular"


    ''' <summary>
    ''' Same thread pattern as DBQueryLoad, started from the programPopularStart delegate.
    ''' </summary>
    Private Sub DBQueryPopular(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String)

        programPopular = New Thread(programPopularStart)
        programPopular.IsBackground = True
        programPopular.Name = "UpdateThreadPopular"
        programPopular.Start()

    End Sub

    Private Sub DataBindToDataGridPopular()

        Try
            ' Fungsi Menampilkan data ke dalam dataGridView dan variable dtSource adalah data hasil query pada method DBQuery
            ' File ini yang menampilkan data tersebut pada dataGridView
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
    ''' Filters like the Load query but sorts by popular from highest to lowest before the 1000-row
    ''' cap, so the cap keeps the most popular matches.
    ''' </summary>
    Private Sub QueryDataBasePopular()
        Try

            Dim connection As MySqlConnection

            lcTextSearch = lcTextSearch.Replace("'", "\'")

            connection = New MySqlConnection("server=" & txthostaddress.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text & "")

            If connection.State = ConnectionState.Closed Then connection.Open()

            If (lcCatName = "1") Then
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) " & "ORDER BY popular DESC limit 1000 "
            Else
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) AND category = @category " & "ORDER BY popular DESC limit 1000 "
            End If

            ' File ini berisi daftar semua lagu karaoke yang ada di server --- sbg list menu karaoke

            Dim command As New MySqlCommand(sqlQRY, connection)
            command.Parameters.AddWithValue("@search", lcTextSearch & "%")
            command.Parameters.AddWithValue("@category", lcCatName)
            da = New MySqlDataAdapter(command)
            ds = New DataSet
            da.Fill(ds, "t_lagu")

            dtSource = ds.Tables("t_lagu")
            If connection.State = ConnectionState.Open Then
                connection.Close()
                connection.Dispose()
                connection = Nothing
            End If
            Me.BeginInvoke(CallDataBindToDataGridPopular)

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Logic Pencarian untuk New"


    ''' <summary>
    ''' Same thread pattern as DBQueryLoad, started from the programNewStart delegate.
    ''' </summary>
    Private Sub DBQueryNew(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String)

        programNew = New Thread(programNewStart)
        programNew.IsBackground = True
        programNew.Name = "UpdateThreadNew"
        programNew.Start()

    End Sub

    Private Sub DataBindToDataGridNew()

        Try
            ' Fungsi Menampilkan data ke dalam dataGridView dan variable dtSource adalah data hasil query pada method DBQuery
            ' File ini yang menampilkan data tersebut pada dataGridView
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
    ''' Sorts by lagu_id from highest to lowest and keeps only 200 rows. If ids 1 to 500 all match,
    ''' rows 500 down to 301 are returned.
    ''' </summary>
    Private Sub QueryDataBaseNew()
        Try

            Dim connection As MySqlConnection

            lcTextSearch = lcTextSearch.Replace("'", "\'")

            connection = New MySqlConnection("server=" & txthostaddress.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text & "")

            If connection.State = ConnectionState.Closed Then connection.Open()

            If (lcCatName = "1") Then
                ' Without a category filter there is a single OR, so no parentheses are needed
                ' here.
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where " & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search order by lagu_id desc limit 200"
            ElseIf lcCatName <> "1" Then
                sqlQRY = "SELECT title1, singer1, path, vol, vocal, category, hits, popular, lagu_id  from t_lagu where (" & lcTextBy1 & " Like @search or " & lcTextBy2 & " Like @search) AND category = @category order by lagu_id desc limit 200 "

            End If

            ' File ini berisi daftar semua lagu karaoke yang ada di server --- sbg list menu karaoke

            Dim command As New MySqlCommand(sqlQRY, connection)
            command.Parameters.AddWithValue("@search", lcTextSearch & "%")
            command.Parameters.AddWithValue("@category", lcCatName)
            da = New MySqlDataAdapter(command)
            ds = New DataSet
            da.Fill(ds, "t_lagu")

            dtSource = ds.Tables("t_lagu")
            If connection.State = ConnectionState.Open Then connection.Close()
            Me.BeginInvoke(CallDataBindToDataGridNew)

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Logic Pencarian Hasil Global Setelah Di Search"
    ''' <summary>
    ''' Starts the search thread from the programLoadSearchStart delegate, the same way as the other
    ''' DBQuery* starters. It takes two extra values, lcRecNo and lcPageSize.
    ''' </summary>
    Private Sub DBQuerySearch(ByVal lcTextBy1 As String, ByVal lcTextBy2 As String, ByVal lcCatName As String, ByVal lcTextSearch As String, ByVal lcRecNo As String, ByVal lcPageSize As String)

        programLoadSearch = New Thread(programLoadSearchStart)
        programLoadSearch.IsBackground = True
        programLoadSearch.Name = "UpdateThreadSearch"
        programLoadSearch.Start()

    End Sub

    ''' <summary>
    ''' UI-thread binding step for the search list, with the same setup as the other
    ''' DataBindToDataGrid* methods: columns 0 and 1 shown with left and right alignment, and
    ''' columns 2 to 7 hidden.
    ''' </summary>
    Private Sub DataBindToDataGridSearch()

        Try
            ' Fungsi Menampilkan data ke dalam dataGridView dan variable dtSource adalah data hasil query pada method DBQuery
            ' File ini yang menampilkan data tersebut pada dataGridView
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
