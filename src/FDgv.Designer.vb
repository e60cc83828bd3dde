<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDgv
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvPlayList = New System.Windows.Forms.DataGridView()
        Me.Singer_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Title_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Path_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Volume_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hits_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Popular_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlSongPlaylist = New System.Windows.Forms.Panel()
        Me.dgvMovieList = New System.Windows.Forms.DataGridView()
        Me.title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.artist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.path = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlSongMovie = New System.Windows.Forms.Panel()
        Me.dgvSongList = New System.Windows.Forms.DataGridView()
        Me.Singer_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Title_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Path_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Volume_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hits_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Popular_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlSonglist = New System.Windows.Forms.Panel()
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMovieList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvPlayList
        '
        Me.dgvPlayList.AllowUserToAddRows = False
        Me.dgvPlayList.AllowUserToDeleteRows = False
        Me.dgvPlayList.AllowUserToResizeColumns = False
        Me.dgvPlayList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPlayList.BackgroundColor = System.Drawing.Color.Maroon
        Me.dgvPlayList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPlayList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPlayList.ColumnHeadersVisible = False
        Me.dgvPlayList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Singer_Play, Me.Title_Play, Me.Path_Play, Me.Volume_Play, Me.Channel_Play, Me.Category_Play, Me.Hits_Play, Me.Popular_Play})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvPlayList.EnableHeadersVisualStyles = False
        Me.dgvPlayList.GridColor = System.Drawing.Color.Maroon
        Me.dgvPlayList.Location = New System.Drawing.Point(0, 0)
        Me.dgvPlayList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvPlayList.MultiSelect = False
        Me.dgvPlayList.Name = "dgvPlayList"
        Me.dgvPlayList.ReadOnly = True
        Me.dgvPlayList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvPlayList.RowHeadersVisible = False
        Me.dgvPlayList.RowHeadersWidth = 33
        Me.dgvPlayList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Maroon
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Yellow
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Maroon
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.dgvPlayList.RowTemplate.Height = 33
        Me.dgvPlayList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvPlayList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPlayList.ShowCellErrors = False
        Me.dgvPlayList.ShowCellToolTips = False
        Me.dgvPlayList.ShowEditingIcon = False
        Me.dgvPlayList.ShowRowErrors = False
        Me.dgvPlayList.Size = New System.Drawing.Size(650, 300)
        Me.dgvPlayList.TabIndex = 11
        '
        'Singer_Play
        '
        Me.Singer_Play.DataPropertyName = "singer1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Singer_Play.DefaultCellStyle = DataGridViewCellStyle3
        Me.Singer_Play.HeaderText = "Singer"
        Me.Singer_Play.Name = "Singer_Play"
        Me.Singer_Play.ReadOnly = True
        Me.Singer_Play.Width = 325
        '
        'Title_Play
        '
        Me.Title_Play.DataPropertyName = "title1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Title_Play.DefaultCellStyle = DataGridViewCellStyle4
        Me.Title_Play.HeaderText = "Title"
        Me.Title_Play.Name = "Title_Play"
        Me.Title_Play.ReadOnly = True
        Me.Title_Play.Width = 325
        '
        'Path_Play
        '
        Me.Path_Play.DataPropertyName = "path"
        Me.Path_Play.HeaderText = "Path"
        Me.Path_Play.Name = "Path_Play"
        Me.Path_Play.ReadOnly = True
        Me.Path_Play.Visible = False
        '
        'Volume_Play
        '
        Me.Volume_Play.DataPropertyName = "vol"
        Me.Volume_Play.HeaderText = "Volume"
        Me.Volume_Play.Name = "Volume_Play"
        Me.Volume_Play.ReadOnly = True
        Me.Volume_Play.Visible = False
        '
        'Channel_Play
        '
        Me.Channel_Play.DataPropertyName = "vocal"
        Me.Channel_Play.HeaderText = "Channel"
        Me.Channel_Play.Name = "Channel_Play"
        Me.Channel_Play.ReadOnly = True
        Me.Channel_Play.Visible = False
        '
        'Category_Play
        '
        Me.Category_Play.DataPropertyName = "category"
        Me.Category_Play.HeaderText = "Category"
        Me.Category_Play.Name = "Category_Play"
        Me.Category_Play.ReadOnly = True
        Me.Category_Play.Visible = False
        '
        'Hits_Play
        '
        Me.Hits_Play.DataPropertyName = "hits"
        Me.Hits_Play.HeaderText = "Hits"
        Me.Hits_Play.Name = "Hits_Play"
        Me.Hits_Play.ReadOnly = True
        Me.Hits_Play.Visible = False
        '
        'Popular_Play
        '
        Me.Popular_Play.DataPropertyName = "popular"
        Me.Popular_Play.HeaderText = "Popular"
        Me.Popular_Play.Name = "Popular_Play"
        Me.Popular_Play.ReadOnly = True
        Me.Popular_Play.Visible = False
        '
        'pnlSongPlaylist
        '
        Me.pnlSongPlaylist.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlSongPlaylist.Location = New System.Drawing.Point(0, 0)
        Me.pnlSongPlaylist.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSongPlaylist.Name = "pnlSongPlaylist"
        Me.pnlSongPlaylist.Size = New System.Drawing.Size(650, 300)
        Me.pnlSongPlaylist.TabIndex = 136
        '
        'dgvMovieList
        '
        Me.dgvMovieList.AllowUserToAddRows = False
        Me.dgvMovieList.AllowUserToDeleteRows = False
        Me.dgvMovieList.AllowUserToResizeColumns = False
        Me.dgvMovieList.AllowUserToResizeRows = False
        Me.dgvMovieList.BackgroundColor = System.Drawing.Color.Maroon
        Me.dgvMovieList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMovieList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvMovieList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMovieList.ColumnHeadersVisible = False
        Me.dgvMovieList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.title, Me.artist, Me.path, Me.vol})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvMovieList.EnableHeadersVisualStyles = False
        Me.dgvMovieList.GridColor = System.Drawing.Color.Maroon
        Me.dgvMovieList.Location = New System.Drawing.Point(0, 0)
        Me.dgvMovieList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvMovieList.MultiSelect = False
        Me.dgvMovieList.Name = "dgvMovieList"
        Me.dgvMovieList.ReadOnly = True
        Me.dgvMovieList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMovieList.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvMovieList.RowHeadersVisible = False
        Me.dgvMovieList.RowHeadersWidth = 30
        Me.dgvMovieList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Maroon
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Yellow
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Maroon
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.dgvMovieList.RowTemplate.Height = 30
        Me.dgvMovieList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvMovieList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMovieList.ShowCellErrors = False
        Me.dgvMovieList.ShowCellToolTips = False
        Me.dgvMovieList.ShowEditingIcon = False
        Me.dgvMovieList.ShowRowErrors = False
        Me.dgvMovieList.Size = New System.Drawing.Size(650, 300)
        Me.dgvMovieList.TabIndex = 137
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
        'pnlSongMovie
        '
        Me.pnlSongMovie.BackColor = System.Drawing.Color.Blue
        Me.pnlSongMovie.Location = New System.Drawing.Point(0, 0)
        Me.pnlSongMovie.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSongMovie.Name = "pnlSongMovie"
        Me.pnlSongMovie.Size = New System.Drawing.Size(650, 300)
        Me.pnlSongMovie.TabIndex = 138
        '
        'dgvSongList
        '
        Me.dgvSongList.AllowUserToAddRows = False
        Me.dgvSongList.AllowUserToDeleteRows = False
        Me.dgvSongList.AllowUserToResizeColumns = False
        Me.dgvSongList.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvSongList.BackgroundColor = System.Drawing.Color.Maroon
        Me.dgvSongList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvSongList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSongList.ColumnHeadersVisible = False
        Me.dgvSongList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Singer_Song, Me.Title_Song, Me.Path_Song, Me.Volume_Song, Me.Channel_Song, Me.Category_Song, Me.Hits_Song, Me.Popular_Song})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgvSongList.EnableHeadersVisualStyles = False
        Me.dgvSongList.GridColor = System.Drawing.Color.Maroon
        Me.dgvSongList.Location = New System.Drawing.Point(0, 0)
        Me.dgvSongList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvSongList.MultiSelect = False
        Me.dgvSongList.Name = "dgvSongList"
        Me.dgvSongList.ReadOnly = True
        Me.dgvSongList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvSongList.RowHeadersVisible = False
        Me.dgvSongList.RowHeadersWidth = 33
        Me.dgvSongList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvSongList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Maroon
        Me.dgvSongList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvSongList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Yellow
        Me.dgvSongList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvSongList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Maroon
        Me.dgvSongList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.dgvSongList.RowTemplate.Height = 33
        Me.dgvSongList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSongList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSongList.ShowCellErrors = False
        Me.dgvSongList.ShowCellToolTips = False
        Me.dgvSongList.ShowEditingIcon = False
        Me.dgvSongList.ShowRowErrors = False
        Me.dgvSongList.Size = New System.Drawing.Size(650, 300)
        Me.dgvSongList.TabIndex = 139
        '
        'Singer_Song
        '
        Me.Singer_Song.DataPropertyName = "singer1"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Singer_Song.DefaultCellStyle = DataGridViewCellStyle14
        Me.Singer_Song.HeaderText = "Singer"
        Me.Singer_Song.Name = "Singer_Song"
        Me.Singer_Song.ReadOnly = True
        Me.Singer_Song.Width = 325
        '
        'Title_Song
        '
        Me.Title_Song.DataPropertyName = "title1"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Title_Song.DefaultCellStyle = DataGridViewCellStyle15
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
        'pnlSonglist
        '
        Me.pnlSonglist.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlSonglist.Location = New System.Drawing.Point(0, 0)
        Me.pnlSonglist.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSonglist.Name = "pnlSonglist"
        Me.pnlSonglist.Size = New System.Drawing.Size(650, 300)
        Me.pnlSonglist.TabIndex = 140
        '
        'FDgv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(650, 300)
        Me.Controls.Add(Me.dgvSongList)
        Me.Controls.Add(Me.pnlSongMovie)
        Me.Controls.Add(Me.dgvMovieList)
        Me.Controls.Add(Me.pnlSongPlaylist)
        Me.Controls.Add(Me.dgvPlayList)
        Me.Controls.Add(Me.pnlSonglist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(188, 215)
        Me.Name = "FDgv"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Maroon
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMovieList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvPlayList As System.Windows.Forms.DataGridView
    Friend WithEvents Singer_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Path_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Volume_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Channel_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hits_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Popular_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlSongPlaylist As System.Windows.Forms.Panel
    Friend WithEvents dgvMovieList As System.Windows.Forms.DataGridView
    Friend WithEvents title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents artist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents path As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlSongMovie As System.Windows.Forms.Panel
    Friend WithEvents dgvSongList As System.Windows.Forms.DataGridView
    Friend WithEvents Singer_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Path_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Volume_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Channel_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hits_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Popular_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlSonglist As System.Windows.Forms.Panel
End Class
