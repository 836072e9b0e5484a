''' <summary>
''' The start: opens or creates the database under the splash, then runs Frmmain, whose mini form
''' frmlockshort shows once the splash has closed.
''' </summary>
Module Startup

    Sub Main()
        Application.EnableVisualStyles()
        SplashScreen1.Show()
        SplashScreen1.Timer1.Enabled = True
        Application.DoEvents()
        modranjo.Connec()
        modranjo.loadingdone = 1
        Application.Run(Frmmain)
    End Sub
End Module
