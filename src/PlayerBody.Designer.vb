Partial Class PlayerBody
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PlayerBody))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tblMainBody = New System.Windows.Forms.TableLayoutPanel()
        Me.TimerMainForm = New System.Windows.Forms.Timer(Me.components)
        Me.pnlIdle = New System.Windows.Forms.Panel()
        Me.txtPlayerState = New System.Windows.Forms.TextBox()
        Me.lblDetik = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblGuestName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCheckPlaystate = New System.Windows.Forms.TextBox()
        Me.lblJam = New System.Windows.Forms.Label()
        Me.lblMenit = New System.Windows.Forms.Label()
        Me.txtRndScore = New System.Windows.Forms.TextBox()
        Me.pnlTimerBilling = New System.Windows.Forms.Panel()
        Me.lblMilliSecond = New System.Windows.Forms.Label()
        Me.pnlRunText = New System.Windows.Forms.Panel()
        Me.lblRunText = New System.Windows.Forms.Label()
        Me.pnlNext = New System.Windows.Forms.Panel()
        Me.lblNextSong = New System.Windows.Forms.Label()
        Me.pnlNow = New System.Windows.Forms.Panel()
        Me.lblNowPlaying = New System.Windows.Forms.Label()
        Me.FlashCategory2 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.TimerScore = New System.Windows.Forms.Timer(Me.components)
        Me.timercat2 = New System.Windows.Forms.Timer(Me.components)
        Me.txtRmtCat = New System.Windows.Forms.TextBox()
        Me.pnlPlayList = New System.Windows.Forms.Panel()
        Me.dgvPlayList = New System.Windows.Forms.DataGridView()
        Me.pnlSongList = New System.Windows.Forms.Panel()
        Me.txtDisplayPageNo = New System.Windows.Forms.TextBox()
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
        Me.pnlMovieList = New System.Windows.Forms.Panel()
        Me.dgvMovieList = New System.Windows.Forms.DataGridView()
        Me.title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.artist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.path = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtRunning = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblSingle = New System.Windows.Forms.Label()
        Me.lblMicVol = New System.Windows.Forms.Label()
        Me.txtPnlSongPlay = New System.Windows.Forms.TextBox()
        Me.txtBy = New System.Windows.Forms.TextBox()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.lblNoSound = New System.Windows.Forms.Label()
        Me.txtPageSize = New System.Windows.Forms.TextBox()
        Me.txtTotalData = New System.Windows.Forms.TextBox()
        Me.dgvRunText = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pbTitle = New System.Windows.Forms.PictureBox()
        Me.pbArtist = New System.Windows.Forms.PictureBox()
        Me.txthostaddress = New System.Windows.Forms.TextBox()
        Me.lblNoPitch = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.txtPreset = New System.Windows.Forms.TextBox()
        Me.pb_mic = New System.Windows.Forms.PictureBox()
        Me.txt_check = New System.Windows.Forms.TextBox()
        Me.txtDuration = New System.Windows.Forms.TextBox()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.pc_member = New System.Windows.Forms.PictureBox()
        Me.txtSearchSong = New System.Windows.Forms.TextBox()
        Me.pnlBgSearch = New System.Windows.Forms.Panel()
        Me.txt_time = New System.Windows.Forms.TextBox()
        Me.txt_guest = New System.Windows.Forms.TextBox()
        Me.txt_cat = New System.Windows.Forms.TextBox()
        Me.TimerRunText = New System.Windows.Forms.Timer(Me.components)
        Me.tm_close = New System.Windows.Forms.Timer(Me.components)
        Me.pnlIdle.SuspendLayout()
        Me.pnlTimerBilling.SuspendLayout()
        Me.pnlRunText.SuspendLayout()
        Me.pnlNext.SuspendLayout()
        Me.pnlNow.SuspendLayout()
        CType(Me.FlashCategory2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlayList.SuspendLayout()
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSongList.SuspendLayout()
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMovieList.SuspendLayout()
        CType(Me.dgvMovieList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRunText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbArtist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_mic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBody.SuspendLayout()
        CType(Me.pc_member, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tblMainBody
        '
        Me.tblMainBody.BackColor = System.Drawing.Color.Transparent
        Me.tblMainBody.ColumnCount = 1
        Me.tblMainBody.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMainBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMainBody.Location = New System.Drawing.Point(0, 0)
        Me.tblMainBody.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMainBody.Name = "tblMainBody"
        Me.tblMainBody.RowCount = 2
        Me.tblMainBody.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMainBody.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 752.0!))
        Me.tblMainBody.Size = New System.Drawing.Size(1024, 716)
        Me.tblMainBody.TabIndex = 1
        '
        'TimerMainForm
        '
        Me.TimerMainForm.Enabled = True
        '
        'pnlIdle
        '
        Me.pnlIdle.BackColor = System.Drawing.Color.Transparent
        Me.pnlIdle.Controls.Add(Me.txtPlayerState)
        Me.pnlIdle.Controls.Add(Me.lblDetik)
        Me.pnlIdle.Controls.Add(Me.Label1)
        Me.pnlIdle.Controls.Add(Me.lblGuestName)
        Me.pnlIdle.Controls.Add(Me.Label2)
        Me.pnlIdle.Controls.Add(Me.txtCheckPlaystate)
        Me.pnlIdle.Controls.Add(Me.lblJam)
        Me.pnlIdle.Controls.Add(Me.lblMenit)
        Me.pnlIdle.Controls.Add(Me.txtRndScore)
        Me.pnlIdle.Controls.Add(Me.pnlTimerBilling)
        Me.pnlIdle.Controls.Add(Me.pnlRunText)
        Me.pnlIdle.Location = New System.Drawing.Point(0, 0)
        Me.pnlIdle.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlIdle.Name = "pnlIdle"
        Me.pnlIdle.Size = New System.Drawing.Size(1024, 768)
        Me.pnlIdle.TabIndex = 72
        '
        'txtPlayerState
        '
        Me.txtPlayerState.Location = New System.Drawing.Point(3, 102)
        Me.txtPlayerState.Name = "txtPlayerState"
        Me.txtPlayerState.Size = New System.Drawing.Size(136, 21)
        Me.txtPlayerState.TabIndex = 75
        Me.txtPlayerState.Visible = False
        '
        'lblDetik
        '
        Me.lblDetik.AutoSize = True
        Me.lblDetik.BackColor = System.Drawing.Color.White
        Me.lblDetik.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetik.ForeColor = System.Drawing.Color.Black
        Me.lblDetik.Location = New System.Drawing.Point(79, 128)
        Me.lblDetik.Name = "lblDetik"
        Me.lblDetik.Size = New System.Drawing.Size(36, 26)
        Me.lblDetik.TabIndex = 3
        Me.lblDetik.Text = "00"
        Me.lblDetik.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDetik.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(71, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 21)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = ":"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'lblGuestName
        '
        Me.lblGuestName.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuestName.ForeColor = System.Drawing.Color.Black
        Me.lblGuestName.Location = New System.Drawing.Point(145, 47)
        Me.lblGuestName.Name = "lblGuestName"
        Me.lblGuestName.Size = New System.Drawing.Size(100, 21)
        Me.lblGuestName.TabIndex = 30
        Me.lblGuestName.Text = "Mr. Budi"
        Me.lblGuestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGuestName.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(31, 130)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 21)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = ":"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'txtCheckPlaystate
        '
        Me.txtCheckPlaystate.Location = New System.Drawing.Point(97, 102)
        Me.txtCheckPlaystate.Name = "txtCheckPlaystate"
        Me.txtCheckPlaystate.Size = New System.Drawing.Size(85, 21)
        Me.txtCheckPlaystate.TabIndex = 76
        Me.txtCheckPlaystate.Visible = False
        '
        'lblJam
        '
        Me.lblJam.AutoSize = True
        Me.lblJam.BackColor = System.Drawing.Color.White
        Me.lblJam.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJam.ForeColor = System.Drawing.Color.Black
        Me.lblJam.Location = New System.Drawing.Point(3, 128)
        Me.lblJam.Name = "lblJam"
        Me.lblJam.Size = New System.Drawing.Size(36, 26)
        Me.lblJam.TabIndex = 0
        Me.lblJam.Text = "00"
        Me.lblJam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblJam.Visible = False
        '
        'lblMenit
        '
        Me.lblMenit.BackColor = System.Drawing.Color.White
        Me.lblMenit.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenit.ForeColor = System.Drawing.Color.Black
        Me.lblMenit.Location = New System.Drawing.Point(39, 128)
        Me.lblMenit.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMenit.Name = "lblMenit"
        Me.lblMenit.Size = New System.Drawing.Size(36, 26)
        Me.lblMenit.TabIndex = 2
        Me.lblMenit.Text = "00"
        Me.lblMenit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMenit.Visible = False
        '
        'txtRndScore
        '
        Me.txtRndScore.Location = New System.Drawing.Point(74, 75)
        Me.txtRndScore.Name = "txtRndScore"
        Me.txtRndScore.Size = New System.Drawing.Size(65, 21)
        Me.txtRndScore.TabIndex = 74
        Me.txtRndScore.Visible = False
        '
        'pnlTimerBilling
        '
        Me.pnlTimerBilling.Controls.Add(Me.lblMilliSecond)
        Me.pnlTimerBilling.Location = New System.Drawing.Point(10, 53)
        Me.pnlTimerBilling.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTimerBilling.Name = "pnlTimerBilling"
        Me.pnlTimerBilling.Size = New System.Drawing.Size(42, 43)
        Me.pnlTimerBilling.TabIndex = 29
        '
        'lblMilliSecond
        '
        Me.lblMilliSecond.AutoSize = True
        Me.lblMilliSecond.BackColor = System.Drawing.Color.Transparent
        Me.lblMilliSecond.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilliSecond.ForeColor = System.Drawing.Color.Black
        Me.lblMilliSecond.Location = New System.Drawing.Point(131, 9)
        Me.lblMilliSecond.Name = "lblMilliSecond"
        Me.lblMilliSecond.Size = New System.Drawing.Size(26, 29)
        Me.lblMilliSecond.TabIndex = 6
        Me.lblMilliSecond.Text = "0"
        Me.lblMilliSecond.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlRunText
        '
        Me.pnlRunText.BackColor = System.Drawing.Color.Black
        Me.pnlRunText.Controls.Add(Me.lblRunText)
        Me.pnlRunText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRunText.Location = New System.Drawing.Point(0, 0)
        Me.pnlRunText.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlRunText.Name = "pnlRunText"
        Me.pnlRunText.Size = New System.Drawing.Size(1024, 50)
        Me.pnlRunText.TabIndex = 78
        '
        'lblRunText
        '
        Me.lblRunText.AutoSize = True
        Me.lblRunText.BackColor = System.Drawing.Color.Black
        Me.lblRunText.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRunText.ForeColor = System.Drawing.Color.White
        Me.lblRunText.Location = New System.Drawing.Point(100, 13)
        Me.lblRunText.Name = "lblRunText"
        Me.lblRunText.Size = New System.Drawing.Size(0, 22)
        Me.lblRunText.TabIndex = 24
        Me.lblRunText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlNext
        '
        Me.pnlNext.BackColor = System.Drawing.Color.Black
        Me.pnlNext.Controls.Add(Me.lblNextSong)
        Me.pnlNext.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlNext.Location = New System.Drawing.Point(732, 7)
        Me.pnlNext.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlNext.Name = "pnlNext"
        Me.pnlNext.Size = New System.Drawing.Size(118, 28)
        Me.pnlNext.TabIndex = 28
        '
        'lblNextSong
        '
        Me.lblNextSong.AutoSize = True
        Me.lblNextSong.BackColor = System.Drawing.Color.Black
        Me.lblNextSong.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextSong.ForeColor = System.Drawing.Color.White
        Me.lblNextSong.Location = New System.Drawing.Point(3, 4)
        Me.lblNextSong.Name = "lblNextSong"
        Me.lblNextSong.Size = New System.Drawing.Size(67, 19)
        Me.lblNextSong.TabIndex = 25
        Me.lblNextSong.Text = "No Song"
        Me.lblNextSong.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlNow
        '
        Me.pnlNow.BackColor = System.Drawing.Color.Black
        Me.pnlNow.Controls.Add(Me.lblNowPlaying)
        Me.pnlNow.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlNow.Location = New System.Drawing.Point(255, 7)
        Me.pnlNow.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlNow.Name = "pnlNow"
        Me.pnlNow.Size = New System.Drawing.Size(123, 28)
        Me.pnlNow.TabIndex = 27
        '
        'lblNowPlaying
        '
        Me.lblNowPlaying.AutoSize = True
        Me.lblNowPlaying.BackColor = System.Drawing.Color.Black
        Me.lblNowPlaying.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNowPlaying.ForeColor = System.Drawing.Color.White
        Me.lblNowPlaying.Location = New System.Drawing.Point(4, 4)
        Me.lblNowPlaying.Name = "lblNowPlaying"
        Me.lblNowPlaying.Size = New System.Drawing.Size(67, 19)
        Me.lblNowPlaying.TabIndex = 24
        Me.lblNowPlaying.Text = "No Song"
        Me.lblNowPlaying.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlashCategory2
        '
        Me.FlashCategory2.Enabled = True
        Me.FlashCategory2.Location = New System.Drawing.Point(0, 0)
        Me.FlashCategory2.Name = "FlashCategory2"
        Me.FlashCategory2.OcxState = CType(resources.GetObject("FlashCategory2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.FlashCategory2.Size = New System.Drawing.Size(192, 192)
        Me.FlashCategory2.TabIndex = 0
        '
        'TimerScore
        '
        Me.TimerScore.Enabled = True
        Me.TimerScore.Interval = 2500
        '
        'timercat2
        '
        Me.timercat2.Interval = 1000
        '
        'txtRmtCat
        '
        Me.txtRmtCat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRmtCat.Location = New System.Drawing.Point(133, 17)
        Me.txtRmtCat.Margin = New System.Windows.Forms.Padding(0)
        Me.txtRmtCat.Name = "txtRmtCat"
        Me.txtRmtCat.Size = New System.Drawing.Size(100, 14)
        Me.txtRmtCat.TabIndex = 78
        Me.txtRmtCat.Visible = False
        '
        'pnlPlayList
        '
        Me.pnlPlayList.BackColor = System.Drawing.Color.Transparent
        Me.pnlPlayList.Controls.Add(Me.dgvPlayList)
        Me.pnlPlayList.Location = New System.Drawing.Point(160, 128)
        Me.pnlPlayList.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlPlayList.Name = "pnlPlayList"
        Me.pnlPlayList.Size = New System.Drawing.Size(705, 305)
        Me.pnlPlayList.TabIndex = 5
        '
        'dgvPlayList
        '
        Me.dgvPlayList.AllowUserToAddRows = False
        Me.dgvPlayList.AllowUserToDeleteRows = False
        Me.dgvPlayList.AllowUserToResizeColumns = False
        Me.dgvPlayList.AllowUserToResizeRows = False
        Me.dgvPlayList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPlayList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPlayList.ColumnHeadersVisible = False
        Me.dgvPlayList.EnableHeadersVisualStyles = False
        Me.dgvPlayList.GridColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.Location = New System.Drawing.Point(3, 32)
        Me.dgvPlayList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvPlayList.MultiSelect = False
        Me.dgvPlayList.Name = "dgvPlayList"
        Me.dgvPlayList.ReadOnly = True
        Me.dgvPlayList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPlayList.RowHeadersVisible = False
        Me.dgvPlayList.RowHeadersWidth = 30
        Me.dgvPlayList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Yellow
        Me.dgvPlayList.RowTemplate.Height = 30
        Me.dgvPlayList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvPlayList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPlayList.ShowCellErrors = False
        Me.dgvPlayList.ShowCellToolTips = False
        Me.dgvPlayList.ShowEditingIcon = False
        Me.dgvPlayList.ShowRowErrors = False
        Me.dgvPlayList.Size = New System.Drawing.Size(700, 271)
        Me.dgvPlayList.TabIndex = 9
        '
        'pnlSongList
        '
        Me.pnlSongList.BackColor = System.Drawing.Color.Transparent
        Me.pnlSongList.Controls.Add(Me.txtDisplayPageNo)
        Me.pnlSongList.Controls.Add(Me.dgvSongList)
        Me.pnlSongList.Location = New System.Drawing.Point(160, 128)
        Me.pnlSongList.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSongList.Name = "pnlSongList"
        Me.pnlSongList.Size = New System.Drawing.Size(705, 305)
        Me.pnlSongList.TabIndex = 4
        '
        'txtDisplayPageNo
        '
        Me.txtDisplayPageNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDisplayPageNo.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisplayPageNo.Location = New System.Drawing.Point(4, 4)
        Me.txtDisplayPageNo.Margin = New System.Windows.Forms.Padding(0)
        Me.txtDisplayPageNo.Name = "txtDisplayPageNo"
        Me.txtDisplayPageNo.Size = New System.Drawing.Size(39, 16)
        Me.txtDisplayPageNo.TabIndex = 14
        Me.txtDisplayPageNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDisplayPageNo.Visible = False
        '
        'dgvSongList
        '
        Me.dgvSongList.AllowUserToAddRows = False
        Me.dgvSongList.AllowUserToDeleteRows = False
        Me.dgvSongList.AllowUserToResizeColumns = False
        Me.dgvSongList.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSongList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvSongList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSongList.ColumnHeadersVisible = False
        Me.dgvSongList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Singer_Song, Me.Title_Song, Me.Path_Song, Me.Volume_Song, Me.Channel_Song, Me.Category_Song, Me.Hits_Song, Me.Popular_Song, Me.id_song})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvSongList.EnableHeadersVisualStyles = False
        Me.dgvSongList.GridColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.Location = New System.Drawing.Point(3, 32)
        Me.dgvSongList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvSongList.MultiSelect = False
        Me.dgvSongList.Name = "dgvSongList"
        Me.dgvSongList.ReadOnly = True
        Me.dgvSongList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvSongList.RowHeadersVisible = False
        Me.dgvSongList.RowHeadersWidth = 30
        Me.dgvSongList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvSongList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvSongList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgvSongList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvSongList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Yellow
        Me.dgvSongList.RowTemplate.Height = 30
        Me.dgvSongList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSongList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSongList.ShowCellErrors = False
        Me.dgvSongList.ShowCellToolTips = False
        Me.dgvSongList.ShowEditingIcon = False
        Me.dgvSongList.ShowRowErrors = False
        Me.dgvSongList.Size = New System.Drawing.Size(700, 271)
        Me.dgvSongList.TabIndex = 0
        '
        'Singer_Song
        '
        Me.Singer_Song.DataPropertyName = "singer1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Singer_Song.DefaultCellStyle = DataGridViewCellStyle6
        Me.Singer_Song.HeaderText = "Singer"
        Me.Singer_Song.Name = "Singer_Song"
        Me.Singer_Song.ReadOnly = True
        Me.Singer_Song.Width = 350
        '
        'Title_Song
        '
        Me.Title_Song.DataPropertyName = "title1"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Title_Song.DefaultCellStyle = DataGridViewCellStyle7
        Me.Title_Song.HeaderText = "Title"
        Me.Title_Song.Name = "Title_Song"
        Me.Title_Song.ReadOnly = True
        Me.Title_Song.Width = 350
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
        Me.id_song.HeaderText = "Id Lagu"
        Me.id_song.Name = "id_song"
        Me.id_song.ReadOnly = True
        '
        'pnlMovieList
        '
        Me.pnlMovieList.BackColor = System.Drawing.Color.Transparent
        Me.pnlMovieList.Controls.Add(Me.dgvMovieList)
        Me.pnlMovieList.Controls.Add(Me.txtRunning)
        Me.pnlMovieList.Location = New System.Drawing.Point(160, 128)
        Me.pnlMovieList.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMovieList.Name = "pnlMovieList"
        Me.pnlMovieList.Size = New System.Drawing.Size(705, 305)
        Me.pnlMovieList.TabIndex = 17
        '
        'dgvMovieList
        '
        Me.dgvMovieList.AllowUserToAddRows = False
        Me.dgvMovieList.AllowUserToDeleteRows = False
        Me.dgvMovieList.AllowUserToResizeColumns = False
        Me.dgvMovieList.AllowUserToResizeRows = False
        Me.dgvMovieList.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dgvMovieList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvMovieList.BorderStyle = System.Windows.Forms.BorderStyle.None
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
        Me.dgvMovieList.Location = New System.Drawing.Point(3, 32)
        Me.dgvMovieList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvMovieList.MultiSelect = False
        Me.dgvMovieList.Name = "dgvMovieList"
        Me.dgvMovieList.ReadOnly = True
        Me.dgvMovieList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMovieList.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvMovieList.RowHeadersVisible = False
        Me.dgvMovieList.RowHeadersWidth = 30
        Me.dgvMovieList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle19.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvMovieList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Yellow
        Me.dgvMovieList.RowTemplate.Height = 30
        Me.dgvMovieList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMovieList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvMovieList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMovieList.ShowCellErrors = False
        Me.dgvMovieList.ShowCellToolTips = False
        Me.dgvMovieList.ShowEditingIcon = False
        Me.dgvMovieList.ShowRowErrors = False
        Me.dgvMovieList.Size = New System.Drawing.Size(700, 271)
        Me.dgvMovieList.TabIndex = 10
        '
        'title
        '
        Me.title.DataPropertyName = "title"
        Me.title.HeaderText = "Title"
        Me.title.Name = "title"
        Me.title.ReadOnly = True
        Me.title.Width = 690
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
        'txtRunning
        '
        Me.txtRunning.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRunning.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRunning.Location = New System.Drawing.Point(-10, 140)
        Me.txtRunning.Margin = New System.Windows.Forms.Padding(0)
        Me.txtRunning.Name = "txtRunning"
        Me.txtRunning.Size = New System.Drawing.Size(700, 22)
        Me.txtRunning.TabIndex = 74
        Me.txtRunning.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 475)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(29, 23)
        Me.ProgressBar1.TabIndex = 10
        Me.ProgressBar1.Visible = False
        '
        'lblSingle
        '
        Me.lblSingle.AutoSize = True
        Me.lblSingle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSingle.Location = New System.Drawing.Point(39, 475)
        Me.lblSingle.Name = "lblSingle"
        Me.lblSingle.Size = New System.Drawing.Size(45, 15)
        Me.lblSingle.TabIndex = 1
        Me.lblSingle.Text = "Label3"
        Me.lblSingle.Visible = False
        '
        'lblMicVol
        '
        Me.lblMicVol.BackColor = System.Drawing.Color.White
        Me.lblMicVol.Font = New System.Drawing.Font("Arial", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicVol.ForeColor = System.Drawing.Color.Black
        Me.lblMicVol.Location = New System.Drawing.Point(186, 520)
        Me.lblMicVol.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMicVol.Name = "lblMicVol"
        Me.lblMicVol.Size = New System.Drawing.Size(91, 50)
        Me.lblMicVol.TabIndex = 10
        Me.lblMicVol.Text = "up"
        Me.lblMicVol.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMicVol.UseMnemonic = False
        Me.lblMicVol.Visible = False
        '
        'txtPnlSongPlay
        '
        Me.txtPnlSongPlay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPnlSongPlay.Location = New System.Drawing.Point(54, 46)
        Me.txtPnlSongPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPnlSongPlay.Name = "txtPnlSongPlay"
        Me.txtPnlSongPlay.Size = New System.Drawing.Size(49, 14)
        Me.txtPnlSongPlay.TabIndex = 15
        Me.txtPnlSongPlay.Visible = False
        '
        'txtBy
        '
        Me.txtBy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBy.Location = New System.Drawing.Point(115, 45)
        Me.txtBy.Margin = New System.Windows.Forms.Padding(0)
        Me.txtBy.Name = "txtBy"
        Me.txtBy.Size = New System.Drawing.Size(49, 14)
        Me.txtBy.TabIndex = 16
        Me.txtBy.Visible = False
        '
        'txtCategory
        '
        Me.txtCategory.BackColor = System.Drawing.Color.White
        Me.txtCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCategory.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCategory.ForeColor = System.Drawing.Color.Black
        Me.txtCategory.Location = New System.Drawing.Point(115, 466)
        Me.txtCategory.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.ReadOnly = True
        Me.txtCategory.Size = New System.Drawing.Size(146, 19)
        Me.txtCategory.TabIndex = 51
        Me.txtCategory.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCategory.Visible = False
        '
        'lblNoSound
        '
        Me.lblNoSound.BackColor = System.Drawing.Color.White
        Me.lblNoSound.Font = New System.Drawing.Font("Arial", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoSound.ForeColor = System.Drawing.Color.Black
        Me.lblNoSound.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNoSound.Location = New System.Drawing.Point(897, 424)
        Me.lblNoSound.Name = "lblNoSound"
        Me.lblNoSound.Size = New System.Drawing.Size(91, 50)
        Me.lblNoSound.TabIndex = 11
        Me.lblNoSound.Text = "0"
        Me.lblNoSound.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPageSize
        '
        Me.txtPageSize.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPageSize.Location = New System.Drawing.Point(35, 276)
        Me.txtPageSize.Name = "txtPageSize"
        Me.txtPageSize.Size = New System.Drawing.Size(35, 14)
        Me.txtPageSize.TabIndex = 54
        Me.txtPageSize.Visible = False
        '
        'txtTotalData
        '
        Me.txtTotalData.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotalData.Location = New System.Drawing.Point(46, 137)
        Me.txtTotalData.Name = "txtTotalData"
        Me.txtTotalData.Size = New System.Drawing.Size(35, 14)
        Me.txtTotalData.TabIndex = 67
        Me.txtTotalData.Visible = False
        '
        'dgvRunText
        '
        Me.dgvRunText.AllowUserToAddRows = False
        Me.dgvRunText.AllowUserToDeleteRows = False
        Me.dgvRunText.AllowUserToResizeColumns = False
        Me.dgvRunText.AllowUserToResizeRows = False
        Me.dgvRunText.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvRunText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRunText.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRunText.ColumnHeadersVisible = False
        Me.dgvRunText.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRunText.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgvRunText.EnableHeadersVisualStyles = False
        Me.dgvRunText.GridColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvRunText.Location = New System.Drawing.Point(952, 50)
        Me.dgvRunText.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvRunText.MultiSelect = False
        Me.dgvRunText.Name = "dgvRunText"
        Me.dgvRunText.ReadOnly = True
        Me.dgvRunText.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRunText.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvRunText.RowHeadersVisible = False
        Me.dgvRunText.RowHeadersWidth = 30
        Me.dgvRunText.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle24.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRunText.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvRunText.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvRunText.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvRunText.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvRunText.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgvRunText.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvRunText.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvRunText.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvRunText.RowTemplate.Height = 30
        Me.dgvRunText.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRunText.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvRunText.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRunText.ShowCellErrors = False
        Me.dgvRunText.ShowCellToolTips = False
        Me.dgvRunText.ShowEditingIcon = False
        Me.dgvRunText.ShowRowErrors = False
        Me.dgvRunText.Size = New System.Drawing.Size(282, 250)
        Me.dgvRunText.TabIndex = 72
        Me.dgvRunText.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "runtext_desc"
        Me.DataGridViewTextBoxColumn1.HeaderText = "TULISAN"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 5
        '
        'pbTitle
        '
        Me.pbTitle.Location = New System.Drawing.Point(84, 74)
        Me.pbTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.pbTitle.Name = "pbTitle"
        Me.pbTitle.Size = New System.Drawing.Size(93, 29)
        Me.pbTitle.TabIndex = 76
        Me.pbTitle.TabStop = False
        '
        'pbArtist
        '
        Me.pbArtist.ErrorImage = Nothing
        Me.pbArtist.Location = New System.Drawing.Point(84, 74)
        Me.pbArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.pbArtist.Name = "pbArtist"
        Me.pbArtist.Size = New System.Drawing.Size(93, 29)
        Me.pbArtist.TabIndex = 75
        Me.pbArtist.TabStop = False
        '
        'txthostaddress
        '
        Me.txthostaddress.Location = New System.Drawing.Point(8, 185)
        Me.txthostaddress.Name = "txthostaddress"
        Me.txthostaddress.Size = New System.Drawing.Size(141, 21)
        Me.txthostaddress.TabIndex = 77
        Me.txthostaddress.Visible = False
        '
        'lblNoPitch
        '
        Me.lblNoPitch.BackColor = System.Drawing.Color.Transparent
        Me.lblNoPitch.Font = New System.Drawing.Font("Arial", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoPitch.ForeColor = System.Drawing.Color.White
        Me.lblNoPitch.Location = New System.Drawing.Point(-8, 413)
        Me.lblNoPitch.Margin = New System.Windows.Forms.Padding(0)
        Me.lblNoPitch.Name = "lblNoPitch"
        Me.lblNoPitch.Size = New System.Drawing.Size(91, 50)
        Me.lblNoPitch.TabIndex = 79
        Me.lblNoPitch.Text = "0"
        Me.lblNoPitch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoPitch.UseMnemonic = False
        Me.lblNoPitch.Visible = False
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(23, 157)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(100, 21)
        Me.txtStatus.TabIndex = 80
        Me.txtStatus.Visible = False
        '
        'txtPreset
        '
        Me.txtPreset.BackColor = System.Drawing.Color.White
        Me.txtPreset.Location = New System.Drawing.Point(41, 104)
        Me.txtPreset.Name = "txtPreset"
        Me.txtPreset.Size = New System.Drawing.Size(50, 21)
        Me.txtPreset.TabIndex = 81
        Me.txtPreset.Visible = False
        '
        'pb_mic
        '
        Me.pb_mic.Location = New System.Drawing.Point(10, 513)
        Me.pb_mic.Margin = New System.Windows.Forms.Padding(0)
        Me.pb_mic.Name = "pb_mic"
        Me.pb_mic.Size = New System.Drawing.Size(63, 64)
        Me.pb_mic.TabIndex = 82
        Me.pb_mic.TabStop = False
        Me.pb_mic.Visible = False
        '
        'txt_check
        '
        Me.txt_check.Location = New System.Drawing.Point(707, 42)
        Me.txt_check.Name = "txt_check"
        Me.txt_check.Size = New System.Drawing.Size(117, 21)
        Me.txt_check.TabIndex = 85
        Me.txt_check.Visible = False
        '
        'txtDuration
        '
        Me.txtDuration.Location = New System.Drawing.Point(859, 39)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.Size = New System.Drawing.Size(100, 21)
        Me.txtDuration.TabIndex = 86
        Me.txtDuration.Visible = False
        '
        'pnlBody
        '
        Me.pnlBody.BackColor = System.Drawing.Color.Transparent
        Me.pnlBody.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlBody.Controls.Add(Me.pc_member)
        Me.pnlBody.Controls.Add(Me.txtSearchSong)
        Me.pnlBody.Controls.Add(Me.pnlBgSearch)
        Me.pnlBody.Controls.Add(Me.txt_time)
        Me.pnlBody.Controls.Add(Me.txt_guest)
        Me.pnlBody.Controls.Add(Me.pnlNow)
        Me.pnlBody.Controls.Add(Me.pnlNext)
        Me.pnlBody.Controls.Add(Me.txt_cat)
        Me.pnlBody.Controls.Add(Me.txtDuration)
        Me.pnlBody.Controls.Add(Me.txt_check)
        Me.pnlBody.Controls.Add(Me.pb_mic)
        Me.pnlBody.Controls.Add(Me.txtPreset)
        Me.pnlBody.Controls.Add(Me.txtStatus)
        Me.pnlBody.Controls.Add(Me.lblNoPitch)
        Me.pnlBody.Controls.Add(Me.txthostaddress)
        Me.pnlBody.Controls.Add(Me.pbArtist)
        Me.pnlBody.Controls.Add(Me.pbTitle)
        Me.pnlBody.Controls.Add(Me.dgvRunText)
        Me.pnlBody.Controls.Add(Me.txtTotalData)
        Me.pnlBody.Controls.Add(Me.txtPageSize)
        Me.pnlBody.Controls.Add(Me.lblNoSound)
        Me.pnlBody.Controls.Add(Me.txtCategory)
        Me.pnlBody.Controls.Add(Me.txtBy)
        Me.pnlBody.Controls.Add(Me.txtPnlSongPlay)
        Me.pnlBody.Controls.Add(Me.lblMicVol)
        Me.pnlBody.Controls.Add(Me.lblSingle)
        Me.pnlBody.Controls.Add(Me.ProgressBar1)
        Me.pnlBody.Controls.Add(Me.pnlMovieList)
        Me.pnlBody.Controls.Add(Me.pnlSongList)
        Me.pnlBody.Controls.Add(Me.pnlPlayList)
        Me.pnlBody.Controls.Add(Me.txtRmtCat)
        Me.pnlBody.Location = New System.Drawing.Point(0, 0)
        Me.pnlBody.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(1024, 786)
        Me.pnlBody.TabIndex = 0
        '
        'pc_member
        '
        Me.pc_member.BackgroundImage = CType(resources.GetObject("pc_member.BackgroundImage"), System.Drawing.Image)
        Me.pc_member.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pc_member.Location = New System.Drawing.Point(923, 128)
        Me.pc_member.Name = "pc_member"
        Me.pc_member.Size = New System.Drawing.Size(65, 64)
        Me.pc_member.TabIndex = 95
        Me.pc_member.TabStop = False
        Me.pc_member.Visible = False
        '
        'txtSearchSong
        '
        Me.txtSearchSong.BackColor = System.Drawing.Color.Black
        Me.txtSearchSong.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSearchSong.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSearchSong.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchSong.ForeColor = System.Drawing.Color.White
        Me.txtSearchSong.Location = New System.Drawing.Point(234, 75)
        Me.txtSearchSong.Name = "txtSearchSong"
        Me.txtSearchSong.Size = New System.Drawing.Size(229, 28)
        Me.txtSearchSong.TabIndex = 89
        '
        'pnlBgSearch
        '
        Me.pnlBgSearch.BackColor = System.Drawing.Color.Transparent
        Me.pnlBgSearch.Location = New System.Drawing.Point(582, 513)
        Me.pnlBgSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBgSearch.Name = "pnlBgSearch"
        Me.pnlBgSearch.Size = New System.Drawing.Size(185, 41)
        Me.pnlBgSearch.TabIndex = 90
        '
        'txt_time
        '
        Me.txt_time.BackColor = System.Drawing.Color.Black
        Me.txt_time.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_time.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_time.ForeColor = System.Drawing.Color.White
        Me.txt_time.Location = New System.Drawing.Point(876, 12)
        Me.txt_time.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_time.Name = "txt_time"
        Me.txt_time.Size = New System.Drawing.Size(110, 20)
        Me.txt_time.TabIndex = 94
        Me.txt_time.Text = "txt_time"
        Me.txt_time.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_guest
        '
        Me.txt_guest.BackColor = System.Drawing.Color.Black
        Me.txt_guest.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_guest.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_guest.ForeColor = System.Drawing.Color.White
        Me.txt_guest.Location = New System.Drawing.Point(39, 13)
        Me.txt_guest.Name = "txt_guest"
        Me.txt_guest.Size = New System.Drawing.Size(76, 20)
        Me.txt_guest.TabIndex = 91
        Me.txt_guest.Text = "txt_guest"
        '
        'txt_cat
        '
        Me.txt_cat.BackColor = System.Drawing.Color.Black
        Me.txt_cat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_cat.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cat.ForeColor = System.Drawing.Color.White
        Me.txt_cat.Location = New System.Drawing.Point(400, 10)
        Me.txt_cat.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_cat.Name = "txt_cat"
        Me.txt_cat.Size = New System.Drawing.Size(236, 23)
        Me.txt_cat.TabIndex = 88
        Me.txt_cat.Text = "ALL"
        Me.txt_cat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TimerRunText
        '
        Me.TimerRunText.Enabled = True
        '
        'tm_close
        '
        Me.tm_close.Interval = 3000
        '
        'PlayerBody
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1024, 716)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlIdle)
        Me.Controls.Add(Me.tblMainBody)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PlayerBody"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.pnlIdle.ResumeLayout(False)
        Me.pnlIdle.PerformLayout()
        Me.pnlTimerBilling.ResumeLayout(False)
        Me.pnlTimerBilling.PerformLayout()
        Me.pnlRunText.ResumeLayout(False)
        Me.pnlRunText.PerformLayout()
        Me.pnlNext.ResumeLayout(False)
        Me.pnlNext.PerformLayout()
        Me.pnlNow.ResumeLayout(False)
        Me.pnlNow.PerformLayout()
        CType(Me.FlashCategory2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlayList.ResumeLayout(False)
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSongList.ResumeLayout(False)
        Me.pnlSongList.PerformLayout()
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMovieList.ResumeLayout(False)
        Me.pnlMovieList.PerformLayout()
        CType(Me.dgvMovieList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRunText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbArtist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_mic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBody.ResumeLayout(False)
        Me.pnlBody.PerformLayout()
        CType(Me.pc_member, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
