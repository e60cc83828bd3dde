' Reports how long the system has gone without keyboard or mouse input, using the Win32
' GetLastInputInfo call.
Imports System.Runtime.InteropServices
Public Class cIdleTimeStool
    <DllImport("user32.dll")> _
 Private Shared Function GetLastInputInfo(ByRef plii As LASTINPUTINFO) _
  As Boolean
    End Function
    Public Structure LASTINPUTINFO
        Public cbSize As UInteger
        Public dwTime As UInteger
    End Structure
    'Function to return the time elapsed since the last input event.
    Public Function GetInactiveTime() As Nullable(Of TimeSpan)
        ' cbSize must hold the structure's size before the call. A failed call or any exception
        ' returns Nothing.
        Try
            Dim lii As New LASTINPUTINFO
            '' setup size
            lii.cbSize = Marshal.SizeOf(lii)
            '' call function
            If (GetLastInputInfo(lii)) Then
                ' Masking to 32 bits survives tick wrap: TickCount -2147483000 minus dwTime
                ' 2147484000 gives -4294967000, which masks to 296 ms.
                Return TimeSpan.FromMilliseconds((Environment.TickCount - lii.dwTime) And &HFFFFFFFFL)
            Else : Return Nothing
            End If
        Catch ex As Exception
        End Try
    End Function
End Class
