Imports System.Management

''' <summary>
''' The machine's values that Form1 shows, read through WMI as Form1 reads Win32_NetworkAdapter.
''' </summary>
Public Class clsWMI

    Private Shared Function Read(ByVal wmiClass As String, ByVal name As String) As Object
        For Each obj As ManagementObject In New ManagementObjectSearcher("SELECT * FROM " & wmiClass).Get()
            Return obj(name)
        Next
        Return Nothing
    End Function

    Public ReadOnly Property ComputerName() As String
        Get
            Return Read("Win32_ComputerSystem", "Name")
        End Get
    End Property

    Public ReadOnly Property Manufacturer() As String
        Get
            Return Read("Win32_ComputerSystem", "Manufacturer")
        End Get
    End Property

    Public ReadOnly Property Model() As String
        Get
            Return Read("Win32_ComputerSystem", "Model")
        End Get
    End Property

    Public ReadOnly Property SystemType() As String
        Get
            Return Read("Win32_ComputerSystem", "SystemType")
        End Get
    End Property

    Public ReadOnly Property TotalPhysicalMemory() As Long
        Get
            Return CLng(Read("Win32_ComputerSystem", "TotalPhysicalMemory"))
        End Get
    End Property

    Public ReadOnly Property OsName() As String
        Get
            Return Read("Win32_OperatingSystem", "Caption")
        End Get
    End Property

    Public ReadOnly Property OSVersion() As String
        Get
            Return Read("Win32_OperatingSystem", "Version")
        End Get
    End Property

    Public ReadOnly Property WindowsDirectory() As String
        Get
            Return Read("Win32_OperatingSystem", "WindowsDirectory")
        End Get
    End Property
End Class
