' Stands in for WMI behind System.Management (Mono's ManagementObjectSearcher.Get throws):
' win32_Processor's ProcessorID and win32_BaseBoard's SerialNumber, read from this machine.
Imports System.IO

Namespace Global.System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(queryString As String)
            query = queryString
        End Sub

        ' Only the class after FROM matters; another class gives an empty collection.
        Public Function [Get]() As List(Of ManagementObject)
            Dim result As New List(Of ManagementObject)
            Dim words = query.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim i = Array.FindIndex(words, Function(w) w.Equals("from", StringComparison.OrdinalIgnoreCase))
            Dim wmiClass = If(i >= 0 AndAlso i + 1 < words.Length, words(i + 1).ToLowerInvariant(), "")
            Dim mo As New ManagementObject
            ' Always returns exactly one object, while WMI returns one per processor on a
            ' multi-processor machine.
            If wmiClass = "win32_processor" Then
                mo.values("ProcessorID") = ProcessorId()
                result.Add(mo)
            ElseIf wmiClass = "win32_baseboard" Then
                Dim serial = ReadTrimmed("/sys/class/dmi/id/board_serial")
                mo.values("SerialNumber") = If(serial <> "", serial, ReadTrimmed("/etc/machine-id"))
                result.Add(mo)
            End If
            Return result
        End Function

        ' As Windows shows it: CPUID leaf 1 EDX (feature flags), then EAX (family, model, stepping), in hex.
        Private Shared Function ProcessorId() As String
            Dim info As New Dictionary(Of String, String)
            For Each line In ReadTrimmed("/proc/cpuinfo").Split(ChrW(10))
                Dim p = line.IndexOf(":"c)
                If p < 0 Then Exit For
                info(line.Substring(0, p).Trim()) = line.Substring(p + 1).Trim()
            Next
            If Not info.ContainsKey("cpu family") Then Return ReadTrimmed("/etc/machine-id")
            Dim family = CInt(info("cpu family")), model = CInt(info("model")), stepping = CInt(info("stepping"))
            Dim eax = stepping Or ((model And 15) << 4) Or (Math.Min(family, 15) << 8)
            If family = 6 OrElse family >= 15 Then eax = eax Or ((model >> 4) << 16)
            If family >= 15 Then eax = eax Or ((family - 15) << 20)
            Dim names = "fpu vme de pse tsc msr pae mce cx8 apic - sep mtrr pge mca cmov pat pse36 pn clflush - dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe".Split(" "c)
            Dim flags = If(info.ContainsKey("flags"), info("flags"), "").Split(" "c)
            Dim edx As Long = 0
            For b = 0 To 31
                If Array.IndexOf(flags, names(b)) >= 0 Then edx = edx Or (1L << b)
            Next
            Return edx.ToString("X8") & eax.ToString("X8")
        End Function

        Private Shared Function ReadTrimmed(path As String) As String
            Try
                Return File.ReadAllText(path).Trim()
            Catch
                Return ""
            End Try
        End Function
    End Class

    Public Class ManagementObject
        Friend values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                ' A property name that was never set throws KeyNotFoundException here, whereas the
                ' real indexer throws ManagementException.
                Return values(propertyName)
            End Get
        End Property
    End Class

End Namespace
