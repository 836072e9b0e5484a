''' <summary>
''' Edits the extensions of the five file types in the first TNLFTYPE row, which frmlock's search
''' and filters read. Extensions are stored without a dot or wildcard.
''' </summary>
Public Class frmconfig

    Private Sub frmconfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim recaud As New ADODB.Recordset
        recaud.Open("select * from TNLFTYPE", adcon, 1, 3)
        If Not (recaud.EOF) Then
            TextBox1.Text = recaud.Fields("audio").Value
            TextBox2.Text = recaud.Fields("video").Value
            TextBox3.Text = recaud.Fields("doc").Value
            TextBox4.Text = recaud.Fields("pro").Value
            TextBox5.Text = recaud.Fields("pics").Value
        Else
            TextBox1.Text = "mp3"
            TextBox2.Text = "wmv"
            TextBox3.Text = "txt"
            TextBox4.Text = "fla"
            TextBox5.Text = "jpg"
        End If
        recaud.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        audioEX = Trim(TextBox1.Text)
        videoEX = Trim(TextBox2.Text)
        docEX = Trim(TextBox3.Text)
        proEX = Trim(TextBox4.Text)
        picEX = Trim(TextBox5.Text)
        Dim recaud As New ADODB.Recordset
        recaud.Open("select * from TNLFTYPE", adcon, 1, 3)
        If recaud.EOF Then
            recaud.AddNew()
        End If
        recaud.Fields("audio").Value = audioEX
        recaud.Fields("video").Value = videoEX
        recaud.Fields("doc").Value = docEX
        recaud.Fields("pro").Value = proEX
        recaud.Fields("pics").Value = picEX
        recaud.Update()
        recaud.Close()
    End Sub
End Class
