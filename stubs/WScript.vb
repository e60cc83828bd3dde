' Stand-in for the Windows Script Host shell object (CreateObject("WScript.Shell")) as far as its
' registry calls go. It is not the real thing: it touches no registry. RegWrite keeps each value
' in the Shared dictionary Registry, keyed by the registry path as written (case ignored, as the
' registry does), where RegRead and tests find it. Under Mono, CreateObject makes this class
' because it carries the ProgId.

Imports System.Runtime.InteropServices

Namespace WScript

    <ComVisible(True), ProgId("WScript.Shell")>
    Public Class Shell
        Public Shared ReadOnly Registry As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub RegWrite(ByVal name As String, ByVal value As Object, Optional ByVal type As Object = Nothing)
            Registry(name) = value
        End Sub

        Public Function RegRead(ByVal name As String) As Object
            Return Registry(name)
        End Function
    End Class

End Namespace
