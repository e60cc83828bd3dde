' Stand-in for the Shockwave Flash ActiveX control (AxShockwaveFlashObjects.AxShockwaveFlash). It is
' not the real player: it loads and runs no movie. It keeps the movie's name and the variables set
' on it (one set per movie: switching Movie switches to that movie's own set, and switching back
' finds it as it was), raises FSCommand when RaiseFSCommand is called (as a movie's button would),
' and paints the movie's name and its variables as text. A new Movie shows as stopped until Play().

Namespace AxShockwaveFlashObjects

    Public Class _IShockwaveFlashEvents_FSCommandEvent
        Public command As String
        Public args As String

        Public Sub New(ByVal command As String, ByVal args As String)
            Me.command = command
            Me.args = args
        End Sub
    End Class

    Public Delegate Sub _IShockwaveFlashEvents_FSCommandEventHandler(ByVal sender As Object, ByVal e As _IShockwaveFlashEvents_FSCommandEvent)

    Public Class AxShockwaveFlash
        Inherits Control
        Implements ISupportInitialize

        Public Event FSCommand As _IShockwaveFlashEvents_FSCommandEventHandler

        ' Each movie's variables, by movie name.
        Private ReadOnly _movies As New Dictionary(Of String, Dictionary(Of String, String))()
        Private _movie As String = ""
        Private _playing As Boolean

        Public Sub New()
            BackColor = Color.Black
            ForeColor = Color.White
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property OcxState As AxHost.State
        Public Property AllowFullScreen As Boolean

        Public Property Movie As String
            Get
                Return _movie
            End Get
            Set(ByVal value As String)
                _movie = If(value, "")
                _playing = False
                Invalidate()
            End Set
        End Property

        Public Sub Play()
            _playing = True
            Invalidate()
        End Sub

        Public Sub SetVariable(ByVal name As String, ByVal value As String)
            Variables()(name) = value
            Invalidate()
        End Sub

        ' Nothing for a variable that this movie has not been given.
        Public Function GetVariable(ByVal name As String) As String
            Dim value As String = Nothing
            Variables().TryGetValue(name, value)
            Return value
        End Function

        Public Sub RaiseFSCommand(ByVal command As String, ByVal args As String)
            RaiseEvent FSCommand(Me, New _IShockwaveFlashEvents_FSCommandEvent(command, args))
        End Sub

        Private Function Variables() As Dictionary(Of String, String)
            If Not _movies.ContainsKey(_movie) Then _movies(_movie) = New Dictionary(Of String, String)()
            Return _movies(_movie)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim caption As String = "Flash (stand-in): " & If(_movie = "", "(no movie)", _movie) &
                If(_playing, " [playing]", "")
            For Each pair As KeyValuePair(Of String, String) In Variables()
                caption &= vbCrLf & pair.Key & " = " & pair.Value
            Next
            Using brush As New SolidBrush(ForeColor)
                e.Graphics.DrawString(caption, Font, brush, New RectangleF(4, 4, Width - 8, Height - 8))
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
