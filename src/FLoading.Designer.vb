<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FLoading
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FLoading))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.tm_db = New System.Windows.Forms.Timer(Me.components)
        Me.tm_memory = New System.Windows.Forms.Timer(Me.components)
        Me.txtRoomCondisi = New System.Windows.Forms.Label()
        Me.txtRoom = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.Label()
        Me.txttarget = New System.Windows.Forms.Label()
        Me.txtScreen = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.Label()
        Me.txtPathLagu1 = New System.Windows.Forms.Label()
        Me.txtkey = New System.Windows.Forms.Label()
        Me.txtPathLagu2 = New System.Windows.Forms.Label()
        Me.txtvocal = New System.Windows.Forms.Label()
        Me.txtVol = New System.Windows.Forms.Label()
        Me.txtScrore = New System.Windows.Forms.Label()
        Me.txtstatusnya = New System.Windows.Forms.Label()
        Me.txtproctype = New System.Windows.Forms.Label()
        Me.txtPreset = New System.Windows.Forms.Label()
        Me.txtCom = New System.Windows.Forms.Label()
        Me.txtcat = New System.Windows.Forms.Label()
        Me.txtcategory = New System.Windows.Forms.Label()
        Me.txtpreset_form = New System.Windows.Forms.Label()
        Me.txtBlackbox = New System.Windows.Forms.Label()
        Me.keynya = New System.Windows.Forms.Label()
        Me.txthelp_about = New System.Windows.Forms.Label()
        Me.txtpopular = New System.Windows.Forms.Label()
        Me.txtPathvalue1 = New System.Windows.Forms.Label()
        Me.txtPathvalue2 = New System.Windows.Forms.Label()
        Me.txtPathvalue = New System.Windows.Forms.Label()
        Me.txtjual = New System.Windows.Forms.Label()
        Me.txt_all = New System.Windows.Forms.Label()
        Me.txt_kondisi = New System.Windows.Forms.Label()
        Me.txt_kirimlagu = New System.Windows.Forms.Label()
        Me.tm_abis_waktu = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_jam = New System.Windows.Forms.Label()
        Me.txt_checkin = New System.Windows.Forms.Label()
        Me.txt_booking = New System.Windows.Forms.Label()
        Me.txt_bonus = New System.Windows.Forms.Label()
        Me.txt_checkout = New System.Windows.Forms.Label()
        Me.txt_warning = New System.Windows.Forms.Label()
        Me.txt_extra = New System.Windows.Forms.Label()
        Me.txt_control = New System.Windows.Forms.Label()
        Me.txt_playlist = New System.Windows.Forms.Label()
        Me.txt_type_blacbox = New System.Windows.Forms.Label()
        Me.txt_log = New System.Windows.Forms.Label()
        Me.txt_statuscheckin = New System.Windows.Forms.Label()
        Me.lbl_os = New System.Windows.Forms.Label()
        Me.lbl_ext = New System.Windows.Forms.Label()
        Me.lbl_pass = New System.Windows.Forms.Label()
        Me.lbl_user = New System.Windows.Forms.Label()
        Me.lbl_db2 = New System.Windows.Forms.Label()
        Me.lbl_db1 = New System.Windows.Forms.Label()
        Me.txttempo = New System.Windows.Forms.Label()
        Me.temponya = New System.Windows.Forms.Label()
        Me.lbl_sistem = New System.Windows.Forms.Label()
        Me.tm_home = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_vocal = New System.Windows.Forms.Label()
        Me.tm_check = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_sn = New System.Windows.Forms.Label()
        Me.lbl_info = New System.Windows.Forms.Label()
        Me.lbl_score = New System.Windows.Forms.Label()
        Me.lbl_tamu = New System.Windows.Forms.Label()
        Me.lbl_remote = New System.Windows.Forms.Label()
        Me.lbl_warningmuncul = New System.Windows.Forms.Label()
        Me.tm_muncul = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_formmuncul = New System.Windows.Forms.Label()
        Me.lbl_categorinya = New System.Windows.Forms.Label()
        Me.dg_sn = New System.Windows.Forms.DataGridView()
        Me.dg_playlist = New System.Windows.Forms.DataGridView()
        Me.id_lagu = New System.Windows.Forms.Label()
        Me.playlist_id = New System.Windows.Forms.Label()
        Me.lbl_idlaguroyalti = New System.Windows.Forms.Label()
        Me.lbl_selected = New System.Windows.Forms.Label()
        Me.dg_room = New System.Windows.Forms.DataGridView()
        Me.txtIdroom = New System.Windows.Forms.Label()
        Me.txtcatroom = New System.Windows.Forms.Label()
        Me.txtQRpass = New System.Windows.Forms.Label()
        Me.lbl_androidcode = New System.Windows.Forms.Label()
        Me.lbl_idlaguplay = New System.Windows.Forms.Label()
        Me.lbl_activeandroid = New System.Windows.Forms.Label()
        Me.txt_netserver = New System.Windows.Forms.Label()
        Me.lbl_brand = New System.Windows.Forms.Label()
        Me.txt_vocal = New System.Windows.Forms.Label()
        Me.lbl_resolusi = New System.Windows.Forms.Label()
        Me.lbl_member = New System.Windows.Forms.Label()
        Me.dgvRunText = New System.Windows.Forms.DataGridView()
        Me.lbl_home = New System.Windows.Forms.Label()
        Me.tm_map1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm_map2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dg_sn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_playlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_room, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRunText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 38400
        '
        'tm_db
        '
        Me.tm_db.Interval = 500
        '
        'tm_memory
        '
        Me.tm_memory.Interval = 5000
        '
        'txtRoomCondisi
        '
        Me.txtRoomCondisi.AutoSize = True
        Me.txtRoomCondisi.Location = New System.Drawing.Point(502, 81)
        Me.txtRoomCondisi.Name = "txtRoomCondisi"
        Me.txtRoomCondisi.Size = New System.Drawing.Size(80, 13)
        Me.txtRoomCondisi.TabIndex = 40
        Me.txtRoomCondisi.Text = "txtRoomCondisi"
        Me.txtRoomCondisi.Visible = False
        '
        'txtRoom
        '
        Me.txtRoom.AutoSize = True
        Me.txtRoom.Location = New System.Drawing.Point(126, 76)
        Me.txtRoom.Name = "txtRoom"
        Me.txtRoom.Size = New System.Drawing.Size(46, 13)
        Me.txtRoom.TabIndex = 41
        Me.txtRoom.Text = "txtRoom"
        Me.txtRoom.Visible = False
        '
        'txtAddress1
        '
        Me.txtAddress1.AutoSize = True
        Me.txtAddress1.Location = New System.Drawing.Point(126, 9)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(62, 13)
        Me.txtAddress1.TabIndex = 42
        Me.txtAddress1.Text = "txtAddress1"
        Me.txtAddress1.Visible = False
        '
        'txttarget
        '
        Me.txttarget.AutoSize = True
        Me.txttarget.Location = New System.Drawing.Point(127, 125)
        Me.txttarget.Name = "txttarget"
        Me.txttarget.Size = New System.Drawing.Size(45, 13)
        Me.txttarget.TabIndex = 43
        Me.txttarget.Text = "txttarget"
        Me.txttarget.Visible = False
        '
        'txtScreen
        '
        Me.txtScreen.AutoSize = True
        Me.txtScreen.Location = New System.Drawing.Point(126, 53)
        Me.txtScreen.Name = "txtScreen"
        Me.txtScreen.Size = New System.Drawing.Size(52, 13)
        Me.txtScreen.TabIndex = 44
        Me.txtScreen.Text = "txtScreen"
        Me.txtScreen.Visible = False
        '
        'txtAddress2
        '
        Me.txtAddress2.AutoSize = True
        Me.txtAddress2.Location = New System.Drawing.Point(126, 32)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(62, 13)
        Me.txtAddress2.TabIndex = 45
        Me.txtAddress2.Text = "txtAddress2"
        Me.txtAddress2.Visible = False
        '
        'txtPathLagu1
        '
        Me.txtPathLagu1.AutoSize = True
        Me.txtPathLagu1.Location = New System.Drawing.Point(20, 125)
        Me.txtPathLagu1.Name = "txtPathLagu1"
        Me.txtPathLagu1.Size = New System.Drawing.Size(70, 13)
        Me.txtPathLagu1.TabIndex = 46
        Me.txtPathLagu1.Text = "txtPathLagu1"
        Me.txtPathLagu1.Visible = False
        '
        'txtkey
        '
        Me.txtkey.AutoSize = True
        Me.txtkey.Location = New System.Drawing.Point(12, 447)
        Me.txtkey.Name = "txtkey"
        Me.txtkey.Size = New System.Drawing.Size(13, 13)
        Me.txtkey.TabIndex = 47
        Me.txtkey.Text = "1"
        Me.txtkey.Visible = False
        '
        'txtPathLagu2
        '
        Me.txtPathLagu2.AutoSize = True
        Me.txtPathLagu2.Location = New System.Drawing.Point(20, 148)
        Me.txtPathLagu2.Name = "txtPathLagu2"
        Me.txtPathLagu2.Size = New System.Drawing.Size(70, 13)
        Me.txtPathLagu2.TabIndex = 48
        Me.txtPathLagu2.Text = "txtPathLagu2"
        Me.txtPathLagu2.Visible = False
        '
        'txtvocal
        '
        Me.txtvocal.AutoSize = True
        Me.txtvocal.Location = New System.Drawing.Point(20, 251)
        Me.txtvocal.Name = "txtvocal"
        Me.txtvocal.Size = New System.Drawing.Size(44, 13)
        Me.txtvocal.TabIndex = 49
        Me.txtvocal.Text = "txtvocal"
        Me.txtvocal.Visible = False
        '
        'txtVol
        '
        Me.txtVol.AutoSize = True
        Me.txtVol.Location = New System.Drawing.Point(20, 208)
        Me.txtVol.Name = "txtVol"
        Me.txtVol.Size = New System.Drawing.Size(33, 13)
        Me.txtVol.TabIndex = 50
        Me.txtVol.Text = "txtVol"
        Me.txtVol.Visible = False
        '
        'txtScrore
        '
        Me.txtScrore.AutoSize = True
        Me.txtScrore.Location = New System.Drawing.Point(16, 229)
        Me.txtScrore.Name = "txtScrore"
        Me.txtScrore.Size = New System.Drawing.Size(49, 13)
        Me.txtScrore.TabIndex = 51
        Me.txtScrore.Text = "txtScrore"
        Me.txtScrore.Visible = False
        '
        'txtstatusnya
        '
        Me.txtstatusnya.AutoSize = True
        Me.txtstatusnya.Location = New System.Drawing.Point(20, 98)
        Me.txtstatusnya.Name = "txtstatusnya"
        Me.txtstatusnya.Size = New System.Drawing.Size(63, 13)
        Me.txtstatusnya.TabIndex = 53
        Me.txtstatusnya.Text = "txtstatusnya"
        Me.txtstatusnya.Visible = False
        '
        'txtproctype
        '
        Me.txtproctype.AutoSize = True
        Me.txtproctype.Location = New System.Drawing.Point(94, 229)
        Me.txtproctype.Name = "txtproctype"
        Me.txtproctype.Size = New System.Drawing.Size(59, 13)
        Me.txtproctype.TabIndex = 56
        Me.txtproctype.Text = "txtproctype"
        Me.txtproctype.Visible = False
        '
        'txtPreset
        '
        Me.txtPreset.AutoSize = True
        Me.txtPreset.Location = New System.Drawing.Point(94, 295)
        Me.txtPreset.Name = "txtPreset"
        Me.txtPreset.Size = New System.Drawing.Size(48, 13)
        Me.txtPreset.TabIndex = 57
        Me.txtPreset.Text = "txtPreset"
        Me.txtPreset.Visible = False
        '
        'txtCom
        '
        Me.txtCom.AutoSize = True
        Me.txtCom.Location = New System.Drawing.Point(94, 321)
        Me.txtCom.Name = "txtCom"
        Me.txtCom.Size = New System.Drawing.Size(39, 13)
        Me.txtCom.TabIndex = 58
        Me.txtCom.Text = "txtCom"
        Me.txtCom.Visible = False
        '
        'txtcat
        '
        Me.txtcat.AutoSize = True
        Me.txtcat.Location = New System.Drawing.Point(126, 97)
        Me.txtcat.Name = "txtcat"
        Me.txtcat.Size = New System.Drawing.Size(33, 13)
        Me.txtcat.TabIndex = 59
        Me.txtcat.Text = "txtcat"
        Me.txtcat.Visible = False
        '
        'txtcategory
        '
        Me.txtcategory.AutoSize = True
        Me.txtcategory.Location = New System.Drawing.Point(126, 148)
        Me.txtcategory.Name = "txtcategory"
        Me.txtcategory.Size = New System.Drawing.Size(59, 13)
        Me.txtcategory.TabIndex = 60
        Me.txtcategory.Text = "txtcategory"
        Me.txtcategory.Visible = False
        '
        'txtpreset_form
        '
        Me.txtpreset_form.AutoSize = True
        Me.txtpreset_form.Location = New System.Drawing.Point(94, 252)
        Me.txtpreset_form.Name = "txtpreset_form"
        Me.txtpreset_form.Size = New System.Drawing.Size(13, 13)
        Me.txtpreset_form.TabIndex = 61
        Me.txtpreset_form.Text = "1"
        Me.txtpreset_form.Visible = False
        '
        'txtBlackbox
        '
        Me.txtBlackbox.AutoSize = True
        Me.txtBlackbox.Location = New System.Drawing.Point(94, 273)
        Me.txtBlackbox.Name = "txtBlackbox"
        Me.txtBlackbox.Size = New System.Drawing.Size(62, 13)
        Me.txtBlackbox.TabIndex = 62
        Me.txtBlackbox.Text = "txtBlackbox"
        Me.txtBlackbox.Visible = False
        '
        'keynya
        '
        Me.keynya.AutoSize = True
        Me.keynya.Location = New System.Drawing.Point(20, 185)
        Me.keynya.Name = "keynya"
        Me.keynya.Size = New System.Drawing.Size(41, 13)
        Me.keynya.TabIndex = 63
        Me.keynya.Text = "keynya"
        Me.keynya.Visible = False
        '
        'txthelp_about
        '
        Me.txthelp_about.AutoSize = True
        Me.txthelp_about.Location = New System.Drawing.Point(126, 110)
        Me.txthelp_about.Name = "txthelp_about"
        Me.txthelp_about.Size = New System.Drawing.Size(71, 13)
        Me.txthelp_about.TabIndex = 65
        Me.txthelp_about.Tag = ""
        Me.txthelp_about.Text = "txthelp_about"
        Me.txthelp_about.Visible = False
        '
        'txtpopular
        '
        Me.txtpopular.AutoSize = True
        Me.txtpopular.Location = New System.Drawing.Point(30, 9)
        Me.txtpopular.Name = "txtpopular"
        Me.txtpopular.Size = New System.Drawing.Size(53, 13)
        Me.txtpopular.TabIndex = 66
        Me.txtpopular.Text = "txtpopular"
        Me.txtpopular.Visible = False
        '
        'txtPathvalue1
        '
        Me.txtPathvalue1.AutoSize = True
        Me.txtPathvalue1.Location = New System.Drawing.Point(27, 53)
        Me.txtPathvalue1.Name = "txtPathvalue1"
        Me.txtPathvalue1.Size = New System.Drawing.Size(72, 13)
        Me.txtPathvalue1.TabIndex = 67
        Me.txtPathvalue1.Text = "txtPathvalue1"
        Me.txtPathvalue1.Visible = False
        '
        'txtPathvalue2
        '
        Me.txtPathvalue2.AutoSize = True
        Me.txtPathvalue2.Location = New System.Drawing.Point(27, 76)
        Me.txtPathvalue2.Name = "txtPathvalue2"
        Me.txtPathvalue2.Size = New System.Drawing.Size(72, 13)
        Me.txtPathvalue2.TabIndex = 68
        Me.txtPathvalue2.Text = "txtPathvalue2"
        Me.txtPathvalue2.Visible = False
        '
        'txtPathvalue
        '
        Me.txtPathvalue.AutoSize = True
        Me.txtPathvalue.Location = New System.Drawing.Point(27, 32)
        Me.txtPathvalue.Name = "txtPathvalue"
        Me.txtPathvalue.Size = New System.Drawing.Size(66, 13)
        Me.txtPathvalue.TabIndex = 70
        Me.txtPathvalue.Text = "txtPathvalue"
        Me.txtPathvalue.Visible = False
        '
        'txtjual
        '
        Me.txtjual.AutoSize = True
        Me.txtjual.Location = New System.Drawing.Point(502, 95)
        Me.txtjual.Name = "txtjual"
        Me.txtjual.Size = New System.Drawing.Size(34, 13)
        Me.txtjual.TabIndex = 71
        Me.txtjual.Text = "txtjual"
        Me.txtjual.Visible = False
        '
        'txt_all
        '
        Me.txt_all.AutoSize = True
        Me.txt_all.Location = New System.Drawing.Point(14, 364)
        Me.txt_all.Name = "txt_all"
        Me.txt_all.Size = New System.Drawing.Size(34, 13)
        Me.txt_all.TabIndex = 72
        Me.txt_all.Text = "txt_all"
        Me.txt_all.Visible = False
        '
        'txt_kondisi
        '
        Me.txt_kondisi.AutoSize = True
        Me.txt_kondisi.Location = New System.Drawing.Point(16, 393)
        Me.txt_kondisi.Name = "txt_kondisi"
        Me.txt_kondisi.Size = New System.Drawing.Size(13, 13)
        Me.txt_kondisi.TabIndex = 73
        Me.txt_kondisi.Text = "1"
        Me.txt_kondisi.Visible = False
        '
        'txt_kirimlagu
        '
        Me.txt_kirimlagu.AutoSize = True
        Me.txt_kirimlagu.Location = New System.Drawing.Point(502, 108)
        Me.txt_kirimlagu.Name = "txt_kirimlagu"
        Me.txt_kirimlagu.Size = New System.Drawing.Size(65, 13)
        Me.txt_kirimlagu.TabIndex = 74
        Me.txt_kirimlagu.Text = "txt_kirimlagu"
        Me.txt_kirimlagu.Visible = False
        '
        'tm_abis_waktu
        '
        Me.tm_abis_waktu.Interval = 1000
        '
        'lbl_jam
        '
        Me.lbl_jam.AutoSize = True
        Me.lbl_jam.Location = New System.Drawing.Point(219, 9)
        Me.lbl_jam.Name = "lbl_jam"
        Me.lbl_jam.Size = New System.Drawing.Size(48, 13)
        Me.lbl_jam.TabIndex = 76
        Me.lbl_jam.Text = "label jam"
        Me.lbl_jam.Visible = False
        '
        'txt_checkin
        '
        Me.txt_checkin.AutoSize = True
        Me.txt_checkin.Location = New System.Drawing.Point(219, 32)
        Me.txt_checkin.Name = "txt_checkin"
        Me.txt_checkin.Size = New System.Drawing.Size(62, 13)
        Me.txt_checkin.TabIndex = 77
        Me.txt_checkin.Text = "txt_checkin"
        Me.txt_checkin.Visible = False
        '
        'txt_booking
        '
        Me.txt_booking.AutoSize = True
        Me.txt_booking.Location = New System.Drawing.Point(219, 53)
        Me.txt_booking.Name = "txt_booking"
        Me.txt_booking.Size = New System.Drawing.Size(13, 13)
        Me.txt_booking.TabIndex = 78
        Me.txt_booking.Text = "0"
        Me.txt_booking.Visible = False
        '
        'txt_bonus
        '
        Me.txt_bonus.AutoSize = True
        Me.txt_bonus.Location = New System.Drawing.Point(219, 98)
        Me.txt_bonus.Name = "txt_bonus"
        Me.txt_bonus.Size = New System.Drawing.Size(53, 13)
        Me.txt_bonus.TabIndex = 79
        Me.txt_bonus.Text = "txt_bonus"
        Me.txt_bonus.Visible = False
        '
        'txt_checkout
        '
        Me.txt_checkout.AutoSize = True
        Me.txt_checkout.Location = New System.Drawing.Point(303, 9)
        Me.txt_checkout.Name = "txt_checkout"
        Me.txt_checkout.Size = New System.Drawing.Size(69, 13)
        Me.txt_checkout.TabIndex = 80
        Me.txt_checkout.Text = "txt_checkout"
        Me.txt_checkout.Visible = False
        '
        'txt_warning
        '
        Me.txt_warning.AutoSize = True
        Me.txt_warning.Location = New System.Drawing.Point(303, 32)
        Me.txt_warning.Name = "txt_warning"
        Me.txt_warning.Size = New System.Drawing.Size(61, 13)
        Me.txt_warning.TabIndex = 81
        Me.txt_warning.Text = "txt_warning"
        Me.txt_warning.Visible = False
        '
        'txt_extra
        '
        Me.txt_extra.AutoSize = True
        Me.txt_extra.Location = New System.Drawing.Point(219, 76)
        Me.txt_extra.Name = "txt_extra"
        Me.txt_extra.Size = New System.Drawing.Size(47, 13)
        Me.txt_extra.TabIndex = 82
        Me.txt_extra.Text = "txt_extra"
        Me.txt_extra.Visible = False
        '
        'txt_control
        '
        Me.txt_control.AutoSize = True
        Me.txt_control.Location = New System.Drawing.Point(303, 53)
        Me.txt_control.Name = "txt_control"
        Me.txt_control.Size = New System.Drawing.Size(13, 13)
        Me.txt_control.TabIndex = 83
        Me.txt_control.Text = "0"
        Me.txt_control.Visible = False
        '
        'txt_playlist
        '
        Me.txt_playlist.AutoSize = True
        Me.txt_playlist.Location = New System.Drawing.Point(219, 208)
        Me.txt_playlist.Name = "txt_playlist"
        Me.txt_playlist.Size = New System.Drawing.Size(55, 13)
        Me.txt_playlist.TabIndex = 84
        Me.txt_playlist.Text = "txt_playlist"
        Me.txt_playlist.Visible = False
        '
        'txt_type_blacbox
        '
        Me.txt_type_blacbox.AutoSize = True
        Me.txt_type_blacbox.Location = New System.Drawing.Point(219, 125)
        Me.txt_type_blacbox.Name = "txt_type_blacbox"
        Me.txt_type_blacbox.Size = New System.Drawing.Size(87, 13)
        Me.txt_type_blacbox.TabIndex = 86
        Me.txt_type_blacbox.Text = "txt_type_blacbox"
        Me.txt_type_blacbox.Visible = False
        '
        'txt_log
        '
        Me.txt_log.AutoSize = True
        Me.txt_log.Location = New System.Drawing.Point(219, 148)
        Me.txt_log.Name = "txt_log"
        Me.txt_log.Size = New System.Drawing.Size(38, 13)
        Me.txt_log.TabIndex = 87
        Me.txt_log.Text = "txt_log"
        Me.txt_log.Visible = False
        '
        'txt_statuscheckin
        '
        Me.txt_statuscheckin.AutoSize = True
        Me.txt_statuscheckin.Location = New System.Drawing.Point(9, 472)
        Me.txt_statuscheckin.Name = "txt_statuscheckin"
        Me.txt_statuscheckin.Size = New System.Drawing.Size(90, 13)
        Me.txt_statuscheckin.TabIndex = 88
        Me.txt_statuscheckin.Text = "txt_statuscheckin"
        Me.txt_statuscheckin.Visible = False
        '
        'lbl_os
        '
        Me.lbl_os.AutoSize = True
        Me.lbl_os.Location = New System.Drawing.Point(219, 174)
        Me.lbl_os.Name = "lbl_os"
        Me.lbl_os.Size = New System.Drawing.Size(18, 13)
        Me.lbl_os.TabIndex = 89
        Me.lbl_os.Text = "os"
        Me.lbl_os.Visible = False
        '
        'lbl_ext
        '
        Me.lbl_ext.AutoSize = True
        Me.lbl_ext.Location = New System.Drawing.Point(12, 499)
        Me.lbl_ext.Name = "lbl_ext"
        Me.lbl_ext.Size = New System.Drawing.Size(37, 13)
        Me.lbl_ext.TabIndex = 90
        Me.lbl_ext.Text = "lbl_ext"
        Me.lbl_ext.Visible = False
        '
        'lbl_pass
        '
        Me.lbl_pass.AutoSize = True
        Me.lbl_pass.Location = New System.Drawing.Point(882, 76)
        Me.lbl_pass.Name = "lbl_pass"
        Me.lbl_pass.Size = New System.Drawing.Size(76, 13)
        Me.lbl_pass.TabIndex = 98
        Me.lbl_pass.Text = "YOUR_DB_PASSWORD"
        Me.lbl_pass.Visible = False
        '
        'lbl_user
        '
        Me.lbl_user.AutoSize = True
        Me.lbl_user.Location = New System.Drawing.Point(882, 53)
        Me.lbl_user.Name = "lbl_user"
        Me.lbl_user.Size = New System.Drawing.Size(46, 13)
        Me.lbl_user.TabIndex = 97
        Me.lbl_user.Text = "karaoke"
        Me.lbl_user.Visible = False
        '
        'lbl_db2
        '
        Me.lbl_db2.AutoSize = True
        Me.lbl_db2.Location = New System.Drawing.Point(882, 32)
        Me.lbl_db2.Name = "lbl_db2"
        Me.lbl_db2.Size = New System.Drawing.Size(64, 13)
        Me.lbl_db2.TabIndex = 96
        Me.lbl_db2.Text = "db_karaoke"
        Me.lbl_db2.Visible = False
        '
        'lbl_db1
        '
        Me.lbl_db1.AutoSize = True
        Me.lbl_db1.Location = New System.Drawing.Point(882, 9)
        Me.lbl_db1.Name = "lbl_db1"
        Me.lbl_db1.Size = New System.Drawing.Size(59, 13)
        Me.lbl_db1.TabIndex = 95
        Me.lbl_db1.Text = "db_torsatra"
        Me.lbl_db1.Visible = False
        '
        'txttempo
        '
        Me.txttempo.AutoSize = True
        Me.txttempo.Location = New System.Drawing.Point(16, 273)
        Me.txttempo.Name = "txttempo"
        Me.txttempo.Size = New System.Drawing.Size(47, 13)
        Me.txttempo.TabIndex = 103
        Me.txttempo.Text = "txttempo"
        Me.txttempo.Visible = False
        '
        'temponya
        '
        Me.temponya.AutoSize = True
        Me.temponya.Location = New System.Drawing.Point(14, 286)
        Me.temponya.Name = "temponya"
        Me.temponya.Size = New System.Drawing.Size(53, 13)
        Me.temponya.TabIndex = 104
        Me.temponya.Text = "temponya"
        Me.temponya.Visible = False
        '
        'lbl_sistem
        '
        Me.lbl_sistem.AutoSize = True
        Me.lbl_sistem.Location = New System.Drawing.Point(94, 208)
        Me.lbl_sistem.Name = "lbl_sistem"
        Me.lbl_sistem.Size = New System.Drawing.Size(52, 13)
        Me.lbl_sistem.TabIndex = 105
        Me.lbl_sistem.Text = "lbl_sistem"
        Me.lbl_sistem.Visible = False
        '
        'tm_home
        '
        Me.tm_home.Interval = 1000
        '
        'lbl_vocal
        '
        Me.lbl_vocal.AutoSize = True
        Me.lbl_vocal.Location = New System.Drawing.Point(114, 185)
        Me.lbl_vocal.Name = "lbl_vocal"
        Me.lbl_vocal.Size = New System.Drawing.Size(49, 13)
        Me.lbl_vocal.TabIndex = 106
        Me.lbl_vocal.Text = "lbl_vocal"
        Me.lbl_vocal.Visible = False
        '
        'tm_check
        '
        Me.tm_check.Interval = 1000
        '
        'lbl_sn
        '
        Me.lbl_sn.AutoSize = True
        Me.lbl_sn.Location = New System.Drawing.Point(882, 98)
        Me.lbl_sn.Name = "lbl_sn"
        Me.lbl_sn.Size = New System.Drawing.Size(34, 13)
        Me.lbl_sn.TabIndex = 109
        Me.lbl_sn.Text = "lbl_sn"
        Me.lbl_sn.Visible = False
        '
        'lbl_info
        '
        Me.lbl_info.AutoSize = True
        Me.lbl_info.Location = New System.Drawing.Point(882, 127)
        Me.lbl_info.Name = "lbl_info"
        Me.lbl_info.Size = New System.Drawing.Size(40, 13)
        Me.lbl_info.TabIndex = 110
        Me.lbl_info.Text = "lbl_info"
        Me.lbl_info.Visible = False
        '
        'lbl_score
        '
        Me.lbl_score.AutoSize = True
        Me.lbl_score.Location = New System.Drawing.Point(219, 187)
        Me.lbl_score.Name = "lbl_score"
        Me.lbl_score.Size = New System.Drawing.Size(49, 13)
        Me.lbl_score.TabIndex = 111
        Me.lbl_score.Text = "lbl_score"
        Me.lbl_score.Visible = False
        '
        'lbl_tamu
        '
        Me.lbl_tamu.AutoSize = True
        Me.lbl_tamu.Location = New System.Drawing.Point(883, 148)
        Me.lbl_tamu.Name = "lbl_tamu"
        Me.lbl_tamu.Size = New System.Drawing.Size(46, 13)
        Me.lbl_tamu.TabIndex = 112
        Me.lbl_tamu.Text = "lbl_tamu"
        Me.lbl_tamu.Visible = False
        '
        'lbl_remote
        '
        Me.lbl_remote.AutoSize = True
        Me.lbl_remote.Location = New System.Drawing.Point(20, 172)
        Me.lbl_remote.Name = "lbl_remote"
        Me.lbl_remote.Size = New System.Drawing.Size(55, 13)
        Me.lbl_remote.TabIndex = 113
        Me.lbl_remote.Text = "lbl_remote"
        Me.lbl_remote.Visible = False
        '
        'lbl_warningmuncul
        '
        Me.lbl_warningmuncul.AutoSize = True
        Me.lbl_warningmuncul.Location = New System.Drawing.Point(333, 53)
        Me.lbl_warningmuncul.Name = "lbl_warningmuncul"
        Me.lbl_warningmuncul.Size = New System.Drawing.Size(13, 13)
        Me.lbl_warningmuncul.TabIndex = 114
        Me.lbl_warningmuncul.Text = "0"
        Me.lbl_warningmuncul.Visible = False
        '
        'tm_muncul
        '
        Me.tm_muncul.Interval = 300000
        '
        'lbl_formmuncul
        '
        Me.lbl_formmuncul.AutoSize = True
        Me.lbl_formmuncul.Location = New System.Drawing.Point(320, 76)
        Me.lbl_formmuncul.Name = "lbl_formmuncul"
        Me.lbl_formmuncul.Size = New System.Drawing.Size(13, 13)
        Me.lbl_formmuncul.TabIndex = 115
        Me.lbl_formmuncul.Text = "0"
        Me.lbl_formmuncul.Visible = False
        '
        'lbl_categorinya
        '
        Me.lbl_categorinya.AutoSize = True
        Me.lbl_categorinya.Location = New System.Drawing.Point(126, 161)
        Me.lbl_categorinya.Name = "lbl_categorinya"
        Me.lbl_categorinya.Size = New System.Drawing.Size(78, 13)
        Me.lbl_categorinya.TabIndex = 117
        Me.lbl_categorinya.Text = "lbl_categorinya"
        Me.lbl_categorinya.Visible = False
        '
        'dg_sn
        '
        Me.dg_sn.AllowUserToAddRows = False
        Me.dg_sn.AllowUserToDeleteRows = False
        Me.dg_sn.AllowUserToResizeColumns = False
        Me.dg_sn.AllowUserToResizeRows = False
        Me.dg_sn.BackgroundColor = System.Drawing.Color.White
        Me.dg_sn.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg_sn.CausesValidation = False
        Me.dg_sn.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dg_sn.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.dg_sn.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_sn.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Goldenrod
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_sn.DefaultCellStyle = DataGridViewCellStyle1
        Me.dg_sn.Location = New System.Drawing.Point(212, 238)
        Me.dg_sn.Margin = New System.Windows.Forms.Padding(0)
        Me.dg_sn.MultiSelect = False
        Me.dg_sn.Name = "dg_sn"
        Me.dg_sn.ReadOnly = True
        Me.dg_sn.RowHeadersVisible = False
        Me.dg_sn.RowHeadersWidth = 300
        Me.dg_sn.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dg_sn.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg_sn.ShowCellErrors = False
        Me.dg_sn.Size = New System.Drawing.Size(201, 26)
        Me.dg_sn.TabIndex = 226
        Me.dg_sn.Visible = False
        '
        'dg_playlist
        '
        Me.dg_playlist.AllowUserToAddRows = False
        Me.dg_playlist.AllowUserToDeleteRows = False
        Me.dg_playlist.AllowUserToResizeColumns = False
        Me.dg_playlist.AllowUserToResizeRows = False
        Me.dg_playlist.BackgroundColor = System.Drawing.Color.White
        Me.dg_playlist.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg_playlist.CausesValidation = False
        Me.dg_playlist.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dg_playlist.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.dg_playlist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_playlist.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Goldenrod
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_playlist.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg_playlist.Location = New System.Drawing.Point(212, 273)
        Me.dg_playlist.Margin = New System.Windows.Forms.Padding(0)
        Me.dg_playlist.MultiSelect = False
        Me.dg_playlist.Name = "dg_playlist"
        Me.dg_playlist.ReadOnly = True
        Me.dg_playlist.RowHeadersVisible = False
        Me.dg_playlist.RowHeadersWidth = 300
        Me.dg_playlist.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dg_playlist.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg_playlist.ShowCellErrors = False
        Me.dg_playlist.Size = New System.Drawing.Size(201, 26)
        Me.dg_playlist.TabIndex = 228
        Me.dg_playlist.Visible = False
        '
        'id_lagu
        '
        Me.id_lagu.AutoSize = True
        Me.id_lagu.Location = New System.Drawing.Point(209, 308)
        Me.id_lagu.Name = "id_lagu"
        Me.id_lagu.Size = New System.Drawing.Size(41, 13)
        Me.id_lagu.TabIndex = 229
        Me.id_lagu.Text = "id_lagu"
        Me.id_lagu.Visible = False
        '
        'playlist_id
        '
        Me.playlist_id.AutoSize = True
        Me.playlist_id.Location = New System.Drawing.Point(209, 336)
        Me.playlist_id.Name = "playlist_id"
        Me.playlist_id.Size = New System.Drawing.Size(13, 13)
        Me.playlist_id.TabIndex = 230
        Me.playlist_id.Text = "0"
        Me.playlist_id.Visible = False
        '
        'lbl_idlaguroyalti
        '
        Me.lbl_idlaguroyalti.AutoSize = True
        Me.lbl_idlaguroyalti.Location = New System.Drawing.Point(313, 98)
        Me.lbl_idlaguroyalti.Name = "lbl_idlaguroyalti"
        Me.lbl_idlaguroyalti.Size = New System.Drawing.Size(78, 13)
        Me.lbl_idlaguroyalti.TabIndex = 227
        Me.lbl_idlaguroyalti.Text = "lbl_idlaguroyalti"
        Me.lbl_idlaguroyalti.Visible = False
        '
        'lbl_selected
        '
        Me.lbl_selected.AutoSize = True
        Me.lbl_selected.Location = New System.Drawing.Point(209, 364)
        Me.lbl_selected.Name = "lbl_selected"
        Me.lbl_selected.Size = New System.Drawing.Size(13, 13)
        Me.lbl_selected.TabIndex = 231
        Me.lbl_selected.Text = "0"
        Me.lbl_selected.Visible = False
        '
        'dg_room
        '
        Me.dg_room.AllowUserToAddRows = False
        Me.dg_room.AllowUserToDeleteRows = False
        Me.dg_room.AllowUserToResizeColumns = False
        Me.dg_room.AllowUserToResizeRows = False
        Me.dg_room.BackgroundColor = System.Drawing.Color.White
        Me.dg_room.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg_room.CausesValidation = False
        Me.dg_room.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dg_room.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.dg_room.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_room.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Goldenrod
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_room.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg_room.Location = New System.Drawing.Point(454, 208)
        Me.dg_room.Margin = New System.Windows.Forms.Padding(0)
        Me.dg_room.MultiSelect = False
        Me.dg_room.Name = "dg_room"
        Me.dg_room.ReadOnly = True
        Me.dg_room.RowHeadersVisible = False
        Me.dg_room.RowHeadersWidth = 300
        Me.dg_room.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dg_room.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg_room.ShowCellErrors = False
        Me.dg_room.Size = New System.Drawing.Size(212, 47)
        Me.dg_room.TabIndex = 232
        Me.dg_room.Visible = False
        '
        'txtIdroom
        '
        Me.txtIdroom.AutoSize = True
        Me.txtIdroom.Location = New System.Drawing.Point(502, 37)
        Me.txtIdroom.Name = "txtIdroom"
        Me.txtIdroom.Size = New System.Drawing.Size(50, 13)
        Me.txtIdroom.TabIndex = 233
        Me.txtIdroom.Text = "txtIdroom"
        Me.txtIdroom.Visible = False
        '
        'txtcatroom
        '
        Me.txtcatroom.AutoSize = True
        Me.txtcatroom.Location = New System.Drawing.Point(502, 50)
        Me.txtcatroom.Name = "txtcatroom"
        Me.txtcatroom.Size = New System.Drawing.Size(56, 13)
        Me.txtcatroom.TabIndex = 234
        Me.txtcatroom.Text = "txtcatroom"
        Me.txtcatroom.Visible = False
        '
        'txtQRpass
        '
        Me.txtQRpass.AutoSize = True
        Me.txtQRpass.Location = New System.Drawing.Point(502, 63)
        Me.txtQRpass.Name = "txtQRpass"
        Me.txtQRpass.Size = New System.Drawing.Size(56, 13)
        Me.txtQRpass.TabIndex = 235
        Me.txtQRpass.Text = "txtQRpass"
        Me.txtQRpass.Visible = False
        '
        'lbl_androidcode
        '
        Me.lbl_androidcode.AutoSize = True
        Me.lbl_androidcode.Location = New System.Drawing.Point(646, 63)
        Me.lbl_androidcode.Name = "lbl_androidcode"
        Me.lbl_androidcode.Size = New System.Drawing.Size(13, 13)
        Me.lbl_androidcode.TabIndex = 236
        Me.lbl_androidcode.Text = "0"
        Me.lbl_androidcode.Visible = False
        '
        'lbl_idlaguplay
        '
        Me.lbl_idlaguplay.AutoSize = True
        Me.lbl_idlaguplay.Location = New System.Drawing.Point(646, 76)
        Me.lbl_idlaguplay.Name = "lbl_idlaguplay"
        Me.lbl_idlaguplay.Size = New System.Drawing.Size(70, 13)
        Me.lbl_idlaguplay.TabIndex = 237
        Me.lbl_idlaguplay.Text = "lbl_idlaguplay"
        Me.lbl_idlaguplay.Visible = False
        '
        'lbl_activeandroid
        '
        Me.lbl_activeandroid.AutoSize = True
        Me.lbl_activeandroid.Location = New System.Drawing.Point(646, 9)
        Me.lbl_activeandroid.Name = "lbl_activeandroid"
        Me.lbl_activeandroid.Size = New System.Drawing.Size(87, 13)
        Me.lbl_activeandroid.TabIndex = 238
        Me.lbl_activeandroid.Text = "lbl_activeandroid"
        Me.lbl_activeandroid.Visible = False
        '
        'txt_netserver
        '
        Me.txt_netserver.AutoSize = True
        Me.txt_netserver.Location = New System.Drawing.Point(502, 24)
        Me.txt_netserver.Name = "txt_netserver"
        Me.txt_netserver.Size = New System.Drawing.Size(68, 13)
        Me.txt_netserver.TabIndex = 239
        Me.txt_netserver.Text = "txt_netserver"
        Me.txt_netserver.Visible = False
        '
        'lbl_brand
        '
        Me.lbl_brand.AutoSize = True
        Me.lbl_brand.Location = New System.Drawing.Point(883, 172)
        Me.lbl_brand.Name = "lbl_brand"
        Me.lbl_brand.Size = New System.Drawing.Size(50, 13)
        Me.lbl_brand.TabIndex = 240
        Me.lbl_brand.Text = "lbl_brand"
        Me.lbl_brand.Visible = False
        '
        'txt_vocal
        '
        Me.txt_vocal.AutoSize = True
        Me.txt_vocal.Location = New System.Drawing.Point(502, 127)
        Me.txt_vocal.Name = "txt_vocal"
        Me.txt_vocal.Size = New System.Drawing.Size(50, 13)
        Me.txt_vocal.TabIndex = 241
        Me.txt_vocal.Text = "txt_vocal"
        Me.txt_vocal.Visible = False
        '
        'lbl_resolusi
        '
        Me.lbl_resolusi.AutoSize = True
        Me.lbl_resolusi.Location = New System.Drawing.Point(883, 187)
        Me.lbl_resolusi.Name = "lbl_resolusi"
        Me.lbl_resolusi.Size = New System.Drawing.Size(42, 13)
        Me.lbl_resolusi.TabIndex = 242
        Me.lbl_resolusi.Text = "resolusi"
        Me.lbl_resolusi.Visible = False
        '
        'lbl_member
        '
        Me.lbl_member.AutoSize = True
        Me.lbl_member.Location = New System.Drawing.Point(209, 393)
        Me.lbl_member.Name = "lbl_member"
        Me.lbl_member.Size = New System.Drawing.Size(13, 13)
        Me.lbl_member.TabIndex = 243
        Me.lbl_member.Text = "0"
        Me.lbl_member.Visible = False
        '
        'dgvRunText
        '
        Me.dgvRunText.AllowUserToAddRows = False
        Me.dgvRunText.AllowUserToDeleteRows = False
        Me.dgvRunText.AllowUserToOrderColumns = True
        Me.dgvRunText.AllowUserToResizeColumns = False
        Me.dgvRunText.AllowUserToResizeRows = False
        Me.dgvRunText.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRunText.Location = New System.Drawing.Point(442, 271)
        Me.dgvRunText.Name = "dgvRunText"
        Me.dgvRunText.Size = New System.Drawing.Size(201, 28)
        Me.dgvRunText.TabIndex = 244
        Me.dgvRunText.Visible = False
        '
        'lbl_home
        '
        Me.lbl_home.AutoSize = True
        Me.lbl_home.Location = New System.Drawing.Point(883, 208)
        Me.lbl_home.Name = "lbl_home"
        Me.lbl_home.Size = New System.Drawing.Size(49, 13)
        Me.lbl_home.TabIndex = 245
        Me.lbl_home.Text = "lbl_home"
        Me.lbl_home.Visible = False
        '
        'FLoading
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.dg_room)
        Me.Controls.Add(Me.lbl_home)
        Me.Controls.Add(Me.dgvRunText)
        Me.Controls.Add(Me.lbl_member)
        Me.Controls.Add(Me.lbl_resolusi)
        Me.Controls.Add(Me.txt_vocal)
        Me.Controls.Add(Me.lbl_brand)
        Me.Controls.Add(Me.txt_netserver)
        Me.Controls.Add(Me.lbl_activeandroid)
        Me.Controls.Add(Me.lbl_idlaguplay)
        Me.Controls.Add(Me.lbl_androidcode)
        Me.Controls.Add(Me.txtQRpass)
        Me.Controls.Add(Me.txtcatroom)
        Me.Controls.Add(Me.txtIdroom)
        Me.Controls.Add(Me.lbl_selected)
        Me.Controls.Add(Me.playlist_id)
        Me.Controls.Add(Me.id_lagu)
        Me.Controls.Add(Me.dg_playlist)
        Me.Controls.Add(Me.lbl_idlaguroyalti)
        Me.Controls.Add(Me.dg_sn)
        Me.Controls.Add(Me.lbl_categorinya)
        Me.Controls.Add(Me.lbl_formmuncul)
        Me.Controls.Add(Me.lbl_warningmuncul)
        Me.Controls.Add(Me.lbl_remote)
        Me.Controls.Add(Me.lbl_tamu)
        Me.Controls.Add(Me.lbl_score)
        Me.Controls.Add(Me.lbl_info)
        Me.Controls.Add(Me.lbl_sn)
        Me.Controls.Add(Me.lbl_vocal)
        Me.Controls.Add(Me.lbl_sistem)
        Me.Controls.Add(Me.temponya)
        Me.Controls.Add(Me.txttempo)
        Me.Controls.Add(Me.lbl_pass)
        Me.Controls.Add(Me.lbl_user)
        Me.Controls.Add(Me.lbl_db2)
        Me.Controls.Add(Me.lbl_db1)
        Me.Controls.Add(Me.lbl_ext)
        Me.Controls.Add(Me.lbl_os)
        Me.Controls.Add(Me.txt_statuscheckin)
        Me.Controls.Add(Me.txt_log)
        Me.Controls.Add(Me.txt_type_blacbox)
        Me.Controls.Add(Me.txt_playlist)
        Me.Controls.Add(Me.txt_control)
        Me.Controls.Add(Me.txt_extra)
        Me.Controls.Add(Me.txt_warning)
        Me.Controls.Add(Me.txt_checkout)
        Me.Controls.Add(Me.txt_bonus)
        Me.Controls.Add(Me.txt_booking)
        Me.Controls.Add(Me.txt_checkin)
        Me.Controls.Add(Me.lbl_jam)
        Me.Controls.Add(Me.txt_kirimlagu)
        Me.Controls.Add(Me.txt_kondisi)
        Me.Controls.Add(Me.txt_all)
        Me.Controls.Add(Me.txtjual)
        Me.Controls.Add(Me.txtPathvalue)
        Me.Controls.Add(Me.txtPathvalue2)
        Me.Controls.Add(Me.txtPathvalue1)
        Me.Controls.Add(Me.txtpopular)
        Me.Controls.Add(Me.txthelp_about)
        Me.Controls.Add(Me.keynya)
        Me.Controls.Add(Me.txtBlackbox)
        Me.Controls.Add(Me.txtpreset_form)
        Me.Controls.Add(Me.txtcategory)
        Me.Controls.Add(Me.txtcat)
        Me.Controls.Add(Me.txtCom)
        Me.Controls.Add(Me.txtPreset)
        Me.Controls.Add(Me.txtproctype)
        Me.Controls.Add(Me.txtstatusnya)
        Me.Controls.Add(Me.txtScrore)
        Me.Controls.Add(Me.txtVol)
        Me.Controls.Add(Me.txtvocal)
        Me.Controls.Add(Me.txtPathLagu2)
        Me.Controls.Add(Me.txtkey)
        Me.Controls.Add(Me.txtPathLagu1)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtScreen)
        Me.Controls.Add(Me.txttarget)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.txtRoom)
        Me.Controls.Add(Me.txtRoomCondisi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FLoading"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FLoading"
        CType(Me.dg_sn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_playlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_room, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRunText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dg_playlist As System.Windows.Forms.DataGridView
    Friend WithEvents id_lagu As System.Windows.Forms.Label
    Friend WithEvents lbl_categorinya As System.Windows.Forms.Label
    Friend WithEvents lbl_ext As System.Windows.Forms.Label
    Friend WithEvents lbl_idlaguroyalti As System.Windows.Forms.Label
    Friend WithEvents lbl_member As System.Windows.Forms.Label
    Friend WithEvents lbl_selected As System.Windows.Forms.Label
    Friend WithEvents txtPathLagu1 As System.Windows.Forms.Label
    Friend WithEvents txtPathLagu2 As System.Windows.Forms.Label
    Friend WithEvents txtPathvalue As System.Windows.Forms.Label
    Friend WithEvents txtPathvalue1 As System.Windows.Forms.Label
    Friend WithEvents txtPathvalue2 As System.Windows.Forms.Label
    Friend WithEvents txt_all As System.Windows.Forms.Label
    Friend WithEvents txt_log As System.Windows.Forms.Label
    Friend WithEvents txt_playlist As System.Windows.Forms.Label
    Friend WithEvents txthelp_about As System.Windows.Forms.Label
    Friend WithEvents txtjual As System.Windows.Forms.Label
    Friend WithEvents txtpopular As System.Windows.Forms.Label
    Friend WithEvents txtpreset_form As System.Windows.Forms.Label
    Friend WithEvents txtstatusnya As System.Windows.Forms.Label
    Friend WithEvents txtvocal As System.Windows.Forms.Label
End Class
