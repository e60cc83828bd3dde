' Declares the state and controls of a Windows Forms window for a two-screen layout. It holds
' folder paths for Flash animation backgrounds, playback and search flags, two MySQL connection
' strings, and the datasets, tables and connections used to fill song and movie lists. Each list
' category and its search variant gets three fields: a Thread, a ThreadStart bound to a query
' method, and a MethodInvoker bound to a grid-binding method. Field initializers run when the form
' is constructed, before InitializeComponent, so the FLoading form must already hold server, user,
' password and database values, and the local host name must resolve. Native declarations expose
' the Windows MCI command interface and port I/O through inpout32.
Imports MainPLayer.PlayerClass2
Imports MainPLayer.Function2
Imports System.Management
Imports System.IO
Imports System.Web
Imports System.Net
Imports Cjwdev.WindowsApi
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Data.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PlayerDouble
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each background path is built from the executable's folder, so the source tree must sit
    ''' beside the program, whatever the current working directory is.
    ''' </summary>
    Dim BgFlashDualScreen As String = Application.StartupPath + "\source\animation\two_songlist"
    Friend BgFlashDualPlaylist As String = Application.StartupPath + "\source\animation\two_playlist"
    Dim BgFlashDualNew As String = Application.StartupPath + "\source\animation\two_new"
    Dim BgFlashDualPopular As String = Application.StartupPath + "\source\animation\two_popular"
    Dim BgFlashDualHits As String = Application.StartupPath + "\source\animation\two_hits"
    Dim BgFlashDualMovie As String = Application.StartupPath + "\source\animation\two_movie"
    Dim BgFlashDualMovieNew As String = Application.StartupPath + "\source\animation\two_movie_new"
    Dim BgFlashDualMovieHit As String = Application.StartupPath + "\source\animation\two_movie_popular"
    Dim BgStandby2 As String = Application.StartupPath + "\source\animation\standby"
    Dim BgTransparent As String = Application.StartupPath + "\source\image\bgTransparent.png"
    Dim BgFlashPreset2 As String = Application.StartupPath + "\source\animation\effect"

    ''' <summary>
    ''' Replace binds tighter than +, so it only rewrites the literal part, never StartupPath; on
    ''' Windows the separator is already a backslash, so the text is unchanged.
    ''' </summary>
    Dim pbmic As String = Application.StartupPath + "\source\image\panah.png".Replace("\"c, IO.Path.DirectorySeparatorChar)

    Dim CheckPlayState As String

    Dim txtCheckPlaystate As Boolean

    'CONFIG CHECK PLAYER
    Dim CheckPlay As Boolean = False
    Dim CheckPause As Boolean = False
    Public CheckVocalOff As Boolean = True
    Dim CheckScoreOn As Boolean = True
    Dim SVol As Integer = 0
    Dim lcChannelOff As Integer
    Dim lnVolPos As Integer

    '-- SETTING CHECK SEARCH
    Dim SearchSong As Boolean
    Dim panelPreset2 As Boolean = False
    Dim focusPreset As Boolean = False

    Dim ipaddress As String
    ''' <summary>
    ''' The host is resolved once, during construction; if resolution throws, the form cannot be
    ''' created.
    ''' </summary>
    Dim hostEntry As System.Net.IPHostEntry = Dns.GetHostByName(Dns.GetHostName)
    Dim mc As ManagementClass
    Dim mo As Management.ManagementObject
    Dim mutenya As Integer

    Dim k_player2 As New PlayerClass2
    Private resources As New System.ComponentModel.ComponentResourceManager(GetType(PlayerDouble))
    Public CheckBlackbox As Boolean = False
    Dim Port1 As Integer

    ''' <summary>
    ''' The value is read from FLoading's default instance at construction time, so later edits to
    ''' those controls do not reach this string.
    ''' </summary>
    Dim cnStringplayer As String = "server=" & FLoading.txtAddress1.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text & ""
    ''' <summary>
    ''' Uses the same server and credentials as the string above and differs only in the database,
    ''' taken from lbl_db2 instead of lbl_db1.
    ''' </summary>
    Dim cnStringbilling As String = "server=" & FLoading.txtAddress1.Text & ";User Id=" & FLoading.lbl_user.Text & ";password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db2.Text & ""
    Dim da As DbDataAdapter
    Dim ds As New DataSet

    Dim da1 As DbDataAdapter
    Dim ds1 As New DataSet

    Dim dt As DataTable
    Dim sqlQRY As String
    Dim sqlQRY1 As String
    Dim sqlQRY2 As String
    Public dbcomm As MySqlCommand
    Public dbread As MySqlDataReader
    Dim daDevice As New MySqlDataAdapter
    Dim dsDevice As New DataSet
    Dim lcTextBy1 As String
    Dim lcTextBy2 As String

    Dim lctitle As String
    Dim lcartist As String
    Dim lcCatName As String

    Dim lcTextSearch As String

    Dim lcRecNo As Integer
    Dim lcPageSize As String


    Dim TotalData As Integer
    ''' <summary>
    ''' Starts at 9 rows and serves as the default page size for the paged song lists.
    ''' </summary>
    Dim DataPerPage As Integer = 9

    Dim satu As Integer = 1
    Dim TeksBy As String = "artist"


    Dim dtSource As DataTable
    Dim dtSource1 As DataTable
    Dim PageCount As Integer
    Dim maxRec As Integer
    Dim pageSize As Integer
    Dim currentPage As Integer
    Dim recNo As Integer

    'load
    Dim daLoad As DbDataAdapter
    Public commLoad As MySqlCommand
    Public drload As MySqlDataReader

    Dim dsLoad As New DataSet
    Dim dsHits As New DataSet
    Dim dsNew As New DataSet
    Dim dsMovie As New DataSet

    'SEARCH
    Dim dsSearch As New DataSet
    Dim dsSearchHits As New DataSet
    Dim dsSearchNew As New DataSet
    Dim dsSearchMovie As New DataSet

    'song
    Dim dtSourceLoad As DataTable
    Dim dtSourceHits As DataTable
    Dim dtSourceNew As DataTable
    Dim dtSourceMovie As DataTable

    'SEARCH
    Dim dtSourceSearch As DataTable
    Dim dtSourceSearchHits As DataTable
    Dim dtSourceSearchNew As DataTable
    Dim dtSourceSearchMovie As DataTable

    ''' <summary>
    ''' Each list category has its own connection, so the query threads declared below do not share
    ''' one MySqlConnection, which allows only one open reader at a time.
    ''' </summary>
    Private ConnLoad As MySqlConnection
    Private ConnSonglist As MySqlConnection
    Private ConnHits As MySqlConnection
    Private ConnNew As MySqlConnection
    Private ConnMovie As MySqlConnection

    ''' <summary>
    ''' Search queries get a second set of connections, so a search and a plain list load of the
    ''' same category do not contend for one connection.
    ''' </summary>
    Private ConnSearch As MySqlConnection
    Private ConnSearchSonglist As MySqlConnection
    Private ConnSearchHits As MySqlConnection
    Private ConnSearchNew As MySqlConnection
    Private ConnSearchMovie As MySqlConnection

    Private ConnRunText As MySqlConnection

    Dim programLoad As Thread
    ''' <summary>
    ''' The ThreadStart is created once with the form and can seed each new Thread for this
    ''' category; a Thread object cannot be restarted once it has run.
    ''' </summary>
    Dim programLoadStart As New ThreadStart(AddressOf QueryDataBaseLoad)
    ''' <summary>
    ''' A MethodInvoker is the parameterless delegate that Control.Invoke and BeginInvoke accept, so
    ''' code on a worker thread can run grid updates on the thread that owns the controls.
    ''' </summary>
    Dim CallDataBindToDataGridLoad As New MethodInvoker(AddressOf DataBindToDataGridLoad)

    Dim programHits As Thread
    Dim programHitsStart As New ThreadStart(AddressOf QueryDataBaseHits)
    Dim CallDataBindToDataGridHits As New MethodInvoker(AddressOf DataBindToDataGridHits)

    Dim programNew As Thread
    Dim programNewStart As New ThreadStart(AddressOf QueryDataBaseNew)
    Dim CallDataBindToDataGridNew As New MethodInvoker(AddressOf DataBindToDataGridNew)

    Dim programPopular As Thread
    Dim programPopularStart As New ThreadStart(AddressOf QueryDataBasePopular)
    Dim CallDataBindToDataGridPopular As New MethodInvoker(AddressOf DataBindToDataGridPopular)

    'SEARCH

    Dim programLoadSearch As Thread
    ''' <summary>
    ''' Search categories repeat the pattern: a thread field, its start delegate, and the invoker
    ''' for the matching binding method.
    ''' </summary>
    Dim programLoadSearchStart As New ThreadStart(AddressOf QueryDataBaseSearch)
    Dim CallDataBindToDataGridSearch As New MethodInvoker(AddressOf DataBindToDataGridSearch)

    Dim programHitsSearch As Thread
    Dim programHitsSearchStart As New ThreadStart(AddressOf QueryDataBaseHitsSearch)
    Dim CallDataBindToDataGridHitsSearch As New MethodInvoker(AddressOf DataBindToDataGridHitsSearch)

    Dim programPopularSearch As Thread
    Dim programPopularSearchStart As New ThreadStart(AddressOf QueryDataBasePopularSearch)
    Dim CallDataBindToDataGridPopularSearch As New MethodInvoker(AddressOf DataBindToDataGridPopularSearch)

    Dim programNewSearch As Thread
    Dim programNewSearchStart As New ThreadStart(AddressOf QueryDataBaseNewSearch)
    Dim CallDataBindToDataGridNewSearch As New MethodInvoker(AddressOf DataBindToDataGridNewSearch)

    ''''''''' MOVIEEE

    Dim programMovie As Thread
    Dim programMovieStart As New ThreadStart(AddressOf QueryDataBaseMovie)
    Dim CallDataBindToDataGridMovie As New MethodInvoker(AddressOf DataBindToDataGridMovie)

    Dim programMovieSearch As Thread
    Dim programMovieSearchStart As New ThreadStart(AddressOf QueryDataBaseMovieSearch)
    Dim CallDataBindToDataGridMovieSearch As New MethodInvoker(AddressOf DataBindToDataGridMovieSearch)

#Region "method"
    ''' <summary>
    ''' The ANSI entry point suits VB Declare, which marshals String as ANSI by default;
    ''' lpstrReturnString must be a buffer already sized to at least uReturnLength characters, or
    ''' returned text is cut off.
    ''' </summary>
    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, _
ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, _
ByVal hwndCallback As Integer) As Integer
    ''' <summary>
    ''' Returns the value read from the given I/O port address through the inpout32 library, which
    ''' must sit where Windows can load it.
    ''' </summary>
    Private Declare Function Inp Lib "inpout32.dll" Alias "Inp32" (ByVal PortAddress As Integer) As Integer
    ''' <summary>
    ''' Writes Value to the given I/O port address; the library is loaded on the first call, so a
    ''' missing DLL surfaces only then.
    ''' </summary>
    Private Declare Sub Out Lib "inpout32.dll" Alias "Out32" (ByVal PortAddress As Integer, ByVal Value As Integer)

#End Region

    ''' <summary>
    ''' Field initializers above have already run by the time InitializeComponent creates the
    ''' controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form releases its handle even when disposing the
        ' component container throws.
        Try
            ' Components are released only on explicit disposal; on the finalizer path, disposing
            ' is False and managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in this partial class attach to these ActiveX Flash hosts
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents flashNew As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents flashPopular As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents flashPlaylist As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents flashMovie As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents flashSonglist As AxShockwaveFlashObjects.AxShockwaveFlash
    ''' <summary>
    ''' Declared WithEvents, so received-data and error events can be handled by Handles clauses;
    ''' port settings come from the designer.
    ''' </summary>
    Friend WithEvents SerialPort2 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick handlers run on the UI thread and may touch
    ''' controls directly.
    ''' </summary>
    Friend WithEvents TimerNext2 As System.Windows.Forms.Timer
    Friend WithEvents TimerNow2 As System.Windows.Forms.Timer
    Friend WithEvents txthostaddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBgName As System.Windows.Forms.TextBox
    Friend WithEvents lblRecNoPage As System.Windows.Forms.Label
    Friend WithEvents lblLastRow2 As System.Windows.Forms.Label
    Friend WithEvents lblRowIndex As System.Windows.Forms.Label
    Friend WithEvents lblTotalDataRec As System.Windows.Forms.Label
    Friend WithEvents lblDataPerPage As System.Windows.Forms.Label
    Friend WithEvents lblTotalData As System.Windows.Forms.Label
    Friend WithEvents txtDuration2 As System.Windows.Forms.TextBox
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtPreset2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalPage As System.Windows.Forms.Label
    Friend WithEvents lblTotalRowQuery As System.Windows.Forms.Label
    Friend WithEvents lblLastRow As System.Windows.Forms.Label
    Friend WithEvents lblTotalRow As System.Windows.Forms.Label
    Friend WithEvents lblRecNo As System.Windows.Forms.Label
    Friend WithEvents txtDisplayPageNo As System.Windows.Forms.TextBox
    Friend WithEvents lblNoSound As System.Windows.Forms.Label
    Friend WithEvents lblNoPitch As System.Windows.Forms.Label
    Friend WithEvents lblMicVol As System.Windows.Forms.Label
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalData As System.Windows.Forms.TextBox
    Friend WithEvents txtPageSize As System.Windows.Forms.TextBox
    Friend WithEvents txtPnlSongPlay As System.Windows.Forms.TextBox
    Friend WithEvents txtBy As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchSong As System.Windows.Forms.TextBox
    Friend WithEvents txtRmtCat As System.Windows.Forms.TextBox
    Friend WithEvents txtRndScore2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckPlaystate2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerState2 As System.Windows.Forms.TextBox
    Friend WithEvents timercat As System.Windows.Forms.Timer
    Friend WithEvents AxShockwaveFlash1 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents timercat2 As System.Windows.Forms.Timer
    Friend WithEvents lbl_tampilan As System.Windows.Forms.Label
    Friend WithEvents pb_mic As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The song and movie grids receive the tables that are filled by the query and binding
    ''' delegates above.
    ''' </summary>
    Friend WithEvents dgvSongList As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_page As Label
    Friend WithEvents lbl_btn As Label
    Friend WithEvents lbl_count As Label
    Friend WithEvents dgvMovieList As System.Windows.Forms.DataGridView
    Friend WithEvents txt_check As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Column fields are kept as named members so code can address grid cells by column object
    ''' instead of by index.
    ''' </summary>
    Friend WithEvents Singer_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Path_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Volume_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Channel_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hits_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Popular_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents artist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents path As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents movie_id As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Declared alongside the other timers; as a Windows Forms timer its ticks arrive on the UI
    ''' thread, between other messages.
    ''' </summary>
    Friend WithEvents tm_close As System.Windows.Forms.Timer
End Class
