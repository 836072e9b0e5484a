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


    Private WithEvents answerer As New System.Windows.Forms.Timer With {.Interval = 100}
    Private answers As New Queue(Of String)
    Private shown As New List(Of String)

    ''' <summary>Answers the next message boxes in turn, clicking the button of that caption, and notes their texts.</summary>
    Private Sub Answer(ParamArray replies() As String)
        answers.Clear()
        shown.Clear()
        For Each reply As String In replies
            answers.Enqueue(reply)
        Next
        answerer.Start()
    End Sub

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        For Each box As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
            If box.GetType().Name <> "MessageBoxForm" OrElse answers.Count = 0 Then Continue For
            Dim reply As String = answers.Dequeue()
            shown.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
            For Each button As System.Windows.Forms.Control In box.Controls
                If TypeOf button Is System.Windows.Forms.Button AndAlso button.Text.Replace("&", "") = reply Then
                    CType(button, System.Windows.Forms.Button).PerformClick()
                End If
            Next
            Return
        Next
    End Sub

    ''' <summary>Brings the button's tab, if any, to the front, so that it can be clicked, and clicks it.</summary>
    Private Sub Click(ByVal button As System.Windows.Forms.Button)
        Dim c As System.Windows.Forms.Control = button
        Do Until c Is Nothing OrElse TypeOf c Is System.Windows.Forms.TabPage
            c = c.Parent
        Loop
        If c IsNot Nothing Then CType(c.Parent, System.Windows.Forms.TabControl).SelectedTab = c
        button.PerformClick()
    End Sub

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
    Public Sub StartShowsTheMiniFormWhoseButtonsOpenEachToolInsideFrmmain()
        Dim forms As Global.Quarevex.My.MyProject.MyForms = Global.Quarevex.My.MyProject.Forms
        forms.SplashScreen1.Show()
        forms.SplashScreen1.Timer1.Enabled = True
        loadingdone = 1
        forms.Frmmain.Show()
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Do Until forms.frmlockshort.Visible OrElse waited.ElapsedMilliseconds > 10000
            System.Windows.Forms.Application.DoEvents()
        Loop
        Assert.That(forms.frmlockshort.MdiParent, Iz.SameAs(forms.Frmmain))

        Dim tools As New Dictionary(Of System.Windows.Forms.Button, Func(Of System.Windows.Forms.Form)) From {
            {forms.frmlockshort.Button1, Function() forms.frmlock}, {forms.frmlockshort.Button2, Function() forms.frmnetlock},
            {forms.frmlockshort.Button3, Function() forms.Form1}, {forms.frmlockshort.Button4, Function() forms.rmtadmin},
            {forms.frmlockshort.Button5, Function() forms.test}}
        For Each tool In tools
            tool.Key.PerformClick()
            forms.Form1.Timer1.Enabled = False
            Assert.That(tool.Value.Invoke().Visible, Iz.True, tool.Key.Text)
            Assert.That(tool.Value.Invoke().MdiParent, Iz.SameAs(forms.Frmmain), tool.Key.Text)
        Next

        forms.frmlockshort.Close()
        forms.Frmmain.QuarevexToolStripMenuItem.PerformClick()
        Assert.That(forms.frmlockshort.Visible, Iz.True)
        Assert.That(forms.frmlockshort.MdiParent, Iz.SameAs(forms.Frmmain))
        forms.Frmmain.Close()
    End Sub

    Private Shared Function ForceGuest() As Object
        Return Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Lsa").GetValue("forceguest")
    End Function

    <Test>
    Public Sub RemoteAdminOpensOnlyForThePasswordAndClosesOnClose()
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Lsa").SetValue("forceguest", 5)
        Dim admin As New rmtadmin()
        admin.Show()
        admin.TextBox1.Text = "guess"
        Answer("OK")
        admin.Button1.PerformClick()
        Assert.That(shown, Iz.EqualTo({"Wrong password!"}))
        Assert.That(ForceGuest(), Iz.EqualTo(5))
        admin.TextBox1.Text = "ADMIN_PASSWORD_PLACEHOLDER"
        admin.Button1.PerformClick()
        Assert.That(ForceGuest(), Iz.EqualTo(0))
        admin.Close()
        Assert.That(ForceGuest(), Iz.EqualTo(1))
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

    ''' <summary>Task Boss's row of the process, found by the Id in its column 10.</summary>
    Private Shared Function RowOf(ByVal taskForm As Form1, ByVal p As Process) As System.Windows.Forms.ListViewItem
        Return taskForm.ListView1.Items.Cast(Of System.Windows.Forms.ListViewItem)().Single(Function(r) r.SubItems.Count > 10 AndAlso r.SubItems(10).Text = p.Id.ToString())
    End Function

    ''' <summary>Double-clicks the row as the mouse does: the pointer on it, then the list's double-click.</summary>
    Private Shared Sub DoubleClick(ByVal list As System.Windows.Forms.ListView, ByVal row As System.Windows.Forms.ListViewItem)
        row.EnsureVisible()
        Dim spot As New Drawing.Point(row.Bounds.Left + 5, row.Bounds.Top + row.Bounds.Height \ 2)
        System.Windows.Forms.Cursor.Position = list.PointToScreen(spot)
        GetType(System.Windows.Forms.Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 2, spot.X, spot.Y, 0)})
        Assert.That(CType(list.FindForm(), Form1).Timer1.Enabled, Iz.True)
        CType(list.FindForm(), Form1).Timer1.Enabled = False
    End Sub

    <Test>
    Public Sub TaskBossRefreshListsANewProcessWhosePriorityItSetsAndThatItEnds()
        Dim taskForm As New Form1()
        taskForm.Show()
        taskForm.Timer1.Enabled = False
        Dim sleeper As Process = Process.Start(New ProcessStartInfo("sleep", "600") With {.UseShellExecute = False})
        taskForm.RefreshToolStripMenuItem.PerformClick()
        Dim row As System.Windows.Forms.ListViewItem = RowOf(taskForm, sleeper)
        row.Selected = True
        Answer("OK")
        taskForm.BelowNormalToolStripMenuItem.PerformClick()
        sleeper.Refresh()
        Assert.That(sleeper.PriorityClass, Iz.EqualTo(ProcessPriorityClass.BelowNormal))
        Answer("No")
        DoubleClick(taskForm.ListView1, row)
        Assert.That(shown.Single(), Does.StartWith("End Task sleep"))
        Assert.That(taskForm.ListView1.Items.Contains(row) And Not sleeper.HasExited, Iz.True)
        Answer("OK")
        taskForm.EndProcessToolStripMenuItem.PerformClick()
        Assert.That(sleeper.WaitForExit(5000), Iz.True)
        Assert.That(shown, Iz.Empty)
        ' The row of the ended process is still listed; ending it again shows the error.
        Answer("Yes", "OK")
        DoubleClick(taskForm.ListView1, row)
        Assert.That(shown(1), Does.Contain(sleeper.Id.ToString()))
        Assert.That(taskForm.ListView1.Items.Contains(row), Iz.True)
        taskForm.Close()
    End Sub

    <Test>
    Public Sub TaskBossTickWritesEachRowByIdRunsOneSamplingAtATimeAndStopsWhenClosed()
        Dim ended As Process = Process.Start(New ProcessStartInfo("sleep", "600") With {.UseShellExecute = False})
        Dim large As Process = Process.Start(New ProcessStartInfo("python3", "-c ""import time; x = bytearray(50000000); time.sleep(600)""") With {.UseShellExecute = False})
        Threading.Thread.Sleep(1000)
        Dim mainForm As New Frmmain()
        mainForm.Show()
        Dim taskForm As New Form1() With {.MdiParent = mainForm}
        taskForm.Show()
        taskForm.Timer1.Enabled = False
        GetType(Form1).GetField("no_of_processes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(taskForm, Integer.MaxValue)
        Dim endedRow As System.Windows.Forms.ListViewItem = RowOf(taskForm, ended)
        Dim memory As String = endedRow.SubItems(2).Text
        ended.Kill()
        ended.WaitForExit()
        Dim tick As Reflection.MethodInfo = GetType(Form1).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim inner As New Stopwatch()
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 1000}
        AddHandler closer.Tick, Sub()
                                    closer.Stop()
                                    inner.Start()
                                    tick.Invoke(taskForm, {taskForm.Timer1, EventArgs.Empty})
                                    inner.Stop()
                                    taskForm.Close()
                                End Sub
        closer.Start()
        Dim took As Stopwatch = Stopwatch.StartNew()
        tick.Invoke(taskForm, {taskForm.Timer1, EventArgs.Empty})
        large.Kill()
        Assert.That(endedRow.SubItems(2).Text, Iz.EqualTo(memory), "the next process's memory went into the ended one's row")
        Assert.That(inner.ElapsedMilliseconds, Iz.LessThan(2000), "a tick inside the tick sampled again")
        Assert.That(took.ElapsedMilliseconds, Iz.LessThan(5000))
        Assert.That(taskForm.IsDisposed And Not mainForm.IsDisposed, Iz.True)
        mainForm.Close()
    End Sub

    ''' <summary>Waits up to 5 seconds for the shutdown.exe stand-in to have logged that many requests.</summary>
    Private Shared Function ShutdownRequests(ByVal count As Integer) As String()
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Do Until (File.Exists("shutdown.log") AndAlso File.ReadAllLines("shutdown.log").Length >= count) OrElse waited.ElapsedMilliseconds > 5000
            Threading.Thread.Sleep(50)
        Loop
        Return File.ReadAllLines("shutdown.log")
    End Function

    <Test>
    Public Sub TaskBossLogOffAndShutdownGoToTheShutdownCommand()
        File.Delete("shutdown.log")
        Dim taskForm As New Form1()
        taskForm.Show()
        taskForm.Timer1.Enabled = False
        Try
            taskForm.LogoffStripMenuItem1.PerformClick()
            Assert.That(ShutdownRequests(1), Iz.EqualTo({"-l"}))
            taskForm.After5MinsToolStripMenuItem.PerformClick()
            Assert.That(ShutdownRequests(2), Iz.EqualTo({"-l", "-s -t 300"}))
        Finally
            taskForm.Close()
            File.Delete("shutdown.log")
        End Try
    End Sub

    ''' <summary>Locks the target on this (non-NTFS) disk, answering Yes to superhide it, and checks its messages, marks and log line.</summary>
    Private Sub Superhide(ByVal lockForm As frmlock, ByVal target As String, ByVal type As String)
        FILE2BLCKTYPE = type
        lockForm.TextBox1.Text = target
        Answer("OK", "Yes", "OK", "OK")
        Click(lockForm.Button1)
        Assert.That(shown, Iz.EqualTo({"Not a Valid NTFS Drive. Cannot Lock.!", "Do you want to superhide the folder ?", "The folder is successfully superhidden"}))
        Assert.That(Run("attrib " & target), Iz.EqualTo("H S     " & target))
        Assert.That(lockForm.txtlog.Text, Does.StartWith("Superhidden : " & target))
    End Sub

    <Test>
    Public Sub LockOnThisDiskSuperhidesAFileAndAFolderAndMassUnlockClearsThem()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "qlock-" & Guid.NewGuid().ToString("N"))
        Dim file As String = folder & ".txt"
        Directory.CreateDirectory(folder)
        System.IO.File.WriteAllText(file, "")
        Dim lockForm As New frmlock()
        lockForm.Show()
        Superhide(lockForm, folder, "Folder")
        Superhide(lockForm, file, "File")
        Assert.That(lockForm.DataGridView1.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Select(Function(r) r.Cells(1).Value & " " & r.Cells(8).Value), Iz.EqualTo({"Folder Hidden", "File Hidden"}))
        lockForm.TextBox1.Text = folder
        Answer("OK")
        Click(lockForm.Button1)
        Assert.That(shown, Iz.EqualTo({"          This folder is already locked!!!!" & vbCrLf & "Please UNLOCK the folder at first and then lock it."}))

        lockForm.DataGridView1.Rows(0).Cells(0).Value = 1
        lockForm.DataGridView1.Rows(1).Cells(0).Value = 1
        Answer("OK")
        Click(lockForm.Button4)
        Assert.That(Run("attrib " & folder), Iz.EqualTo("        " & folder))
        Assert.That(Run("attrib " & file), Iz.EqualTo("        " & file))
        Assert.That(Rows("TBLMDATA"), Iz.EqualTo(0))

        Superhide(lockForm, folder, "Folder")
        Assert.That(Rows("TBLMDATA"), Iz.EqualTo(1))
        lockForm.DataGridView1.Rows(0).Cells(0).Value = 1
        Answer("OK")
        Click(lockForm.Button4)
        lockForm.Close()
        Directory.Delete(folder)
        System.IO.File.Delete(file)
    End Sub

    <Test>
    Public Sub SearchLockFindsFilesBelowAFolderAndADoubleClickTakesOneToTheLockTab()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "qsearch-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "a", "b"))
        Dim song As String = Path.Combine(folder, "a", "b", "song.mp3")
        File.WriteAllText(song, "")
        File.WriteAllText(Path.Combine(folder, "a", "notes.txt"), "")
        Dim search As New frmlock.FileSearch()
        search.Search(New DirectoryInfo(folder), "*.mp3", "*")
        Assert.That(search.Files.Cast(Of FileInfo)().Select(Function(f) f.FullName), Iz.EqualTo({song}))
        Assert.That(search.Directories.Count, Iz.EqualTo(2))

        Dim lockForm As New frmlock()
        lockForm.Show()
        lockForm.TabControl1.SelectedTab = lockForm.DataGridView2.Parent
        lockForm.DataGridView2.RowCount = 1
        lockForm.DataGridView2.Rows(0).Cells(0).Value = "song.mp3"
        lockForm.DataGridView2.Rows(0).Cells(1).Value = song
        FILE2BLCKTYPE = "Folder"
        ' Raises CellDoubleClick as a double-click on the row does; Mono raises no CellContentDoubleClick.
        GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lockForm.DataGridView2, {New System.Windows.Forms.DataGridViewCellEventArgs(0, 0)})
        Assert.That(lockForm.TextBox1.Text, Iz.EqualTo(song))
        Assert.That(FILE2BLCKTYPE, Iz.EqualTo("File"))
        Assert.That(lockForm.TabControl1.SelectedTab, Iz.SameAs(lockForm.TabPage1))
        lockForm.Close()
        Directory.Delete(folder, True)
    End Sub

    Private Shared Function Run(ByVal command As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("sh", "-c '" & command & "'") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Run = p.StandardOutput.ReadToEnd().TrimEnd()
        p.WaitForExit()
    End Function

    <Test>
    Public Sub InternetLockSearchesBlocksAndWritesTheHostsFile()
        Dim server As Process = Process.Start(New ProcessStartInfo("python3", Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../../stubs/search/server.py") & " 8766") With {.UseShellExecute = False})
        ' A saved page, cut short after its last result marker, served as the search page.
        Dim saved As String = Path.Combine(Path.GetTempPath(), "qcut-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(saved, "http:", "www.google.co.in"))
        File.WriteAllText(Path.Combine(saved, "http:", "www.google.co.in", "search"), "<h3 class=r><a href=""http://www.chessclub.example/"" class=l>Chess</a></h3><h3 class=r><a href=""http://cut.example/")
        Dim pages As Process = Process.Start(New ProcessStartInfo("python3", "-m http.server 8767 --bind 127.0.0.1 --directory " & saved) With {.UseShellExecute = False})
        Threading.Thread.Sleep(1500)
        Try
            Directory.CreateDirectory("/drivers/etc")
            File.WriteAllText("/drivers/etc/hosts", "127.0.0.1 localhost" & vbLf)
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:8766")
            Dim netForm As New frmnetlock()
            netForm.Show()
            netForm.TextBox1.Text = "nothing-like-this"
            Answer("OK")
            Click(netForm.Button1)
            Assert.That(netForm.CheckedListBox1.Items.Count, Iz.EqualTo(0))
            netForm.TextBox1.Text = "chess lessons"
            Answer("OK")
            Click(netForm.Button1)
            Assert.That(netForm.CheckedListBox1.Items.Count, Iz.EqualTo(1))
            netForm.CheckedListBox1.SetItemChecked(0, True)
            Answer("OK")
            netForm.Button2.PerformClick()
            netForm.TextBox2.Text = "http://typed.example/page"
            Click(netForm.Button3)
            netForm.TextBox2.Text = "https://secure.example/login"
            Click(netForm.Button3)
            Assert.That(netForm.ListBox1.Items.Cast(Of String)(), Iz.EqualTo({"www.chesslessons.example", "chesslessons.example", "typed.example", "www.typed.example", "secure.example", "www.secure.example"}))
            For Each query As String In {"recipes", "weather", "football"}
                netForm.TextBox1.Text = query
                Answer("OK")
                Click(netForm.Button1)
                Assert.That(netForm.CheckedListBox1.Items.Count, Iz.EqualTo(1), query)
            Next
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:8767")
            netForm.TextBox1.Text = "chess"
            Answer("OK")
            Click(netForm.Button1)
            Assert.That(netForm.CheckedListBox1.Items.Cast(Of String)(), Iz.EqualTo({"http://www.chessclub.example/ "}))
            Answer("OK", "No")
            Click(netForm.Button4)
            netForm.Close()
            Assert.That(File.ReadAllLines("/drivers/etc/hosts"), Has.Member("203.0.113.10 typed.example"))
            Dim reopened As New frmnetlock()
            reopened.Show()
            Assert.That(reopened.ListBox1.Items.Count, Iz.EqualTo(6))
            reopened.Close()
        Finally
            server.Kill()
            pages.Kill()
            Directory.Delete(saved, True)
        End Try
    End Sub

    <Test>
    Public Sub SerialCommandReachesTheDeviceOnCom1()
        Answer("OK", "OK")
        Module1.Main()
        Assert.That(answers.Count, Iz.EqualTo(0), "without the device both error messages show")

        Dim received As String = Path.GetTempFileName()
        Dim device As Process = Process.Start(New ProcessStartInfo("bash", Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../../stubs/serial/com1.sh") & " " & Environment.CurrentDirectory & " " & received) With {.UseShellExecute = False})
        Threading.Thread.Sleep(1000)
        Try
            Module1.Main()
            Threading.Thread.Sleep(500)
            Assert.That(File.ReadAllText(received), Iz.EqualTo(vbLf & "AK5=1" & vbLf))
        Finally
            device.Kill()
            ' Killed, socat leaves its link, which a later pseudo-terminal of that number would answer.
            File.Delete("COM1")
            File.Delete(received)
        End Try
    End Sub
End Class
