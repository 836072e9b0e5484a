Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resetting the flag keeps the splash up until loadingdone is set to 1 elsewhere.
        modranjo.loadingdone = 0
        'Set up the dialog text at runtime according to the application's assembly information.  

        'Format version information
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Timer1 polls the flag, and only at 1 does it start frmlockshort's timer and dispose the
        ' splash.
        If modranjo.loadingdone = 1 Then
            frmlockshort.Timer1.Enabled = True
            Me.Dispose()
        End If


    End Sub
End Class
