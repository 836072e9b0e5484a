''' <summary>
''' The table behind Form1's network tab: one row per adapter.
''' </summary>
Public Class Globals

    Public Function getNetworkAdapterStructure() As DataTable
        Dim table As New DataTable("NetworkAdapters")
        table.Columns.Add("AdapterType", GetType(String))
        table.Columns.Add("MACAddress", GetType(String))
        table.Columns.Add("Manufacturer", GetType(String))
        Return table
    End Function

    Public Sub addNetworkAdapterRow(ByVal table As DataTable, ByVal adapterType As String, ByVal macAddress As String, ByVal manufacturer As String)
        table.Rows.Add(adapterType, macAddress, manufacturer)
    End Sub
End Class
