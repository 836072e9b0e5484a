' Lists the running processes in a details ListView, adding a row for each process in a
' Process.GetProcesses snapshot with its memory, start time, file, priority and Id, and keeps the
' list live from Timer1. Form1_Load and refreshprocesses build the rows and share no_of_processes
' with the tick. The tick rebuilds when the count rises; otherwise it rewrites the memory columns
' of rows matched by the Id in column 10. It then samples processor time in a long loop that feeds
' drawgraph's scrolling line and the progress bar. Menu items end processes, change priority and
' run shutdown.exe, finding the target by the selected row's Id text, while WMI fills the
' system-information box and the network-adapter grid.
Imports System.Security.Principal

Imports System.Management
Imports System.IO.Ports


Public Class Form1

    ''' <summary>
    ''' Pens.Yellow is a system pen whose properties cannot be changed, so a clone is kept;
    ''' Button1_Click recolours and widens it, and drawgraph draws every segment with it.
    ''' </summary>
    Dim myPen As Pen = System.Drawing.Pens.Yellow.Clone
    ''' <summary>
    ''' The last 40 graph points: row 0 holds x and row 1 holds y, with index 0 the newest sample;
    ''' drawgraph shifts them one slot on each call.
    ''' </summary>
    Dim graphpoints(1, 39) As Integer

    ''' <summary>
    ''' The process count at the last full build, lowered by one when the double-click handler ends
    ''' a process; Timer1_Tick rebuilds once the live count exceeds it.
    ''' </summary>
    Dim no_of_processes As Integer

    ''' <summary>
    ''' True while a tick samples the processor, so a tick run inside its DoEvents leaves the
    ''' sampling to it.
    ''' </summary>
    Dim sampling As Boolean

    ''' <summary>
    ''' The machine name passed to GetProcessById by the menu handlers; "." names the local
    ''' computer.
    ''' </summary>
    Public mcname As String = "."

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops new ticks once closing begins; a tick already inside its sampling loop ends
        ' through its own IsDisposed checks.
        Timer1.Enabled = False
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load



        ListView1.Items.Clear()


        Dim count As Integer
        Dim max As Long
        Dim maxindex As Integer

        Dim x As New clsWMI

        max = 0
        maxindex = 0
        no_of_processes = 0

        ' TotalPhysicalMemory is handled as bytes, so dividing by 1024 gives kilobytes, the same
        ' unit as memorytouse in the percentage below.
        Dim actualmemory As Long = x.TotalPhysicalMemory
        actualmemory = actualmemory / 1024


        Dim memorypercent As Decimal
        ListView1.View = View.Details

        Dim pE As Process() = Process.GetProcesses()

        no_of_processes = pE.Length
        Label1.Text = "Processes:" & no_of_processes

        ' Rows are addressed by count, which matches the index of the row added at the start of
        ' the same pass; subitems are appended in the column order set up below, putting the Id at
        ' subitem 10.
        For count = 0 To pE.Length - 1

            If ProcessNameOf(pE(count)) <> "bonnie" Or ProcessNameOf(pE(count)) <> "ronnie" Then

                Try

                    ListView1.Items.Add(System.Environment.MachineName)

                    ListView1.Items(count).SubItems.Add(pE(count).ProcessName)
                    ' The working set in kilobytes; the Double quotient is rounded when it is
                    ' stored in a Long.
                    Dim memorytouse As Long = pE(count).WorkingSet64 / 1024


                    'Below is use to find largest memory using process
                    If (max < memorytouse) Then
                        max = memorytouse
                        maxindex = count
                    End If
                    ListView1.Items(count).SubItems.Add(memorytouse & "K")
                    ListView1.Items(count).SubItems.Add(pE(count).PeakVirtualMemorySize64 / 1024 & "K")

                    ' The share of physical memory. With 8,388,608 K of RAM and an 83,886 K
                    ' working set, 100 / 8,388,608 * 83,886 comes to about 1.00 percent after
                    ' rounding to two places.
                    memorypercent = 100 / actualmemory * memorytouse
                    ListView1.Items(count).SubItems.Add(Decimal.Round(memorypercent, 2) & "%")

                    ' Readings such as StartTime and MainModule can throw for processes this
                    ' account may not inspect; the Catch then leaves the row with only the
                    ' subitems added so far.
                    ListView1.Items(count).SubItems.Add(pE(count).StartTime)

                    ListView1.Items(count).SubItems.Add(pE(count).MainModule.FileName)
                    ListView1.Items(count).SubItems.Add(pE(count).MainWindowTitle)

                    ListView1.Items(count).SubItems.Add(pE(count).Responding)
                    ListView1.Items(count).SubItems.Add(pE(count).PriorityClass)

                    ListView1.Items(count).SubItems.Add(pE(count).Id)
                    ListView1.Items(count).SubItems.Add(pE(count).PrivilegedProcessorTime.ToString)

                Catch ex As Exception
                    ' Rows whose readings failed are coloured green for the System and Idle
                    ' processes and red for any other. Such rows may lack the Id column, so
                    ' Timer1_Tick's lookup passes over them and the Id-based menu actions fail on
                    ' them.
                    If ProcessNameOf(pE(count)) = "System" Then
                        ListView1.Items(count).ForeColor = System.Drawing.Color.Green
                    ElseIf ProcessNameOf(pE(count)) = "Idle" Then
                        ListView1.Items(count).ForeColor = System.Drawing.Color.Green
                    Else
                        ListView1.Items(count).ForeColor = System.Drawing.Color.Red
                    End If
                End Try
            End If

        Next

        ' This is set after the loop, so the row with the largest working set shows orange-red
        ' even when the Catch had coloured it.
        ListView1.Items(maxindex).ForeColor = System.Drawing.Color.OrangeRed


        ' Columns are added once, after the rows. Items.Clear in refreshprocesses leaves them in
        ' place, and the subitem order above must match this list.
        ListView1.Columns.Add("Machine")
        ListView1.Columns.Add("Process")
        ListView1.Columns.Add("Memory")
        ListView1.Columns.Add("Peak V Mem")
        ListView1.Columns.Add("Mem %")

        ListView1.Columns.Add("Start Time", 150)
        ListView1.Columns.Add("File", 200)
        ListView1.Columns.Add("Window")

        ListView1.Columns.Add("Responding")

        ListView1.Columns.Add("Priority Class")
        ListView1.Columns.Add("Id")

        ListView1.Columns.Add("Processor Time", 100)

        ' The timer starts only after no_of_processes and the rows exist, because its first tick
        ' compares against them.
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' The process name, or "" for a process that has ended since GetProcesses; Mono reads the
    ''' name from the live process, so it throws where .NET keeps the name from the snapshot.
    ''' </summary>
    Private Function ProcessNameOf(ByVal p As Process) As String
        Try
            Return p.ProcessName
        Catch ex As InvalidOperationException
            Return ""
        End Try
    End Function

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click

        refreshprocesses()

    End Sub


    ''' <summary>
    ''' Rebuilds every row the same way Form1_Load does, without re-adding columns, and resets
    ''' no_of_processes to the new snapshot's length; the returned 0 carries no information.
    ''' </summary>
    Public Function refreshprocesses()

        ListView1.Items.Clear()


        Dim count As Integer
        Dim max As Long
        Dim maxindex As Integer

        Dim x As New clsWMI

        max = 0
        maxindex = 0

        Dim actualmemory As Long = x.TotalPhysicalMemory
        actualmemory = actualmemory / 1024


        Dim memorypercent As Decimal

        ListView1.View = View.Details

        Dim pE As Process() = Process.GetProcesses()

        no_of_processes = pE.Length

        Label1.Text = "Processes:" & no_of_processes

        For count = 0 To pE.Length - 1

            If ProcessNameOf(pE(count)) <> "bonnie" Or ProcessNameOf(pE(count)) <> "ronnie" Then

                Try

                    ListView1.Items.Add(System.Environment.MachineName)

                    ListView1.Items(count).SubItems.Add(pE(count).ProcessName)
                    Dim memorytouse As Long = pE(count).WorkingSet64 / 1024


                    'Below is use to find largest memory using process
                    If (max < memorytouse) Then
                        max = memorytouse
                        maxindex = count
                    End If
                    ListView1.Items(count).SubItems.Add(memorytouse & "K")
                    ListView1.Items(count).SubItems.Add(pE(count).PeakVirtualMemorySize64 / 1024 & "K")

                    memorypercent = 100 / actualmemory * memorytouse
                    ListView1.Items(count).SubItems.Add(Decimal.Round(memorypercent, 2) & "%")

                    ListView1.Items(count).SubItems.Add(pE(count).StartTime)

                    ListView1.Items(count).SubItems.Add(pE(count).MainModule.FileName)
                    ListView1.Items(count).SubItems.Add(pE(count).MainWindowTitle)

                    ListView1.Items(count).SubItems.Add(pE(count).Responding)
                    ListView1.Items(count).SubItems.Add(pE(count).PriorityClass)

                    ListView1.Items(count).SubItems.Add(pE(count).Id)
                    ListView1.Items(count).SubItems.Add(pE(count).PrivilegedProcessorTime.ToString)

                Catch ex As Exception
                    If ProcessNameOf(pE(count)) = "System" Then
                        ListView1.Items(count).ForeColor = System.Drawing.Color.Green
                    ElseIf ProcessNameOf(pE(count)) = "Idle" Then
                        ListView1.Items(count).ForeColor = System.Drawing.Color.Green
                    Else
                        ListView1.Items(count).ForeColor = System.Drawing.Color.Red
                    End If
                End Try
            End If

        Next

        ListView1.Items(maxindex).ForeColor = System.Drawing.Color.OrangeRed
        Return 0
    End Function

    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub InformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformationToolStripMenuItem.Click

        Dim clWMI As New clsWMI()

        With clWMI
            ' TotalPhysicalMemory divided by 1,048,576 gives megabytes, so 8,589,934,592 bytes
            ' shows as 8192 MB.
            MessageBox.Show("Computer Name = " & .ComputerName & vbCrLf & _
                            "Computer Manufacturer = " & .Manufacturer & vbCrLf & _
                            "Computer Model = " & .Model & vbCrLf & _
                            "OS Name = " & .OsName & vbCrLf & _
                            "OS Version = " & .OSVersion & vbCrLf & _
                            "System Type = " & .SystemType & vbCrLf & _
                            "Total Physical Memory = " & .TotalPhysicalMemory / 1048576 & " MB - RAM" & vbCrLf & _
                            "Windows Directory = " & .WindowsDirectory, _
                            "OS Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End With

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim x As New clsWMI


        ' This is read again on every tick. As in Form1_Load it becomes kilobytes, and the status
        ' label divides once more for megabytes, so 8,388,608 K shows as 8192 MB.
        Dim actualmemoryN As Long = x.TotalPhysicalMemory
        actualmemoryN = actualmemoryN / 1024


        Dim cpupercent As Decimal
        Dim memorypercent As Decimal


        ToolStripStatusLabel4.Text = "Total Physical Memory Available: " & (actualmemoryN / 1024) & " MB"


        Dim count2 As Integer

        Dim pEN As Process() = Process.GetProcesses()

        ' A rise in the process count triggers a full rebuild. Otherwise each process's row is
        ' found by its Id, and just memory and percentage are rewritten.
        If no_of_processes < pEN.Length Then
            refreshprocesses()
        Else
            For count2 = 0 To pEN.Length - 1
                If ProcessNameOf(pEN(count2)) <> "System" Or ProcessNameOf(pEN(count2)) <> "Idle" Then

                    Try
                        ' Finds the row whose Id column matches, passing over rows with ten or
                        ' fewer subitems. When none matches, First throws and the empty Catch
                        ' skips that process.
                        Dim row As ListViewItem = ListView1.Items.Cast(Of ListViewItem)().First(Function(r) r.SubItems.Count > 10 AndAlso r.SubItems(10).Text = pEN(count2).Id.ToString())
                        Dim memorytouse As Long
                        memorytouse = pEN(count2).WorkingSet64 / 1024

                        memorypercent = 100 / actualmemoryN * memorytouse

                        ' Only working sets above 4000 K are rewritten, so the rows of smaller
                        ' processes keep the values from the last full build.
                        If memorytouse > 4000 Then
                            row.SubItems.Item(2).Text = memorytouse & "K"

                            row.SubItems.Item(4).Text = Decimal.Round(memorypercent, 2) & "%"
                            ListView1.Update()
                        End If

                    Catch ex As Exception
                    End Try

                End If
            Next


            If sampling Then Exit Sub
            sampling = True
            Dim pc As New System.Diagnostics.PerformanceCounter

            pc.CategoryName = "Processor"
            pc.CounterName = "% Processor Time"
            ' Instance "0" is the first processor alone, not the machine-wide total.
            pc.InstanceName = "0"
            ' 101 samples at 400 ms keep this tick busy for about 40 seconds. DoEvents keeps the
            ' window responsive; further Timer1 ticks run inside this loop rewrite the memory
            ' columns and leave the sampling to it. Once this form has been closed within it, the
            ' loop stops.
            For i As Integer = 0 To 100

                ' A rate counter's first NextValue returns 0 because there is no earlier sample to
                ' compare with; this is why a zero reading leaves the status label unchanged
                ' below.
                cpupercent = pc.NextValue()

                ' The Decimal is converted to drawgraph's Integer parameter with banker's
                ' rounding, so 37.5 is drawn as 38 and 36.5 as 36. drawgraph calls DoEvents, so
                ' the form may have closed inside it, which is why IsDisposed is checked straight
                ' after.
                drawgraph(Decimal.Round(cpupercent, 1))
                If IsDisposed Then Exit For
                If cpupercent <> 0 Then
                    ToolStripStatusLabel2.Text = Decimal.Round(cpupercent, 1)
                End If

                ' Sleep blocks the UI thread; only the DoEvents calls in drawgraph and below let
                ' the window repaint and take input.
                System.Threading.Thread.Sleep(400)
                ' ProgressBar defaults to a range of 0 to 100, matching a percentage; a reading
                ' outside it, such as the small negative values Mono's counter gives, is held at
                ' the nearer end.
                pb1.Value = Math.Max(pb1.Minimum, Math.Min(pb1.Maximum, Decimal.Round(cpupercent, 1)))
                Application.DoEvents()
                If IsDisposed Then Exit For
            Next
            ' The counter is disposed and sampling cleared only after the loop, so the next tick
            ' that finds sampling False starts a fresh run.
            pc.Dispose()
            sampling = False
            ' Mono's DoEvents drops the quit message of a main form closed within this loop, so
            ' the program ends here once every form has closed, as it does on .NET.
            If IsDisposed AndAlso Application.OpenForms.Count = 0 Then End

        End If



    End Sub

    Private Sub ListView1_MouseDoubleClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        Dim pnt As Point
        ' The cursor position is converted into ListView coordinates to find the row under it.
        pnt = ListView1.PointToClient(Cursor.Position)

        If Not IsNothing(pnt) Then

            Dim lits As ListViewItem
            lits = ListView1.GetItemAt(pnt.X, pnt.Y)

            ' Timer1 stays off while the confirmation box and the kill run, so no tick rebuilds or
            ' rewrites the list until the handler ends.
            Timer1.Enabled = False
            If Not IsNothing(lits.SubItems(2).Text) Then

                Dim answer As Integer = MsgBox("End Task " & lits.SubItems(1).Text & " with Process ID: " & lits.SubItems(10).Text & " ?", MsgBoxStyle.YesNo)

                If answer = MsgBoxResult.Yes Then
                    Try
                        ' The Id comes from column 10 of the clicked row, as recorded at the last
                        ' build or update.
                        Dim proc = Process.GetProcessById(Integer.Parse(lits.SubItems(10).Text))

                        Dim processName As String
                        processName = proc.ProcessName

                        proc.Kill()

                        ' WaitForExit blocks until the process has ended, so the message and list
                        ' changes below follow its actual exit.
                        proc.WaitForExit()

                        MsgBox(processName & " Ended!")
                        ' Lowering the count keeps it equal to the live total, so the next process
                        ' that starts still counts as a rise and triggers a rebuild in
                        ' Timer1_Tick.
                        no_of_processes = no_of_processes - 1
                        Label1.Text = "Processes:" & no_of_processes

                        ' With FullRowSelect, double-clicking selects the clicked row, so this removes
                        ' the ended process from the list.
                        If ListView1.SelectedIndices.Count > 0 Then
                            ListView1.Items.RemoveAt(ListView1.SelectedIndices(0))
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString)
                    End Try
                End If
            End If
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Maps a percentage to a y coordinate and redraws the last 40 points onto a fresh bitmap shown
    ''' in picb.
    ''' </summary>
    Public Sub drawgraph(ByVal value As Integer)


        Dim count13 As Integer
        Dim myPath As Drawing2D.GraphicsPath
        Dim img As Bitmap


        ' Each older point moves one slot toward index 39 and 20 pixels to the right, and the
        ' oldest is dropped, so once the array is filled index k sits at x = 20 + 20k.
        For count13 = 0 To 38
            graphpoints(0, 39 - count13) = graphpoints(0, 38 - count13) + 20
            graphpoints(1, 39 - count13) = graphpoints(1, 38 - count13)
        Next


        Dim x1 As Integer = 20
        ' y is measured from the top: 0 percent gives 542, 50 gives 271 and 100 gives 0, so the
        ' graph spans 542 pixels of height.
        Dim y1 As Integer = 542 - (5.42 * value)

        Dim count1 As Integer

        Dim g As System.Drawing.Graphics

        count1 = 0

        graphpoints(0, 0) = x1
        graphpoints(1, 0) = y1

        img = New Drawing.Bitmap(picb.Width, picb.Height)

        g = Graphics.FromImage(img)

        For count1 = 0 To 39

            ' On Error Resume Next lets the pass with count1 = 39, whose next index of 40 lies
            ' beyond the array, skip its line instead of stopping the method.
            On Error Resume Next
            g.DrawLine(myPen, graphpoints(0, count1), graphpoints(1, count1), graphpoints(0, count1 + 1), graphpoints(1, count1 + 1))

            ' DoEvents lets other messages, including Timer1 ticks and a close, run between
            ' segments.
            Application.DoEvents()

        Next

        ' The previous picture and this Graphics are released, as a new pair is made every tick.
        g.Dispose()
        If picb.Image IsNot Nothing Then picb.Image.Dispose()
        picb.Image = img

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ColorDialog1.ShowDialog()
        ' Whatever the dialog returns, the pen becomes 3 pixels wide and takes the dialog's Color,
        ' which after Cancel is the colour it last held.
        myPen.Width = 3
        myPen.Color = ColorDialog1.Color

    End Sub

    Private Sub LogoffStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoffStripMenuItem1.Click
        ' shutdown.exe -l logs the current user off.
        Shell("shutdown.exe -l", AppWinStyle.MinimizedFocus)
    End Sub

    ''' <summary>
    ''' The Shutdown items pass their delay in seconds to shutdown.exe: now, 5, 10 and 20 minutes.
    ''' </summary>
    Private Sub ShutdownNowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownNowToolStripMenuItem.Click
        Shell("shutdown.exe -s -t 0", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub After5MinsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles After5MinsToolStripMenuItem.Click
        Shell("shutdown.exe -s -t 300", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub MinsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinsToolStripMenuItem.Click
        Shell("shutdown.exe -s -t 600", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Shell("shutdown.exe -s -t 1200", AppWinStyle.MinimizedFocus)
    End Sub

    ''' <summary>
    ''' Starts the program the user types; an empty answer does nothing.
    ''' </summary>
    Private Sub NewTaskToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTaskToolStripMenuItem.Click
        Dim program As String = Trim(InputBox("Type the name of a program to start:", "New Task"))
        If program = "" Then Exit Sub
        Try
            ' Shell throws when the program cannot be started, and the full exception text is
            ' shown instead.
            Shell(program, AppWinStyle.NormalFocus)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub EndProcessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndProcessToolStripMenuItem.Click


        ' With no row selected, the handler returns before reading column 10.
        If ListView1.SelectedItems.Count < 1 Then
            Exit Sub
        End If
        Try

            ' The Id text is converted implicitly to Integer, so a row without column 10 or with
            ' non-numeric text throws into the Catch. The killed process's row stays until the
            ' list is rebuilt.
            Dim pid As Integer = ListView1.SelectedItems(0).SubItems(10).Text
            Dim proc As Process = Process.GetProcessById(pid, mcname)
            proc.Kill()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub HighToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighToolStripMenuItem.Click


        Try

            ' Like each priority handler below, this reads the first selected row's Id; with
            ' nothing selected, SelectedItems(0) throws and the message box shows the exception.
            Dim pid As Integer = ListView1.SelectedItems(0).SubItems(10).Text

            Dim proc As Process = Process.GetProcessById(pid, mcname)
            proc.PriorityClass = ProcessPriorityClass.High


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub AboveNormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboveNormalToolStripMenuItem.Click


        Try

            Dim pid As Integer = ListView1.SelectedItems(0).SubItems(10).Text

            Dim proc As Process = Process.GetProcessById(pid, mcname)
            proc.PriorityClass = ProcessPriorityClass.AboveNormal


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


    End Sub

    Private Sub BelowNormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BelowNormalToolStripMenuItem.Click

        Try

            Dim pid As Integer = ListView1.SelectedItems(0).SubItems(10).Text


            Dim proc As Process = Process.GetProcessById(pid, mcname)
            proc.PriorityClass = ProcessPriorityClass.BelowNormal


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click



        Try

            Dim pid As Integer = ListView1.SelectedItems(0).SubItems(10).Text


            Dim proc As Process = Process.GetProcessById(pid, mcname)
            proc.PriorityClass = ProcessPriorityClass.Normal


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub LowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowToolStripMenuItem.Click

        Try

            Dim pid As Integer = ListView1.SelectedItems(0).SubItems(10).Text


            Dim proc As Process = Process.GetProcessById(pid, mcname)
            ' The Low item maps to ProcessPriorityClass.Idle, the lowest class.
            proc.PriorityClass = ProcessPriorityClass.Idle


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub RealTimeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RealTimeToolStripMenuItem.Click


        Try

            Dim pid As Integer = ListView1.SelectedItems(0).SubItems(10).Text



            Dim proc As Process = Process.GetProcessById(pid, mcname)
            proc.PriorityClass = ProcessPriorityClass.RealTime


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim netGlobals As New Globals()

        Try
            ' Queries every network adapter through WMI; Globals supplies the empty table and
            ' appends one row per adapter with its type, MAC address and manufacturer.
            Dim networkSearcher As New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapter")
            Dim networkTable As DataTable = netGlobals.getNetworkAdapterStructure()

            For Each networkAdapter As ManagementObject In networkSearcher.Get()
                netGlobals.addNetworkAdapterRow( _
                    networkTable, _
                    CStr(networkAdapter("AdapterType")), _
                    CStr(networkAdapter("MACAddress")), _
                    CStr(networkAdapter("Manufacturer")))
            Next

            ' Binding the finished table replaces whatever the grid showed before.
            DataGridView1.DataSource = networkTable
        Catch ex As ManagementException
            MessageBox.Show("An error occurred while querying for WMI data: " & ex.Message)
        End Try

    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click


    End Sub
End Class
