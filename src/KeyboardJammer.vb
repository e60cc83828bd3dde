Imports System.Runtime.InteropServices

''' <summary>
''' A low-level keyboard hook that blocks the keys that leave the kiosk: the Windows and menu keys,
''' Alt+Tab, Alt+Esc, Ctrl+Esc and Alt+F4. The remote's Ctrl, Alt and F keys pass.
''' </summary>
Public Module KeyboardJammer

    Private Declare Auto Function SetWindowsHookEx Lib "user32.dll" (ByVal idHook As Integer, ByVal lpfn As FLoading.LowLevelKeyboardProcDelegate, ByVal hMod As IntPtr, ByVal dwThreadId As Integer) As IntPtr
    Private Declare Function UnhookWindowsHookEx Lib "user32.dll" (ByVal hhk As IntPtr) As Boolean
    Private Declare Function CallNextHookEx Lib "user32.dll" (ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As Integer, ByRef lParam As FLoading.KBDLLHOOKSTRUCT) As Integer
    Private Declare Function GetAsyncKeyState Lib "user32.dll" (ByVal vKey As Integer) As Short

    Private Const WH_KEYBOARD_LL As Integer = 13
    Private Const LLKHF_ALTDOWN As Integer = &H20

    Private hook As IntPtr
    ' Kept in a field so the collector does not free the callback while Windows holds it.
    Private ReadOnly callback As New FLoading.LowLevelKeyboardProcDelegate(AddressOf KeyboardProc)

    Public Sub Jam()
        If hook = IntPtr.Zero Then
            hook = WindowsApi(Function() SetWindowsHookEx(WH_KEYBOARD_LL, callback, Marshal.GetHINSTANCE(GetType(KeyboardJammer).Module), 0))
        End If
    End Sub

    Public Sub UnJam()
        If hook <> IntPtr.Zero Then
            WindowsApi(Function() UnhookWindowsHookEx(hook))
            hook = IntPtr.Zero
        End If
    End Sub

    Private Function KeyboardProc(ByVal nCode As Integer, ByVal wParam As Integer, ByRef lParam As FLoading.KBDLLHOOKSTRUCT) As Integer
        If nCode >= 0 Then
            Dim altDown As Boolean = (lParam.flags And LLKHF_ALTDOWN) <> 0
            Dim ctrlDown As Boolean = (GetAsyncKeyState(Global.Control.Key.CONTROL) And &H8000) <> 0
            Select Case CType(lParam.vkCode, Global.Control.Key)
                Case Global.Control.Key.LWIN, Global.Control.Key.RWIN, Global.Control.Key.APPS
                    Return 1
                Case Global.Control.Key.TAB, Global.Control.Key.F4
                    If altDown Then Return 1
                Case Global.Control.Key.ESCAPE
                    If altDown OrElse ctrlDown Then Return 1
            End Select
        End If
        Return CallNextHookEx(hook, nCode, wParam, lParam)
    End Function
End Module
