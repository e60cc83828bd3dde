' Partial form class with helpers: it sets the default playback device's master volume from SVol,
' cycles a progress bar, reads the first usable network adapter's physical address, and stops
' timers here and on FLoading when the form closes.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.IO
Imports System.Net.Sockets
Imports CoreAudio
Imports CoreAudio.Interfaces
Imports CoreAudio.Devices
Imports System.Management


Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form

    Private WithEvents FlashCategory2 As AxShockwaveFlashObjects.AxShockwaveFlash

    Private Sub SetVol()
        Dim devEnum As New CoreAudio.MMDeviceEnumerator()
        Dim device As CoreAudio.MMDevice = devEnum.GetDefaultAudioEndpoint(CoreAudio.EDataFlow.eRender, CoreAudio.ERole.eMultimedia)
        ' SVol is read as a percentage and divided by 100 for the 0–1 scalar, so 50 gives 0.5.
        device.AudioEndpointVolume.MasterVolumeLevelScalar = SVol / 100
    End Sub

    Private Sub AdvanceProgressBar()
        With ProgressBar1
            ' The value wraps before the increment, so with Maximum 100 it runs 99, 100, then 1.
            If .Value >= .Maximum Then .Value = 0
            .Value += 1
        End With
    End Sub
    
    Private Function getMacAddress() As String  'Mendapatkan mac address server unik
        Try
            Dim sMacAddress As String
            Dim nics As Net.NetworkInformation.NetworkInterface()
            nics = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            sMacAddress = String.Empty
            For Each adapter As Net.NetworkInformation.NetworkInterface In nics
                ' Adapters are tried in the order GetAllNetworkInterfaces returns them, and the
                ' first that is not skipped here and passes the address checks wins.
                If adapter.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Tunnel Or adapter.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Loopback Or adapter.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ppp Then
                    'We've got something that's got the word tunnel or loopback or Ppp in it so ignore
                    'Just because it's convenient, we'll also ignore any MACs that ar composed of all0s
                ElseIf adapter.GetPhysicalAddress().ToString() <> String.Empty And adapter.GetPhysicalAddress().ToString <> "00000000000000E0" Then
                    sMacAddress = adapter.GetPhysicalAddress().ToString
                    Exit For
                End If
            Next
            Return sMacAddress
        Catch ex As Exception
            ' A failure while enumerating returns the same empty string as finding no adapter.
            Return String.Empty
        End Try
    End Function
    Private Sub PlayerBody_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FLoading.tm_abis_waktu.Stop()
        FLoading.tm_muncul.Stop()
        ' The number 0 is converted to the text "0".
        FLoading.lbl_warningmuncul.Text = 0
        Me.TimerMainForm.Stop()
        Me.TimerScore.Stop()
        Me.timercat2.Stop()

        Me.Dispose()
        Me.Close()
    End Sub
End Class
