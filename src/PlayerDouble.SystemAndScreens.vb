' Adjusts the machine's output volume, reads a network hardware address, tears down timers and the
' serial port when the form closes, and spreads the program's forms across the connected monitors.
' SetVol reads the shared SVol value as a percentage. TwoScreen centres this form on the first
' screen and the video and display forms on the second, and with three or more screens also opens
' the third-screen forms. The close handler stops timers on FLoading and on this form before it
' releases the serial port.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.IO
Imports Cjwdev.WindowsApi
Imports AxShockwaveFlashObjects
Imports CoreAudio
Imports System.Management
Imports System.Runtime.InteropServices


Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

    'VOLUME

    Private Sub SetVol()
        Dim devEnum As New MMDeviceEnumerator
        Dim dev As MMDevice
        dev = devEnum.GetDefaultAudioEndpoint(EDataFlow.eRender, ERole.eMultimedia)
        ' The endpoint takes a scalar from 0 to 1, so SVol is divided by 100: an SVol of 75 sets
        ' the level to 0.75.
        dev.AudioEndpointVolume.MasterVolumeLevelScalar = SVol / 100
    End Sub

    Private Function getMacAddress() As String

        Dim udtInterface As System.Net.NetworkInformation.NetworkInterface
        Dim udtInterfaces() As System.Net.NetworkInformation.NetworkInterface
        Dim strID As String

        Try

            'Get a list of the machines network interfaces
            udtInterfaces = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            ' Starting empty means the function returns an empty string when no interface
            ' qualifies.
            strID = String.Empty

            'Cycle through each interface
            For Each udtInterface In udtInterfaces
                'Ignore loopbacks and tunnels
                Select Case udtInterface.NetworkInterfaceType
                    ' Tunnel, loopback and PPP interfaces are skipped before their address is
                    ' read.
                    Case System.Net.NetworkInformation.NetworkInterfaceType.Tunnel, _
                         System.Net.NetworkInformation.NetworkInterfaceType.Loopback, _
                         System.Net.NetworkInformation.NetworkInterfaceType.Ppp
                        Continue For
                End Select

                'If there is a MAC address, return it
                If udtInterface.GetPhysicalAddress.ToString <> String.Empty And _
                    udtInterface.GetPhysicalAddress.ToString <> "00000000000000E0" Then
                    ' Exit For keeps the first qualifying interface in the order
                    ' GetAllNetworkInterfaces returns them, skipping empty addresses and the one
                    ' excluded value.
                    strID = udtInterface.GetPhysicalAddress.ToString
                    Exit For
                End If
            Next

            'Return result
            Return strID

        Catch ex As Exception

            'Return empty string
            Return String.Empty

        End Try

    End Function

    'FORM PLAYER DOUBLE

    'FORM CLOSE/ EXIT PROGRAM
    Private Sub PlayerDouble_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Any exception is swallowed, so a failure in one step skips every step after it without
        ' notice.
        Try

            Call FLoading.tm_abis_waktu.Stop()
            Call FLoading.tm_muncul.Stop()
            ' The integer 0 is converted to the text "0".
            FLoading.lbl_warningmuncul.Text = 0

            formDisplay.txt_tamu.Text = ""

            TimerNow2.Stop()
            TimerNext2.Stop()
            timercat.Stop()
            timercat2.Stop()

            ' Close is only called on an open port.
            If SerialPort2.IsOpen = True Then
                SerialPort2.Close()

            End If

            Me.Dispose()
            Me.Close()

        Catch ex As Exception
        End Try
    End Sub


    'DISPLAY 2 LAYAR/MONITOR
    Private Sub TwoScreen()
        Dim monitors As Screen() = Screen.AllScreens
        ' With a single monitor no window is placed: both branches read monitors(1).
        If monitors.Length = 2 Then 'ada berapa monitor yg terhubung dengan PC?

            ' This form is centred in the first monitor's working area.
            Me.Left = (monitors(0).WorkingArea.Width / 2) - (Me.Width / 2)
            Me.Top = (monitors(0).WorkingArea.Height / 2) - (Me.Height / 2)

            formVideoPlayer.Show()
            ' The second monitor is taken to sit right of the first, so its origin is the first
            ' monitor's full width: with a first monitor 1920 wide, a second working area 1280
            ' wide and a form 800 wide, Left = 1920 + 640 - 400 = 2160.
            formVideoPlayer.Left = monitors(0).Bounds.Width + (monitors(1).WorkingArea.Width / 2) - (formVideoPlayer.Width / 2)
            formVideoPlayer.Top = (monitors(1).WorkingArea.Height / 2) - (formVideoPlayer.Height / 2)

            formDisplay.Show()
            formDisplay.Left = monitors(0).Bounds.Width + (monitors(1).WorkingArea.Width / 2) - (formDisplay.Width / 2)
            formDisplay.Top = (monitors(1).WorkingArea.Height / 2) - (formDisplay.Height / 2)

        ElseIf monitors.Length > 2 Then

            Me.Left = (monitors(0).WorkingArea.Width / 2) - (Me.Width / 2)
            Me.Top = (monitors(0).WorkingArea.Height / 2) - (Me.Height / 2)

            formVideoPlayer.Show()
            formVideoPlayer.Left = monitors(0).Bounds.Width + (monitors(1).WorkingArea.Width / 2) - (formVideoPlayer.Width / 2)
            formVideoPlayer.Top = (monitors(1).WorkingArea.Height / 2) - (formVideoPlayer.Height / 2)

            formDisplay.Show()
            formDisplay.Left = monitors(0).Bounds.Width + (monitors(1).WorkingArea.Width / 2) - (formDisplay.Width / 2)
            formDisplay.Top = (monitors(1).WorkingArea.Height / 2) - (formDisplay.Height / 2)

            ' The three-monitor layout repeats the two-monitor placement, then adds the
            ' third-screen forms.
            FThirdScreen.Show()
            ' The third monitor is taken to start right after the first two.
            FThirdScreen.Location = New Point(monitors(0).Bounds.Width + monitors(1).Bounds.Width, 0)

            FThirdPlaylist.Show()
            FThirdPlaylist.TopMost = True
            ' The playlist sits 40 right and 192 down from the third monitor's origin and stays
            ' above other windows.
            FThirdPlaylist.Location = New Point(monitors(0).Bounds.Width + monitors(1).Bounds.Width + 40, 192)
        End If
    End Sub


End Class
