' Stand-in for WMI (Windows Management Instrumentation), which this machine lacks: the script
' moniker GetObject("winmgmts:") and the System.Management types that the program uses (it is
' built against these in place of Mono's, whose ManagementObject throws NotImplementedException).
' It is not the real thing: it knows two classes and answers them from this machine.
' Win32_Processor, one per physical processor in /proc/cpuinfo (a block with a "processor" line;
' Arm names no "physical id", so there each is one): ProcessorId, on x86 family, model and
' stepping in hex, on Arm implementer, variant, part and revision in hex; Manufacturer, on x86
' vendor_id, on Arm "CPU implementer"; MaxClockSpeed in MHz on both (cpufreq's top frequency,
' else "cpu MHz", else 0). Win32_LogicalDisk: drive C: is the root file system, whose
' VolumeSerialNumber is the file system id that statfs reports (stat -f). Other classes have no
' instances.

Imports System.Dynamic
Imports Microsoft.VisualBasic
Imports System.Management

''' <summary>
''' The program's unqualified GetObject(...) finds this module, since the global namespace
''' encloses the program's own, before Visual Basic's Interaction.GetObject.
''' </summary>
Public Module Wmi
    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If PathName <> "winmgmts:" Then Return Interaction.GetObject(PathName, [Class])
        Return New WmiServices()
    End Function

    Public Class WmiServices
        Public Function InstancesOf(ByVal className As String) As ManagementObjectCollection
            Return ManagementObject.Instances(className)
        End Function
    End Class
End Module

Namespace System.Management

    ''' <summary>
    ''' One instance of a class: its properties are read by name, as obj("Name") or, late bound,
    ''' as obj.Name.
    ''' </summary>
    Public Class ManagementObject
        Inherits DynamicObject
        Implements IDisposable

        Private ReadOnly path As String
        Private properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>
        ''' The object that the path names, as class.key="value"; Get loads it.
        ''' </summary>
        Public Sub New(ByVal path As String)
            Me.path = path
        End Sub

        Friend Sub New(ByVal properties As Dictionary(Of String, Object))
            Me.properties = properties
        End Sub

        Public Sub [Get]()
            Dim dot As Integer = path.IndexOf("."c)
            Dim equals As Integer = path.IndexOf("="c)
            Dim key As String = path.Substring(dot + 1, equals - dot - 1)
            Dim value As String = path.Substring(equals + 1).Trim(""""c)
            For Each instance As ManagementObject In Instances(path.Substring(0, dot))
                If String.Equals(Convert.ToString(instance(key)), value, StringComparison.OrdinalIgnoreCase) Then
                    properties = instance.properties
                    Return
                End If
            Next
            Throw New Exception("Not found: " & path)
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return properties(name)
            End Get
        End Property

        Public Overrides Function TryGetMember(ByVal binder As GetMemberBinder, ByRef result As Object) As Boolean
            Return properties.TryGetValue(binder.Name, result)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Friend Shared Function Instances(ByVal className As String) As ManagementObjectCollection
            Dim found As New ManagementObjectCollection()
            Select Case className.ToLowerInvariant()
                Case "win32_processor"
                    Dim sockets As New Dictionary(Of String, ManagementObject)()
                    For Each block As String In File.ReadAllText("/proc/cpuinfo").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                        Dim cpu As New Dictionary(Of String, String)()
                        For Each line As String In block.Split(ChrW(10))
                            Dim colon As Integer = line.IndexOf(":"c)
                            If colon > 0 Then cpu(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
                        Next
                        If Not cpu.ContainsKey("processor") Then Continue For
                        Dim x86 As Boolean = cpu.ContainsKey("vendor_id")
                        Dim speed As Double = Val(If(cpu.ContainsKey("cpu MHz"), cpu("cpu MHz"), ""))
                        Dim maxFreq As String = "/sys/devices/system/cpu/cpu" & cpu("processor") & "/cpufreq/cpuinfo_max_freq"
                        If File.Exists(maxFreq) Then speed = Val(File.ReadAllText(maxFreq)) / 1000
                        sockets(If(cpu.ContainsKey("physical id"), cpu("physical id"), cpu("processor"))) = New ManagementObject(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                            {"ProcessorId", If(x86, String.Format("{0:X2}{1:X2}{2:X2}", CInt(Val(cpu("cpu family"))), CInt(Val(cpu("model"))), CInt(Val(cpu("stepping")))),
                                String.Format("{0:X2}{1:X}{2:X3}{3:X}", Convert.ToInt32(cpu("CPU implementer"), 16), Convert.ToInt32(cpu("CPU variant"), 16), Convert.ToInt32(cpu("CPU part"), 16), CInt(Val(cpu("CPU revision")))))},
                            {"Manufacturer", If(x86, cpu("vendor_id"), cpu("CPU implementer"))},
                            {"MaxClockSpeed", CUInt(Math.Round(speed))}})
                    Next
                    found.AddRange(sockets.Values)
                Case "win32_logicaldisk"
                    Dim stat As New ProcessStartInfo("stat", "-f -c %i /") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                    Using statfs As Process = Process.Start(stat)
                        found.Add(New ManagementObject(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                            {"DeviceID", "C:"},
                            {"VolumeSerialNumber", statfs.StandardOutput.ReadToEnd().Trim().ToUpperInvariant()}}))
                    End Using
            End Select
            Return found
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class SelectQuery
        Public ReadOnly ClassName As String

        Public Sub New(ByVal className As String)
            Me.ClassName = className
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly query As SelectQuery

        Public Sub New(ByVal query As SelectQuery)
            Me.query = query
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Return ManagementObject.Instances(query.ClassName)
        End Function
    End Class

    Public Class ManagementClass
        Private ReadOnly path As String

        Public Sub New(ByVal path As String)
            Me.path = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return ManagementObject.Instances(path)
        End Function
    End Class

End Namespace
