' Stand-in for the Windows Media Player ActiveX control (AxWMPLib.AxWindowsMediaPlayer). It is not
' the real player: it decodes, shows and sounds nothing. It keeps a media file's place in time as
' a real player would (the clock runs while it plays), raises the control's events on the UI
' thread, and paints the file name and state as text.
'
' - Setting URL to an existing file loads it and starts it: MediaChange, then PlayStateChange
'   Transitioning and Playing, one per tick of a 20 ms timer, so they arrive while the message
'   loop runs. playState takes each new state as its event is raised.
' - Setting URL to "" or to a file that does not exist unloads the media (URL keeps what was set):
'   currentMedia becomes Nothing and, if it was playing or paused, the control goes to Stopped.
'   From Undefined or Stopped it raises nothing. currentPlaylist.clear() does the same and
'   empties URL.
' - A WAV file's duration comes from its RIFF header (data size / byte rate). Any other file has
'   duration 0, meaning unknown: it plays until it is paused or stopped and never ends by itself.
' - At the end of the media: PlayStateChange MediaEnded, then Stopped (position back to 0).
' - Ctlcontrols.play/pause/stop queue Playing/Paused/Stopped the same way. play does nothing with
'   no media or when it is already playing, and restarts from 0 a media that has ended; pause
'   does something only while playing. currentPosition is kept between 0 and the duration.
' - settings (volume, starting at 100; mute; balance), uiMode, stretchToFit, windowlessVideo,
'   enableContextMenu, Ctlenabled, currentAudioLanguageIndex and OcxState are only kept.

Imports WMPLib

