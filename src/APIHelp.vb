Imports System.Runtime.InteropServices

''' <summary>
''' The user32/gdi32 calls that the layered windows (BackgroundPlayer, dgvForm, Fidlejalan,
''' FlashTransparent) use to paint a 32-bit bitmap with its alpha channel. Where the machine has
''' no Windows API, each call does nothing and answers zero.
''' </summary>
Public Class APIHelp

    ''' <summary>
    ''' Width and height in pixels in the native SIZE layout: Visual Basic structures default to
    ''' sequential layout, so cx comes before cy.
    ''' </summary>
    Public Structure Size
        Public cx As Integer
        Public cy As Integer

        Public Sub New(ByVal cx As Integer, ByVal cy As Integer)
            Me.cx = cx
            Me.cy = cy
        End Sub
    End Structure

    ''' <summary>
    ''' Coordinates in the native POINT layout, x then y; UpdateLayeredWindow takes one for the
    ''' window's new screen position and one for the origin inside the source DC.
    ''' </summary>
    Public Structure Point
        Public x As Integer
        Public y As Integer

        Public Sub New(ByVal x As Integer, ByVal y As Integer)
            Me.x = x
            Me.y = y
        End Sub
    End Structure

    ''' <summary>
    ''' Pack 1 with sequential layout keeps these four bytes in this order with no padding, matching
    ''' the native struct that UpdateLayeredWindow reads by reference.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Public Structure BLENDFUNCTION
        Public BlendOp As Byte
        Public BlendFlags As Byte
        Public SourceConstantAlpha As Byte
        Public AlphaFormat As Byte
    End Structure

    ''' <summary>
    ''' The raw imports stay private under Native names, with Alias binding each to its real export,
    ''' so the public wrappers below can reuse the Win32 names.
    ''' </summary>
    Private Declare Function NativeGetDC Lib "user32.dll" Alias "GetDC" (ByVal hWnd As IntPtr) As IntPtr
    Private Declare Function NativeReleaseDC Lib "user32.dll" Alias "ReleaseDC" (ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Integer
    Private Declare Function NativeUpdateLayeredWindow Lib "user32.dll" Alias "UpdateLayeredWindow" (ByVal hwnd As IntPtr, ByVal hdcDst As IntPtr, ByRef pptDst As Point, ByRef psize As Size, ByVal hdcSrc As IntPtr, ByRef pprSrc As Point, ByVal crKey As Integer, ByRef pblend As BLENDFUNCTION, ByVal dwFlags As Integer) As Integer
    Private Declare Function NativeCreateCompatibleDC Lib "gdi32.dll" Alias "CreateCompatibleDC" (ByVal hDC As IntPtr) As IntPtr
    Private Declare Function NativeDeleteDC Lib "gdi32.dll" Alias "DeleteDC" (ByVal hdc As IntPtr) As Integer
    Private Declare Function NativeSelectObject Lib "gdi32.dll" Alias "SelectObject" (ByVal hDC As IntPtr, ByVal hObject As IntPtr) As IntPtr
    Private Declare Function NativeDeleteObject Lib "gdi32.dll" Alias "DeleteObject" (ByVal hObject As IntPtr) As Integer

    ''' <summary>
    ''' Each wrapper hands WindowsApi a lambda, so the native call runs only when WindowsApi invokes
    ''' it.
    ''' </summary>
    Public Shared Function GetDC(ByVal hWnd As IntPtr) As IntPtr
        Return WindowsApi(Function() NativeGetDC(hWnd))
    End Function

    Public Shared Function ReleaseDC(ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Integer
        Return WindowsApi(Function() NativeReleaseDC(hWnd, hDC))
    End Function

    ''' <summary>
    ''' The structures arrive ByVal and the lambda passes its captured copies by reference, so the
    ''' caller's values are left unchanged; a nonzero result means success.
    ''' </summary>
    Public Shared Function UpdateLayeredWindow(ByVal hwnd As IntPtr, ByVal hdcDst As IntPtr, ByVal pptDst As Point, ByVal psize As Size, ByVal hdcSrc As IntPtr, ByVal pprSrc As Point, ByVal crKey As Integer, ByVal pblend As BLENDFUNCTION, ByVal dwFlags As Integer) As Integer
        Return WindowsApi(Function() NativeUpdateLayeredWindow(hwnd, hdcDst, pptDst, psize, hdcSrc, pprSrc, crKey, pblend, dwFlags))
    End Function

    Public Shared Function CreateCompatibleDC(ByVal hDC As IntPtr) As IntPtr
        Return WindowsApi(Function() NativeCreateCompatibleDC(hDC))
    End Function

    Public Shared Function DeleteDC(ByVal hdc As IntPtr) As Integer
        Return WindowsApi(Function() NativeDeleteDC(hdc))
    End Function

    ''' <summary>
    ''' Returns the object previously selected into hDC; GDI expects it to be selected back before
    ''' the new object is deleted.
    ''' </summary>
    Public Shared Function SelectObject(ByVal hDC As IntPtr, ByVal hObject As IntPtr) As IntPtr
        Return WindowsApi(Function() NativeSelectObject(hDC, hObject))
    End Function

    Public Shared Function DeleteObject(ByVal hObject As IntPtr) As Integer
        Return WindowsApi(Function() NativeDeleteObject(hObject))
    End Function
End Class
