<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDisplay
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
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formDisplay))
		Me.txthostaddress = New System.Windows.Forms.TextBox()
		Me.lblMenit = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lblJam = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.lblDetik = New System.Windows.Forms.Label()
		Me.dgvRunText = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.pnlStandBy = New System.Windows.Forms.Panel()
		Me.FlashDualStandby = New AxShockwaveFlashObjects.AxShockwaveFlash()
		Me.txtRunning = New System.Windows.Forms.TextBox()
		Me.TimerRunText = New System.Windows.Forms.Timer(Me.components)
		Me.lblRunText = New System.Windows.Forms.Label()
		Me.pnlRunText = New System.Windows.Forms.Panel()
		Me.pnlTimerBilling = New System.Windows.Forms.Panel()
		Me.txt_tamu = New System.Windows.Forms.TextBox()
		Me.lblMilliSecond = New System.Windows.Forms.Label()
		Me.txtTimerBak = New System.Windows.Forms.TextBox()
		Me.lblNowPlaying2 = New System.Windows.Forms.Label()
		Me.pnlNow2 = New System.Windows.Forms.Panel()
		Me.lblNextSong2 = New System.Windows.Forms.Label()
		Me.pnlNext2 = New System.Windows.Forms.Panel()
		CType(Me.dgvRunText, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlStandBy.SuspendLayout()
		CType(Me.FlashDualStandby, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlRunText.SuspendLayout()
		Me.pnlTimerBilling.SuspendLayout()
		Me.pnlNow2.SuspendLayout()
		Me.pnlNext2.SuspendLayout()
		Me.SuspendLayout()
		'
		'txthostaddress
		'
		Me.txthostaddress.Location = New System.Drawing.Point(1, 60)
		Me.txthostaddress.Name = "txthostaddress"
		Me.txthostaddress.Size = New System.Drawing.Size(141, 20)
		Me.txthostaddress.TabIndex = 96
		Me.txthostaddress.Visible = False
		'
		'lblMenit
		'
		Me.lblMenit.BackColor = System.Drawing.Color.White
		Me.lblMenit.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMenit.ForeColor = System.Drawing.Color.Black
		Me.lblMenit.Location = New System.Drawing.Point(39, 86)
		Me.lblMenit.Margin = New System.Windows.Forms.Padding(0)
		Me.lblMenit.Name = "lblMenit"
		Me.lblMenit.Size = New System.Drawing.Size(36, 26)
		Me.lblMenit.TabIndex = 98
		Me.lblMenit.Text = "00"
		Me.lblMenit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblMenit.Visible = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(31, 88)
		Me.Label2.Margin = New System.Windows.Forms.Padding(0)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(12, 21)
		Me.Label2.TabIndex = 101
		Me.Label2.Text = ":"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label2.Visible = False
		'
		'lblJam
		'
		Me.lblJam.AutoSize = True
		Me.lblJam.BackColor = System.Drawing.Color.White
		Me.lblJam.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJam.ForeColor = System.Drawing.Color.Black
		Me.lblJam.Location = New System.Drawing.Point(3, 86)
		Me.lblJam.Name = "lblJam"
		Me.lblJam.Size = New System.Drawing.Size(36, 26)
		Me.lblJam.TabIndex = 97
		Me.lblJam.Text = "00"
		Me.lblJam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblJam.Visible = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(71, 88)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(15, 21)
		Me.Label1.TabIndex = 100
		Me.Label1.Text = ":"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label1.Visible = False
		'
		'lblDetik
		'
		Me.lblDetik.AutoSize = True
		Me.lblDetik.BackColor = System.Drawing.Color.White
		Me.lblDetik.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDetik.ForeColor = System.Drawing.Color.Black
		Me.lblDetik.Location = New System.Drawing.Point(79, 86)
		Me.lblDetik.Name = "lblDetik"
		Me.lblDetik.Size = New System.Drawing.Size(36, 26)
		Me.lblDetik.TabIndex = 99
		Me.lblDetik.Text = "00"
		Me.lblDetik.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblDetik.Visible = False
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
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.dgvRunText.DefaultCellStyle = DataGridViewCellStyle1
		Me.dgvRunText.EnableHeadersVisualStyles = False
		Me.dgvRunText.GridColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
		Me.dgvRunText.Location = New System.Drawing.Point(934, 97)
		Me.dgvRunText.Margin = New System.Windows.Forms.Padding(0)
		Me.dgvRunText.MultiSelect = False
		Me.dgvRunText.Name = "dgvRunText"
		Me.dgvRunText.ReadOnly = True
		Me.dgvRunText.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DarkGray
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.dgvRunText.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
		Me.dgvRunText.RowHeadersVisible = False
		Me.dgvRunText.RowHeadersWidth = 30
		Me.dgvRunText.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
		DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DarkGray
		DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(5)
		DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.dgvRunText.RowsDefaultCellStyle = DataGridViewCellStyle3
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
		Me.dgvRunText.Size = New System.Drawing.Size(350, 250)
		Me.dgvRunText.TabIndex = 102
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
		'pnlStandBy
		'
		Me.pnlStandBy.Controls.Add(Me.dgvRunText)
		Me.pnlStandBy.Controls.Add(Me.lblDetik)
		Me.pnlStandBy.Controls.Add(Me.Label1)
		Me.pnlStandBy.Controls.Add(Me.lblJam)
		Me.pnlStandBy.Controls.Add(Me.Label2)
		Me.pnlStandBy.Controls.Add(Me.lblMenit)
		Me.pnlStandBy.Controls.Add(Me.FlashDualStandby)
		Me.pnlStandBy.Location = New System.Drawing.Point(0, 0)
		Me.pnlStandBy.Margin = New System.Windows.Forms.Padding(0)
		Me.pnlStandBy.Name = "pnlStandBy"
		Me.pnlStandBy.Size = New System.Drawing.Size(1024, 768)
		Me.pnlStandBy.TabIndex = 95
		'
		'FlashDualStandby
		'
		Me.FlashDualStandby.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FlashDualStandby.Enabled = True
		Me.FlashDualStandby.Location = New System.Drawing.Point(0, 0)
		Me.FlashDualStandby.Margin = New System.Windows.Forms.Padding(0)
		Me.FlashDualStandby.Name = "FlashDualStandby"
		Me.FlashDualStandby.OcxState = CType(resources.GetObject("FlashDualStandby.OcxState"), System.Windows.Forms.AxHost.State)
		Me.FlashDualStandby.Size = New System.Drawing.Size(1024, 768)
		Me.FlashDualStandby.TabIndex = 3
		'
		'txtRunning
		'
		Me.txtRunning.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtRunning.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRunning.Location = New System.Drawing.Point(145, 22)
		Me.txtRunning.Margin = New System.Windows.Forms.Padding(0)
		Me.txtRunning.Name = "txtRunning"
		Me.txtRunning.Size = New System.Drawing.Size(703, 22)
		Me.txtRunning.TabIndex = 94
		Me.txtRunning.Visible = False
		'
		'TimerRunText
		'
		'
		'lblRunText
		'
		Me.lblRunText.AutoSize = True
		Me.lblRunText.BackColor = System.Drawing.Color.Black
		Me.lblRunText.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRunText.ForeColor = System.Drawing.Color.White
		Me.lblRunText.Location = New System.Drawing.Point(635, 12)
		Me.lblRunText.Name = "lblRunText"
		Me.lblRunText.Size = New System.Drawing.Size(89, 22)
		Me.lblRunText.TabIndex = 24
		Me.lblRunText.Text = "No Song"
		Me.lblRunText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'pnlRunText
		'
		Me.pnlRunText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlRunText.BackColor = System.Drawing.Color.Black
		Me.pnlRunText.Controls.Add(Me.lblRunText)
		Me.pnlRunText.Controls.Add(Me.pnlTimerBilling)
		Me.pnlRunText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlRunText.Location = New System.Drawing.Point(0, 0)
		Me.pnlRunText.Margin = New System.Windows.Forms.Padding(0)
		Me.pnlRunText.Name = "pnlRunText"
		Me.pnlRunText.Size = New System.Drawing.Size(1070, 50)
		Me.pnlRunText.TabIndex = 79
		'
		'pnlTimerBilling
		'
		Me.pnlTimerBilling.BackColor = System.Drawing.Color.White
		Me.pnlTimerBilling.Controls.Add(Me.txt_tamu)
		Me.pnlTimerBilling.Controls.Add(Me.lblMilliSecond)
		Me.pnlTimerBilling.Controls.Add(Me.txtTimerBak)
		Me.pnlTimerBilling.Location = New System.Drawing.Point(9, 0)
		Me.pnlTimerBilling.Margin = New System.Windows.Forms.Padding(0)
		Me.pnlTimerBilling.Name = "pnlTimerBilling"
		Me.pnlTimerBilling.Size = New System.Drawing.Size(100, 46)
		Me.pnlTimerBilling.TabIndex = 97
		Me.pnlTimerBilling.Visible = False
		'
		'txt_tamu
		'
		Me.txt_tamu.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txt_tamu.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_tamu.Location = New System.Drawing.Point(3, 1)
		Me.txt_tamu.Name = "txt_tamu"
		Me.txt_tamu.Size = New System.Drawing.Size(100, 20)
		Me.txt_tamu.TabIndex = 80
		Me.txt_tamu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
		'txtTimerBak
		'
		Me.txtTimerBak.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtTimerBak.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTimerBak.Location = New System.Drawing.Point(2, 22)
		Me.txtTimerBak.Name = "txtTimerBak"
		Me.txtTimerBak.Size = New System.Drawing.Size(100, 20)
		Me.txtTimerBak.TabIndex = 79
		Me.txtTimerBak.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lblNowPlaying2
		'
		Me.lblNowPlaying2.AutoSize = True
		Me.lblNowPlaying2.BackColor = System.Drawing.Color.Black
		Me.lblNowPlaying2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNowPlaying2.ForeColor = System.Drawing.Color.White
		Me.lblNowPlaying2.Location = New System.Drawing.Point(189, 5)
		Me.lblNowPlaying2.Name = "lblNowPlaying2"
		Me.lblNowPlaying2.Size = New System.Drawing.Size(76, 19)
		Me.lblNowPlaying2.TabIndex = 24
		Me.lblNowPlaying2.Text = "No Song"
		Me.lblNowPlaying2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblNowPlaying2.Visible = False
		'
		'pnlNow2
		'
		Me.pnlNow2.BackColor = System.Drawing.Color.Black
		Me.pnlNow2.Controls.Add(Me.lblNowPlaying2)
		Me.pnlNow2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlNow2.Location = New System.Drawing.Point(178, 739)
		Me.pnlNow2.Margin = New System.Windows.Forms.Padding(0)
		Me.pnlNow2.Name = "pnlNow2"
		Me.pnlNow2.Size = New System.Drawing.Size(268, 28)
		Me.pnlNow2.TabIndex = 31
		Me.pnlNow2.Visible = False
		'
		'lblNextSong2
		'
		Me.lblNextSong2.AutoSize = True
		Me.lblNextSong2.BackColor = System.Drawing.Color.Black
		Me.lblNextSong2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNextSong2.ForeColor = System.Drawing.Color.White
		Me.lblNextSong2.Location = New System.Drawing.Point(3, 5)
		Me.lblNextSong2.Name = "lblNextSong2"
		Me.lblNextSong2.Size = New System.Drawing.Size(76, 19)
		Me.lblNextSong2.TabIndex = 25
		Me.lblNextSong2.Text = "No Song"
		Me.lblNextSong2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblNextSong2.Visible = False
		'
		'pnlNext2
		'
		Me.pnlNext2.BackColor = System.Drawing.Color.Black
		Me.pnlNext2.Controls.Add(Me.lblNextSong2)
		Me.pnlNext2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlNext2.Location = New System.Drawing.Point(582, 739)
		Me.pnlNext2.Margin = New System.Windows.Forms.Padding(0)
		Me.pnlNext2.Name = "pnlNext2"
		Me.pnlNext2.Size = New System.Drawing.Size(268, 28)
		Me.pnlNext2.TabIndex = 32
		Me.pnlNext2.Visible = False
		'
		'formDisplay
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(1024, 732)
		Me.Controls.Add(Me.pnlRunText)
		Me.Controls.Add(Me.txthostaddress)
		Me.Controls.Add(Me.pnlStandBy)
		Me.Controls.Add(Me.txtRunning)
		Me.Controls.Add(Me.pnlNext2)
		Me.Controls.Add(Me.pnlNow2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "formDisplay"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
		CType(Me.dgvRunText, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlStandBy.ResumeLayout(False)
		Me.pnlStandBy.PerformLayout()
		CType(Me.FlashDualStandby, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlRunText.ResumeLayout(False)
		Me.pnlRunText.PerformLayout()
		Me.pnlTimerBilling.ResumeLayout(False)
		Me.pnlTimerBilling.PerformLayout()
		Me.pnlNow2.ResumeLayout(False)
		Me.pnlNow2.PerformLayout()
		Me.pnlNext2.ResumeLayout(False)
		Me.pnlNext2.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents txthostaddress As System.Windows.Forms.TextBox
	Friend WithEvents lblMenit As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents lblJam As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents lblDetik As System.Windows.Forms.Label
	Friend WithEvents dgvRunText As System.Windows.Forms.DataGridView
	Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents pnlStandBy As System.Windows.Forms.Panel
	Friend WithEvents FlashDualStandby As AxShockwaveFlashObjects.AxShockwaveFlash
	Friend WithEvents txtRunning As System.Windows.Forms.TextBox
	Friend WithEvents TimerRunText As System.Windows.Forms.Timer
	Friend WithEvents lblRunText As System.Windows.Forms.Label
	Friend WithEvents pnlRunText As System.Windows.Forms.Panel
	Friend WithEvents lblNowPlaying2 As System.Windows.Forms.Label
	Friend WithEvents pnlNow2 As System.Windows.Forms.Panel
	Friend WithEvents lblNextSong2 As System.Windows.Forms.Label
	Friend WithEvents pnlNext2 As System.Windows.Forms.Panel
	Friend WithEvents pnlTimerBilling As System.Windows.Forms.Panel
	Friend WithEvents txt_tamu As System.Windows.Forms.TextBox
	Friend WithEvents lblMilliSecond As System.Windows.Forms.Label
	Friend WithEvents txtTimerBak As System.Windows.Forms.TextBox
End Class
