' Runs the full-screen display form: it sizes itself from the loader's aspect-ratio setting,
' pushes "No Song" into the Flash player movies, and starts a timer that scrolls a running-text
' label across a bottom strip. Each time the label scrolls out, textnya picks the next line from
' FLoading.dgvRunText. DatagridRunningText loads running-text rows from the second database into
' this form's own grid. TimerBilling_Tick reads this machine's room start time and writes the
' elapsed hours, minutes and seconds into labels.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Net.NetworkInformation
Imports System.Management
Imports System.Data.Common
Imports MySql.Data
Imports MySql.Data.Types
Imports MySql.Data.MySqlClient

Public Class formDisplay
	Dim sqlQRY As String
	Dim dart As DbDataAdapter
	Dim dsrt As New DataSet
	Dim dtrtSource As DataTable
	Dim ConnRunText As MySqlConnection
	''' <summary>
	''' Field initializers run when the form instance is created, so FLoading's address, user,
	''' password and database labels must already be filled by then. cnStringplayer uses lbl_db1 and
	''' cnStringbilling uses lbl_db2.
	''' </summary>
	Dim cnStringplayer As String = "server=" & FLoading.txtAddress1.Text _
										& ";User Id=" & FLoading.lbl_user.Text _
										& ";password=" & FLoading.lbl_pass.Text _
										& ";database=" & FLoading.lbl_db1.Text & ""
	Dim cnStringbilling As String = "server=" & FLoading.txtAddress1.Text _
										& ";User Id=" & FLoading.lbl_user.Text _
										& ";password=" & FLoading.lbl_pass.Text _
										& ";database=" & FLoading.lbl_db2.Text & ""
	Dim BgStandby2 As String = Application.StartupPath & "\source\animation\standby"
	Dim BgDisplay2 As String = Application.StartupPath & "\source\image\displayvideo.png"
	Dim RunText As String
	Dim ipaddress As String
	''' <summary>
	''' Resolved once at construction; TimerBilling_Tick takes the first address in its list.
	''' </summary>
	Dim hostEntry As IPHostEntry = Dns.GetHostByName(Dns.GetHostName())
	Dim mc As ManagementClass
	Dim mo As ManagementObject
	''' <summary>
	''' Row index into FLoading.dgvRunText for the next running-text line; textnya advances it and
	''' resets it to 0.
	''' </summary>
	Dim run As Integer
	Private Sub formDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' "4:3" selects 1024x768, and any other value selects 1280x720; the running-text strip is
		' always 50 px high and spans the full width.
		If FLoading.lbl_resolusi.Text = "4:3" Then
			Me.Size = New Size(1024, 768)

			FlashDualStandby.Width = 1024
			FlashDualStandby.Height = 768
			pnlStandBy.Size = New Size(1024, 768)

			pnlRunText.Size = New Size(1024, 50)
		Else
			Me.Size = New Size(1280, 720)

			FlashDualStandby.Width = 1280
			FlashDualStandby.Height = 720

			pnlStandBy.Size = New Size(1280, 720)

			pnlRunText.Size = New Size(1280, 50)
		End If

		Me.CenterToScreen()
		FlashDualStandby.AllowFullScreen = True

		formVideoPlayer.txtLblNowPlaying2.Text = "No Song"
		formVideoPlayer.txtLblNextSongs2.Text = "No Song"
		lblRunText.Text = ""
		pnlStandBy.Visible = False

		txthostaddress.Text = FLoading.txtAddress1.Text

		PlayerDouble.AxShockwaveFlash1.SetVariable("txt_play.text", formVideoPlayer.txtLblNowPlaying2.Text)
		PlayerDouble.AxShockwaveFlash1.SetVariable("txt_next.text", formVideoPlayer.txtLblNextSongs2.Text)

		' The third-screen movie gets the same texts only when the loader's screen count is 3.
		If FLoading.txtScreen.Text = 3 Then
			FThirdScreen.AxShockwaveFlash1.SetVariable("txt_play.text", formVideoPlayer.txtLblNowPlaying2.Text)
			FThirdScreen.AxShockwaveFlash1.SetVariable("txt_next.text", formVideoPlayer.txtLblNextSongs2.Text)
		End If


		FLoading.RunningText()
		TimerRunText.Start()
		PlayerDouble.Activate()

	End Sub
	''' <summary>
	''' Walks the interfaces in enumeration order and skips loopback, PPP and tunnel types. Returns
	''' the first physical address that is neither empty nor the excluded value, as hex digits with
	''' no separators. Returns an empty string when nothing matches or enumeration throws.
	''' </summary>
	Private Function getMacAddress() As String
		Try
			Dim nics() As System.Net.NetworkInformation.NetworkInterface
			Dim nic As System.Net.NetworkInformation.NetworkInterface
			nics = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
			Dim AddressMac As String = String.Empty
			For Each nic In nics
				Select Case nic.NetworkInterfaceType
					Case System.Net.NetworkInformation.NetworkInterfaceType.Loopback, System.Net.NetworkInformation.NetworkInterfaceType.Ppp, System.Net.NetworkInformation.NetworkInterfaceType.Tunnel
					Case Else
						If Not nic.GetPhysicalAddress().ToString() = String.Empty And Not nic.GetPhysicalAddress().ToString() = "00000000000000E0" Then
							AddressMac = nic.GetPhysicalAddress().ToString()
							Exit For
						End If
				End Select
			Next
			Return AddressMac
		Catch ex As Exception
			Return String.Empty
		End Try
	End Function
	''' <summary>
	''' Opens a new connection on each call, using the host copied into txthostaddress on Load.
	''' Fills a fresh DataSet, binds it to dgvRunText, and appends each row's first column plus 150
	''' spaces to RunText, which is never cleared, so repeated calls keep growing it.
	''' </summary>
	Private Sub DatagridRunningText()
		Try
			Using koneksi As MySqlConnection = New MySqlConnection("server=" & txthostaddress.Text _
															& ";User Id=" & FLoading.lbl_user.Text _
															& ";password=" & FLoading.lbl_pass.Text _
															& ";database=" & FLoading.lbl_db2.Text & "")
			If koneksi.State = ConnectionState.Closed Then
				koneksi.Open()
			End If

			sqlQRY = "SELECT runtext_desc FROM mst_runtext"
			dart = New MySqlDataAdapter(sqlQRY, koneksi)
			dsrt = New DataSet
			dart.Fill(dsrt, "mst_runtext")
			dtrtSource = dsrt.Tables("mst_runtext")

			dgvRunText.DataSource = dtrtSource
			Dim Index As Integer
			Dim Col As Integer = dgvRunText.Rows.Count - 1
			Index = 0
			For Each row As DataGridViewRow In dgvRunText.Rows
				' Inside the loop row.Index is below Rows.Count, so the first branch runs for
				' every row.
				If row.Index < dgvRunText.Rows.Count Then
					RunText &= row.Cells(Index).Value.ToString & Space(150)
				ElseIf row.Index = dgvRunText.Rows.Count Then
					Exit For
				End If
			Next
			TimerRunText.Start()
			TimerRunText.Interval = 100

			If koneksi.State = ConnectionState.Open Then
				koneksi.Close()
			End If
			End Using
		Catch ex As Exception

		End Try
	End Sub
	Private Sub textnya()
		Dim jml As Integer
		jml = FLoading.dgvRunText.RowCount
		' Runs only when the label's X position is at most its text length in characters. After a
		' full scroll-out, Left is at or below minus the label width, so the check normally
		' passes. Lines are shown in row order. Once every row has been used, the label shows a
		' welcome text with FLoading.outlet when lbl_sistem is "outlet", and run restarts at 0.
		' Otherwise run restarts and the old text stays for one more pass.
		If lblRunText.Location.X <= Len(lblRunText.Text) Then
			If run < FLoading.dgvRunText.RowCount Then
				lblRunText.Text = FLoading.dgvRunText.Item(0, run).Value
				run = run + 1
			ElseIf FLoading.lbl_sistem.Text = "outlet" Then
				lblRunText.Text = "SELAMAT DATANG DI KARAOKE " & FLoading.outlet
				run = 0
			Else
				run = 0
			End If
		End If

	End Sub
	Private Sub TimerRunText_Tick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRunText.Tick
		Try
			' Each tick shifts the label 7 px left. When the label's right edge leaves the panel,
			' for example at Left = -400 with Width = 400, the next text is chosen and the label
			' jumps back to the panel's right edge.
			If lblRunText.Left > -lblRunText.Width Then
				lblRunText.Left = lblRunText.Left - 7
			Else
				textnya()
				lblRunText.Left = pnlRunText.Width
			End If
		Catch ex As Exception

		End Try

	End Sub
	''' <summary>
	''' Elapsed time is now minus the dstart_time of the mst_trxroom row whose croom_name equals
	''' this machine's name. Duration keeps it non-negative. For example, a start of 10:00:00 and a
	''' current time of 11:05:07 give "01:05:07" in txtTimerBak.
	''' </summary>
	Private Sub TimerBilling_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim name As String = Environment.MachineName
		ipaddress = CType(hostEntry.AddressList.GetValue(0), IPAddress).ToString

		Dim ip As String = ipaddress
		Dim mac As String = getMacAddress()
		Dim pc As String = name
		Dim querystring As String
		Dim baris As String
		Dim konek As MySqlConnection = New MySqlConnection("server=" & txthostaddress.Text _
														& ";User Id=" & FLoading.lbl_user.Text _
														& ";password=" & FLoading.lbl_pass.Text _
														& ";database=" & FLoading.lbl_db2.Text & "")

		querystring = "select dstart_time from mst_trxroom where croom_name=@pc"
		Dim jammulai As String
		Dim jamselesai As DateTime
		Dim selisih As TimeSpan
		Dim tampung As DateTime

		Dim milli As String
		Dim detik As String
		Dim menit As String
		Dim jam As String
		Dim hasil_milli As String
		Dim hasil_detik As String
		Dim hasil_menit As String
		Dim hasil_jam As String
		tampung = DateTime.Now
		Try
			If konek.State = ConnectionState.Closed Then
				konek.Open()
			End If
			Dim konek_baris As New MySqlCommand(querystring, konek)
			konek_baris.Parameters.AddWithValue("@pc", pc)
			jammulai = System.Convert.ToDateTime(konek_baris.ExecuteScalar)
			jamselesai = CDate(jammulai)
			If konek.State = ConnectionState.Open Then
				konek.Close()
			End If

			selisih = tampung - jamselesai

			hasil_milli = selisih.Duration.Milliseconds / 60

			hasil_detik = selisih.Duration.Seconds
			hasil_menit = selisih.Duration.Minutes
			hasil_jam = selisih.Duration.Hours
			lblMilliSecond.Text = hasil_milli
			lblDetik.Text = hasil_detik
			lblMenit.Text = hasil_menit
			lblJam.Text = hasil_jam

			If lblDetik.Text < 10 Then lblDetik.Text = "0" & lblDetik.Text
			If lblMenit.Text < 10 Then lblMenit.Text = "0" & lblMenit.Text
			If lblJam.Text < 10 Then lblJam.Text = "0" & lblJam.Text

			txtTimerBak.Text = lblJam.Text & ":" & lblMenit.Text & ":" & lblDetik.Text

			lblMilliSecond.Text = Val(Int(hasil_milli)) + Val(1)

			' A value of exactly 10 adds one to the seconds label, without zero-padding, and
			' resets it to 0. The minute and hour carries are checked only when that first test
			' fails.
			If lblMilliSecond.Text = 10 Then
				lblDetik.Text = Val(hasil_detik) + Val(1)
				lblMilliSecond.Text = 0

			ElseIf lblDetik.Text = 60 Then
				lblMenit.Text = Val(Int(hasil_menit)) + Val(1)
				lblDetik.Text = "00"

			ElseIf lblMenit.Text = 60 Then
				lblJam.Text = Val(Int(hasil_jam)) + Val(1)
				lblMenit.Text = "00"
			End If


		Catch ex As Exception

		End Try
	End Sub


End Class
