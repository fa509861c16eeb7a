' Stand-in for the WMI classes of System.Management that the sign-in windows call
' (ManagementClass("Win32_Processor").GetInstances(), then Properties("ProcessorId").Value).
' Mono's System.Management throws NotImplementedException there, so these source types, compiled
' into the program, take the place of the library's. The one class answered is Win32_Processor:
' ProcessorId is built as Windows builds it from CPUID (feature flags EDX, then signature EAX),
' read here from /proc/cpuinfo.
Namespace Global.System.Management
    Public Class ManagementClass
        Private ReadOnly path As String

        Public Sub New(ByVal path As String)
            Me.path = path
        End Sub

        ''' <summary>
        ''' Real Win32_Processor yields one instance per processor, with many properties; this stub
        ''' always yields one, holding only ProcessorId, taken from the first block of
        ''' /proc/cpuinfo.
        ''' </summary>
        Public Function GetInstances() As ManagementObjectCollection
            If path <> "Win32_Processor" Then Throw New ManagementException("Invalid class")
            Return New ManagementObjectCollection(New ManagementObject("ProcessorId", ProcessorId()))
        End Function

        Private Shared Function ProcessorId() As String
            Dim info As New Dictionary(Of String, String)
            For Each line As String In IO.File.ReadAllLines("/proc/cpuinfo")
                Dim i As Integer = line.IndexOf(":"c)
                If line.Trim() = "" Then Exit For
                If i > 0 Then info(line.Substring(0, i).Trim()) = line.Substring(i + 1).Trim()
            Next
            Dim family As Integer = Val(If(info.ContainsKey("cpu family"), info("cpu family"), "0"))
            Dim model As Integer = Val(If(info.ContainsKey("model"), info("model"), "0"))
            Dim stepping As Integer = Val(If(info.ContainsKey("stepping"), info("stepping"), "0"))
            Dim eax As Integer = stepping Or ((model And &HF) << 4) Or (Math.Min(family, 15) << 8) Or ((model >> 4) << 16) Or (Math.Max(family - 15, 0) << 20)
            Dim bits() As String = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep", "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}
            Dim flags As New List(Of String)(If(info.ContainsKey("flags"), info("flags"), "").Split(" "c))
            Dim edx As UInteger = 0
            For b As Integer = 0 To 31
                If bits(b) <> "" AndAlso flags.Contains(bits(b)) Then edx = edx Or (1UI << b)
            Next
            Return edx.ToString("X8") & eax.ToString("X8")
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable
        Private ReadOnly items As New List(Of ManagementObject)

        Friend Sub New(ByVal ParamArray objects() As ManagementObject)
            items.AddRange(objects)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObject
        ''' <summary>
        ''' An unknown name throws KeyNotFoundException here, not ManagementException as in
        ''' System.Management.
        ''' </summary>
        Public ReadOnly Properties As New Dictionary(Of String, PropertyData)

        Friend Sub New(ByVal name As String, ByVal value As Object)
            Properties(name) = New PropertyData With {.Value = value}
        End Sub
    End Class

    Public Class PropertyData
        Public Property Value As Object
    End Class

    Public Class ManagementException
        Inherits Exception
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class
End Namespace
