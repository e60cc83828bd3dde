Imports System.Runtime.InteropServices

''' <summary>
''' A low-level mouse hook that blocks right clicks while stopright is True.
''' </summary>
Public Module Module1

    ''' <summary>
    ''' MouseProc reads this on every mouse event, so changing it takes effect at once without
    ''' hooking again.
    ''' </summary>
    Public stopright As Boolean

    Private Delegate Function LowLevelMouseProcDelegate(ByVal nCode As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer

    Private Declare Auto Function SetWindowsHookEx Lib "user32.dll" (ByVal idHook As Integer, ByVal lpfn As LowLevelMouseProcDelegate, ByVal hMod As IntPtr, ByVal dwThreadId As Integer) As IntPtr
    Private Declare Function UnhookWindowsHookEx Lib "user32.dll" (ByVal hhk As IntPtr) As Boolean
    Private Declare Function CallNextHookEx Lib "user32.dll" (ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer

    Private Const WH_MOUSE_LL As Integer = 14
    Private Const WM_RBUTTONDOWN As Integer = &H204
    Private Const WM_RBUTTONUP As Integer = &H205

    Private hook As IntPtr
    ' Kept in a field so the collector does not free the callback while Windows holds it.
    Private ReadOnly callback As New LowLevelMouseProcDelegate(AddressOf MouseProc)

    Public Sub SetHookMouse()
        If hook = IntPtr.Zero Then
            ' The hook is global (thread id 0) and uses this module's instance handle. If the API
            ' is missing, WindowsApi answers IntPtr.Zero, so hook stays zero and the next call
            ' tries again.
            hook = WindowsApi(Function() SetWindowsHookEx(WH_MOUSE_LL, callback, Marshal.GetHINSTANCE(GetType(Module1).Module), 0))
        End If
    End Sub

    Public Sub UnHookMouse()
        If hook <> IntPtr.Zero Then
            WindowsApi(Function() UnhookWindowsHookEx(hook))
            ' Zeroed so SetHookMouse can install the hook again.
            hook = IntPtr.Zero
        End If
    End Sub

    Private Function MouseProc(ByVal nCode As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
        ' A negative nCode is always passed on. A right button down or up while stopright is True
        ' returns 1, which swallows the event so no window gets the click.
        If nCode >= 0 AndAlso stopright AndAlso (wParam = WM_RBUTTONDOWN OrElse wParam = WM_RBUTTONUP) Then
            Return 1
        End If
        Return CallNextHookEx(hook, nCode, wParam, lParam)
    End Function
End Module
