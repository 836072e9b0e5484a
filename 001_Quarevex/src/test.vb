Imports System
Imports System.Management
Imports System.Windows.Forms
Public Class test

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim thepath As String
        ' Trim strips surrounding spaces from a pasted path; an empty box passes an empty string
        ' to every call.
        thepath = Trim(TextBox1.Text)
        ' The nine removals run in order; the first one that throws skips all later ones, and its
        ' full exception text is shown.
        Try
            DirectoryExample.RemoveFileSecurity(thepath, "Users", Security.AccessControl.FileSystemRights.FullControl, Security.AccessControl.AccessControlType.Deny)
            DirectoryExample.RemoveFileSecurity(thepath, "Users", Security.AccessControl.FileSystemRights.Write, Security.AccessControl.AccessControlType.Deny)
            DirectoryExample.RemoveFileSecurity(thepath, "Users", Security.AccessControl.FileSystemRights.Read, Security.AccessControl.AccessControlType.Deny)
            ' The account name uses the session's domain, so domain CORP gives
            ' "CORP\Administrator".
            DirectoryExample.RemoveFileSecurity(thepath, (SystemInformation.UserDomainName & "\Administrator"), Security.AccessControl.FileSystemRights.FullControl, Security.AccessControl.AccessControlType.Deny)
            DirectoryExample.RemoveFileSecurity(thepath, (SystemInformation.UserDomainName & "\Administrator"), Security.AccessControl.FileSystemRights.Write, Security.AccessControl.AccessControlType.Deny)
            DirectoryExample.RemoveFileSecurity(thepath, (SystemInformation.UserDomainName & "\Administrator"), Security.AccessControl.FileSystemRights.Read, Security.AccessControl.AccessControlType.Deny)
            DirectoryExample.RemoveFileSecurity(thepath, (SystemInformation.UserDomainName & "\" & SystemInformation.UserName), Security.AccessControl.FileSystemRights.FullControl, Security.AccessControl.AccessControlType.Deny)
            DirectoryExample.RemoveFileSecurity(thepath, (SystemInformation.UserDomainName & "\" & SystemInformation.UserName), Security.AccessControl.FileSystemRights.Write, Security.AccessControl.AccessControlType.Deny)
            DirectoryExample.RemoveFileSecurity(thepath, (SystemInformation.UserDomainName & "\" & SystemInformation.UserName), Security.AccessControl.FileSystemRights.Read, Security.AccessControl.AccessControlType.Deny)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        MsgBox(Trim(TextBox1.Text) & " is unlocked")
    End Sub
End Class
