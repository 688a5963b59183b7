' Stand-in for System.Management (WMI), compiled into the program on builds that are not for
' Windows, where Mono's ManagementObjectSearcher.Get throws NotImplementedException. It has only
' what 读取网卡 calls: Win32_NetworkAdapterConfiguration, one row per interface in /sys/class/net.
Namespace System.Management
Public Class ManagementObjectSearcher
    Private ReadOnly queryString As String

    Public Sub New(ByVal queryString As String)
        Me.queryString = queryString
    End Sub

    Public Function [Get]() As List(Of ManagementObject)
        Dim rows As New List(Of ManagementObject)
        If queryString.IndexOf("Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) < 0 Then Return rows
        For Each dir As String In IO.Directory.GetDirectories("/sys/class/net")
            Dim row As New ManagementObject
            ' IFF_LOOPBACK is flag 8.
            Dim loopback As Boolean = (Convert.ToInt32(IO.File.ReadAllText(dir & "/flags").Trim, 16) And 8) <> 0
            row.properties("MacAddress") = IO.File.ReadAllText(dir & "/address").Trim.ToUpperInvariant
            row.properties("IPEnabled") = Not loopback AndAlso IO.File.ReadAllText(dir & "/operstate").Trim = "up"
            rows.Add(row)
        Next
        Return rows
    End Function
End Class

Public Class ManagementObject
    ' WMI property names match without regard to case.
    Friend ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return properties(propertyName)
        End Get
    End Property
End Class
End Namespace
