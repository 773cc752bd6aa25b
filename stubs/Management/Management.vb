' Stand-in for System.Management (WMI) under Mono, whose own assembly throws NotImplementedException.
' It answers the two queries MainModule.GetID makes, Win32_Processor.ProcessorId and
' Win32_BaseBoard.SerialNumber, from this machine's /proc/cpuinfo and /sys/class/dmi/id.
Imports System.IO

Namespace System.Management

    Public Class ManagementException
        Inherits Exception
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If values.ContainsKey(propertyName) Then Return values(propertyName)
                Throw New ManagementException("Not found: " & propertyName)
            End Get
        End Property
        Friend Sub Add(ByVal name As String, ByVal value As Object)
            values(name) = value
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(ByVal scope As String, ByVal queryString As String)
            query = queryString
        End Sub

        Public Function [Get]() As List(Of ManagementObject)
            Dim result As New List(Of ManagementObject)
            Dim item As New ManagementObject
            If query.IndexOf("Win32_Processor", StringComparison.OrdinalIgnoreCase) >= 0 Then
                item.Add("ProcessorId", ProcessorId())
            ElseIf query.IndexOf("Win32_BaseBoard", StringComparison.OrdinalIgnoreCase) >= 0 Then
                item.Add("SerialNumber", ReadText("/sys/class/dmi/id/board_serial"))
            Else
                Throw New ManagementException("Invalid class: " & query)
            End If
            result.Add(item)
            Return result
        End Function

        Private Shared Function ReadText(ByVal path As String) As String
            Try
                Return File.ReadAllText(path).Trim()
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ' CPUID leaf 1 as WMI shows it: the EDX feature bits, then the EAX signature, in hex.
        Private Shared Function ProcessorId() As String
            Dim fields As New Dictionary(Of String, String)
            For Each line As String In File.ReadAllLines("/proc/cpuinfo")
                If line.Trim() = "" Then Exit For
                Dim colon As Integer = line.IndexOf(":"c)
                If colon > 0 Then fields(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
            Next
            Dim family As Integer = CInt(fields("cpu family")), model As Integer = CInt(fields("model"))
            Dim signature As Integer = CInt(fields("stepping")) Or ((model And &HF) << 4) Or ((model >> 4) << 16)
            signature = signature Or (Math.Min(family, 15) << 8) Or (Math.Max(family - 15, 0) << 20)
            Dim edxFlags As String() = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep", "mtrr", "pge", "mca", "cmov",
                                        "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}
            Dim present As New HashSet(Of String)(fields("flags").Split(" "c))
            Dim edx As UInteger = 0
            For bit As Integer = 0 To 31
                If edxFlags(bit) <> "" AndAlso present.Contains(edxFlags(bit)) Then edx = edx Or (1UI << bit)
            Next
            Return edx.ToString("X8") & signature.ToString("X8")
        End Function
    End Class

End Namespace
