' Prepares a display station at startup: it reads setup and running-text rows from MySQL into
' grids, derives a machine code, sets the speaker volume and spreads companion forms over the
' attached monitors. Connection details come from the text of labels (server, user, password and
' two database names), so those labels must be filled before any query runs. In outlet mode
' serial_number calls serial_pc itself and then reads the first row of dg_sn, leaving its results
' in sn1, sn2 and sn3. Each screen routine acts only when the monitor count passes its test and
' otherwise moves nothing.
Imports System.Net
Imports MySql.Data.MySqlClient

Partial Public Class FLoading
    Inherits System.Windows.Forms.Form

    Public outlet As String
    Private Svol As Integer
    Private brand As String
    Private home As String
    ''' <summary>
    ''' Supplies the C volume serial used in the home-mode code.
    ''' </summary>
    Private hw As New clsComputerInfo
    ''' <summary>
    ''' sn1 holds the raw concatenation and sn2 and sn3 the results of successive AsciiSwitch
    ''' passes; only serial_number fills them.
    ''' </summary>
    Private sn1 As String
    Private sn2 As String
    Private sn3 As String

    Friend WithEvents txtAddress1 As System.Windows.Forms.Label
    Friend WithEvents lbl_pass As System.Windows.Forms.Label
    Friend WithEvents lbl_user As System.Windows.Forms.Label
    Friend WithEvents lbl_db2 As System.Windows.Forms.Label
    Friend WithEvents lbl_db1 As System.Windows.Forms.Label
    Friend WithEvents lbl_sistem As System.Windows.Forms.Label
    Friend WithEvents dg_sn As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_brand As System.Windows.Forms.Label
    Friend WithEvents dgvRunText As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Loads t_setup from the first database into dg_sn, whose columns then follow query order:
    ''' brand 0, outlet 1, ipserver_1 2, ipserver_2 3. Any error is swallowed, leaving dg_sn as it
    ''' was.
    ''' </summary>
    Private Sub serial_pc()
        Try
            Dim connection As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";;password=" & lbl_pass.Text & ";database=" & lbl_db1.Text & "")
            connection.Open()
            Dim dt_cb As New DataTable
            Dim da_cb As New MySqlDataAdapter("SELECT brand, outlet, ipserver_1, ipserver_2 FROM t_setup", connection)
            da_cb.Fill(dt_cb)
            dg_sn.DataSource = dt_cb
            dg_sn.Refresh()
            connection.Close()
            connection.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds sn1 from machine facts, then passes it twice through AsciiSwitch with two offsets.
    ''' The mode comes from lbl_sistem, and any text other than home or outlet leaves all three
    ''' fields untouched.
    ''' </summary>
    Private Sub serial_number()
        If lbl_sistem.Text = "home" Then
            ' Defaults of 0 mean a missing WMI value still adds the text 0 to the concatenation.
            Dim byscr As Object = 0
            Dim hn As Object = 0
            Dim manuf As Object = 0
            Dim speed As Object = 0
            Dim hdc As Object = 0
            Dim objItem As Object
            ' Each processor instance overwrites the three values, so on a multi-processor machine
            ' the last one enumerated wins.
            For Each objItem In GetObject("winmgmts:").InstancesOf("Win32_Processor")
                byscr = objItem.ProcessorID
                manuf = objItem.Manufacturer
                speed = objItem.MaxClockSpeed
            Next
            hn = Dns.GetHostName()
            hdc = hw.GetVolumeSerial("C")

            ' Order is ID, host name, manufacturer, volume serial, clock speed; changing it
            ' changes every code derived here.
            sn1 = byscr & hn & manuf & hdc & speed
            sn2 = AsciiSwitch(sn1, 25)
            sn3 = AsciiSwitch(sn2, -17)

        ElseIf lbl_sistem.Text = "outlet" Then
            serial_pc()

            Dim manuf, hn, hdc As String

            ' The grid indexer takes column then row, so these read row 0's outlet, ipserver_1 and
            ' ipserver_2; t_setup must return at least one row.
            hn = dg_sn(1, 0).Value
            manuf = dg_sn(2, 0).Value
            hdc = dg_sn(3, 0).Value

            sn1 = brand + hn + manuf + hdc
            sn2 = AsciiSwitch(sn1, 25)

            ' The second offset depends on the brand label; for a brand not listed here sn3 keeps
            ' whatever it held before.
            If lbl_brand.Text = "Att" Then
                sn3 = AsciiSwitch(sn2, -21)
            ElseIf lbl_brand.Text = "Voice" Then
                sn3 = AsciiSwitch(sn2, -19)
            ElseIf lbl_brand.Text = "Ghotik" Then
                sn3 = AsciiSwitch(sn2, -20)
            ElseIf lbl_brand.Text = "Siluman" Then
                sn3 = AsciiSwitch(sn2, -18)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Unlike serial_pc this uses the second database and has no Try, so a connection or query
    ''' error reaches the caller.
    ''' </summary>
    Public Sub RunningText()
        Dim connection As New MySqlConnection("server=" & txtAddress1.Text & ";User Id=" & lbl_user.Text & ";;password=" & lbl_pass.Text & ";database=" & lbl_db2.Text & "")
        connection.Open()
        Dim dt_cb As New DataTable
        Dim da_cb As New MySqlDataAdapter("SELECT runtext_desc FROM mst_runtext ", connection)
        da_cb.Fill(dt_cb)
        dgvRunText.DataSource = dt_cb
        dgvRunText.Refresh()
        connection.Close()
        connection.Dispose()
    End Sub

    Private Sub TwoScreen()
        Dim allscreen As Screen() = Screen.AllScreens
        If allscreen.Length = 2 Then
            ' Centers this form on the primary working area, for example 1920 wide and a 400-wide
            ' form gives Left 760. The Double results are rounded when stored in the Integer
            ' properties.
            Me.Left = allscreen(0).WorkingArea.Width / 2 - Me.Width / 2
            Me.Top = allscreen(0).WorkingArea.Height / 2 - Me.Height / 2

            formVideoPlayer.Show()
            ' X is the first screen's full width plus the centering offset on the second: with
            ' 1920, a 1280-wide working area and a 400-wide form, 1920 + 640 - 200 = 2360, placing
            ' it right of the first monitor.
            formVideoPlayer.Left = allscreen(0).Bounds.Width + allscreen(1).WorkingArea.Width / 2 - formVideoPlayer.Width / 2
            formVideoPlayer.Top = allscreen(1).WorkingArea.Height / 2 - formVideoPlayer.Height / 2

            FlashTransparent.Show()
            FlashTransparent.Left = allscreen(0).Bounds.Width + allscreen(1).WorkingArea.Width / 2 - FlashTransparent.Width / 2
            FlashTransparent.Top = allscreen(1).WorkingArea.Height / 2 - FlashTransparent.Height / 2


            formDisplay.Show()
            formDisplay.Left = allscreen(0).Bounds.Width + allscreen(1).WorkingArea.Width / 2 - formDisplay.Width / 2
            formDisplay.Top = allscreen(1).WorkingArea.Height / 2 - formDisplay.Height / 2
        End If
    End Sub

    ''' <summary>
    ''' Repeats the two-monitor layout for exactly three monitors, then opens the third-monitor
    ''' forms.
    ''' </summary>
    Private Sub ThreeScreen()
        Dim allscreen As Screen() = Screen.AllScreens
        If allscreen.Length = 3 Then
            Me.Left = allscreen(0).WorkingArea.Width / 2 - Me.Width / 2
            Me.Top = allscreen(0).WorkingArea.Height / 2 - Me.Height / 2

            formVideoPlayer.Show()
            formVideoPlayer.Left = allscreen(0).Bounds.Width + allscreen(1).WorkingArea.Width / 2 - formVideoPlayer.Width / 2
            formVideoPlayer.Top = allscreen(1).WorkingArea.Height / 2 - formVideoPlayer.Height / 2

            FlashTransparent.Show()
            FlashTransparent.Left = allscreen(0).Bounds.Width + allscreen(1).WorkingArea.Width / 2 - FlashTransparent.Width / 2
            FlashTransparent.Top = allscreen(1).WorkingArea.Height / 2 - FlashTransparent.Height / 2

            formDisplay.Show()
            formDisplay.Left = allscreen(0).Bounds.Width + allscreen(1).WorkingArea.Width / 2 - formDisplay.Width / 2
            formDisplay.Top = allscreen(1).WorkingArea.Height / 2 - formDisplay.Height / 2

            FThirdScreen.Show()
            ' The third monitor is taken to start right after the first two.
            FThirdScreen.Location = New Point(allscreen(0).Bounds.Width + allscreen(1).Bounds.Width, 0)

            FThirdPlaylist.Show()
            ' The playlist stays above other windows and sits 40 right and 192 down from the third
            ' monitor's assumed origin.
            FThirdPlaylist.TopMost = True
            FThirdPlaylist.Location = New Point(allscreen(0).Bounds.Width + allscreen(1).Bounds.Width + 40, 192)
        End If
    End Sub

    ''' <summary>
    ''' Sets the default playback device's master volume from Svol as a percentage, so 75 becomes
    ''' 0.75 on the scalar's 0 to 1 range. If the device cannot be reached it shows an error, closes
    ''' the form and ends the whole application.
    ''' </summary>
    Private Sub SetVol()
        Try
            Dim MMDevEnum As CoreAudio.MMDeviceEnumerator = New CoreAudio.MMDeviceEnumerator()
            Dim MMDev As CoreAudio.MMDevice = MMDevEnum.GetDefaultAudioEndpoint(CoreAudio.EDataFlow.eRender, CoreAudio.ERole.eMultimedia)
            MMDev.AudioEndpointVolume.MasterVolumeLevelScalar = Svol / 100
        Catch ex As Exception
            MsgBox("PEA ADUIONYA DI COLOK !!", MsgBoxStyle.OkOnly, MessageBoxIcon.Error)
            Me.Close()
            End
        End Try
    End Sub

    ''' <summary>
    ''' Acts for two or more monitors, unlike TwoScreen and ThreeScreen which need an exact count;
    ''' only the first two screens are used.
    ''' </summary>
    Private Sub two_time()
        Dim allscreen As Screen() = Screen.AllScreens
        If allscreen.Length > 1 Then
            Me.Left = allscreen(0).WorkingArea.Width / 2 - Me.Width / 2
            Me.Top = allscreen(0).WorkingArea.Height / 2 - Me.Height / 2

            FTime.Show()
            FTime.Left = allscreen(0).Bounds.Width + allscreen(1).WorkingArea.Width / 2 - FTime.Width / 2
            FTime.Top = allscreen(1).WorkingArea.Height / 3 - FTime.Height / 3
            FTime.Location = New Point(1240, 54)
        End If
    End Sub

End Class
