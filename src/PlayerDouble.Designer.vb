Partial Class PlayerDouble
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PlayerDouble))
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.TimerNext2 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerNow2 = New System.Windows.Forms.Timer(Me.components)
        Me.txthostaddress = New System.Windows.Forms.TextBox()
        Me.txtBgName = New System.Windows.Forms.TextBox()
        Me.lblRecNoPage = New System.Windows.Forms.Label()
        Me.lblLastRow2 = New System.Windows.Forms.Label()
        Me.lblRowIndex = New System.Windows.Forms.Label()
        Me.lblTotalDataRec = New System.Windows.Forms.Label()
        Me.lblDataPerPage = New System.Windows.Forms.Label()
        Me.lblTotalData = New System.Windows.Forms.Label()
        Me.txtDuration2 = New System.Windows.Forms.TextBox()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.txtPreset2 = New System.Windows.Forms.TextBox()
        Me.lblTotalPage = New System.Windows.Forms.Label()
        Me.lblTotalRowQuery = New System.Windows.Forms.Label()
        Me.lblLastRow = New System.Windows.Forms.Label()
        Me.lblTotalRow = New System.Windows.Forms.Label()
        Me.lblRecNo = New System.Windows.Forms.Label()
        Me.txtDisplayPageNo = New System.Windows.Forms.TextBox()
        Me.lblNoSound = New System.Windows.Forms.Label()
        Me.lblNoPitch = New System.Windows.Forms.Label()
        Me.lblMicVol = New System.Windows.Forms.Label()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.txtTotalData = New System.Windows.Forms.TextBox()
        Me.txtPageSize = New System.Windows.Forms.TextBox()
        Me.txtPnlSongPlay = New System.Windows.Forms.TextBox()
        Me.txtBy = New System.Windows.Forms.TextBox()
        Me.txtSearchSong = New System.Windows.Forms.TextBox()
        Me.txtRmtCat = New System.Windows.Forms.TextBox()
        Me.txtRndScore2 = New System.Windows.Forms.TextBox()
        Me.txtCheckPlaystate2 = New System.Windows.Forms.TextBox()
        Me.txtPlayerState2 = New System.Windows.Forms.TextBox()
        Me.timercat = New System.Windows.Forms.Timer(Me.components)
        Me.AxShockwaveFlash1 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.timercat2 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_tampilan = New System.Windows.Forms.Label()
        Me.pb_mic = New System.Windows.Forms.PictureBox()
        Me.dgvSongList = New System.Windows.Forms.DataGridView()
        Me.Singer_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Title_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Path_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Volume_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hits_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Popular_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_page = New System.Windows.Forms.Label()
        Me.lbl_btn = New System.Windows.Forms.Label()
        Me.lbl_count = New System.Windows.Forms.Label()
        Me.dgvMovieList = New System.Windows.Forms.DataGridView()
        Me.title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.artist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.path = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.movie_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txt_check = New System.Windows.Forms.TextBox()
        Me.tm_close = New System.Windows.Forms.Timer(Me.components)
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_mic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMovieList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialPort2
        '
        Me.SerialPort2.BaudRate = 38400
        '
        'txthostaddress
        '
        Me.txthostaddress.Location = New System.Drawing.Point(1, 260)
        Me.txthostaddress.Name = "txthostaddress"
        Me.txthostaddress.Size = New System.Drawing.Size(141, 20)
        Me.txthostaddress.TabIndex = 140
        Me.txthostaddress.Visible = False
        '
        'txtBgName
        '
        Me.txtBgName.Location = New System.Drawing.Point(926, 85)
        Me.txtBgName.Name = "txtBgName"
        Me.txtBgName.Size = New System.Drawing.Size(100, 20)
        Me.txtBgName.TabIndex = 133
        Me.txtBgName.Visible = False
        '
        'lblRecNoPage
        '
        Me.lblRecNoPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecNoPage.ForeColor = System.Drawing.Color.White
        Me.lblRecNoPage.Location = New System.Drawing.Point(43, 100)
        Me.lblRecNoPage.Name = "lblRecNoPage"
        Me.lblRecNoPage.Size = New System.Drawing.Size(39, 13)
        Me.lblRecNoPage.TabIndex = 129
        Me.lblRecNoPage.Visible = False
        '
        'lblLastRow2
        '
        Me.lblLastRow2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLastRow2.ForeColor = System.Drawing.Color.White
        Me.lblLastRow2.Location = New System.Drawing.Point(83, 146)
        Me.lblLastRow2.Name = "lblLastRow2"
        Me.lblLastRow2.Size = New System.Drawing.Size(39, 15)
        Me.lblLastRow2.TabIndex = 128
        Me.lblLastRow2.Visible = False
        '
        'lblRowIndex
        '
        Me.lblRowIndex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRowIndex.ForeColor = System.Drawing.Color.White
        Me.lblRowIndex.Location = New System.Drawing.Point(1, 146)
        Me.lblRowIndex.Name = "lblRowIndex"
        Me.lblRowIndex.Size = New System.Drawing.Size(40, 15)
        Me.lblRowIndex.TabIndex = 127
        Me.lblRowIndex.Visible = False
        '
        'lblTotalDataRec
        '
        Me.lblTotalDataRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalDataRec.ForeColor = System.Drawing.Color.White
        Me.lblTotalDataRec.Location = New System.Drawing.Point(43, 114)
        Me.lblTotalDataRec.Name = "lblTotalDataRec"
        Me.lblTotalDataRec.Size = New System.Drawing.Size(40, 15)
        Me.lblTotalDataRec.TabIndex = 126
        Me.lblTotalDataRec.Visible = False
        '
        'lblDataPerPage
        '
        Me.lblDataPerPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDataPerPage.ForeColor = System.Drawing.Color.White
        Me.lblDataPerPage.Location = New System.Drawing.Point(1, 130)
        Me.lblDataPerPage.Name = "lblDataPerPage"
        Me.lblDataPerPage.Size = New System.Drawing.Size(40, 15)
        Me.lblDataPerPage.TabIndex = 125
        Me.lblDataPerPage.Visible = False
        '
        'lblTotalData
        '
        Me.lblTotalData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalData.ForeColor = System.Drawing.Color.White
        Me.lblTotalData.Location = New System.Drawing.Point(1, 114)
        Me.lblTotalData.Name = "lblTotalData"
        Me.lblTotalData.Size = New System.Drawing.Size(40, 15)
        Me.lblTotalData.TabIndex = 124
        Me.lblTotalData.Visible = False
        '
        'txtDuration2
        '
        Me.txtDuration2.Location = New System.Drawing.Point(799, 12)
        Me.txtDuration2.Name = "txtDuration2"
        Me.txtDuration2.Size = New System.Drawing.Size(65, 20)
        Me.txtDuration2.TabIndex = 114
        Me.txtDuration2.Text = "0"
        Me.txtDuration2.Visible = False
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(1, 240)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(100, 20)
        Me.txtStatus.TabIndex = 139
        Me.txtStatus.Visible = False
        '
        'txtPreset2
        '
        Me.txtPreset2.BackColor = System.Drawing.Color.White
        Me.txtPreset2.Location = New System.Drawing.Point(1, 200)
        Me.txtPreset2.Name = "txtPreset2"
        Me.txtPreset2.Size = New System.Drawing.Size(50, 20)
        Me.txtPreset2.TabIndex = 138
        Me.txtPreset2.Visible = False
        '
        'lblTotalPage
        '
        Me.lblTotalPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalPage.ForeColor = System.Drawing.Color.White
        Me.lblTotalPage.Location = New System.Drawing.Point(41, 81)
        Me.lblTotalPage.Name = "lblTotalPage"
        Me.lblTotalPage.Size = New System.Drawing.Size(39, 13)
        Me.lblTotalPage.TabIndex = 119
        Me.lblTotalPage.Visible = False
        '
        'lblTotalRowQuery
        '
        Me.lblTotalRowQuery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalRowQuery.ForeColor = System.Drawing.Color.White
        Me.lblTotalRowQuery.Location = New System.Drawing.Point(1, 0)
        Me.lblTotalRowQuery.Name = "lblTotalRowQuery"
        Me.lblTotalRowQuery.Size = New System.Drawing.Size(69, 13)
        Me.lblTotalRowQuery.TabIndex = 118
        Me.lblTotalRowQuery.Visible = False
        '
        'lblLastRow
        '
        Me.lblLastRow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLastRow.ForeColor = System.Drawing.Color.White
        Me.lblLastRow.Location = New System.Drawing.Point(43, 146)
        Me.lblLastRow.Name = "lblLastRow"
        Me.lblLastRow.Size = New System.Drawing.Size(39, 15)
        Me.lblLastRow.TabIndex = 115
        Me.lblLastRow.Visible = False
        '
        'lblTotalRow
        '
        Me.lblTotalRow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalRow.ForeColor = System.Drawing.Color.White
        Me.lblTotalRow.Location = New System.Drawing.Point(1, 82)
        Me.lblTotalRow.Name = "lblTotalRow"
        Me.lblTotalRow.Size = New System.Drawing.Size(39, 13)
        Me.lblTotalRow.TabIndex = 113
        Me.lblTotalRow.Visible = False
        '
        'lblRecNo
        '
        Me.lblRecNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecNo.ForeColor = System.Drawing.Color.White
        Me.lblRecNo.Location = New System.Drawing.Point(1, 100)
        Me.lblRecNo.Name = "lblRecNo"
        Me.lblRecNo.Size = New System.Drawing.Size(39, 13)
        Me.lblRecNo.TabIndex = 112
        Me.lblRecNo.Visible = False
        '
        'txtDisplayPageNo
        '
        Me.txtDisplayPageNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDisplayPageNo.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisplayPageNo.Location = New System.Drawing.Point(1, 63)
        Me.txtDisplayPageNo.Margin = New System.Windows.Forms.Padding(0)
        Me.txtDisplayPageNo.Name = "txtDisplayPageNo"
        Me.txtDisplayPageNo.Size = New System.Drawing.Size(39, 16)
        Me.txtDisplayPageNo.TabIndex = 111
        Me.txtDisplayPageNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDisplayPageNo.Visible = False
        '
        'lblNoSound
        '
        Me.lblNoSound.BackColor = System.Drawing.Color.White
        Me.lblNoSound.Font = New System.Drawing.Font("Arial", 26.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoSound.ForeColor = System.Drawing.Color.Black
        Me.lblNoSound.Location = New System.Drawing.Point(879, 127)
        Me.lblNoSound.Margin = New System.Windows.Forms.Padding(0)
        Me.lblNoSound.Name = "lblNoSound"
        Me.lblNoSound.Size = New System.Drawing.Size(80, 48)
        Me.lblNoSound.TabIndex = 110
        Me.lblNoSound.Text = "100"
        Me.lblNoSound.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoSound.Visible = False
        '
        'lblNoPitch
        '
        Me.lblNoPitch.BackColor = System.Drawing.Color.White
        Me.lblNoPitch.Font = New System.Drawing.Font("Arial", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoPitch.ForeColor = System.Drawing.Color.Black
        Me.lblNoPitch.Location = New System.Drawing.Point(19, 525)
        Me.lblNoPitch.Margin = New System.Windows.Forms.Padding(0)
        Me.lblNoPitch.Name = "lblNoPitch"
        Me.lblNoPitch.Size = New System.Drawing.Size(64, 48)
        Me.lblNoPitch.TabIndex = 109
        Me.lblNoPitch.Text = "0"
        Me.lblNoPitch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoPitch.Visible = False
        '
        'lblMicVol
        '
        Me.lblMicVol.BackColor = System.Drawing.Color.White
        Me.lblMicVol.Font = New System.Drawing.Font("Arial", 26.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicVol.ForeColor = System.Drawing.Color.Black
        Me.lblMicVol.Location = New System.Drawing.Point(765, 97)
        Me.lblMicVol.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMicVol.Name = "lblMicVol"
        Me.lblMicVol.Size = New System.Drawing.Size(75, 48)
        Me.lblMicVol.TabIndex = 137
        Me.lblMicVol.Text = "up"
        Me.lblMicVol.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMicVol.Visible = False
        '
        'txtCategory
        '
        Me.txtCategory.BackColor = System.Drawing.Color.White
        Me.txtCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCategory.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCategory.ForeColor = System.Drawing.Color.Black
        Me.txtCategory.Location = New System.Drawing.Point(629, 18)
        Me.txtCategory.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.ReadOnly = True
        Me.txtCategory.Size = New System.Drawing.Size(66, 19)
        Me.txtCategory.TabIndex = 108
        Me.txtCategory.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCategory.Visible = False
        '
        'txtTotalData
        '
        Me.txtTotalData.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotalData.Location = New System.Drawing.Point(57, 39)
        Me.txtTotalData.Name = "txtTotalData"
        Me.txtTotalData.Size = New System.Drawing.Size(35, 13)
        Me.txtTotalData.TabIndex = 107
        Me.txtTotalData.Visible = False
        '
        'txtPageSize
        '
        Me.txtPageSize.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPageSize.Location = New System.Drawing.Point(1, 0)
        Me.txtPageSize.Name = "txtPageSize"
        Me.txtPageSize.Size = New System.Drawing.Size(35, 13)
        Me.txtPageSize.TabIndex = 106
        Me.txtPageSize.Visible = False
        '
        'txtPnlSongPlay
        '
        Me.txtPnlSongPlay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPnlSongPlay.Location = New System.Drawing.Point(400, 18)
        Me.txtPnlSongPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPnlSongPlay.Name = "txtPnlSongPlay"
        Me.txtPnlSongPlay.Size = New System.Drawing.Size(163, 13)
        Me.txtPnlSongPlay.TabIndex = 105
        Me.txtPnlSongPlay.Visible = False
        '
        'txtBy
        '
        Me.txtBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBy.Location = New System.Drawing.Point(1, 0)
        Me.txtBy.Margin = New System.Windows.Forms.Padding(0)
        Me.txtBy.MaxLength = 0
        Me.txtBy.Name = "txtBy"
        Me.txtBy.Size = New System.Drawing.Size(30, 20)
        Me.txtBy.TabIndex = 104
        Me.txtBy.Visible = False
        '
        'txtSearchSong
        '
        Me.txtSearchSong.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSearchSong.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSearchSong.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchSong.Location = New System.Drawing.Point(161, 150)
        Me.txtSearchSong.Margin = New System.Windows.Forms.Padding(0)
        Me.txtSearchSong.MaxLength = 0
        Me.txtSearchSong.Name = "txtSearchSong"
        Me.txtSearchSong.Size = New System.Drawing.Size(360, 28)
        Me.txtSearchSong.TabIndex = 102
        '
        'txtRmtCat
        '
        Me.txtRmtCat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRmtCat.Location = New System.Drawing.Point(335, 54)
        Me.txtRmtCat.Name = "txtRmtCat"
        Me.txtRmtCat.Size = New System.Drawing.Size(100, 13)
        Me.txtRmtCat.TabIndex = 103
        Me.txtRmtCat.Visible = False
        '
        'txtRndScore2
        '
        Me.txtRndScore2.Location = New System.Drawing.Point(736, 39)
        Me.txtRndScore2.Name = "txtRndScore2"
        Me.txtRndScore2.Size = New System.Drawing.Size(65, 20)
        Me.txtRndScore2.TabIndex = 116
        Me.txtRndScore2.Visible = False
        '
        'txtCheckPlaystate2
        '
        Me.txtCheckPlaystate2.Location = New System.Drawing.Point(832, 35)
        Me.txtCheckPlaystate2.Name = "txtCheckPlaystate2"
        Me.txtCheckPlaystate2.Size = New System.Drawing.Size(88, 20)
        Me.txtCheckPlaystate2.TabIndex = 132
        Me.txtCheckPlaystate2.Visible = False
        '
        'txtPlayerState2
        '
        Me.txtPlayerState2.Location = New System.Drawing.Point(926, 35)
        Me.txtPlayerState2.Name = "txtPlayerState2"
        Me.txtPlayerState2.Size = New System.Drawing.Size(88, 20)
        Me.txtPlayerState2.TabIndex = 117
        Me.txtPlayerState2.Visible = False
        '
        'timercat
        '
        Me.timercat.Interval = 1000
        '
        'AxShockwaveFlash1
        '
        Me.AxShockwaveFlash1.Enabled = True
        Me.AxShockwaveFlash1.Location = New System.Drawing.Point(0, 0)
        Me.AxShockwaveFlash1.Margin = New System.Windows.Forms.Padding(0)
        Me.AxShockwaveFlash1.Name = "AxShockwaveFlash1"
        Me.AxShockwaveFlash1.OcxState = CType(resources.GetObject("AxShockwaveFlash1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxShockwaveFlash1.Size = New System.Drawing.Size(192, 192)
        Me.AxShockwaveFlash1.TabIndex = 141
        '
        'timercat2
        '
        Me.timercat2.Interval = 1000
        '
        'lbl_tampilan
        '
        Me.lbl_tampilan.AutoSize = True
        Me.lbl_tampilan.ForeColor = System.Drawing.Color.White
        Me.lbl_tampilan.Location = New System.Drawing.Point(316, 22)
        Me.lbl_tampilan.Name = "lbl_tampilan"
        Me.lbl_tampilan.Size = New System.Drawing.Size(13, 13)
        Me.lbl_tampilan.TabIndex = 143
        Me.lbl_tampilan.Text = "1"
        Me.lbl_tampilan.Visible = False
        '
        'pb_mic
        '
        Me.pb_mic.Location = New System.Drawing.Point(22, 604)
        Me.pb_mic.Margin = New System.Windows.Forms.Padding(0)
        Me.pb_mic.Name = "pb_mic"
        Me.pb_mic.Size = New System.Drawing.Size(63, 64)
        Me.pb_mic.TabIndex = 144
        Me.pb_mic.TabStop = False
        Me.pb_mic.Visible = False
        '
        'dgvSongList
        '
        Me.dgvSongList.AllowUserToAddRows = False
        Me.dgvSongList.AllowUserToDeleteRows = False
        Me.dgvSongList.AllowUserToResizeColumns = False
        Me.dgvSongList.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvSongList.BackgroundColor = System.Drawing.Color.Maroon
        Me.dgvSongList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSongList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSongList.ColumnHeadersVisible = False
        Me.dgvSongList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Singer_Song, Me.Title_Song, Me.Path_Song, Me.Volume_Song, Me.Channel_Song, Me.Category_Song, Me.Hits_Song, Me.Popular_Song, Me.id_song})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSongList.EnableHeadersVisualStyles = False
        Me.dgvSongList.GridColor = System.Drawing.Color.Maroon
        Me.dgvSongList.Location = New System.Drawing.Point(200, 317)
        Me.dgvSongList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvSongList.MultiSelect = False
        Me.dgvSongList.Name = "dgvSongList"
        Me.dgvSongList.ReadOnly = True
        Me.dgvSongList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvSongList.RowHeadersVisible = False
        Me.dgvSongList.RowHeadersWidth = 33
        Me.dgvSongList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvSongList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Maroon
        Me.dgvSongList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvSongList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Purple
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
        Me.dgvSongList.Size = New System.Drawing.Size(640, 312)
        Me.dgvSongList.TabIndex = 147
        Me.dgvSongList.Visible = False
        '
        'Singer_Song
        '
        Me.Singer_Song.DataPropertyName = "singer1"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Singer_Song.DefaultCellStyle = DataGridViewCellStyle13
        Me.Singer_Song.HeaderText = "Singer"
        Me.Singer_Song.Name = "Singer_Song"
        Me.Singer_Song.ReadOnly = True
        Me.Singer_Song.Width = 325
        '
        'Title_Song
        '
        Me.Title_Song.DataPropertyName = "title1"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Title_Song.DefaultCellStyle = DataGridViewCellStyle14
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
        'id_song
        '
        Me.id_song.DataPropertyName = "lagu_id"
        Me.id_song.HeaderText = "Id lagu"
        Me.id_song.Name = "id_song"
        Me.id_song.ReadOnly = True
        Me.id_song.Visible = False
        '
        'lbl_page
        '
        Me.lbl_page.AutoSize = True
        Me.lbl_page.ForeColor = System.Drawing.Color.White
        Me.lbl_page.Location = New System.Drawing.Point(720, 162)
        Me.lbl_page.Name = "lbl_page"
        Me.lbl_page.Size = New System.Drawing.Size(13, 13)
        Me.lbl_page.TabIndex = 148
        Me.lbl_page.Text = "0"
        Me.lbl_page.Visible = False
        '
        'lbl_btn
        '
        Me.lbl_btn.AutoSize = True
        Me.lbl_btn.ForeColor = System.Drawing.Color.White
        Me.lbl_btn.Location = New System.Drawing.Point(720, 190)
        Me.lbl_btn.Name = "lbl_btn"
        Me.lbl_btn.Size = New System.Drawing.Size(13, 13)
        Me.lbl_btn.TabIndex = 149
        Me.lbl_btn.Text = "1"
        Me.lbl_btn.Visible = False
        '
        'lbl_count
        '
        Me.lbl_count.AutoSize = True
        Me.lbl_count.ForeColor = System.Drawing.Color.White
        Me.lbl_count.Location = New System.Drawing.Point(682, 162)
        Me.lbl_count.Name = "lbl_count"
        Me.lbl_count.Size = New System.Drawing.Size(13, 13)
        Me.lbl_count.TabIndex = 150
        Me.lbl_count.Text = "1"
        Me.lbl_count.Visible = False
        '
        'dgvMovieList
        '
        Me.dgvMovieList.AllowUserToAddRows = False
        Me.dgvMovieList.AllowUserToDeleteRows = False
        Me.dgvMovieList.AllowUserToResizeColumns = False
        Me.dgvMovieList.AllowUserToResizeRows = False
        Me.dgvMovieList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvMovieList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMovieList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvMovieList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMovieList.ColumnHeadersVisible = False
        Me.dgvMovieList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.title, Me.artist, Me.path, Me.vol, Me.movie_id})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvMovieList.EnableHeadersVisualStyles = False
        Me.dgvMovieList.GridColor = System.Drawing.Color.White
        Me.dgvMovieList.Location = New System.Drawing.Point(335, 260)
        Me.dgvMovieList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvMovieList.MultiSelect = False
        Me.dgvMovieList.Name = "dgvMovieList"
        Me.dgvMovieList.ReadOnly = True
        Me.dgvMovieList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMovieList.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvMovieList.RowHeadersVisible = False
        Me.dgvMovieList.RowHeadersWidth = 30
        Me.dgvMovieList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Maroon
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5)
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Maroon
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dgvMovieList.RowTemplate.Height = 30
        Me.dgvMovieList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvMovieList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMovieList.ShowCellErrors = False
        Me.dgvMovieList.ShowCellToolTips = False
        Me.dgvMovieList.ShowEditingIcon = False
        Me.dgvMovieList.ShowRowErrors = False
        Me.dgvMovieList.Size = New System.Drawing.Size(378, 300)
        Me.dgvMovieList.TabIndex = 151
        Me.dgvMovieList.Visible = False
        '
        'title
        '
        Me.title.DataPropertyName = "title"
        Me.title.HeaderText = "Title"
        Me.title.Name = "title"
        Me.title.ReadOnly = True
        Me.title.Width = 400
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
        'movie_id
        '
        Me.movie_id.DataPropertyName = "movie_id"
        Me.movie_id.HeaderText = "Id Movie"
        Me.movie_id.Name = "movie_id"
        Me.movie_id.ReadOnly = True
        '
        'txt_check
        '
        Me.txt_check.Location = New System.Drawing.Point(464, 51)
        Me.txt_check.Name = "txt_check"
        Me.txt_check.Size = New System.Drawing.Size(117, 20)
        Me.txt_check.TabIndex = 152
        Me.txt_check.Visible = False
        '
        'tm_close
        '
        Me.tm_close.Interval = 3000
        '
        'PlayerDouble
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1024, 732)
        Me.Controls.Add(Me.txtDuration2)
        Me.Controls.Add(Me.txt_check)
        Me.Controls.Add(Me.dgvMovieList)
        Me.Controls.Add(Me.lbl_count)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.lbl_btn)
        Me.Controls.Add(Me.lbl_page)
        Me.Controls.Add(Me.dgvSongList)
        Me.Controls.Add(Me.pb_mic)
        Me.Controls.Add(Me.lbl_tampilan)
        Me.Controls.Add(Me.txtPnlSongPlay)
        Me.Controls.Add(Me.txthostaddress)
        Me.Controls.Add(Me.txtBgName)
        Me.Controls.Add(Me.lblRecNoPage)
        Me.Controls.Add(Me.lblLastRow2)
        Me.Controls.Add(Me.lblRowIndex)
        Me.Controls.Add(Me.lblTotalDataRec)
        Me.Controls.Add(Me.lblDataPerPage)
        Me.Controls.Add(Me.lblTotalData)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.txtPreset2)
        Me.Controls.Add(Me.lblTotalPage)
        Me.Controls.Add(Me.lblTotalRowQuery)
        Me.Controls.Add(Me.lblLastRow)
        Me.Controls.Add(Me.lblTotalRow)
        Me.Controls.Add(Me.lblRecNo)
        Me.Controls.Add(Me.txtDisplayPageNo)
        Me.Controls.Add(Me.lblNoSound)
        Me.Controls.Add(Me.lblNoPitch)
        Me.Controls.Add(Me.lblMicVol)
        Me.Controls.Add(Me.txtTotalData)
        Me.Controls.Add(Me.txtPageSize)
        Me.Controls.Add(Me.txtBy)
        Me.Controls.Add(Me.txtRmtCat)
        Me.Controls.Add(Me.txtRndScore2)
        Me.Controls.Add(Me.txtCheckPlaystate2)
        Me.Controls.Add(Me.txtPlayerState2)
        Me.Controls.Add(Me.AxShockwaveFlash1)
        Me.Controls.Add(Me.txtSearchSong)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "PlayerDouble"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_mic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMovieList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
