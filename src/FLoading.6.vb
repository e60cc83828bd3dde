Imports MySql.Data.MySqlClient

Partial Public Class FLoading
    Inherits System.Windows.Forms.Form

    Public passhome As String
    Private show_form As Integer

    ''' <summary>
    ''' Connects to the song share of each server, then lets the licence check run.
    ''' </summary>
    Private Sub mappingnya()
        Shell("net use \\" & server1 & "\lagu", AppWinStyle.Hide)
        Shell("net use \\" & server2 & "\lagu", AppWinStyle.Hide)
        tm_check.Start()
    End Sub

    ''' <summary>
    ''' Undoes the kiosk lock before the program ends.
    ''' </summary>
    Friend Sub close_load()
        ShowTaskBar()
        ShowStartButton()
        Regkey = CreateObject("WScript.Shell")
        Regkey.RegWrite("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\System\DisableTaskMgr", 0, "REG_DWORD")
        Module1.UnHookMouse()
        UnJam()
        System.Windows.Forms.Cursor.Show()
        SerialPort1.Close()
    End Sub

    Private Sub room()
    End Sub

    Private Sub ExecuteNonQuery(ByVal sql As String)
    End Sub

    Friend Sub refresh_playlist()
    End Sub

    Friend Sub add_playlist()
    End Sub

    Friend Sub del_playlist()
    End Sub

    Friend Sub prior_playlist()
    End Sub

    Private Sub clear_playlist()
    End Sub

    Private Sub update_kirim_lagu()
    End Sub

    Friend Sub update_popular()
    End Sub

    Friend Sub insert_royalti()
    End Sub

    Friend Sub value1()
    End Sub

    Friend Sub value2()
    End Sub

    Friend Sub add_member()
    End Sub

    Friend Sub del_member()
    End Sub

    Friend Sub clear_member()
    End Sub

    Friend Sub load_member()
    End Sub

    Friend Sub preset()
    End Sub

    Friend Sub mic_up()
    End Sub

    Friend Sub mic_down()
    End Sub

    ''' <summary>
    ''' Switches the blackbox (relay channel 1) as txtBlackbox says: "1" on, "0" off.
    ''' </summary>
    Friend Sub blackbox()
        If txtBlackbox.Text = "1" Then
            blackbox_nyala()
        Else
            blackbox_mate()
        End If
    End Sub

    Friend Sub blackbox_nyala()
        If deviceHandle = 0 Then con_blackbox()
        openOne(1)
    End Sub

    Friend Sub blackbox_mate()
        If deviceHandle = 0 Then con_blackbox()
        closeOne(1)
    End Sub

    Friend Sub qcard()
    End Sub

    Private Sub restart()
    End Sub

    Private Sub shutdown()
    End Sub
End Class
