' Holds the designer-side half of a Windows Forms window that shows song, playlist, movie and
' running-text grids and keeps the state the other half of the class works on. Field initializers
' build two MySQL connection strings from FLoading's controls and resolve the local host's
' addresses, so they run every time a PlayerBody is constructed, before InitializeComponent. Each
' list kind, plain or search, has a Thread field, a ThreadStart aimed at its QueryDataBase method
' and a MethodInvoker aimed at the matching DataBindToDataGrid method. Datasets, tables,
' connections and paging counters are shared fields that these methods read and write.
Imports System.IO
Imports System.Threading
Imports System.Net
Imports System.ComponentModel
Imports System.Management
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PlayerBody
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handler methods attach through Handles clauses, and assigning a different
    ''' control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents tblMainBody As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The timers only raise Tick on the UI thread once enabled, so their handlers can touch
    ''' controls directly, unlike code running on the worker threads below.
    ''' </summary>
    Friend WithEvents TimerMainForm As System.Windows.Forms.Timer
    Friend WithEvents pnlIdle As System.Windows.Forms.Panel
    Friend WithEvents pnlNext As System.Windows.Forms.Panel
    Friend WithEvents lblNextSong As System.Windows.Forms.Label
    Friend WithEvents pnlNow As System.Windows.Forms.Panel
    Friend WithEvents lblNowPlaying As System.Windows.Forms.Label
    Friend WithEvents pnlTimerBilling As System.Windows.Forms.Panel
    Friend WithEvents lblMilliSecond As System.Windows.Forms.Label
    Friend WithEvents lblJam As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblGuestName As System.Windows.Forms.Label
    Friend WithEvents txtRndScore As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerState As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckPlaystate As System.Windows.Forms.TextBox
    Friend WithEvents pnlRunText As System.Windows.Forms.Panel
    Friend WithEvents lblDetik As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMenit As System.Windows.Forms.Label
    Friend WithEvents TimerScore As System.Windows.Forms.Timer
    Friend WithEvents timercat2 As System.Windows.Forms.Timer
    Friend WithEvents txtRmtCat As System.Windows.Forms.TextBox
    Friend WithEvents pnlPlayList As System.Windows.Forms.Panel
    Friend WithEvents dgvPlayList As System.Windows.Forms.DataGridView
    Friend WithEvents pnlSongList As System.Windows.Forms.Panel
    Friend WithEvents txtDisplayPageNo As System.Windows.Forms.TextBox
    Friend WithEvents dgvSongList As System.Windows.Forms.DataGridView
    Friend WithEvents pnlMovieList As System.Windows.Forms.Panel
    Friend WithEvents dgvMovieList As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These four columns belong to one of the grids and are reached by name when rows are read or
    ''' built.
    ''' </summary>
    Friend WithEvents title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents artist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents path As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblSingle As System.Windows.Forms.Label
    Friend WithEvents lblMicVol As System.Windows.Forms.Label
    Friend WithEvents txtPnlSongPlay As System.Windows.Forms.TextBox
    Friend WithEvents txtBy As System.Windows.Forms.TextBox
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents lblNoSound As System.Windows.Forms.Label
    Friend WithEvents txtPageSize As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalData As System.Windows.Forms.TextBox
    Friend WithEvents dgvRunText As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtRunning As System.Windows.Forms.TextBox
    Friend WithEvents pbTitle As System.Windows.Forms.PictureBox
    Friend WithEvents pbArtist As System.Windows.Forms.PictureBox
    Friend WithEvents txthostaddress As System.Windows.Forms.TextBox
    Friend WithEvents lblNoPitch As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtPreset As System.Windows.Forms.TextBox
    Friend WithEvents pb_mic As System.Windows.Forms.PictureBox
    Friend WithEvents txt_check As System.Windows.Forms.TextBox
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Friend WithEvents pnlBody As System.Windows.Forms.Panel
    Friend WithEvents txt_cat As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchSong As System.Windows.Forms.TextBox
    Friend WithEvents pnlBgSearch As System.Windows.Forms.Panel
    Friend WithEvents txt_time As System.Windows.Forms.TextBox
    Friend WithEvents txt_guest As System.Windows.Forms.TextBox
    Friend WithEvents TimerRunText As System.Windows.Forms.Timer
    Friend WithEvents lblRunText As System.Windows.Forms.Label
    ''' <summary>
    ''' Column set with singer, title, path, volume, channel, category, hits, popularity and id.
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
    Friend WithEvents pc_member As System.Windows.Forms.PictureBox
    Friend WithEvents tm_close As System.Windows.Forms.Timer

    Dim _inactiveTimeRetriever As cIdleTimeStool
    Dim run As Integer
    Private CheckPlayState As String
    Private CheckPlay As Boolean = False
    Private CheckPause As Boolean = False
    ''' <summary>
    ''' Public and starting True, so code outside this class can read or flip it.
    ''' </summary>
    Public CheckVocalOff As Boolean = True
    Private CheckScoreOn As Boolean = True
    ''' <summary>
    ''' Starts at zero until a volume is set.
    ''' </summary>
    Private SVol As Integer = 0
    Private lcChannelOff As Integer
    Private SearchSong As Boolean
    Private RoomName As String
    Private lnVolPos As Integer
    Private ipaddress As String
    ''' <summary>
    ''' Resolved once per construction from the local host name; if the lookup fails, Dns throws and
    ''' the form is never created.
    ''' </summary>
    Private hostEntry As IPHostEntry = Dns.GetHostByName(Dns.GetHostName())

    Private mc As ManagementClass
    Private mo As ManagementObject
    ''' <summary>
    ''' Both strings share server, user and password and differ only in the database name, lbl_db1
    ''' here against lbl_db2 below; they are fixed at construction, so later edits to FLoading's
    ''' fields do not reach them.
    ''' </summary>
    Private cnStringplayer As String = "server=" & FLoading.txtAddress1.Text & ";" & "User Id=" & FLoading.lbl_user.Text & ";" & "password=" & FLoading.lbl_pass.Text & ";" & "database=" & FLoading.lbl_db1.Text & ""
    Private cnStringbilling As String = "server=" & FLoading.txtAddress1.Text & ";" & "User Id=" & FLoading.lbl_user.Text & ";" & "password=" & FLoading.lbl_pass.Text & ";" & "database=" & FLoading.lbl_db2.Text & ""
    Private da As Common.DbDataAdapter
    Private ds As New DataSet
    Private da1 As Common.DbDataAdapter
    Private ds1 As New DataSet
    Private dart As Common.DbDataAdapter
    Private dsrt As New DataSet
    Private dt As DataTable
    Private sqlQRY As String
    Private sqlQRY1 As String
    Private sqlQRY2 As String

    ''' <summary>
    ''' A single command and reader shared by every method that uses them, so only one reader can be
    ''' open on these fields at a time.
    ''' </summary>
    Private dbcomm As MySqlCommand
    Private dbread As MySqlDataReader

    Private daDevice As New MySqlDataAdapter
    Private dsDevice As New DataSet

    ''' <summary>
    ''' One connection field per listing and search kind, matching the thread pairs further down, so
    ''' each query path can open and close its own connection.
    ''' </summary>
    Private ConnLoad As MySqlConnection
    Private ConnSonglist As MySqlConnection
    Private ConnHits As MySqlConnection
    Private ConnNew As MySqlConnection
    Private ConnMovie As MySqlConnection
    Private ConnSearch As MySqlConnection
    Private ConnSearchSonglist As MySqlConnection
    Private ConnSearchHits As MySqlConnection
    Private ConnSearchNew As MySqlConnection
    Private ConnSearchMovie As MySqlConnection
    Private ConnRunText As MySqlConnection
    ''' <summary>
    ''' Created with the form, so a player object exists before any control event can use it.
    ''' </summary>
    Private k_player As New PlayerCls
    ''' <summary>
    ''' Reads resources embedded under the PlayerBody type, such as images set in the designer.
    ''' </summary>
    Dim resources As New ComponentModel.ComponentResourceManager(GetType(PlayerBody))

    ''' <summary>
    ''' Created at construction but not placed in any control collection here, so they stay
    ''' invisible until added to a container.
    ''' </summary>
    Private btnPlyVocal As New Button
    Private btnPlyVocalOff As New Button

    ''' <summary>
    ''' Folder path with no trailing separator, so callers must add one before a file name.
    ''' </summary>
    Dim BgFlashCategory As String = Application.StartupPath & "\source\animation\category"

    ''' <summary>
    ''' The Replace call binds to the string literal only, so StartupPath is joined unchanged and
    ''' only the literal part gets the platform separator.
    ''' </summary>
    Dim BgPbArtist As String = Application.StartupPath + "\source\image\artist_one.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Dim BgPbTiitle As String = Application.StartupPath + "\source\image\title_one.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Dim panelbgSearch As String = Application.StartupPath + "\source\image\bgtxtsearch.png"
    Dim BgFlashPreset As String = Application.StartupPath & "\source\animation\effect"
    Dim pbmic As String = Application.StartupPath & "\source\image\panah.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    ''' <summary>
    ''' Starts False; tracks whether the preset panel is showing.
    ''' </summary>
    Dim panelPreset As Boolean = False
    Dim RunText As String
    '------------------------new------------------------------
    Dim lcTextBy1 As String
    Dim lcTextBy2 As String
    Dim lctitle As String
    Dim lcartist As String
    Dim lcCatName As String
    Dim lcTextSearch As String
    Dim lcRecNo As Integer
    Dim lcPageSize As String
    Dim totalData As Integer
    ''' <summary>
    ''' With DataPerPage at 9, each page of a grid shows at most nine rows.
    ''' </summary>
    Private satu As Integer = 1
    Private DataPerPage As Integer = 9
    ''' <summary>
    ''' Default field name used when the list is first loaded.
    ''' </summary>
    Dim TeksBy As String = "title"

    ''' <summary>
    ''' Separate datasets for load, hits, new and movie results keep each list's rows apart so one
    ''' query does not overwrite another list's data.
    ''' </summary>
    Dim dsLoad As New DataSet
    Dim dsHits As New DataSet
    Dim dsNew As New DataSet
    Dim dsMovie As New DataSet

    ''' <summary>
    ''' Search results go into their own datasets so the unfiltered lists stay intact while a search
    ''' is shown.
    ''' </summary>
    Dim dsSearch As New DataSet
    Dim dsSearchHits As New DataSet
    Dim dsSearchNew As New DataSet
    Dim dsSearchMovie As New DataSet

    Dim dtSource As DataTable
    Dim dtSourceLoad As DataTable
    Dim dtSourceHits As DataTable
    Dim dtSourceNew As DataTable
    Dim dtSourceMovie As DataTable


    Dim dtSourceSearch As DataTable
    Dim dtSourceSearchHits As DataTable
    Dim dtSourceSearchNew As DataTable
    Dim dtSourceSearchMovie As DataTable


    Dim dtSource1 As DataTable

    ''' <summary>
    ''' Paging counters shared by the load, next and previous logic; they stay zero until a list is
    ''' filled.
    ''' </summary>
    Dim PageCount As Integer

    Private maxRec As Integer
    Private pageSize As Integer
    Private currentPage As Integer
    Private recNo As Integer
    'dgvRunText'

    Dim dtrtSource As DataTable
    ''' <summary>
    ''' A Thread object can be started only once, so each run needs a new Thread built from the
    ''' ThreadStart kept beside it.
    ''' </summary>
    Private programLoad As Thread
    ''' <summary>
    ''' AddressOf on an instance method binds to this form, so the worker reads and writes this
    ''' instance's datasets and connections.
    ''' </summary>
    Private programLoadStart As New ThreadStart(AddressOf QueryDataBaseLoad)
    ''' <summary>
    ''' A worker thread must not touch controls, so grid binding goes through this invoker, which
    ''' can be passed to Invoke to run on the UI thread.
    ''' </summary>
    Private CallDataBindToDataGridLoad As New MethodInvoker(AddressOf DataBindToDataGridLoad)

    Private programHits As Thread
    Private programHitsStart As New ThreadStart(AddressOf QueryDataBaseHits)
    Private CallDataBindToDataGridHits As New MethodInvoker(AddressOf DataBindToDataGridHits)

    Private programNew As Thread
    Private programNewStart As New ThreadStart(AddressOf QueryDataBaseNew)
    Private CallDataBindToDataGridNew As New MethodInvoker(AddressOf DataBindToDataGridNew)

    Private programPopular As Thread
    Private programPopularStart As New ThreadStart(AddressOf QueryDataBasePopular)
    Private CallDataBindToDataGridPopular As New MethodInvoker(AddressOf DataBindToDataGridPopular)

    Private programLoadSearch As Thread
    Private programLoadSearchStart As New ThreadStart(AddressOf QueryDataBaseSearch)
    Private CallDataBindToDataGridSearch As New MethodInvoker(AddressOf DataBindToDataGridSearch)

    Private programHitsSearch As Thread
    Private programHitsSearchStart As New ThreadStart(AddressOf QueryDataBaseHitsSearch)
    Private CallDataBindToDataGridHitsSearch As New MethodInvoker(AddressOf DataBindToDataGridHitsSearch)

    Private programPopularSearch As Thread
    Private programPopularSearchStart As New ThreadStart(AddressOf QueryDataBasePopularSearch)
    Private CallDataBindToDataGridPopularSearch As New MethodInvoker(AddressOf DataBindToDataGridPopularSearch)

    Private programNewSearch As Thread
    Private programNewSearchStart As New ThreadStart(AddressOf QueryDataBaseNewSearch)
    Private CallDataBindToDataGridNewSearch As New MethodInvoker(AddressOf DataBindToDataGridNewSearch)


    ''' <summary>
    ''' Movie listing pair, following the same query-then-bind pattern as the song lists.
    ''' </summary>
    Private programMovie As Thread
    Private programMovieStart As New ThreadStart(AddressOf QueryDataBaseMovie)
    Private CallDataBindToDataGridMovie As New MethodInvoker(AddressOf DataBindToDataGridMovie)

    ''' <summary>
    ''' Movie search pair, kept apart from the plain movie pair so both can hold separate threads.
    ''' </summary>
    Private programMovieSearch As Thread
    Private programMovieSearchStart As New ThreadStart(AddressOf QueryDataBaseMovieSearch)
    Private CallDataBindToDataGridMovieSearch As New MethodInvoker(AddressOf DataBindToDataGridMovieSearch)

    ''' <summary>
    ''' Ansi marshalling with the mciSendStringA alias sends the command as an ANSI string; a
    ''' non-zero return is an MCI error code, and any reply is written into lpstrReturnString, so
    ''' the caller must pass a buffer of at least uReturnLength characters.
    ''' </summary>
    Private Declare Ansi Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer

    ''' <summary>
    ''' InitializeComponent runs after all field initializers, so the connection strings and host
    ''' lookup are already done when the controls are created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components container
        ' throws.
        Try
            ' components is only disposed on an explicit Dispose call; on the finalizer path
            ' disposing is False and managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the window handle and child controls, so it must run last.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
