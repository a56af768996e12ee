''' <summary>
''' Stand-in for WMI's Management classes, whose Win32_Processor query Mono does not implement
''' (NotImplementedException). Compiled into the root namespace, so FrmActivation's
''' Management.ManagementClass binds to it. Win32_Processor has one instance whose ProcessorId is
''' read from this machine's /proc/cpuinfo: a checksum of the first processor's feature flags, then
''' the family, model and stepping packed as the CPUID signature, 16 hex digits as on Windows.
''' </summary>
Namespace Management

    Public Class ManagementClass
        Private ReadOnly ClassName As String

        Public Sub New(ByVal path As String)
            ClassName = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim instances As New ManagementObjectCollection
            If ClassName = "Win32_Processor" Then
                Dim mo As New ManagementObject
                mo.Properties("ProcessorId") = New PropertyData With {.Value = ProcessorId()}
                instances.Add(mo)
            End If
            Return instances
        End Function

        Private Shared Function ProcessorId() As String
            Dim fields As New Dictionary(Of String, String)
            For Each line As String In IO.File.ReadAllLines("/proc/cpuinfo")
                If line.Trim() = "" AndAlso fields.Count > 0 Then Exit For
                Dim pair() As String = line.Split(New Char() {":"c}, 2)
                If pair.Length = 2 Then fields(pair(0).Trim()) = pair(1).Trim()
            Next
            Dim flags As Long = 0
            For Each c As Char In If(fields.ContainsKey("flags"), fields("flags"), "")
                flags = (flags * 31 + AscW(c)) Mod &H100000000L
            Next
            Dim family As Integer = Val(If(fields.ContainsKey("cpu family"), fields("cpu family"), "0"))
            Dim model As Integer = Val(If(fields.ContainsKey("model"), fields("model"), "0"))
            Dim stepping As Integer = Val(If(fields.ContainsKey("stepping"), fields("stepping"), "0"))
            Dim signature As Integer = (stepping And &HF) Or ((model And &HF) << 4) Or (Math.Min(family, 15) << 8) Or
                ((model >> 4) << 16) Or (Math.Max(family - 15, 0) << 20)
            Return flags.ToString("X8") & signature.ToString("X8")
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Public ReadOnly Properties As New Dictionary(Of String, PropertyData)
    End Class

    Public Class PropertyData
        Public Property Value As Object
    End Class

End Namespace
