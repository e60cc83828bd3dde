Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports MainPLayer
Imports MySql.Data.MySqlClient

''' <summary>
''' The tests' one helper. Every test body runs on one UI thread, because Mono's Windows Forms
''' and Visual Basic's default form instances (My.Forms) belong to the thread that made them.
''' Timers fire only while a body pumps messages.
''' </summary>
Public Module Ui
    Public Const Db1 As String = "db_torsatra"
    Public Const Db2 As String = "db_karaoke"

    Private ReadOnly work As New BlockingCollection(Of Action)()
    Private uiThread As Thread

    Public ReadOnly Property Forms As Object
        Get
            Return Global.MainPLayer.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Loader As FLoading
        Get
            Return Global.MainPLayer.My.MyProject.Forms.FLoading
        End Get
    End Property

    ''' <summary>
    ''' Runs the body on the UI thread, after forgetting every form, setting and table row of the
    ''' earlier test.
    ''' </summary>
    Public Sub Run(ByVal body As Action)
        OnUiThread(Sub()
                       Reset()
                       body()
                   End Sub)
    End Sub

    ''' <summary>
    ''' Runs the body on the UI thread as it is, with no reset (a child process's scenario).
    ''' </summary>
    Public Sub OnUiThread(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      Do
                                          work.Take()()
                                      Loop
                                  End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Pumps messages until the condition holds or the time is up; answers the condition.
    ''' </summary>
    Public Function Pump(ByVal condition As Func(Of Boolean), Optional ByVal timeoutMs As Integer = 5000) As Boolean
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While clock.ElapsedMilliseconds < timeoutMs
        Return condition()
    End Function

    Public Sub Pump(ByVal milliseconds As Integer)
        Pump(Function() False, milliseconds)
    End Sub

    Public Sub Setting(ByVal name As String, ByVal value As String)
        Global.MainPLayer.My.MySettings.Default(name) = value
    End Sub

    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    Public Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    ''' <summary>
    ''' Brings FLoading up (its Load) and does what the match branch of tm_check_Tick does, so the
    ''' test begins behind the licence check: the check itself is not run.
    ''' </summary>
    Public Function BehindCheck() As FLoading
        Dim f As FLoading = Loader
        f.Show()
        f.tm_map1.Stop()
        SetHookMouse()
        stopright = Not stopright
        f.txtRoom.Text = Environment.MachineName
        f.txtCom.Text = f.SerialPort1.PortName
        f.GetType().GetField("Svol", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, CInt(Val(f.txtVol.Text)))
        CallPrivate(f, "SetVol")
        f.txttempo.Text = 1
        f.txtcategory.Text = "1"
        f.txtkey.Text = "1"
        f.keynya.Text = "0"
        f.temponya.Text = "0"
        If f.lbl_sistem.Text = "home" Then
            CallPrivate(f, "room")
            f.txtIdroom.Text = Convert.ToString(f.dg_room.Rows(0).Cells(0).Value)
            f.txtcatroom.Text = Convert.ToInt16(f.dg_room.Rows(0).Cells(1).Value)
            f.txtQRpass.Text = Convert.ToString(f.dg_room.Rows(0).Cells(9).Value)
            f.txtRoomCondisi.Text = Convert.ToString(f.dg_room.Rows(0).Cells(4).Value)
            CallPrivate(f, "start_home")
        ElseIf f.lbl_sistem.Text = "outlet" Then
            If f.lbl_os.Text = "10" Then
                HideStartButton()
                HideTaskBar()
            ElseIf f.lbl_os.Text = "7" Then
                CreateObject("WScript.Shell").RegWrite("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\System\DisableTaskMgr", 1, "REG_DWORD")
                HideStartButton()
                HideTaskBar()
            End If
            f.tm_db.Start()
            f.tm_memory.Start()
            f.tm_abis_waktu.Start()
        End If
        Return f
    End Function

    ''' <summary>
    ''' Screen 1 up behind the licence check for room 1, the way the "active" screen-1 branch of
    ''' FLoading's tm_db_Tick brings it (FLoading.RoomState.vb). The room poll is stopped: the test moves it.
    ''' </summary>
    Public Function Screen1() As PlayerBody
        Dim f As FLoading = BehindCheck()
        f.tm_db.Stop()
        f.txtIdroom.Text = "1"
        f.txtRoomCondisi.Text = "active"
        Dim body As PlayerBody = Global.MainPLayer.My.MyProject.Forms.PlayerBody
        body.Show()
        body.Visible = True
        f.Hide()
        body.Activate()
        body.TimerMainForm.Start()
        Global.MainPLayer.My.MyProject.Forms.PlayerSingle.NextSongTimer.Start()
        Global.MainPLayer.My.MyProject.Forms.PlayerSingle.TimerDuration.Start()
        Global.MainPLayer.My.MyProject.Forms.PlayerSingle.TimerNilai.Start()
        body.Activate()
        Return body
    End Function

    ''' <summary>
    ''' Screen 2 (or 3) up the same way: PlayerDouble with its forms.
    ''' </summary>
    Public Function Screen2(Optional ByVal screens As String = "2") As PlayerDouble
        Setting("screentype", screens)
        Dim f As FLoading = BehindCheck()
        f.tm_db.Stop()
        f.txtIdroom.Text = "1"
        f.txtRoomCondisi.Text = "active"
        Dim player As PlayerDouble = Global.MainPLayer.My.MyProject.Forms.PlayerDouble
        player.Show()
        player.Visible = True
        f.Hide()
        player.Activate()
        Return player
    End Function

    ''' <summary>
    ''' A key pressed on the form, through its own KeyDown handler.
    ''' </summary>
    Public Sub Key(ByVal f As Form, ByVal keys As Keys)
        CallPrivate(f, f.GetType().Name & "_KeyDown", f, New KeyEventArgs(keys))
    End Sub

    ''' <summary>
    ''' The open form of that type, if any.
    ''' </summary>
    Public Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ''' <summary>
    ''' Closes every form of the earlier test, drops the default instances and settings, and
    ''' empties the tables that tests fill.
    ''' </summary>
    Private Sub Reset()
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
        For Each field As FieldInfo In Forms.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            Dim instance As Form = TryCast(field.GetValue(Forms), Form)
            If instance IsNot Nothing Then
                instance.Dispose()
                field.SetValue(Forms, Nothing)
            End If
        Next
        Global.MainPLayer.My.MySettings.Default.Reload()
        For Each table As String In {"t_room", "t_playlist", "t_lagu", "t_movie", "t_category", "t_pmember", "t_royalti"}
            Sql(Db1, "DELETE FROM " & table)
        Next
        For Each table As String In {"mst_trxroom", "mst_runtext", "mst_member", "t_call_waiter", "t_saran"}
            Sql(Db2, "DELETE FROM " & table)
        Next
    End Sub

    ''' <summary>
    ''' Runs a statement on the database; the values are the parameters @p0, @p1 and so on.
    ''' </summary>
    Public Sub Sql(ByVal database As String, ByVal text As String, ParamArray values() As Object)
        Query(database, text, values).Dispose()
    End Sub

    Public Function Scalar(ByVal database As String, ByVal text As String, ParamArray values() As Object) As Object
        Using result As DataTable = Query(database, text, values)
            Return If(result.Rows.Count = 0, Nothing, result.Rows(0)(0))
        End Using
    End Function

    Public Function Query(ByVal database As String, ByVal text As String, ParamArray values() As Object) As DataTable
        Using connection As New MySqlConnection("server=localhost;User Id=karaoke;password=YOUR_DB_PASSWORD;database=" & database)
            Using command As New MySqlCommand(text, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                connection.Open()
                Dim result As New DataTable()
                result.Load(command.ExecuteReader())
                Return result
            End Using
        End Using
    End Function

    ''' <summary>
    ''' This machine's room row in t_room (room_id 1, category 2) in the given condition.
    ''' </summary>
    Public Sub AddRoom(ByVal condition As String)
        Sql(Db1, "INSERT INTO t_room (room_id, room_cat, room_name, room_condition) VALUES (1, 2, @p0, @p1)", Environment.MachineName, condition)
    End Sub

    ''' <summary>
    ''' A song of silence on the share \\localhost\lagu (the folder /localhost/lagu), listed in
    ''' t_lagu; answers its lagu_id.
    ''' </summary>
    Public Function AddSong(ByVal title As String, ByVal singer As String, ByVal path As String, Optional ByVal seconds As Double = 2, Optional ByVal vocal As String = "ST") As Integer
        WriteWav("/localhost/lagu" & path.Replace("\"c, "/"c), seconds)
        Sql(Db1, "INSERT INTO t_lagu (title1, singer1, path, vocal) VALUES (@p0, @p1, @p2, @p3)", title, singer, path, vocal)
        Return CInt(Scalar(Db1, "SELECT MAX(lagu_id) FROM t_lagu"))
    End Function

    ''' <summary>
    ''' A silent 8 kHz mono WAV file of the given length.
    ''' </summary>
    Public Sub WriteWav(ByVal file As String, ByVal seconds As Double)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        Dim rate As Integer = 8000
        Dim size As Integer = CInt(rate * seconds)
        Using writer As New IO.BinaryWriter(IO.File.Create(file))
            writer.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
            writer.Write(36 + size)
            writer.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            writer.Write(16)
            writer.Write(CShort(1))
            writer.Write(CShort(1))
            writer.Write(rate)
            writer.Write(rate)
            writer.Write(CShort(1))
            writer.Write(CShort(8))
            writer.Write(Text.Encoding.ASCII.GetBytes("data"))
            writer.Write(size)
            writer.Write(New Byte(size - 1) {})
        End Using
    End Sub
End Module
