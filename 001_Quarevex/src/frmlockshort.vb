''' <summary>
''' The mini form: opens each tool window inside Frmmain.
''' </summary>
Public Class frmlockshort

    ''' <summary>
    ''' Enabled by the splash once loading is done; shows this form once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.MdiParent = Frmmain
        Me.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmlock.MdiParent = Frmmain
        frmlock.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frmnetlock.MdiParent = Frmmain
        frmnetlock.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form1.MdiParent = Frmmain
        Form1.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        rmtadmin.MdiParent = Frmmain
        rmtadmin.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        test.MdiParent = Frmmain
        test.Show()
    End Sub
End Class
