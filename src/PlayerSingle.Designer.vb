<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlayerSingle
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PlayerSingle))
        Me.TblMovie = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlMainMovie = New System.Windows.Forms.Panel()
        Me.txtLblBanner = New System.Windows.Forms.TextBox()
        Me.currentStateLabel = New System.Windows.Forms.Label()
        Me.txtCountLanguage = New System.Windows.Forms.TextBox()
        Me.txtLblNextSongs = New System.Windows.Forms.TextBox()
        Me.txtLblNowPlaying = New System.Windows.Forms.TextBox()
        Me.trbPitchDisplay = New System.Windows.Forms.TrackBar()
        Me.txtPitchDisplay = New System.Windows.Forms.TextBox()
        Me.txtCountLang = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlStandby = New System.Windows.Forms.Panel()
        Me.FlashStandby = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.pnlMovieVideo = New System.Windows.Forms.Panel()
        Me.wmpMovie = New AxWMPLib.AxWindowsMediaPlayer()
        Me.pnlMoviePlayer = New System.Windows.Forms.Panel()
        Me.txtNumChannel = New System.Windows.Forms.TextBox()
        Me.wmpKaraoke = New AxWMPLib.AxWindowsMediaPlayer()
        Me.NextSongTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDuration = New System.Windows.Forms.Timer(Me.components)
        Me.TimerNilai = New System.Windows.Forms.Timer(Me.components)
        Me.TblMovie.SuspendLayout()
        Me.pnlMainMovie.SuspendLayout()
        CType(Me.trbPitchDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStandby.SuspendLayout()
        CType(Me.FlashStandby, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMovieVideo.SuspendLayout()
        CType(Me.wmpMovie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMoviePlayer.SuspendLayout()
        CType(Me.wmpKaraoke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TblMovie
        '
        Me.TblMovie.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TblMovie.BackColor = System.Drawing.Color.Transparent
        Me.TblMovie.ColumnCount = 1
        Me.TblMovie.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TblMovie.Controls.Add(Me.pnlMainMovie, 0, 0)
        Me.TblMovie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TblMovie.Location = New System.Drawing.Point(0, 0)
        Me.TblMovie.Margin = New System.Windows.Forms.Padding(0)
        Me.TblMovie.Name = "TblMovie"
        Me.TblMovie.RowCount = 1
        Me.TblMovie.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 768.0!))
        Me.TblMovie.Size = New System.Drawing.Size(1024, 768)
        Me.TblMovie.TabIndex = 0
        '
        'pnlMainMovie
        '
        Me.pnlMainMovie.Controls.Add(Me.txtLblBanner)
        Me.pnlMainMovie.Controls.Add(Me.currentStateLabel)
        Me.pnlMainMovie.Controls.Add(Me.txtCountLanguage)
        Me.pnlMainMovie.Controls.Add(Me.txtLblNextSongs)
        Me.pnlMainMovie.Controls.Add(Me.txtLblNowPlaying)
        Me.pnlMainMovie.Controls.Add(Me.trbPitchDisplay)
        Me.pnlMainMovie.Controls.Add(Me.txtPitchDisplay)
        Me.pnlMainMovie.Controls.Add(Me.txtCountLang)
        Me.pnlMainMovie.Controls.Add(Me.Label1)
        Me.pnlMainMovie.Controls.Add(Me.pnlStandby)
        Me.pnlMainMovie.Controls.Add(Me.pnlMovieVideo)
        Me.pnlMainMovie.Controls.Add(Me.pnlMoviePlayer)
        Me.pnlMainMovie.Location = New System.Drawing.Point(0, 0)
        Me.pnlMainMovie.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMainMovie.Name = "pnlMainMovie"
        Me.pnlMainMovie.Size = New System.Drawing.Size(1024, 768)
        Me.pnlMainMovie.TabIndex = 1
        '
        'txtLblBanner
        '
        Me.txtLblBanner.ForeColor = System.Drawing.Color.Black
        Me.txtLblBanner.Location = New System.Drawing.Point(864, 47)
        Me.txtLblBanner.Margin = New System.Windows.Forms.Padding(0)
        Me.txtLblBanner.Name = "txtLblBanner"
        Me.txtLblBanner.Size = New System.Drawing.Size(154, 20)
        Me.txtLblBanner.TabIndex = 28
        Me.txtLblBanner.Visible = False
        '
        'currentStateLabel
        '
        Me.currentStateLabel.ForeColor = System.Drawing.Color.White
        Me.currentStateLabel.Location = New System.Drawing.Point(3, 9)
        Me.currentStateLabel.Name = "currentStateLabel"
        Me.currentStateLabel.Size = New System.Drawing.Size(139, 23)
        Me.currentStateLabel.TabIndex = 1
        Me.currentStateLabel.Text = "Label1"
        Me.currentStateLabel.Visible = False
        '
        'txtCountLanguage
        '
        Me.txtCountLanguage.Location = New System.Drawing.Point(701, 3)
        Me.txtCountLanguage.Name = "txtCountLanguage"
        Me.txtCountLanguage.Size = New System.Drawing.Size(33, 20)
        Me.txtCountLanguage.TabIndex = 29
        Me.txtCountLanguage.Visible = False
        '
        'txtLblNextSongs
        '
        Me.txtLblNextSongs.ForeColor = System.Drawing.Color.Black
        Me.txtLblNextSongs.Location = New System.Drawing.Point(864, 25)
        Me.txtLblNextSongs.Margin = New System.Windows.Forms.Padding(0)
        Me.txtLblNextSongs.Name = "txtLblNextSongs"
        Me.txtLblNextSongs.Size = New System.Drawing.Size(154, 20)
        Me.txtLblNextSongs.TabIndex = 27
        Me.txtLblNextSongs.Visible = False
        '
        'txtLblNowPlaying
        '
        Me.txtLblNowPlaying.ForeColor = System.Drawing.Color.Black
        Me.txtLblNowPlaying.Location = New System.Drawing.Point(864, 2)
        Me.txtLblNowPlaying.Margin = New System.Windows.Forms.Padding(0)
        Me.txtLblNowPlaying.Name = "txtLblNowPlaying"
        Me.txtLblNowPlaying.Size = New System.Drawing.Size(154, 20)
        Me.txtLblNowPlaying.TabIndex = 26
        Me.txtLblNowPlaying.Visible = False
        '
        'trbPitchDisplay
        '
        Me.trbPitchDisplay.AutoSize = False
        Me.trbPitchDisplay.LargeChange = 100
        Me.trbPitchDisplay.Location = New System.Drawing.Point(596, 3)
        Me.trbPitchDisplay.Maximum = 500
        Me.trbPitchDisplay.Minimum = -500
        Me.trbPitchDisplay.Name = "trbPitchDisplay"
        Me.trbPitchDisplay.Size = New System.Drawing.Size(100, 19)
        Me.trbPitchDisplay.TabIndex = 31
        Me.trbPitchDisplay.Visible = False
        '
        'txtPitchDisplay
        '
        Me.txtPitchDisplay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPitchDisplay.ForeColor = System.Drawing.Color.Black
        Me.txtPitchDisplay.Location = New System.Drawing.Point(552, 3)
        Me.txtPitchDisplay.Name = "txtPitchDisplay"
        Me.txtPitchDisplay.Size = New System.Drawing.Size(38, 21)
        Me.txtPitchDisplay.TabIndex = 30
        Me.txtPitchDisplay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPitchDisplay.Visible = False
        '
        'txtCountLang
        '
        Me.txtCountLang.Location = New System.Drawing.Point(68, 39)
        Me.txtCountLang.Name = "txtCountLang"
        Me.txtCountLang.Size = New System.Drawing.Size(43, 20)
        Me.txtCountLang.TabIndex = 33
        Me.txtCountLang.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(117, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'pnlStandby
        '
        Me.pnlStandby.BackColor = System.Drawing.Color.Black
        Me.pnlStandby.Controls.Add(Me.FlashStandby)
        Me.pnlStandby.Location = New System.Drawing.Point(0, 0)
        Me.pnlStandby.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlStandby.Name = "pnlStandby"
        Me.pnlStandby.Size = New System.Drawing.Size(1024, 768)
        Me.pnlStandby.TabIndex = 0
        '
        'FlashStandby
        '
        Me.FlashStandby.Enabled = True
        Me.FlashStandby.Location = New System.Drawing.Point(0, 0)
        Me.FlashStandby.Margin = New System.Windows.Forms.Padding(0)
        Me.FlashStandby.Name = "FlashStandby"
        Me.FlashStandby.OcxState = CType(resources.GetObject("FlashStandby.OcxState"), System.Windows.Forms.AxHost.State)
        Me.FlashStandby.Size = New System.Drawing.Size(1024, 768)
        Me.FlashStandby.TabIndex = 0
        '
        'pnlMovieVideo
        '
        Me.pnlMovieVideo.BackColor = System.Drawing.Color.Black
        Me.pnlMovieVideo.Controls.Add(Me.wmpMovie)
        Me.pnlMovieVideo.Location = New System.Drawing.Point(0, 0)
        Me.pnlMovieVideo.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMovieVideo.Name = "pnlMovieVideo"
        Me.pnlMovieVideo.Size = New System.Drawing.Size(1024, 768)
        Me.pnlMovieVideo.TabIndex = 1
        '
        'wmpMovie
        '
        Me.wmpMovie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wmpMovie.Enabled = True
        Me.wmpMovie.Location = New System.Drawing.Point(0, 0)
        Me.wmpMovie.Name = "wmpMovie"
        Me.wmpMovie.OcxState = CType(resources.GetObject("wmpMovie.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wmpMovie.Size = New System.Drawing.Size(1024, 768)
        Me.wmpMovie.TabIndex = 0
        '
        'pnlMoviePlayer
        '
        Me.pnlMoviePlayer.BackColor = System.Drawing.Color.Black
        Me.pnlMoviePlayer.Controls.Add(Me.txtNumChannel)
        Me.pnlMoviePlayer.Controls.Add(Me.wmpKaraoke)
        Me.pnlMoviePlayer.Location = New System.Drawing.Point(0, 1)
        Me.pnlMoviePlayer.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMoviePlayer.Name = "pnlMoviePlayer"
        Me.pnlMoviePlayer.Size = New System.Drawing.Size(1024, 768)
        Me.pnlMoviePlayer.TabIndex = 0
        '
        'txtNumChannel
        '
        Me.txtNumChannel.ForeColor = System.Drawing.Color.Black
        Me.txtNumChannel.Location = New System.Drawing.Point(7, 39)
        Me.txtNumChannel.Name = "txtNumChannel"
        Me.txtNumChannel.Size = New System.Drawing.Size(55, 20)
        Me.txtNumChannel.TabIndex = 31
        Me.txtNumChannel.Visible = False
        '
        'wmpKaraoke
        '
        Me.wmpKaraoke.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wmpKaraoke.Enabled = True
        Me.wmpKaraoke.Location = New System.Drawing.Point(0, 0)
        Me.wmpKaraoke.Margin = New System.Windows.Forms.Padding(0)
        Me.wmpKaraoke.Name = "wmpKaraoke"
        Me.wmpKaraoke.OcxState = CType(resources.GetObject("wmpKaraoke.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wmpKaraoke.Size = New System.Drawing.Size(1024, 768)
        Me.wmpKaraoke.TabIndex = 0
        '
        'NextSongTimer
        '
        Me.NextSongTimer.Interval = 5000
        '
        'TimerNilai
        '
        Me.TimerNilai.Interval = 3000
        '
        'PlayerSingle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.TblMovie)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PlayerSingle"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TblMovie.ResumeLayout(False)
        Me.pnlMainMovie.ResumeLayout(False)
        Me.pnlMainMovie.PerformLayout()
        CType(Me.trbPitchDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStandby.ResumeLayout(False)
        CType(Me.FlashStandby, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMovieVideo.ResumeLayout(False)
        CType(Me.wmpMovie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMoviePlayer.ResumeLayout(False)
        Me.pnlMoviePlayer.PerformLayout()
        CType(Me.wmpKaraoke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TblMovie As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlMainMovie As System.Windows.Forms.Panel
    Friend WithEvents pnlStandby As System.Windows.Forms.Panel
    Friend WithEvents FlashStandby As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents txtPitchDisplay As System.Windows.Forms.TextBox
    Friend WithEvents txtLblNowPlaying As System.Windows.Forms.TextBox
    Friend WithEvents txtLblNextSongs As System.Windows.Forms.TextBox
    Friend WithEvents txtCountLanguage As System.Windows.Forms.TextBox
    Friend WithEvents txtLblBanner As System.Windows.Forms.TextBox
    Friend WithEvents pnlMoviePlayer As System.Windows.Forms.Panel
    Friend WithEvents wmpKaraoke As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents pnlMovieVideo As System.Windows.Forms.Panel
    Friend WithEvents wmpMovie As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents currentStateLabel As System.Windows.Forms.Label
    Friend WithEvents NextSongTimer As System.Windows.Forms.Timer
    Friend WithEvents txtCountLang As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumChannel As System.Windows.Forms.TextBox
    Friend WithEvents TimerDuration As System.Windows.Forms.Timer
    Friend WithEvents TimerNilai As System.Windows.Forms.Timer
    Friend WithEvents trbPitchDisplay As System.Windows.Forms.TrackBar
End Class
