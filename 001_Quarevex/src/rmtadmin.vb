Imports Microsoft.Win32

Public Class rmtadmin

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Trim means leading or trailing spaces in the typed password are ignored.
        If Trim(TextBox1.Text) = "ADMIN_PASSWORD_PLACEHOLDER" Then
            ' The result of WriteToRegistry is ignored here, so a failed write shows no error.
            Call WriteToRegistry(RegistryHive.LocalMachine, "SYSTEM\CurrentControlSet\Control\Lsa", "forceguest", 0)
        Else
            MsgBox("Wrong password!", MsgBoxStyle.Critical)
            TextBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns True once the value is set and False if any step throws. An unlisted hive leaves
    ''' ParentKey at Registry.Users.
    ''' </summary>
    Public Function WriteToRegistry(ByVal ParentKeyHive As RegistryHive, ByVal SubKeyName As String, ByVal ValueName As String, ByVal Value As Object) As Boolean

        Dim ParentKey As RegistryKey = Registry.Users
        Dim SubKey As RegistryKey

        Try
            Select Case ParentKeyHive

                Case RegistryHive.ClassesRoot
                    ParentKey = Registry.ClassesRoot

                Case RegistryHive.CurrentConfig
                    ParentKey = Registry.CurrentConfig

                Case RegistryHive.CurrentUser
                    ParentKey = Registry.CurrentUser

                Case RegistryHive.DynData
                    ParentKey = Registry.DynData

                Case RegistryHive.LocalMachine
                    ParentKey = Registry.LocalMachine

                Case RegistryHive.PerformanceData
                    ParentKey = Registry.PerformanceData

                Case RegistryHive.Users
                    ParentKey = Registry.Users

            End Select

            ' Opening writable first keeps an existing key; CreateSubKey is reached only when it
            ' is missing.
            SubKey = ParentKey.OpenSubKey(SubKeyName, True)

            If SubKey Is Nothing Then
                SubKey = ParentKey.CreateSubKey(SubKeyName)
            End If

            SubKey.SetValue(ValueName, Value)

            WriteToRegistry = True

        Catch ex As Exception
            WriteToRegistry = False
        End Try

    End Function

    Private Sub rmtadmin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Sets forceguest back to 1 on every close, even when the password was never accepted.
        Call WriteToRegistry(RegistryHive.LocalMachine, "SYSTEM\CurrentControlSet\Control\Lsa", "forceguest", 1)
    End Sub

    Private Sub rmtadmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
