<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formVideoPlayer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formVideoPlayer))
        Me.pnlVideoPlayer = New System.Windows.Forms.Panel()
        Me.AxWMPvideo = New AxWMPLib.AxWindowsMediaPlayer()
        Me.pnlStandby = New System.Windows.Forms.Panel()
        Me.currentStateLabel2 = New System.Windows.Forms.Label()
        Me.AxShockwaveFlash1 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.NextSongTimer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDuration2 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerNilai2 = New System.Windows.Forms.Timer(Me.components)
        Me.txtLblBanner2 = New System.Windows.Forms.TextBox()
        Me.txtCountLanguage2 = New System.Windows.Forms.TextBox()
        Me.txtLblNextSongs2 = New System.Windows.Forms.TextBox()
        Me.txtLblNowPlaying2 = New System.Windows.Forms.TextBox()
        Me.trbPitchDisplay2 = New System.Windows.Forms.TrackBar()
        Me.txtPitchDisplay2 = New System.Windows.Forms.TextBox()
        Me.txtCountLang2 = New System.Windows.Forms.TextBox()
        Me.Label1_2 = New System.Windows.Forms.Label()
        Me.txtNumChannel2 = New System.Windows.Forms.TextBox()
        Me.pnlVideoPlayer.SuspendLayout()
        CType(Me.AxWMPvideo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStandby.SuspendLayout()
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbPitchDisplay2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlVideoPlayer
        '
        Me.pnlVideoPlayer.BackColor = System.Drawing.Color.Transparent
        Me.pnlVideoPlayer.Controls.Add(Me.AxWMPvideo)
        Me.pnlVideoPlayer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVideoPlayer.Location = New System.Drawing.Point(0, 0)
        Me.pnlVideoPlayer.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlVideoPlayer.Name = "pnlVideoPlayer"
        Me.pnlVideoPlayer.Size = New System.Drawing.Size(1024, 732)
        Me.pnlVideoPlayer.TabIndex = 0
        '
        'AxWMPvideo
        '
        Me.AxWMPvideo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWMPvideo.Enabled = True
        Me.AxWMPvideo.Location = New System.Drawing.Point(0, 0)
        Me.AxWMPvideo.Margin = New System.Windows.Forms.Padding(0)
        Me.AxWMPvideo.Name = "AxWMPvideo"
        Me.AxWMPvideo.OcxState = CType(resources.GetObject("AxWMPvideo.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWMPvideo.Size = New System.Drawing.Size(1024, 732)
        Me.AxWMPvideo.TabIndex = 0
        '
        'pnlStandby
        '
        Me.pnlStandby.BackColor = System.Drawing.Color.Transparent
        Me.pnlStandby.Controls.Add(Me.currentStateLabel2)
        Me.pnlStandby.Controls.Add(Me.AxShockwaveFlash1)
        Me.pnlStandby.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStandby.Location = New System.Drawing.Point(0, 0)
        Me.pnlStandby.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlStandby.Name = "pnlStandby"
        Me.pnlStandby.Size = New System.Drawing.Size(1024, 732)
        Me.pnlStandby.TabIndex = 1
        '
        'currentStateLabel2
        '
        Me.currentStateLabel2.BackColor = System.Drawing.Color.Transparent
        Me.currentStateLabel2.ForeColor = System.Drawing.Color.White
        Me.currentStateLabel2.Location = New System.Drawing.Point(4, 7)
        Me.currentStateLabel2.Name = "currentStateLabel2"
        Me.currentStateLabel2.Size = New System.Drawing.Size(139, 23)
        Me.currentStateLabel2.TabIndex = 34
        Me.currentStateLabel2.Text = "Label1"
        Me.currentStateLabel2.Visible = False
        '
        'AxShockwaveFlash1
        '
        Me.AxShockwaveFlash1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxShockwaveFlash1.Enabled = True
        Me.AxShockwaveFlash1.Location = New System.Drawing.Point(0, 0)
        Me.AxShockwaveFlash1.Name = "AxShockwaveFlash1"
        Me.AxShockwaveFlash1.OcxState = CType(resources.GetObject("AxShockwaveFlash1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxShockwaveFlash1.Size = New System.Drawing.Size(1024, 732)
        Me.AxShockwaveFlash1.TabIndex = 1
        '
        'NextSongTimer2
        '
        Me.NextSongTimer2.Interval = 4500
        '
        'TimerNilai2
        '
        Me.TimerNilai2.Interval = 3000
        '
        'txtLblBanner2
        '
        Me.txtLblBanner2.ForeColor = System.Drawing.Color.Black
        Me.txtLblBanner2.Location = New System.Drawing.Point(866, 49)
        Me.txtLblBanner2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtLblBanner2.Name = "txtLblBanner2"
        Me.txtLblBanner2.Size = New System.Drawing.Size(154, 20)
        Me.txtLblBanner2.TabIndex = 37
        Me.txtLblBanner2.Visible = False
        '
        'txtCountLanguage2
        '
        Me.txtCountLanguage2.Location = New System.Drawing.Point(703, 5)
        Me.txtCountLanguage2.Name = "txtCountLanguage2"
        Me.txtCountLanguage2.Size = New System.Drawing.Size(33, 20)
        Me.txtCountLanguage2.TabIndex = 38
        Me.txtCountLanguage2.Visible = False
        '
        'txtLblNextSongs2
        '
        Me.txtLblNextSongs2.ForeColor = System.Drawing.Color.Black
        Me.txtLblNextSongs2.Location = New System.Drawing.Point(866, 27)
        Me.txtLblNextSongs2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtLblNextSongs2.Name = "txtLblNextSongs2"
        Me.txtLblNextSongs2.Size = New System.Drawing.Size(154, 20)
        Me.txtLblNextSongs2.TabIndex = 36
        Me.txtLblNextSongs2.Visible = False
        '
        'txtLblNowPlaying2
        '
        Me.txtLblNowPlaying2.ForeColor = System.Drawing.Color.Black
        Me.txtLblNowPlaying2.Location = New System.Drawing.Point(866, 4)
        Me.txtLblNowPlaying2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtLblNowPlaying2.Name = "txtLblNowPlaying2"
        Me.txtLblNowPlaying2.Size = New System.Drawing.Size(154, 20)
        Me.txtLblNowPlaying2.TabIndex = 35
        Me.txtLblNowPlaying2.Visible = False
        '
        'trbPitchDisplay2
        '
        Me.trbPitchDisplay2.AutoSize = False
        Me.trbPitchDisplay2.Location = New System.Drawing.Point(598, 5)
        Me.trbPitchDisplay2.Maximum = 500
        Me.trbPitchDisplay2.Minimum = -500
        Me.trbPitchDisplay2.Name = "trbPitchDisplay2"
        Me.trbPitchDisplay2.Size = New System.Drawing.Size(100, 19)
        Me.trbPitchDisplay2.TabIndex = 41
        Me.trbPitchDisplay2.Visible = False
        '
        'txtPitchDisplay2
        '
        Me.txtPitchDisplay2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPitchDisplay2.ForeColor = System.Drawing.Color.Black
        Me.txtPitchDisplay2.Location = New System.Drawing.Point(554, 5)
        Me.txtPitchDisplay2.Name = "txtPitchDisplay2"
        Me.txtPitchDisplay2.Size = New System.Drawing.Size(38, 21)
        Me.txtPitchDisplay2.TabIndex = 39
        Me.txtPitchDisplay2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPitchDisplay2.Visible = False
        '
        'txtCountLang2
        '
        Me.txtCountLang2.Location = New System.Drawing.Point(70, 41)
        Me.txtCountLang2.Name = "txtCountLang2"
        Me.txtCountLang2.Size = New System.Drawing.Size(43, 20)
        Me.txtCountLang2.TabIndex = 43
        Me.txtCountLang2.Visible = False
        '
        'Label1_2
        '
        Me.Label1_2.AutoSize = True
        Me.Label1_2.BackColor = System.Drawing.Color.Transparent
        Me.Label1_2.ForeColor = System.Drawing.Color.White
        Me.Label1_2.Location = New System.Drawing.Point(119, 44)
        Me.Label1_2.Name = "Label1_2"
        Me.Label1_2.Size = New System.Drawing.Size(39, 13)
        Me.Label1_2.TabIndex = 42
        Me.Label1_2.Text = "Label1"
        Me.Label1_2.Visible = False
        '
        'txtNumChannel2
        '
        Me.txtNumChannel2.ForeColor = System.Drawing.Color.Black
        Me.txtNumChannel2.Location = New System.Drawing.Point(7, 40)
        Me.txtNumChannel2.Name = "txtNumChannel2"
        Me.txtNumChannel2.Size = New System.Drawing.Size(55, 20)
        Me.txtNumChannel2.TabIndex = 40
        Me.txtNumChannel2.Visible = False
        '
        'formVideoPlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 732)
        Me.Controls.Add(Me.txtLblBanner2)
        Me.Controls.Add(Me.txtCountLanguage2)
        Me.Controls.Add(Me.txtLblNextSongs2)
        Me.Controls.Add(Me.txtLblNowPlaying2)
        Me.Controls.Add(Me.trbPitchDisplay2)
        Me.Controls.Add(Me.txtPitchDisplay2)
        Me.Controls.Add(Me.txtCountLang2)
        Me.Controls.Add(Me.Label1_2)
        Me.Controls.Add(Me.txtNumChannel2)
        Me.Controls.Add(Me.pnlStandby)
        Me.Controls.Add(Me.pnlVideoPlayer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "formVideoPlayer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.pnlVideoPlayer.ResumeLayout(False)
        CType(Me.AxWMPvideo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStandby.ResumeLayout(False)
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbPitchDisplay2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlVideoPlayer As System.Windows.Forms.Panel
    Friend WithEvents AxWMPvideo As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents pnlStandby As System.Windows.Forms.Panel
    Friend WithEvents NextSongTimer2 As System.Windows.Forms.Timer
    Friend WithEvents TimerDuration2 As System.Windows.Forms.Timer
    Friend WithEvents TimerNilai2 As System.Windows.Forms.Timer
    Friend WithEvents txtLblBanner2 As System.Windows.Forms.TextBox
    Friend WithEvents currentStateLabel2 As System.Windows.Forms.Label
    Friend WithEvents txtCountLanguage2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLblNextSongs2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLblNowPlaying2 As System.Windows.Forms.TextBox
    Friend WithEvents trbPitchDisplay2 As System.Windows.Forms.TrackBar
    Friend WithEvents txtPitchDisplay2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCountLang2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1_2 As System.Windows.Forms.Label
    Friend WithEvents txtNumChannel2 As System.Windows.Forms.TextBox
    Friend WithEvents AxShockwaveFlash1 As AxShockwaveFlashObjects.AxShockwaveFlash
End Class
