' Stand-in for WMI's System.Management: the two classes the licence manager reads, answered from
' this machine. Win32_Processor's ProcessorId comes from /proc/cpuinfo (the CPUID feature flags
' and signature, in hex, as WMI gives them); Win32_PhysicalMedia has one instance a disk in
' /sys/block that is not virtual, with the disk's serial number (or /etc/machine-id where the
' disk has none).
Namespace System.Management

    Public Class PropertyData
        Friend Sub New(ByVal value As Object)
            Me.Value = value
        End Sub

        Public ReadOnly Property Value As Object
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly m_Values As Dictionary(Of String, Object)

        Friend Sub New(ByVal values As Dictionary(Of String, Object))
            m_Values = values
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
            Get
                ' A missing property throws ArgumentException here, whereas System.Management
                ' throws ManagementException.
                If Not m_Values.ContainsKey(propertyName) Then Throw New ArgumentException("Not found: " & propertyName)
                Return New PropertyData(m_Values(propertyName))
            End Get
        End Property
    End Class

    Public Class ManagementObject
        Private ReadOnly m_Path As String
        Private m_Values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>A path such as win32_processor.deviceid="cpu0"; Get reads the object.</summary>
        Public Sub New(ByVal path As String)
            m_Path = path
        End Sub

        Friend Sub New(ByVal values As Dictionary(Of String, Object))
            m_Values = values
        End Sub

        Public Sub [Get]()
            Dim className As String = m_Path.Split("."c)(0)
            ' Every class but Win32_Processor throws NotSupportedException here, whereas
            ' System.Management reads any WMI class.
            If Not className.Equals("Win32_Processor", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("Not found: " & className)
            ' Any device ID is accepted and kept, and every one gets the first processor's ID,
            ' since ProcessorId stops at the first blank line of /proc/cpuinfo; WMI throws
            ' ManagementException for a processor that does not exist.
            Dim deviceId As String = m_Path.Substring(m_Path.IndexOf("="c) + 1).Trim(""""c)
            m_Values = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"DeviceID", deviceId}, {"ProcessorId", Machine.ProcessorId()}}
        End Sub

        Public ReadOnly Property Properties As PropertyDataCollection
            Get
                Return New PropertyDataCollection(m_Values)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName).Value
            End Get
        End Property
    End Class

    Public Class ManagementClass
        Private ReadOnly m_ClassName As String

        Public Sub New(ByVal path As String)
            m_ClassName = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            If Not m_ClassName.Equals("Win32_PhysicalMedia", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("Not found: " & m_ClassName)
            Dim disks As New List(Of ManagementObject)
            For Each serial As String In Machine.DiskSerialNumbers()
                disks.Add(New ManagementObject(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"SerialNumber", serial}}))
            Next
            Return New ManagementObjectCollection(disks)
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly m_Objects As List(Of ManagementObject)

        Friend Sub New(ByVal objects As List(Of ManagementObject))
            m_Objects = objects
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Objects.GetEnumerator()
        End Function
    End Class

    Friend Module Machine

        ' CPUID leaf 1 EDX bits 0-31, by the names /proc/cpuinfo gives them ("" for reserved bits).
        Private ReadOnly EdxFlags As String() = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep", "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}

        Public Function ProcessorId() As String
            Dim info As New Dictionary(Of String, String)
            For Each line As String In File.ReadAllLines("/proc/cpuinfo")
                If line.Trim() = String.Empty Then Exit For
                Dim colon As Integer = line.IndexOf(":"c)
                If colon > 0 Then info(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
            Next
            ' Where /proc/cpuinfo lacks these fields, the ID is the first 16 characters of
            ' /etc/machine-id in upper case, not a CPUID value as WMI gives.
            If Not info.ContainsKey("cpu family") OrElse Not info.ContainsKey("flags") Then Return MachineId().Substring(0, 16).ToUpperInvariant()
            Dim family As Integer = CInt(info("cpu family"))
            Dim model As Integer = CInt(info("model"))
            Dim signature As Long = CInt(info("stepping")) Or ((model And &HF) << 4) Or (Math.Min(family, 15) << 8) Or ((model >> 4) << 16) Or (Math.Max(family - 15, 0) << 20)
            Dim flags As String() = info("flags").Split(" "c)
            Dim features As Long = 0
            For bit As Integer = 0 To EdxFlags.Length - 1
                If EdxFlags(bit) <> String.Empty AndAlso flags.Contains(EdxFlags(bit)) Then features = features Or (1L << bit)
            Next
            Return features.ToString("X8") & signature.ToString("X8")
        End Function

        Public Function DiskSerialNumbers() As List(Of String)
            Dim serials As New List(Of String)
            If Directory.Exists("/sys/block") Then
                For Each disk As String In Directory.GetDirectories("/sys/block")
                    If Directory.Exists(Path.Combine(disk, "device")) Then
                        serials.Add(If(ReadFirstLine(Path.Combine(disk, "serial")), If(ReadFirstLine(Path.Combine(disk, "device", "serial")), MachineId())))
                    End If
                Next
            End If
            Return serials
        End Function

        Private Function MachineId() As String
            Return ReadFirstLine("/etc/machine-id")
        End Function

        Private Function ReadFirstLine(ByVal fileName As String) As String
            If Not File.Exists(fileName) Then Return Nothing
            Dim line As String = File.ReadAllText(fileName).Trim()
            Return If(line = String.Empty, Nothing, line)
        End Function

    End Module

End Namespace
