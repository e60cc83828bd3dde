Imports System.Reflection

''' <summary>
''' Runs one scenario in a child process, for the paths of the program that end the process
''' (Visual Basic's End): "mono Tests.exe Class.Method" runs that Shared Sub on the UI thread.
''' The child exits with 0 when the program ended it and with 3 when the scenario returned.
''' </summary>
Public Module Program
    Public Function Main(ByVal args() As String) As Integer
        Dim parts() As String = args(0).Split("."c)
        Dim scenario As MethodInfo = GetType(Program).Assembly.GetType("Tests." & parts(0)).GetMethod(parts(1), BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
        Ui.OnUiThread(Sub() scenario.Invoke(Nothing, Nothing))
        Return 3
    End Function

    ''' <summary>
    ''' Runs the scenario in a child process and answers its exit code.
    ''' </summary>
    Public Function RunInChild(ByVal scenario As String, Optional ByVal timeoutMs As Integer = 30000) As Integer
        Dim info As New ProcessStartInfo("mono", """" & GetType(Program).Assembly.Location & """ " & scenario)
        info.UseShellExecute = False
        Using child As Process = Process.Start(info)
            If Not child.WaitForExit(timeoutMs) Then
                child.Kill()
                Return -1
            End If
            Return child.ExitCode
        End Using
    End Function
End Module
