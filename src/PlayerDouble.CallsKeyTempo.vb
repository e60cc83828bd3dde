' Handles remote-control actions for the player form: two calls record a request by inserting a
' row into t_call_waiter with the machine name as room, and the rest step or reset pitch and tempo
' or toggle a light flag. The current pitch, tempo and light values are kept as text in FLoading's
' text boxes. Each step reads that text, changes it, writes it back, and then derives a level from
' -5 to 5. The level goes to FKey or FTempo and to the Flash movie AxShockwaveFlash1, while the
' raw factor goes to formVideoPlayer.acc.API. The pitch and tempo handlers act only when a second
' screen exists, and they and the light toggle discard any exception.
Imports System
Imports WMPLib
Imports System.Drawing.Imaging
Imports System.Net
Imports System.Net.Sockets
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports iTextSharp
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Threading.Thread
Imports SMRUC.WPP.CrowdControl.ProxyTools
Imports System.Net.Mail
Imports Cjwdev.WindowsApi
Imports System.Drawing.Text
Imports System.Web.Script.Serialization
Imports System.Management
Imports System.Data.Common
Imports System.Text.Decoder
Imports QRCoder
Imports BarcodeLib
Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows FCall on the second screen when there is one, then inserts a row with status 0 for
    ''' this machine; the insert runs even with a single screen.
    ''' </summary>
    Public Sub callwaiter()
        Dim screens As Screen() = Screen.AllScreens
        If screens.Length > 1 Then
            FCall.Show()
            Left = screens(0).WorkingArea.Width / 2 - Width / 2
            Top = screens(0).WorkingArea.Height / 2 - Height / 2
            ' The first screen's Bounds.Width is added so FCall is centred on the second screen's
            ' working area when that screen lies to its right; e.g. widths 1920 and 1280 with a
            ' 400-wide form give 1920 + 640 - 200 = 2360.
            FCall.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - FCall.Width / 2
        End If
        Dim hostname As String = Environment.MachineName
        ipaddress = hostEntry.AddressList.GetValue(0).ToString()
        Dim strips As String = ipaddress
        Dim macAddress As String = getMacAddress()
        Dim cnbilling As DbConnection
        Dim mySqlBilling As MySqlDataAdapter
        Dim command As MySqlCommand
        Dim sqlInsert As String
        Try
            ' The room recorded is the Windows machine name, so each terminal identifies itself by
            ' its host name.
            Dim room As String = hostname
            Dim status = 0
            cnbilling = New MySqlConnection(cnStringbilling)
            If cnbilling.State = ConnectionState.Closed Then
                cnbilling.Open()
            End If
            command = New MySqlCommand
            mySqlBilling = New MySqlDataAdapter
            command.Connection = cnbilling
            mySqlBilling.SelectCommand = command
            ' Status is concatenated as the literal 0, while the room is bound as a parameter, so
            ' the machine name never becomes part of the SQL text.
            sqlInsert = "INSERT INTO t_call_waiter (room_name,status) values (@room," & status & ")"
            command.CommandText = sqlInsert
            command.Parameters.AddWithValue("@room", room)
            command.ExecuteNonQuery()
            If cnbilling.State = ConnectionState.Open Then
                cnbilling.Close()
            End If
        Catch ex As MySqlException
            ' On a database error the connection is closed and the request is dropped with no
            ' retry or message; other exception types reach the caller.
            cnbilling.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Same flow as callwaiter, but shows FTeknisi and writes panggilan as '2', which sets this row
    ''' apart from the rows callwaiter inserts without that column.
    ''' </summary>
    Public Sub teknisi()


        Dim screens As Screen() = Screen.AllScreens
        If screens.Length > 1 Then
            FTeknisi.Show()
            Left = screens(0).WorkingArea.Width / 2 - Width / 2
            Top = screens(0).WorkingArea.Height / 2 - Height / 2
            FTeknisi.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - FTeknisi.Width / 2
        End If
        Dim hostname As String = Environment.MachineName
        ipaddress = hostEntry.AddressList.GetValue(0).ToString()
        Dim strips As String = ipaddress
        Dim macAddress As String = getMacAddress()
        Dim cnbilling As DbConnection
        Dim mySqlBilling As MySqlDataAdapter
        Dim command As MySqlCommand
        Dim sqlInsert As String
        Try
            Dim room As String = hostname
            Dim status = 0
            cnbilling = New MySqlConnection(cnStringbilling)
            If cnbilling.State = ConnectionState.Closed Then
                cnbilling.Open()
            End If
            command = New MySqlCommand
            mySqlBilling = New MySqlDataAdapter
            command.Connection = cnbilling
            mySqlBilling.SelectCommand = command
            sqlInsert = "INSERT INTO t_call_waiter (room_name,status,panggilan) values (@room,'0' , '2' )"
            command.CommandText = sqlInsert
            command.Parameters.AddWithValue("@room", room)
            command.ExecuteNonQuery()
            If cnbilling.State = ConnectionState.Open Then
                cnbilling.Close()
            End If
        Catch ex As MySqlException
            cnbilling.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Flips the flag stored as "1" or "0" in FLoading.txtBlackbox and tells the Flash movie:
    ''' switching to "0" sends 2, switching to "1" sends 1. Any other text leaves both unchanged,
    ''' but FLoading.blackbox() still runs, after the new value is already in the text box.
    ''' </summary>
    Private Sub blackbox()
        Try

            If FLoading.txtBlackbox.Text = "1" Then
                FLoading.txtBlackbox.Text = "0"
                AxShockwaveFlash1.SetVariable("txt_light.text", 2)
            ElseIf FLoading.txtBlackbox.Text = "0" Then
                FLoading.txtBlackbox.Text = "1"
                AxShockwaveFlash1.SetVariable("txt_light.text", 1)
            End If
            FLoading.blackbox()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lowers pitch by one 0.1 step and shows the level on FKey on the second screen; with one
    ''' screen nothing changes.
    ''' </summary>
    Sub key_down()


        Try
            Dim screens As Screen() = Screen.AllScreens
            If screens.Length > 1 Then
                Left = screens(0).WorkingArea.Width / 2 - Width / 2
                Top = screens(0).WorkingArea.Height / 2 - Height / 2
                FKey.Show()
                ' FKey is made topmost and this form is not, so the overlay stays above it.
                FKey.TopMost = True
                TopMost = False
                Dim pitch As String
                pitch = FLoading.txtkey.Text
                ' Subtracting a Double from the text converts the text to Double, so "1" gives
                ' 0.9; the result is stored back as text. Non-numeric text throws here and the
                ' catch leaves everything unchanged.
                pitch = Val(pitch - 0.1)

                FLoading.txtkey.Text = pitch

                ' These comparisons also convert the text to Double: factors from 0.5 to 1.5 in
                ' steps of 0.1 map to levels -5 to 5, with 1 as level 0. Anything at or below 0.5
                ' is pinned to 0.5, so repeated presses stay at -5; a value matching no branch
                ' keeps the previous level.
                If FLoading.txtkey.Text <= 0.5 Then
                    FLoading.txtkey.Text = 0.5
                    FKey.txt_key.Text = -5
                ElseIf FLoading.txtkey.Text = 0.6 Then
                    FKey.txt_key.Text = -4
                ElseIf FLoading.txtkey.Text = 0.7 Then
                    FKey.txt_key.Text = -3
                ElseIf FLoading.txtkey.Text = 0.8 Then
                    FKey.txt_key.Text = -2
                ElseIf FLoading.txtkey.Text = 0.9 Then
                    FKey.txt_key.text = -1
                ElseIf FLoading.txtkey.Text = 1 Then
                    FKey.txt_key.Text = 0
                ElseIf FLoading.txtkey.Text = 1.1 Then
                    FKey.txt_key.Text = 1
                ElseIf FLoading.txtkey.Text = 1.2 Then
                    FKey.txt_key.Text = 2
                ElseIf FLoading.txtkey.Text = 1.3 Then
                    FKey.txt_key.Text = 3
                ElseIf FLoading.txtkey.Text = 1.4 Then
                    FKey.txt_key.Text = 4
                ElseIf FLoading.txtkey.Text >= 1.5 Then
                    FLoading.txtkey.Text = 1.5
                    FKey.txt_key.Text = 5
                End If
                ' The player gets the raw factor, e.g. 0.9 for level -1, while the Flash movie on
                ' the next line gets the level.
                formVideoPlayer.acc.API.Pitch = FLoading.txtkey.Text

                AxShockwaveFlash1.SetVariable("txt_key.text", FKey.txt_key.Text)
                FKey.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - FKey.Width / 2
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of key_down that raises pitch by 0.1.
    ''' </summary>
    Sub key_up()
        Try
            Dim screens As Screen() = Screen.AllScreens
            If screens.Length > 1 Then
                Left = screens(0).WorkingArea.Width / 2 - Width / 2
                Top = screens(0).WorkingArea.Height / 2 - Height / 2
                FKey.Show()
                FKey.TopMost = True
                TopMost = False
                Dim pitch As String
                pitch = FLoading.txtkey.Text

                ' The same text-to-Double conversion happens as in key_down, so "1" becomes 1.1
                ' here.
                pitch = Val(pitch + 0.1)

                FLoading.txtkey.Text = pitch


                ' From 1.4 a press gives 1.5, which shows 5; later presses compute 1.6 and are
                ' pinned back to 1.5.
                If FLoading.txtkey.Text <= 0.5 Then
                    FLoading.txtkey.Text = 0.5
                    FKey.txt_key.Text = -5
                ElseIf FLoading.txtkey.Text = 0.6 Then
                    FKey.txt_key.Text = -4
                ElseIf FLoading.txtkey.Text = 0.7 Then
                    FKey.txt_key.Text = -3
                ElseIf FLoading.txtkey.Text = 0.8 Then
                    FKey.txt_key.Text = -2
                ElseIf FLoading.txtkey.Text = 0.9 Then
                    FKey.txt_key.text = -1
                ElseIf FLoading.txtkey.Text = 1 Then
                    FKey.txt_key.Text = 0
                ElseIf FLoading.txtkey.Text = 1.1 Then
                    FKey.txt_key.Text = 1
                ElseIf FLoading.txtkey.Text = 1.2 Then
                    FKey.txt_key.Text = 2
                ElseIf FLoading.txtkey.Text = 1.3 Then
                    FKey.txt_key.Text = 3
                ElseIf FLoading.txtkey.Text = 1.4 Then
                    FKey.txt_key.Text = 4
                ElseIf FLoading.txtkey.Text >= 1.5 Then
                    FLoading.txtkey.Text = 1.5
                    FKey.txt_key.Text = 5
                End If
                formVideoPlayer.acc.API.Pitch = FLoading.txtkey.Text

                AxShockwaveFlash1.SetVariable("txt_key.text", FKey.txt_key.Text)
                FKey.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - FKey.Width / 2
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resets pitch to 1 and level 0 and applies it to the player. Unlike the step handlers, it
    ''' does not send the level to the Flash movie, and it raises FKey with BringToFront instead of
    ''' TopMost.
    ''' </summary>
    Sub key_normal()
        Try
            Dim screens As Screen() = Screen.AllScreens
            If screens.Length > 1 Then
                Left = screens(0).WorkingArea.Width / 2 - Width / 2
                Top = screens(0).WorkingArea.Height / 2 - Height / 2
                FLoading.txtkey.Text = 1
                FKey.txt_key.Text = 0
                FLoading.txtkey.Text = Val(1)
                formVideoPlayer.acc.API.Pitch = Val(FLoading.txtkey.Text)

                FKey.Show()
                FKey.BringToFront()
                TopMost = False

                FKey.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - FKey.Width / 2

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Raises tempo by a step that depends on the current value: 0.05 below 1 and 0.2 from 1 up, so
    ''' the five levels under 0 are finer than the five above.
    ''' </summary>
    Private Sub tempo_up()
        Try

            Dim screens As Screen() = Screen.AllScreens
            If screens.Length > 1 Then


                Left = screens(0).WorkingArea.Width / 2 - Width / 2
                Top = screens(0).WorkingArea.Height / 2 - Height / 2
                FTempo.Show()
                FTempo.BringToFront()
                TopMost = False
                Dim tempo As String
                tempo = FLoading.txttempo.Text
                ' Example: 0.95 is below 1 and becomes 1 (level 0); the next press starts at 1 and
                ' adds 0.2, giving 1.2 (level 1).
                If Val(FLoading.txttempo.Text) < 1 Then
                    FLoading.txttempo.Text = Val(FLoading.txttempo.Text + 0.05)


                ElseIf Val(FLoading.txttempo.Text) >= 1 Then
                    FLoading.txttempo.Text = Val(FLoading.txttempo.Text + 0.2)

                End If

                ' Levels -5 to -1 map to 0.75 through 0.95, level 0 to 1, and levels 1 to 4 to 1.2
                ' through 1.8. There is no lower clamp, so a value below 0.75 or off these steps
                ' keeps the previous level.
                If FLoading.txttempo.Text = 0.75 Then
                    FTempo.txt_tempo.Text = "-5"
                ElseIf FLoading.txttempo.Text = 0.8 Then
                    FTempo.txt_tempo.Text = "-4"
                ElseIf FLoading.txttempo.Text = 0.85 Then
                    FTempo.txt_tempo.Text = "-3"
                ElseIf FLoading.txttempo.Text = 0.9 Then
                    FTempo.txt_tempo.Text = "-2"
                ElseIf FLoading.txttempo.Text = 0.95 Then
                    FTempo.txt_tempo.Text = "-1"
                ElseIf FLoading.txttempo.Text = 1 Then
                    FTempo.txt_tempo.Text = "0"
                ElseIf FLoading.txttempo.Text = 1.2 Then
                    FTempo.txt_tempo.Text = "1"
                ElseIf FLoading.txttempo.Text = 1.4 Then
                    FTempo.txt_tempo.Text = "2"
                ElseIf FLoading.txttempo.Text = 1.6 Then
                    FTempo.txt_tempo.Text = "3"
                ElseIf FLoading.txttempo.Text = 1.8 Then
                    FTempo.txt_tempo.Text = "4"
                ElseIf FLoading.txttempo.Text >= 2 Then
                    FLoading.txttempo.Text = 2
                    FTempo.txt_tempo.Text = "5"

                End If
                ' The clamped factor goes to the player, and the level text goes to the Flash
                ' movie and FTempo.
                formVideoPlayer.acc.API.Tempo = FLoading.txttempo.Text

                tempo = FLoading.txttempo.Text

                AxShockwaveFlash1.SetVariable("txt_tempo.text", FTempo.txt_tempo.Text)
                FTempo.Left = screens(0).Bounds.Width + screens(1).WorkingArea.Width / 2 - FTempo.Width / 2
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