Namespace AxWMPLib

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Class _WMPOCXEvents_MediaChangeEvent
        Public item As Object

        Public Sub New(ByVal item As Object)
            Me.item = item
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)
    Public Delegate Sub _WMPOCXEvents_MediaChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_MediaChangeEvent)

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler
        Public Event MediaChange As _WMPOCXEvents_MediaChangeEventHandler

        Private ReadOnly _controls As WMPControls
        Private ReadOnly _settings As New WMPSettings()
        Private ReadOnly _playlist As WMPPlaylist
        Private WithEvents _timer As New System.Windows.Forms.Timer() With {.Interval = 20}

        ' Events waiting for the timer: a WMPMedia is a MediaChange, a WMPPlayState a PlayStateChange.
        Private ReadOnly _pending As New Queue(Of Object)()
        Private _url As String = ""
        Private _media As WMPMedia
        Private _state As WMPPlayState = WMPPlayState.wmppsUndefined
        ' The state the control will be in once every waiting event has been raised.
        Private _target As WMPPlayState = WMPPlayState.wmppsUndefined
        Private _basePosition As Double
        Private ReadOnly _clock As New Stopwatch()

        Public Sub New()
            _controls = New WMPControls(Me)
            _playlist = New WMPPlaylist(Me)
            BackColor = Color.Black
            ForeColor = Color.White
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property OcxState As AxHost.State
        Public Property uiMode As String = "full"
        Public Property stretchToFit As Boolean
        Public Property windowlessVideo As Boolean
        Public Property enableContextMenu As Boolean = True
        Public Property Ctlenabled As Boolean = True

        Public ReadOnly Property Ctlcontrols As WMPControls
            Get
                Return _controls
            End Get
        End Property

        Public ReadOnly Property settings As WMPSettings
            Get
                Return _settings
            End Get
        End Property

        Public ReadOnly Property currentPlaylist As WMPPlaylist
            Get
                Return _playlist
            End Get
        End Property

        Public ReadOnly Property currentMedia As WMPMedia
            Get
                Return _media
            End Get
        End Property

        Public ReadOnly Property playState As WMPPlayState
            Get
                Return _state
            End Get
        End Property

        Public Property URL As String
            Get
                Return _url
            End Get
            Set(ByVal value As String)
                _url = If(value, "")
                If _url <> "" AndAlso File.Exists(_url) Then
                    _media = New WMPMedia(WaveDuration(_url))
                    _basePosition = 0
                    _clock.Reset()
                    Enqueue(_media)
                    Enqueue(WMPPlayState.wmppsTransitioning)
                    Enqueue(WMPPlayState.wmppsPlaying)
                Else
                    Unload()
                    _url = If(value, "")
                End If
                Invalidate()
            End Set
        End Property

        Friend ReadOnly Property Position As Double
            Get
                Return _basePosition + _clock.Elapsed.TotalSeconds
            End Get
        End Property

        Friend Sub Seek(ByVal seconds As Double)
            If seconds < 0 Then seconds = 0
            If _media IsNot Nothing AndAlso _media.duration > 0 AndAlso seconds > _media.duration Then seconds = _media.duration
            _basePosition = seconds
            If _clock.IsRunning Then _clock.Restart()
        End Sub

        Friend Sub DoPlay()
            If _media Is Nothing OrElse _target = WMPPlayState.wmppsPlaying Then Return
            If _media.duration > 0 AndAlso Position >= _media.duration Then _basePosition = 0
            Enqueue(WMPPlayState.wmppsPlaying)
        End Sub

        Friend Sub DoPause()
            If _target = WMPPlayState.wmppsPlaying Then Enqueue(WMPPlayState.wmppsPaused)
        End Sub

        ' Stop takes effect at once, as on the real control: the events still waiting are dropped.
        Friend Sub DoStop()
            If _media IsNot Nothing AndAlso _target <> WMPPlayState.wmppsStopped Then
                _pending.Clear()
                _target = WMPPlayState.wmppsStopped
                EnterState(WMPPlayState.wmppsStopped)
            End If
        End Sub

        Friend Sub Unload()
            _url = ""
            _media = Nothing
            _basePosition = 0
            _clock.Reset()
            If _target <> WMPPlayState.wmppsUndefined AndAlso _target <> WMPPlayState.wmppsStopped Then
                Enqueue(WMPPlayState.wmppsStopped)
            End If
            Invalidate()
        End Sub

        Private Sub Enqueue(ByVal item As Object)
            _pending.Enqueue(item)
            If TypeOf item Is WMPPlayState Then _target = CType(item, WMPPlayState)
            _timer.Start()
        End Sub

        ' Raises one waiting event, or notices the end of the media.
        Private Sub _timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
            If _pending.Count > 0 Then
                Dim item As Object = _pending.Dequeue()
                If TypeOf item Is WMPMedia Then
                    RaiseEvent MediaChange(Me, New _WMPOCXEvents_MediaChangeEvent(item))
                Else
                    EnterState(CType(item, WMPPlayState))
                End If
            ElseIf _state = WMPPlayState.wmppsPlaying AndAlso _media IsNot Nothing AndAlso _media.duration > 0 AndAlso Position >= _media.duration Then
                Enqueue(WMPPlayState.wmppsMediaEnded)
                Enqueue(WMPPlayState.wmppsStopped)
            End If
            If _pending.Count = 0 AndAlso Not (_state = WMPPlayState.wmppsPlaying AndAlso _media IsNot Nothing AndAlso _media.duration > 0) Then
                _timer.Stop()
            End If
        End Sub

        Private Sub EnterState(ByVal state As WMPPlayState)
            _basePosition = Position
            _clock.Reset()
            Select Case state
                Case WMPPlayState.wmppsPlaying
                    _clock.Start()
                Case WMPPlayState.wmppsStopped
                    _basePosition = 0
                Case WMPPlayState.wmppsMediaEnded
                    If _media IsNot Nothing Then _basePosition = _media.duration
            End Select
            _state = state
            Invalidate()
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(state))
        End Sub

        ' Seconds of sound in a RIFF/WAVE file (data chunk size / byte rate); 0 for any other file.
        Private Shared Function WaveDuration(ByVal path As String) As Double
            Try
                Using reader As New BinaryReader(File.OpenRead(path))
                    If ChunkId(reader) <> "RIFF" Then Return 0
                    reader.ReadInt32()
                    If ChunkId(reader) <> "WAVE" Then Return 0
                    Dim byteRate As Integer = 0
                    While reader.BaseStream.Position + 8 <= reader.BaseStream.Length
                        Dim id As String = ChunkId(reader)
                        Dim size As Long = reader.ReadUInt32()
                        If id = "fmt " Then
                            reader.ReadBytes(8)
                            byteRate = reader.ReadInt32()
                            reader.BaseStream.Seek(size - 12 + (size And 1), SeekOrigin.Current)
                        ElseIf id = "data" Then
                            If byteRate = 0 Then Return 0
                            Return size / byteRate
                        Else
                            reader.BaseStream.Seek(size + (size And 1), SeekOrigin.Current)
                        End If
                    End While
                End Using
            Catch ex As IOException
            End Try
            Return 0
        End Function

        Private Shared Function ChunkId(ByVal reader As BinaryReader) As String
            Return System.Text.Encoding.ASCII.GetString(reader.ReadBytes(4))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim name As String = _url.Substring(_url.LastIndexOfAny({"\"c, "/"c}) + 1)
            Dim caption As String = "Windows Media Player (stand-in)" & vbCrLf &
                If(_media Is Nothing, "(no media) ", "") & name & vbCrLf &
                _state.ToString().Substring(5)
            If _media IsNot Nothing AndAlso _media.duration > 0 Then caption &= " " & _media.duration.ToString("0.0") & " s"
            Using brush As New SolidBrush(ForeColor)
                e.Graphics.DrawString(caption, Font, brush, 4, 4)
            End Using
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
