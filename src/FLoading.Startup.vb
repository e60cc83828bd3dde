' Sets up the karaoke player's loading form. Load copies My.Settings into same-named fields, locks
' the keyboard and task manager, fills the form's labels, computes sn3, sizes the form, syncs the
' clock with server1 and starts tm_map1. tm_check then compares the computed serial with the
' configured one. On a match it opens the serial port, sets the volume and starts home or outlet
' mode. On a mismatch it clears network drive mappings and closes. The nested class reads hardware
' identifiers through WMI.
Imports System.Threading
Imports System.IO
Imports Cjwdev.WindowsApi
Imports System.IO.Ports
Imports System.Management
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices

Partial Public Class FLoading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FLoading_Load fills these fields by reflection from the My.Settings entry with the same
    ''' name. A field that has no matching setting stays Nothing.
    ''' </summary>
    Private server1 As String
    Private server2 As String
    Private db1 As String
    Private db2 As String
    Private type_blackbox As String
    Private source As String
    Private sistem As String
    Private os As String
    Private sn As String
    Private remote As String
    Private proccom As String
    Private ScoreState As String
    Private proctype As String
    Private vocalnya As String
    Private VolumeMaster As String
    Private kursornya As String
    Private remote_android As String
    Private ipnetserver As String
    Private resolusi As String
    ''' <summary>
    ''' Assigned from proccom in Load through implicit string-to-integer conversion, so a
    ''' non-numeric proccom throws there.
    ''' </summary>
    Public com As Integer
    Private lagu_belum_abis As Integer
    ''' <summary>
    ''' Holds the late-bound WScript.Shell object, which is created only in outlet mode when lbl_os
    ''' is "7".
    ''' </summary>
    Private Regkey As Object

    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents tm_db As System.Windows.Forms.Timer
    Friend WithEvents tm_memory As System.Windows.Forms.Timer
    Friend WithEvents txttarget As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtkey As System.Windows.Forms.Label
    Friend WithEvents txtVol As System.Windows.Forms.Label
    Friend WithEvents txtScrore As System.Windows.Forms.Label
    Friend WithEvents txtproctype As System.Windows.Forms.Label
    Friend WithEvents txtcat As System.Windows.Forms.Label
    Friend WithEvents txtcategory As System.Windows.Forms.Label
    Friend WithEvents keynya As System.Windows.Forms.Label
    Friend WithEvents tm_abis_waktu As System.Windows.Forms.Timer
    Friend WithEvents txt_type_blacbox As System.Windows.Forms.Label
    Friend WithEvents txttempo As System.Windows.Forms.Label
    Friend WithEvents temponya As System.Windows.Forms.Label
    Friend WithEvents lbl_vocal As System.Windows.Forms.Label
    Friend WithEvents tm_check As System.Windows.Forms.Timer
    Friend WithEvents lbl_sn As System.Windows.Forms.Label
    Friend WithEvents lbl_info As System.Windows.Forms.Label
    Friend WithEvents lbl_score As System.Windows.Forms.Label
    Friend WithEvents lbl_remote As System.Windows.Forms.Label
    Friend WithEvents txtcatroom As System.Windows.Forms.Label
    Friend WithEvents txtQRpass As System.Windows.Forms.Label
    Friend WithEvents txt_netserver As System.Windows.Forms.Label
    Friend WithEvents lbl_resolusi As System.Windows.Forms.Label

    Private Class clsComputerInfo
        ''' <summary>
        ''' Getting Unique ProcessorId
        ''' </summary>
        Friend Function GetProcessorId() As String
            Dim strProcessorId As String = String.Empty

            Dim query As SelectQuery = New SelectQuery("Win32_processor")
            Dim search As ManagementObjectSearcher =
            New ManagementObjectSearcher(query)
            Dim info As ManagementObject

            ' If WMI reports several processors, each pass overwrites the value, so the last one
            ' wins. If there are none, the result stays empty.
            For Each info In search.Get()
                strProcessorId = info("processorId").ToString()
            Next

            Return strProcessorId
        End Function

        ''' <summary>
        ''' Getting Unique MACAddress
        ''' </summary>
        Friend Function GetMACAddress() As String
            Dim mc As ManagementClass =
            New ManagementClass("Win32_NetworkAdapterConfiguration")
            Dim moc As ManagementObjectCollection = mc.GetInstances()
            Dim [MacAddress] As String = String.Empty

            ' Only the first IP-enabled adapter is kept, because the inner block is skipped once
            ' MacAddress is non-empty. Colons are stripped, so "00:1A:2B:3C:4D:5E" becomes
            ' "001A2B3C4D5E".
            For Each mo As ManagementObject In moc
                If ([MacAddress].Equals(String.Empty)) Then
                    If (CBool(mo("IPEnabled"))) Then [MacAddress] =
                    mo("MacAddress").ToString()

                    mo.Dispose()
                End If

                [MacAddress] = [MacAddress].Replace(":", String.Empty)
            Next

            Return [MacAddress]
        End Function

        ''' <summary>
        ''' With the default "C" the WMI path is win32_logicaldisk.deviceid="C:". Get() loads the
        ''' object's properties before the indexer reads VolumeSerialNumber.
        ''' </summary>
        Friend Function GetVolumeSerial(Optional ByVal strDriveLetter As String = "C") As String
            Dim disk As ManagementObject =
            New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""",
            strDriveLetter))
            disk.Get()

            Return disk("VolumeSerialNumber").ToString()
        End Function

        ''' <summary>
        ''' Getting Unique MotherBoardID
        ''' </summary>
        Friend Function GetMotherBoardID() As String
            Dim strMotherBoardID As String = String.Empty

            Dim query As SelectQuery = New SelectQuery("Win32_BaseBoard")
            Dim search As ManagementObjectSearcher =
            New ManagementObjectSearcher(query)
            Dim info As ManagementObject

            ' As with the processor query, the last board reported overwrites earlier ones, and
            ' the result stays empty when none is found.
            For Each info In search.Get()
                strMotherBoardID = info("SerialNumber").ToString()
            Next

            Return strMotherBoardID
        End Function
    End Class

    ''' <summary>
    ''' Mirrors the record passed to a Win32 low-level keyboard hook, with five integer fields in
    ''' declaration order. The delegate below takes it ByRef so the callback reads it in place.
    ''' </summary>
    Public Structure KBDLLHOOKSTRUCT
        Public vkCode As Integer
        Public scanCode As Integer
        Public flags As Integer
        Public time As Integer
        Public dwExtraInfo As Integer
    End Structure

    Public Delegate Function LowLevelKeyboardProcDelegate(ByVal nCode As Integer, ByVal wParam As Integer, ByRef lParam As KBDLLHOOKSTRUCT) As Integer

    Private Sub tm_memory_Tick(sender As Object, e As EventArgs) Handles tm_memory.Tick
        Call Flushmemory()
    End Sub
    Private Sub tm_abis_waktu_Tick(sender As Object, e As EventArgs) Handles tm_abis_waktu.Tick
        Call tamu()
        Call jam()
        Call waktu_abis()
    End Sub
    Private Sub tm_home_Tick(sender As Object, e As EventArgs) Handles tm_home.Tick
        Call ctrl_home()
    End Sub
    Private Sub tm_check_Tick(sender As Object, e As EventArgs) Handles tm_check.Tick
        ' Stopping first makes the check run once per timer start. lbl_info holds sn3, computed by
        ' serial_number() in Load, and lbl_sn holds the configured sn.
        tm_check.Stop()
        If (lbl_info.Text = lbl_sn.Text) Then
            Call SetHookMouse()
            ' Toggled rather than set, so every passing check flips stopright.
            stopright = Not (stopright)

            txtRoom.Text = Environment.MachineName
            txtCom.Text = SerialPort1.PortName
            ' Val takes the leading number of the text and gives 0 when the text does not start
            ' with a digit.
            Svol = Val(txtVol.Text)
            Call SetVol()

            ' Load builds "COM0" when proccom is "0", so that setting skips opening the port and
            ' skips preset.
            If Not (txtCom.Text = "COM0") Then
                SerialPort1.Open()
                preset()
            End If

            txttempo.Text = 1
            txtcategory.Text = "1"
            txtkey.Text = "1"
            keynya.Text = "0"
            temponya.Text = "0"

            If (lbl_sistem.Text = "home") Then
                room()
                ' room() must leave at least one row in dg_room, or Rows(0) throws. Columns 0, 1,
                ' 9 and 4 supply the room ID, category, QR pass and condition.
                txtIdroom.Text = Convert.ToString(dg_room.Rows(0).Cells(0).Value)
                txtcatroom.Text = Convert.ToInt16(dg_room.Rows(0).Cells(1).Value)
                txtQRpass.Text = Convert.ToString(dg_room.Rows(0).Cells(9).Value)
                txtRoomCondisi.Text = Convert.ToString(dg_room.Rows(0).Cells(4).Value)

                start_home()

            ElseIf (lbl_sistem.Text = "outlet") Then
                ' Any os value other than "10" or "7" hides nothing, but the three timers below
                ' still start. Only "7" writes DisableTaskMgr=1 under the current user's policy
                ' key.
                If lbl_os.Text = "10" Then
                    Call HideStartButton() 'sembunyikan start button
                    Call HideTaskBar() 'sembunyikan taskbar
                ElseIf (lbl_os.Text = "7") Then
                    Regkey = CreateObject("WScript.Shell")
                    With Regkey
                        .RegWrite("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\System\DisableTaskMgr", 1, "REG_DWORD")
                    End With
                    Call HideStartButton() 'sembunyikan start button
                    Call HideTaskBar() 'sembunyikan taskbar
                End If
                tm_db.Start()
                tm_memory.Start()
                tm_abis_waktu.Start()
            End If
            ' Comparing a String with 1 converts the string to a number, so "1" hides the cursor
            ' and a non-numeric value throws.
            If (kursornya = 1) Then

                'Course sembunyi
                System.Windows.Forms.Cursor.Hide()
            End If
        Else
            ' Closing the form raises FormClosed, which releases the mouse hook and the keyboard
            ' jam. The two net use commands remove every mapped network drive.
            MsgBox("PLEASE CONTACT ADMINISTRATOR")
            close_load()
            Process.Start("cmd", "/c net use * /delete /y")
            Process.Start("cmd", "/c net use * /delete /y")
            Me.Close()
        End If
    End Sub
    Private Sub tm_muncul_Tick(sender As Object, e As EventArgs) Handles tm_muncul.Tick
        ' The label text serves as a tick counter. On the third tick it resets to 0 and the timer
        ' stops, but that tick still performs the screen action below.
        lbl_warningmuncul.Text = lbl_warningmuncul.Text + 1
        If (lbl_warningmuncul.Text = 3) Then
            lbl_warningmuncul.Text = 0
            tm_muncul.Stop()
        End If
        ' A txtScreen value of 1 shows FTime, 2 calls two_time, and any other value does nothing.
        If (txtScreen.Text = 1) Then
            FTime.Show()
        ElseIf (txtScreen.Text = 2) Then
            Call two_time()
        End If
    End Sub
    Private Sub FLoading_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Module1.UnHookMouse()
        UnJam()
    End Sub

    Private Sub FLoading_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each setting of My.Settings is read into the field of the same name.
        For Each setting As System.Configuration.SettingsProperty In My.Settings.Properties
            ' Every setting needs a field of the same name, public or not, because GetField
            ' returns Nothing for a missing one and SetValue would then throw.
            GetType(FLoading).GetField(setting.Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).SetValue(Me, My.Settings(setting.Name))
        Next
        ' The stored playlist path is relative, so it is prefixed with the startup folder.
        promo_playlist = Application.StartupPath & promo_playlist

        ' The task manager lock and keyboard jam are applied here, before tm_check decides whether
        ' the serial matches.
        Call Kunci("taskmgr")
        Call KeyboardJammer.Jam()
        Dim path As String
        Dim scr As Integer = screentype
        ' The port name comes from the setting, so a proccom of "3" gives "COM3".
        SerialPort1.PortName = "COM" & proccom
        com = proccom
        lbl_home.Text = home
        lbl_os.Text = os
        lbl_db1.Text = db1
        lbl_db2.Text = db2
        txttarget.Text = source & "KARAOKE PLAYER"
        txtproctype.Text = proctype
        txtPreset.Text = "1"
        txt_type_blacbox.Text = type_blackbox
        txtBlackbox.Text = "1"
        lbl_brand.Text = brand
        txtcat.Text = "1"
        lbl_vocal.Text = vocalnya
        lbl_remote.Text = remote
        txtVol.Text = VolumeMaster
        txtScrore.Text = ScoreState
        txtAddress1.Text = server1
        txtAddress2.Text = server2
        txtScreen.Text = scr
        txtCom.Text = com
        lbl_sn.Text = sn
        lbl_sistem.Text = sistem

        ' This must run before the next line reads sn3, because tm_check later compares lbl_info
        ' against lbl_sn.
        serial_number()

        lbl_info.Text = sn3
        lbl_score.Text = 0
        lagu_belum_abis = 0

        lbl_activeandroid.Text = remote_android
        txt_netserver.Text = ipnetserver
        lbl_resolusi.Text = resolusi

        ' Any value other than exactly "4:3", including an empty one, gives the 1280x720 size.
        If (lbl_resolusi.Text = "4:3") Then
            Size = New Size(1024, 768)
            CenterToScreen()
        Else
            Size = New Size(1280, 720)
            CenterToScreen()
        End If

        ' Replace binds tighter than &, so only the literal relative part has its backslashes
        ' changed and the startup path is left as is.
        path = Application.StartupPath & "\source\image\loading.png".Replace("\"c, IO.Path.DirectorySeparatorChar)

        BackgroundImage = Image.FromFile(path)
        BackgroundImageLayout = ImageLayout.Stretch

        ' Appending "" turns a Nothing server1 into an empty string so IndexOfAny does not throw.
        ' The time sync runs only when the name has no space, double quote or tab, since the name
        ' is pasted into the command line.
        If (server1 & "").IndexOfAny(New Char() {" "c, """"c, ControlChars.Tab}) < 0 Then
            Shell("net time \\" & server1 & " /set /yes", AppWinStyle.MinimizedFocus)
        End If
        tm_map1.Start()
    End Sub
End Class
