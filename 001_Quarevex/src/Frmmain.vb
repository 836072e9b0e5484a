Public Class Frmmain

    Private Sub QuarevexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuarevexToolStripMenuItem.Click
        frmlockshort.MdiParent = Me
        frmlockshort.Show()
    End Sub

    ''' <summary>
    ''' Sends Module1's serial command to COM1.
    ''' </summary>
    Private Sub SerialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SerialToolStripMenuItem.Click
        Module1.Main()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
