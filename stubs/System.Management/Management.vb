' Stand-in for WMI (System.Management): answers Win32_ComputerSystem, Win32_OperatingSystem and
' Win32_NetworkAdapter from this machine's own files under /proc, /sys and /etc, and throws
' ManagementException for any other class.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text.RegularExpressions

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
                Dim value As Object = Nothing
                values.TryGetValue(propertyName, value)
                Return value
            End Get
        End Property

        Friend Sub New(ParamArray pairs() As Object)
            For i As Integer = 0 To pairs.Length - 1 Step 2
                values(CStr(pairs(i))) = pairs(i + 1)
            Next
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly wmiClass As String

        Public Sub New(ByVal queryString As String)
            wmiClass = Regex.Match(queryString, "\bFROM\s+(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
        End Sub

        Public Function [Get]() As List(Of ManagementObject)
            Select Case wmiClass.ToLowerInvariant()
                Case "win32_computersystem"
                    Dim memKb As Long = CLng(Regex.Match(File.ReadAllText("/proc/meminfo"), "MemTotal:\s+(\d+)").Groups(1).Value)
                    Return New List(Of ManagementObject) From {New ManagementObject(
                        "Name", Text("/proc/sys/kernel/hostname"),
                        "Manufacturer", Text("/sys/class/dmi/id/sys_vendor"),
                        "Model", Text("/sys/class/dmi/id/product_name"),
                        "SystemType", Runtime.InteropServices.RuntimeInformation.OSArchitecture.ToString(),
                        "TotalPhysicalMemory", memKb * 1024)}
                Case "win32_operatingsystem"
                    Return New List(Of ManagementObject) From {New ManagementObject(
                        "Caption", Regex.Match(Text("/etc/os-release"), "PRETTY_NAME=""?([^""\n]*)").Groups(1).Value,
                        "Version", Text("/proc/sys/kernel/osrelease"),
                        "WindowsDirectory", Path.GetPathRoot(Environment.SystemDirectory & "/"))}
                Case "win32_networkadapter"
                    Dim adapters As New List(Of ManagementObject)
                    For Each dir As String In Directory.GetDirectories("/sys/class/net")
                        Dim type As String = Text(Path.Combine(dir, "type"))
                        adapters.Add(New ManagementObject(
                            "AdapterType", If(type = "1", "Ethernet 802.3", If(type = "772", "Loopback", "Type " & type)),
                            "MACAddress", Text(Path.Combine(dir, "address")),
                            "Manufacturer", Text(Path.Combine(dir, "device/vendor"))))
                    Next
                    Return adapters
            End Select
            Throw New ManagementException("Invalid class " & wmiClass)
        End Function

        Private Shared Function Text(ByVal file As String) As String
            If Not IO.File.Exists(file) Then Return ""
            Return IO.File.ReadAllText(file).Trim()
        End Function
    End Class

End Namespace
