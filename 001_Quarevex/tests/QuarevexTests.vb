''' <summary>
''' Runs under Xvfb with MONO_IOMAP=all, as the program does; the database sits beside the runner.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA), NonParallelizable>
Public Class QuarevexTests

    Private ReadOnly dbFile As String = Path.Combine(System.Windows.Forms.Application.StartupPath, "db21412197.mdb")

    Private Function Rows(ByVal table As String) As Integer
        Dim rs As New ADODB.Recordset
        rs.Open("select * from " & table, adcon, 1, 3)
        Rows = 0
        Do Until rs.EOF
            Rows += 1
            rs.MoveNext()
        Loop
        rs.Close()
    End Function

    <OneTimeSetUp>
    Public Sub FreshDatabase()
        If File.Exists(dbFile) Then File.Delete(dbFile)
        Connec()
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveDatabase()
        adcon.Close()
        File.Delete(dbFile)
    End Sub

    <Test>
    Public Sub ConnecCreatesTheTablesOnceAndReopensThem()
        Connec()
        Dim rs As New ADODB.Recordset
        rs.Open("select * from TBLPSWD", adcon, 1, 3)
        Assert.That(rs.Fields("pswd").Value, Iz.EqualTo("54546"))
        rs.MoveNext()
        Assert.That(rs.EOF, Iz.True)
        rs.Close()
        Assert.That(Rows("TBLMDATA") + Rows("TNLFTYPE"), Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub ExtensionsSavedInFrmconfigAreWhatFrmlockFiltersUse()
        For Each audio As String In {"ogg", "flac"}
            Dim config As New frmconfig()
            config.Show()
            config.TextBox1.Text = audio
            config.Button1.PerformClick()
            config.Close()
        Next
        Connec()
        Assert.That(Rows("TNLFTYPE"), Iz.EqualTo(1))
        audioEX = Nothing

        Dim lockForm As New frmlock()
        lockForm.Show()
        Assert.That(audioEX, Iz.EqualTo("flac"))
        Assert.That(docEX, Iz.EqualTo("txt"))
        lockForm.RadioButton15.Checked = True
        Assert.That(lockForm.TextBox2.Text, Iz.EqualTo("*.flac"))
        lockForm.Close()
    End Sub

    <Test>
    Public Sub TaskBossShowsThisMachinesMemoryAndAdapters()
        Dim memKb As Long = CLng(Text.RegularExpressions.Regex.Match(File.ReadAllText("/proc/meminfo"), "MemTotal:\s+(\d+)").Groups(1).Value)
        Assert.That(New clsWMI().TotalPhysicalMemory, Iz.EqualTo(memKb * 1024))

        Dim taskForm As New Form1()
        taskForm.Show()
        taskForm.Timer1.Enabled = False
        taskForm.TabControl1.SelectedTab = taskForm.Button2.Parent
        taskForm.Button2.PerformClick()
        Dim table As DataTable = taskForm.DataGridView1.DataSource
        Assert.That(table.Rows.Count, Iz.EqualTo(Directory.GetDirectories("/sys/class/net").Length))
        taskForm.Close()
    End Sub
End Class
