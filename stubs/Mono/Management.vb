' Stand-in for the WMI searcher of System.Management, whose Get() is not implemented under Mono.
' It answers the few Win32 classes that the code queries from this machine's Linux files
' (/sys/class/dmi/id where readable, /sys/block, /proc/cpuinfo, /etc/machine-id); a value that
' can't be read gives no row, as a query with no result would.
Imports System.IO

Namespace Global.System.Management

    Friend Class ManagementObject
        Private ReadOnly _properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(name As String, value As Object)
            _properties(name) = value
        End Sub

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                _properties.TryGetValue(propertyName, value)
                Return value
            End Get
        End Property
    End Class

    Friend Class ManagementObjectSearcher
        Private ReadOnly _query As String

        Public Sub New(queryString As String)
            _query = queryString
        End Sub

        ''' <summary>The rows of "SELECT * FROM Win32_X".</summary>
        Public Function [Get]() As List(Of ManagementObject)
            Dim rows As New List(Of ManagementObject)
            Dim className = _query.Substring(_query.ToUpperInvariant().LastIndexOf(" FROM ") + 6).Trim()
            Select Case className.ToUpperInvariant()
                Case "WIN32_PHYSICALMEDIA"
                    If Directory.Exists("/sys/block") Then
                        For Each disk In Directory.GetDirectories("/sys/block")
                            Dim name = Path.GetFileName(disk)
                            If name.StartsWith("loop") OrElse name.StartsWith("ram") Then Continue For
                            rows.Add(New ManagementObject("SerialNumber", If(ReadLine(disk & "/device/serial"), ReadLine(disk & "/serial"))))
                        Next
                    End If
                Case "WIN32_BASEBOARD"
                    AddRow(rows, "SerialNumber", ReadLine("/sys/class/dmi/id/board_serial"))
                Case "WIN32_BIOS"
                    AddRow(rows, "SerialNumber", ReadLine("/sys/class/dmi/id/product_serial"))
                Case "WIN32_COMPUTERSYSTEMPRODUCT"
                    AddRow(rows, "UUID", If(ReadLine("/sys/class/dmi/id/product_uuid"), MachineUuid()))
                Case "WIN32_PROCESSOR"
                    AddRow(rows, "ProcessorId", ProcessorId())
            End Select
            Return rows
        End Function

        Private Shared Sub AddRow(rows As List(Of ManagementObject), name As String, value As String)
            If value IsNot Nothing Then rows.Add(New ManagementObject(name, value))
        End Sub

        Private Shared Function ReadLine(file As String) As String
            Try
                Dim text = IO.File.ReadAllText(file).Trim()
                Return If(text = "", Nothing, text)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return Nothing
            End Try
        End Function

        ''' <summary>/etc/machine-id written as a UUID.</summary>
        Private Shared Function MachineUuid() As String
            Dim id = ReadLine("/etc/machine-id")
            If id Is Nothing OrElse id.Length <> 32 Then Return id
            Return String.Join("-", id.Substring(0, 8), id.Substring(8, 4), id.Substring(12, 4), id.Substring(16, 4), id.Substring(20)).ToUpperInvariant()
        End Function

        ''' <summary>CPUID leaf 1 as Windows shows it (EDX features, then EAX signature), rebuilt from /proc/cpuinfo.</summary>
        Private Shared Function ProcessorId() As String
            Dim info As New Dictionary(Of String, String)
            Try
                For Each line In IO.File.ReadLines("/proc/cpuinfo")
                    If line.Trim() = "" Then Exit For
                    Dim colon = line.IndexOf(":"c)
                    If colon > 0 Then info(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
                Next
            Catch ex As IOException
                Return Nothing
            End Try
            If Not info.ContainsKey("cpu family") OrElse Not info.ContainsKey("model") OrElse Not info.ContainsKey("flags") Then Return Nothing
            Dim family = CInt(info("cpu family")), model = CInt(info("model"))
            Dim stepping = If(info.ContainsKey("stepping"), CInt(info("stepping")), 0)
            Dim eax = stepping Or ((model And &HF) << 4) Or ((model >> 4) << 16) Or (Math.Min(family, 15) << 8) Or (Math.Max(family - 15, 0) << 20)
            Dim edxFlags = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep", "mtrr", "pge", "mca", "cmov",
                            "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}
            Dim flags = info("flags").Split(" "c)
            Dim edx As UInteger = 0
            For bit = 0 To 31
                If edxFlags(bit) <> "" AndAlso flags.Contains(edxFlags(bit)) Then edx = edx Or (1UI << bit)
            Next
            Return edx.ToString("X8") & eax.ToString("X8")
        End Function
    End Class
End Namespace
