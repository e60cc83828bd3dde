<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dgvForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlSonglist = New System.Windows.Forms.Panel()
        Me.dgvSongList = New System.Windows.Forms.DataGridView()
        Me.Singer_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Title_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Path_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Volume_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hits_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Popular_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMovie = New System.Windows.Forms.Panel()
        Me.dgvMovieList = New System.Windows.Forms.DataGridView()
        Me.title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.artist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.path = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvPlayList = New System.Windows.Forms.DataGridView()
        Me.Popular_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hits_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Volume_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Path_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Title_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Singer_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlPlaylist = New System.Windows.Forms.Panel()
        Me.pnlSonglist.SuspendLayout()
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMovie.SuspendLayout()
        CType(Me.dgvMovieList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlaylist.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSonglist
        '
        Me.pnlSonglist.Controls.Add(Me.dgvSongList)
        Me.pnlSonglist.Location = New System.Drawing.Point(0, 0)
        Me.pnlSonglist.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSonglist.Name = "pnlSonglist"
        Me.pnlSonglist.Size = New System.Drawing.Size(650, 300)
        Me.pnlSonglist.TabIndex = 0
        '
        'dgvSongList
        '
        Me.dgvSongList.AllowUserToAddRows = False
        Me.dgvSongList.AllowUserToDeleteRows = False
        Me.dgvSongList.AllowUserToResizeColumns = False
        Me.dgvSongList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSongList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSongList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSongList.ColumnHeadersVisible = False
        Me.dgvSongList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Singer_Song, Me.Title_Song, Me.Path_Song, Me.Volume_Song, Me.Channel_Song, Me.Category_Song, Me.Hits_Song, Me.Popular_Song})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvSongList.EnableHeadersVisualStyles = False
        Me.dgvSongList.GridColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.Location = New System.Drawing.Point(0, 0)
        Me.dgvSongList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvSongList.MultiSelect = False
        Me.dgvSongList.Name = "dgvSongList"
        Me.dgvSongList.ReadOnly = True
        Me.dgvSongList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvSongList.RowHeadersVisible = False
        Me.dgvSongList.RowHeadersWidth = 33
        Me.dgvSongList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvSongList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvSongList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgvSongList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvSongList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvSongList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvSongList.RowTemplate.Height = 33
        Me.dgvSongList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSongList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSongList.ShowCellErrors = False
        Me.dgvSongList.ShowCellToolTips = False
        Me.dgvSongList.ShowEditingIcon = False
        Me.dgvSongList.ShowRowErrors = False
        Me.dgvSongList.Size = New System.Drawing.Size(650, 300)
        Me.dgvSongList.TabIndex = 19
        '
        'Singer_Song
        '
        Me.Singer_Song.DataPropertyName = "singer1"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Singer_Song.DefaultCellStyle = DataGridViewCellStyle9
        Me.Singer_Song.HeaderText = "Singer"
        Me.Singer_Song.Name = "Singer_Song"
        Me.Singer_Song.ReadOnly = True
        Me.Singer_Song.Width = 325
        '
        'Title_Song
        '
        Me.Title_Song.DataPropertyName = "title1"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Title_Song.DefaultCellStyle = DataGridViewCellStyle10
        Me.Title_Song.HeaderText = "Title"
        Me.Title_Song.Name = "Title_Song"
        Me.Title_Song.ReadOnly = True
        Me.Title_Song.Width = 325
        '
        'Path_Song
        '
        Me.Path_Song.DataPropertyName = "path"
        Me.Path_Song.HeaderText = "Path"
        Me.Path_Song.Name = "Path_Song"
        Me.Path_Song.ReadOnly = True
        Me.Path_Song.Visible = False
        '
        'Volume_Song
        '
        Me.Volume_Song.DataPropertyName = "vol"
        Me.Volume_Song.HeaderText = "Volume"
        Me.Volume_Song.Name = "Volume_Song"
        Me.Volume_Song.ReadOnly = True
        Me.Volume_Song.Visible = False
        '
        'Channel_Song
        '
        Me.Channel_Song.DataPropertyName = "vocal"
        Me.Channel_Song.HeaderText = "Channel"
        Me.Channel_Song.Name = "Channel_Song"
        Me.Channel_Song.ReadOnly = True
        Me.Channel_Song.Visible = False
        '
        'Category_Song
        '
        Me.Category_Song.DataPropertyName = "category"
        Me.Category_Song.HeaderText = "Category"
        Me.Category_Song.Name = "Category_Song"
        Me.Category_Song.ReadOnly = True
        Me.Category_Song.Visible = False
        '
        'Hits_Song
        '
        Me.Hits_Song.DataPropertyName = "hits"
        Me.Hits_Song.HeaderText = "Hits"
        Me.Hits_Song.Name = "Hits_Song"
        Me.Hits_Song.ReadOnly = True
        Me.Hits_Song.Visible = False
        '
        'Popular_Song
        '
        Me.Popular_Song.DataPropertyName = "popular"
        Me.Popular_Song.HeaderText = "Popular"
        Me.Popular_Song.Name = "Popular_Song"
        Me.Popular_Song.ReadOnly = True
        Me.Popular_Song.Visible = False
        '
        'pnlMovie
        '
        Me.pnlMovie.Controls.Add(Me.dgvMovieList)
        Me.pnlMovie.Location = New System.Drawing.Point(0, 0)
        Me.pnlMovie.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMovie.Name = "pnlMovie"
        Me.pnlMovie.Size = New System.Drawing.Size(650, 300)
        Me.pnlMovie.TabIndex = 23
        '
        'dgvMovieList
        '
        Me.dgvMovieList.AllowUserToAddRows = False
        Me.dgvMovieList.AllowUserToDeleteRows = False
        Me.dgvMovieList.AllowUserToResizeColumns = False
        Me.dgvMovieList.AllowUserToResizeRows = False
        Me.dgvMovieList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvMovieList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMovieList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvMovieList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMovieList.ColumnHeadersVisible = False
        Me.dgvMovieList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.title, Me.artist, Me.path, Me.vol})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvMovieList.EnableHeadersVisualStyles = False
        Me.dgvMovieList.GridColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvMovieList.Location = New System.Drawing.Point(0, 0)
        Me.dgvMovieList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvMovieList.MultiSelect = False
        Me.dgvMovieList.Name = "dgvMovieList"
        Me.dgvMovieList.ReadOnly = True
        Me.dgvMovieList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMovieList.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvMovieList.RowHeadersVisible = False
        Me.dgvMovieList.RowHeadersWidth = 30
        Me.dgvMovieList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvMovieList.RowTemplate.Height = 30
        Me.dgvMovieList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvMovieList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMovieList.ShowCellErrors = False
        Me.dgvMovieList.ShowCellToolTips = False
        Me.dgvMovieList.ShowEditingIcon = False
        Me.dgvMovieList.ShowRowErrors = False
        Me.dgvMovieList.Size = New System.Drawing.Size(650, 300)
        Me.dgvMovieList.TabIndex = 11
        '
        'title
        '
        Me.title.DataPropertyName = "title"
        Me.title.HeaderText = "Title"
        Me.title.Name = "title"
        Me.title.ReadOnly = True
        Me.title.Width = 5
        '
        'artist
        '
        Me.artist.DataPropertyName = "artist"
        Me.artist.HeaderText = "Artis"
        Me.artist.Name = "artist"
        Me.artist.ReadOnly = True
        Me.artist.Visible = False
        Me.artist.Width = 5
        '
        'path
        '
        Me.path.DataPropertyName = "path"
        Me.path.HeaderText = "Path"
        Me.path.Name = "path"
        Me.path.ReadOnly = True
        Me.path.Visible = False
        Me.path.Width = 5
        '
        'vol
        '
        Me.vol.DataPropertyName = "vol"
        Me.vol.HeaderText = "Volume"
        Me.vol.Name = "vol"
        Me.vol.ReadOnly = True
        Me.vol.Visible = False
        Me.vol.Width = 5
        '
        'dgvPlayList
        '
        Me.dgvPlayList.AllowUserToAddRows = False
        Me.dgvPlayList.AllowUserToDeleteRows = False
        Me.dgvPlayList.AllowUserToResizeColumns = False
        Me.dgvPlayList.AllowUserToResizeRows = False
        Me.dgvPlayList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvPlayList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPlayList.ColumnHeadersVisible = False
        Me.dgvPlayList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Singer_Play, Me.Title_Play, Me.Path_Play, Me.Volume_Play, Me.Channel_Play, Me.Category_Play, Me.Hits_Play, Me.Popular_Play})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvPlayList.EnableHeadersVisualStyles = False
        Me.dgvPlayList.GridColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.Location = New System.Drawing.Point(0, 0)
        Me.dgvPlayList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvPlayList.MultiSelect = False
        Me.dgvPlayList.Name = "dgvPlayList"
        Me.dgvPlayList.ReadOnly = True
        Me.dgvPlayList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvPlayList.RowHeadersVisible = False
        Me.dgvPlayList.RowHeadersWidth = 33
        Me.dgvPlayList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvPlayList.RowTemplate.Height = 33
        Me.dgvPlayList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvPlayList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPlayList.ShowCellErrors = False
        Me.dgvPlayList.ShowCellToolTips = False
        Me.dgvPlayList.ShowEditingIcon = False
        Me.dgvPlayList.ShowRowErrors = False
        Me.dgvPlayList.Size = New System.Drawing.Size(650, 300)
        Me.dgvPlayList.TabIndex = 10
        '
        'Popular_Play
        '
        Me.Popular_Play.DataPropertyName = "popular"
        Me.Popular_Play.HeaderText = "Popular"
        Me.Popular_Play.Name = "Popular_Play"
        Me.Popular_Play.ReadOnly = True
        Me.Popular_Play.Visible = False
        '
        'Hits_Play
        '
        Me.Hits_Play.DataPropertyName = "hits"
        Me.Hits_Play.HeaderText = "Hits"
        Me.Hits_Play.Name = "Hits_Play"
        Me.Hits_Play.ReadOnly = True
        Me.Hits_Play.Visible = False
        '
        'Category_Play
        '
        Me.Category_Play.DataPropertyName = "category"
        Me.Category_Play.HeaderText = "Category"
        Me.Category_Play.Name = "Category_Play"
        Me.Category_Play.ReadOnly = True
        Me.Category_Play.Visible = False
        '
        'Channel_Play
        '
        Me.Channel_Play.DataPropertyName = "vocal"
        Me.Channel_Play.HeaderText = "Channel"
        Me.Channel_Play.Name = "Channel_Play"
        Me.Channel_Play.ReadOnly = True
        Me.Channel_Play.Visible = False
        '
        'Volume_Play
        '
        Me.Volume_Play.DataPropertyName = "vol"
        Me.Volume_Play.HeaderText = "Volume"
        Me.Volume_Play.Name = "Volume_Play"
        Me.Volume_Play.ReadOnly = True
        Me.Volume_Play.Visible = False
        '
        'Path_Play
        '
        Me.Path_Play.DataPropertyName = "path"
        Me.Path_Play.HeaderText = "Path"
        Me.Path_Play.Name = "Path_Play"
        Me.Path_Play.ReadOnly = True
        Me.Path_Play.Visible = False
        '
        'Title_Play
        '
        Me.Title_Play.DataPropertyName = "title1"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle18.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Title_Play.DefaultCellStyle = DataGridViewCellStyle18
        Me.Title_Play.HeaderText = "Title"
        Me.Title_Play.Name = "Title_Play"
        Me.Title_Play.ReadOnly = True
        Me.Title_Play.Width = 325
        '
        'Singer_Play
        '
        Me.Singer_Play.DataPropertyName = "singer1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Singer_Play.DefaultCellStyle = DataGridViewCellStyle4
        Me.Singer_Play.HeaderText = "Singer"
        Me.Singer_Play.Name = "Singer_Play"
        Me.Singer_Play.ReadOnly = True
        Me.Singer_Play.Width = 325
        '
        'pnlPlaylist
        '
        Me.pnlPlaylist.Controls.Add(Me.dgvPlayList)
        Me.pnlPlaylist.Location = New System.Drawing.Point(0, 0)
        Me.pnlPlaylist.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlPlaylist.Name = "pnlPlaylist"
        Me.pnlPlaylist.Size = New System.Drawing.Size(650, 300)
        Me.pnlPlaylist.TabIndex = 20
        '
        'dgvForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(650, 300)
        Me.Controls.Add(Me.pnlSonglist)
        Me.Controls.Add(Me.pnlPlaylist)
        Me.Controls.Add(Me.pnlMovie)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "dgvForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "dgvForm"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.pnlSonglist.ResumeLayout(False)
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMovie.ResumeLayout(False)
        CType(Me.dgvMovieList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlaylist.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSonglist As Panel
    Friend WithEvents dgvSongList As DataGridView
    Friend WithEvents Singer_Song As DataGridViewTextBoxColumn
    Friend WithEvents Title_Song As DataGridViewTextBoxColumn
    Friend WithEvents Path_Song As DataGridViewTextBoxColumn
    Friend WithEvents Volume_Song As DataGridViewTextBoxColumn
    Friend WithEvents Channel_Song As DataGridViewTextBoxColumn
    Friend WithEvents Category_Song As DataGridViewTextBoxColumn
    Friend WithEvents Hits_Song As DataGridViewTextBoxColumn
    Friend WithEvents Popular_Song As DataGridViewTextBoxColumn
    Friend WithEvents pnlMovie As Panel
    Friend WithEvents dgvMovieList As DataGridView
    Friend WithEvents title As DataGridViewTextBoxColumn
    Friend WithEvents artist As DataGridViewTextBoxColumn
    Friend WithEvents path As DataGridViewTextBoxColumn
    Friend WithEvents vol As DataGridViewTextBoxColumn
    Friend WithEvents dgvPlayList As DataGridView
    Friend WithEvents Singer_Play As DataGridViewTextBoxColumn
    Friend WithEvents Title_Play As DataGridViewTextBoxColumn
    Friend WithEvents Path_Play As DataGridViewTextBoxColumn
    Friend WithEvents Volume_Play As DataGridViewTextBoxColumn
    Friend WithEvents Channel_Play As DataGridViewTextBoxColumn
    Friend WithEvents Category_Play As DataGridViewTextBoxColumn
    Friend WithEvents Hits_Play As DataGridViewTextBoxColumn
    Friend WithEvents Popular_Play As DataGridViewTextBoxColumn
    Friend WithEvents pnlPlaylist As Panel
End Class
