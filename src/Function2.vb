Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Helpers of the loader: the kiosk lock (task manager, taskbar, start button), the memory trim,
''' the licence's character shift and the open-form test of the score screens.
''' </summary>
Public Module Function2

    Private Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Private Declare Function ShowWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal hProcess As IntPtr, ByVal dwMinimumWorkingSetSize As IntPtr, ByVal dwMaximumWorkingSetSize As IntPtr) As Boolean

    Private Const SW_HIDE As Integer = 0
    Private Const SW_SHOW As Integer = 5

    ''' <summary>
    ''' Kept open while the program runs, so the locked program cannot be started.
    ''' </summary>
    Private lockedFile As FileStream

    ''' <summary>
    ''' Runs a Windows API call. Where the machine has no such API it does nothing and answers the
    ''' type's default (zero, False).
    ''' </summary>
    Public Function WindowsApi(Of T)(ByVal apiCall As Func(Of T)) As T
        Try
            Return apiCall()
        Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Locks a Windows program (for example "taskmgr") by holding its file open with no sharing.
    ''' </summary>
    Public Sub Kunci(ByVal program As String)
        Dim path As String = IO.Path.Combine(Environment.SystemDirectory, program & ".exe")
        If File.Exists(path) Then
            Try
                lockedFile = New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.None)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
            End Try
        End If
    End Sub

    Public Sub Flushmemory()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        WindowsApi(Function() SetProcessWorkingSetSize(Process.GetCurrentProcess().Handle, New IntPtr(-1), New IntPtr(-1)))
    End Sub

    Public Sub HideStartButton()
        WindowsApi(Function() ShowWindow(FindWindow("Button", Nothing), SW_HIDE))
    End Sub

    Public Sub HideTaskBar()
        WindowsApi(Function() ShowWindow(FindWindow("Shell_TrayWnd", Nothing), SW_HIDE))
    End Sub

    Public Sub ShowStartButton()
        WindowsApi(Function() ShowWindow(FindWindow("Button", Nothing), SW_SHOW))
    End Sub

    Public Sub ShowTaskBar()
        WindowsApi(Function() ShowWindow(FindWindow("Shell_TrayWnd", Nothing), SW_SHOW))
    End Sub

    ''' <summary>
    ''' Shifts the code of every character by the given amount.
    ''' </summary>
    Public Function AsciiSwitch(ByVal text As String, ByVal shift As Integer) As String
        Return String.Concat(text.Select(Function(c) ChrW(AscW(c) + shift)))
    End Function

    ''' <summary>
    ''' Answers whether the form is open.
    ''' </summary>
    Public Function form(ByVal f As Form) As Boolean
        Return Application.OpenForms.OfType(Of Form)().Contains(f)
    End Function
End Module
