' Stand-in for WMI (System.Management), a Windows service that Mono cannot provide. It answers
' the two classes that KeyReg reads, from this machine: Win32_Processor gives one object whose
' ProcessorId is built from /proc/cpuinfo, and Win32_NetworkAdapterConfiguration gives one object
' per network interface, with IPEnabled and MacAddress from System.Net.NetworkInformation.
Imports System.Net.NetworkInformation

Namespace System.Management

    Public Class ManagementClass
        Private ReadOnly ClassName As String

        Public Sub New(ByVal path As String)
            ClassName = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim moc As New ManagementObjectCollection
            Select Case ClassName
                Case "Win32_Processor"
                    moc.Add(New ManagementObject("ProcessorId", ProcessorId()))
                Case "Win32_NetworkAdapterConfiguration"
                    For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                        Dim mac As String = String.Join(":", nic.GetPhysicalAddress().GetAddressBytes().Select(Function(b) b.ToString("X2")))
                        Dim ipEnabled As Boolean = nic.OperationalStatus = OperationalStatus.Up AndAlso nic.GetIPProperties().UnicastAddresses.Count > 0
                        moc.Add(New ManagementObject("IPEnabled", ipEnabled, "MacAddress", mac))
                    Next
            End Select
            Return moc
        End Function

        ' Joins, as four hex digits each, the numeric fields that identify the first processor:
        ' family, model and stepping on x86, implementer, architecture, variant, part and revision
        ' on Arm.
        Private Shared Function ProcessorId() As String
            Dim fields As String() = {"cpu family", "model", "stepping", "CPU implementer", "CPU architecture", "CPU variant", "CPU part", "CPU revision"}
            Dim id As String = ""
            For Each line As String In IO.File.ReadAllLines("/proc/cpuinfo")
                If line.Trim() = "" AndAlso id <> "" Then Exit For
                Dim parts As String() = line.Split(":"c)
                If parts.Length = 2 AndAlso fields.Contains(parts(0).Trim()) Then
                    Dim value As String = parts(1).Trim()
                    Dim number As Integer
                    If value.StartsWith("0x") Then
                        number = Convert.ToInt32(value.Substring(2), 16)
                    ElseIf Not Integer.TryParse(value, number) Then
                        Continue For
                    End If
                    id &= number.ToString("X4")
                End If
            Next
            Return id
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Public ReadOnly Properties As New Dictionary(Of String, PropertyData)

        Public Sub New(ByVal ParamArray nameValuePairs As Object())
            For i As Integer = 0 To nameValuePairs.Length - 1 Step 2
                Properties(nameValuePairs(i)) = New PropertyData With {.Value = nameValuePairs(i + 1)}
            Next
        End Sub
    End Class

    Public Class PropertyData
        Public Property Value As Object
    End Class

End Namespace
