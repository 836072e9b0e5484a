Imports System.IO
Imports System.Security.AccessControl

''' <summary>
''' Adds or removes one access rule (account, rights, allow or deny) on a file or a directory.
''' </summary>
Public Class DirectoryExample

    ''' <summary>
    ''' A folder rule covers the folder, its subfolders and its files.
    ''' </summary>
    Private Const FolderInheritance As InheritanceFlags = InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit

    Public Shared Sub AddDirectorySecurity(ByVal FileName As String, ByVal Account As String, ByVal Rights As FileSystemRights, ByVal ControlType As AccessControlType)
        Dim dInfo As New DirectoryInfo(FileName)
        Dim dSecurity As DirectorySecurity = dInfo.GetAccessControl()
        dSecurity.AddAccessRule(New FileSystemAccessRule(Account, Rights, FolderInheritance, PropagationFlags.None, ControlType))
        dInfo.SetAccessControl(dSecurity)
    End Sub

    Public Shared Sub RemoveDirectorySecurity(ByVal FileName As String, ByVal Account As String, ByVal Rights As FileSystemRights, ByVal ControlType As AccessControlType)
        Dim dInfo As New DirectoryInfo(FileName)
        Dim dSecurity As DirectorySecurity = dInfo.GetAccessControl()
        dSecurity.RemoveAccessRule(New FileSystemAccessRule(Account, Rights, FolderInheritance, PropagationFlags.None, ControlType))
        dInfo.SetAccessControl(dSecurity)
    End Sub

    Public Shared Sub AddFileSecurity(ByVal FileName As String, ByVal Account As String, ByVal Rights As FileSystemRights, ByVal ControlType As AccessControlType)
        Dim fSecurity As FileSecurity = File.GetAccessControl(FileName)
        fSecurity.AddAccessRule(New FileSystemAccessRule(Account, Rights, ControlType))
        File.SetAccessControl(FileName, fSecurity)
    End Sub

    Public Shared Sub RemoveFileSecurity(ByVal FileName As String, ByVal Account As String, ByVal Rights As FileSystemRights, ByVal ControlType As AccessControlType)
        Dim fSecurity As FileSecurity = File.GetAccessControl(FileName)
        fSecurity.RemoveAccessRule(New FileSystemAccessRule(Account, Rights, ControlType))
        File.SetAccessControl(FileName, fSecurity)
    End Sub
End Class
