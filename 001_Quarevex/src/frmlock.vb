' Lets the user lock files and folders by adding Deny access rules, undo them one at a time or in
' bulk, and keep a record of each lock in the TBLMDATA table. Button1 picks the account and the
' right from the radio buttons and check boxes, calls DirectoryExample to add the rule, and only
' then saves a row. Button8 and Button4 call DirectoryExample to remove all nine account-and-right
' pairs and delete the stored row. refreshgriddata rebuilds DataGridView1 from TBLMDATA after
' every change. On drives that are not NTFS, the folder is hidden with attrib instead. FileSearch
' walks each drive to find files by extension; double-clicking a result sends its path back to the
' lock tab.
Imports System.Text
Imports ADODB
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.IO
Imports System.IO.File

''' <summary>
''' Several handlers share state declared outside this class: adcon, FILE2BLCKTYPE (set by the
''' browse buttons and the search grid) and the five extension values loaded in frmlock_Load.
''' </summary>
Public Class frmlock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls the ANSI Win32 volume query so Button1 and Button8 can read the file-system name (such
    ''' as "NTFS") into a StringBuilder. The buffer sizes passed in must match the 260-character
    ''' capacity given to each StringBuilder.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32" _
               Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, _
                              ByVal lpVolumeNameBuffer As System.Text.StringBuilder, _
                              ByVal nVolumeNameSize As Integer, _
                              ByVal lpVolumeSerialNumber As Integer, _
                              ByVal lpMaximumComponentLength As Integer, _
                              ByVal lpFileSystemFlags As Integer, _
                              ByVal lpFileSystemNameBuffer As System.Text.StringBuilder, _
                              ByVal nFileSystemNameSize As Integer) As Integer

    ''' <summary>
    ''' Holds the stored locations for Button1's duplicate check. Each click empties it and reads
    ''' TBLMDATA again, so it holds the records as they are at that click.
    ''' </summary>
    Dim arr As New ArrayList

    ''' <summary>
    ''' Adds three text columns to the search-results grid. The file search fills cells 0 to 2 with
    ''' name, full path and creation time, and the double-click handler reads the path from cell 1.
    ''' The returned 0 is ignored by the caller.
    ''' </summary>
    Private Function makesearchgrid() As Object
        Dim namecol As New DataGridViewTextBoxColumn
        With namecol
            .HeaderText = "Name"
            .Width = 250
        End With
        Me.DataGridView2.Columns.Add(namecol)

        Dim locacol As New DataGridViewTextBoxColumn
        With locacol
            .HeaderText = "Location"
            .Width = 250
        End With
        Me.DataGridView2.Columns.Add(locacol)

        Dim timecol As New DataGridViewTextBoxColumn
        With timecol
            .HeaderText = "Creation Time"
            .Width = 250
        End With
        Me.DataGridView2.Columns.Add(timecol)

        ' Turning off AllowUserToAddRows keeps the blank new-row line out of RowCount, so the
        ' "RowCount - 1" indexing in the fill loops always lands on the row just added.
        Me.DataGridView2.ColumnHeadersVisible = True
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.Visible = True

        Return 0
    End Function

    ''' <summary>
    ''' Builds the nine columns of the lock grid in a fixed order: Select, Type, Name, Location,
    ''' User, Lock, Extension, Locked Time, Status. refreshgriddata, refreshgriddatafilter and
    ''' Button4 all use these cell indexes, so reordering or inserting a column means changing each
    ''' of them.
    ''' </summary>
    Private Function makegriddata() As Object

        '''''''''''''''''''''''''''Make Data View Table
        Dim chkcolumn As New DataGridViewCheckBoxColumn
        With chkcolumn
            .HeaderText = "Select"
            .Width = 50
        End With
        Me.DataGridView1.Columns.Add(chkcolumn)

        Dim typecolumn As New DataGridViewTextBoxColumn
        With typecolumn
            .HeaderText = "Type"
            .Width = 50
        End With
        Me.DataGridView1.Columns.Add(typecolumn)
        Dim namecolumn As New DataGridViewTextBoxColumn
        With namecolumn
            .HeaderText = "Name"
            .Width = 100
        End With
        Me.DataGridView1.Columns.Add(namecolumn)

        Dim locationcolumn As New DataGridViewTextBoxColumn
        With locationcolumn
            .HeaderText = "Location"
            .Width = 150
        End With
        Me.DataGridView1.Columns.Add(locationcolumn)
        Dim usercolumn As New DataGridViewTextBoxColumn
        With usercolumn
            .HeaderText = "User"
            .Width = 50
        End With
        Me.DataGridView1.Columns.Add(usercolumn)


        Dim lockcolumn As New DataGridViewTextBoxColumn
        With lockcolumn
            .HeaderText = "Lock"
            .Width = 50
        End With
        Me.DataGridView1.Columns.Add(lockcolumn)


        Dim extensioncolumn As New DataGridViewTextBoxColumn
        With extensioncolumn
            .HeaderText = "Extension"
            .Width = 70
        End With
        Me.DataGridView1.Columns.Add(extensioncolumn)

        Dim timecolumn As New DataGridViewTextBoxColumn
        With timecolumn
            .HeaderText = "Locked Time"
            .Width = 200
        End With
        Me.DataGridView1.Columns.Add(timecolumn)



        Dim statuscolumn As New DataGridViewTextBoxColumn
        With statuscolumn
            .HeaderText = "Status"
            .Width = 200
        End With
        Me.DataGridView1.Columns.Add(statuscolumn)

        ' Without the blank new row, RowCount equals the number of records. The check-all,
        ' uncheck-all and mass-unlock loops rely on that count.
        Me.DataGridView1.ColumnHeadersVisible = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Visible = True


        Return 0
    End Function

    ''' <summary>
    ''' Clears DataGridView1 and adds one row per TBLMDATA record. The Select box starts at 0, and
    ''' every other cell is made read-only, so the check box is the only thing a user can change.
    ''' The columns from makegriddata must already exist, or the cell indexes fail.
    ''' </summary>
    Private Function refreshgriddata() As Object

        ''''''''''TO refresh
        Me.DataGridView1.Rows.Clear()
        ' Cursor type 1 (keyset) and lock type 3 (optimistic) are the ADODB values used with adcon
        ' throughout the form. They also allow the AddNew, Update and Delete calls made elsewhere.
        Dim recaud As New ADODB.Recordset
        Dim sql As String
        sql = "select * from TBLMDATA"
        recaud.Open(sql, adcon, 1, 3)
        If Not (recaud.EOF) Then
            Do Until recaud.EOF
                ' The grid grows one row at a time. For example, after three records RowCount is
                ' 3, and the next record is written to row index 3 once the count becomes 4.
                If Me.DataGridView1.RowCount = 0 Then
                    Me.DataGridView1.RowCount = 1
                Else
                    Me.DataGridView1.RowCount = Me.DataGridView1.RowCount + 1
                End If
                ' 0 means unchecked. Button4 treats either 1 or True in this cell as selected,
                ' because this code writes numbers while a user click stores a Boolean.
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(0).Value = 0
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(1).Value() = recaud.Fields("filetype").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(2).Value() = recaud.Fields("name").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(3).Value() = recaud.Fields("location").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(4).Value() = recaud.Fields("users").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(5).Value() = recaud.Fields("locktype").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(6).Value() = recaud.Fields("extensions").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(7).Value() = recaud.Fields("time").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(8).Value() = recaud.Fields("status").Value


                ' Column 0 is left editable on purpose, so the Select box is the only cell a user
                ' can change in each row.
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(1).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(2).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(3).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(4).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(5).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(6).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(7).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(8).ReadOnly = True


                recaud.MoveNext()
            Loop
        Else
            ' Only reached when the table is empty. The grid was already cleared at the top, so
            ' the result is the same.
            Me.DataGridView1.Rows.Clear()
        End If
        recaud.Close()

        Return 0
    End Function

    ''' <summary>
    ''' Same fill as refreshgriddata, but only for records whose stored extension exactly equals
    ''' filter. Button10 passes "." plus the configured extension, such as ".mp3", which matches the
    ''' value Button1 stores from FileInfo.Extension. Folder rows store "-blank-" and so never
    ''' appear in a filtered view.
    ''' </summary>
    Private Function refreshgriddatafilter(ByVal filter As String) As Object

        ''''''''''TO refresh
        Me.DataGridView1.Rows.Clear()
        Dim recaud As New ADODB.Recordset
        Dim sql As String
        ' Each single quote in filter is doubled, so an extension value containing an apostrophe
        ' stays inside the SQL string literal instead of ending it.
        sql = "select * from TBLMDATA where extensions='" & filter.Replace("'", "''") & "'"
        recaud.Open(sql, adcon, 1, 3)
        If Not (recaud.EOF) Then
            Do Until recaud.EOF
                If Me.DataGridView1.RowCount = 0 Then
                    Me.DataGridView1.RowCount = 1
                Else
                    Me.DataGridView1.RowCount = Me.DataGridView1.RowCount + 1
                End If
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(0).Value = 0
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(1).Value() = recaud.Fields("filetype").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(2).Value() = recaud.Fields("name").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(3).Value() = recaud.Fields("location").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(4).Value() = recaud.Fields("users").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(5).Value() = recaud.Fields("locktype").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(6).Value() = recaud.Fields("extensions").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(7).Value() = recaud.Fields("time").Value
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(8).Value() = recaud.Fields("status").Value


                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(1).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(2).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(3).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(4).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(5).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(6).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(7).ReadOnly = True
                Me.DataGridView1.Rows(Me.DataGridView1.RowCount - 1).Cells(8).ReadOnly = True


                recaud.MoveNext()
            Loop
        End If
        recaud.Close()

        Return 0
    End Function

    ''' <summary>
    ''' Builds both grids before the first refresh, because refreshgriddata writes to cell indexes 0
    ''' to 8 and these fail until makegriddata has added the columns.
    ''' </summary>
    Private Sub frmlock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''''''''''FALSE DATA MAKE################
        Call makesearchgrid()


        makegriddata()
        refreshgriddata()


        Dim usercheck As String
        ' The check-box label shows the Windows user name. Button1 locks against this same name
        ' (combined with the domain) when CheckBox2 is chosen.
        usercheck = SystemInformation.UserName
        Me.CheckBox2.Text = usercheck & " : (Current User)"


        '''''''''make free file types defined by USER
        Dim recaud As New ADODB.Recordset
        Dim sql As String
        sql = "select * from TNLFTYPE"
        ' Only the first TNLFTYPE row is read. Its five columns become the extensions used by the
        ' search masks and the grid filter. The values are stored without a dot; the callers add
        ' "*." or ".".
        recaud.Open(sql, adcon, 1, 3)
        If Not (recaud.EOF) Then
            audioEX = recaud.Fields("audio").Value
            videoEX = recaud.Fields("video").Value
            docEX = recaud.Fields("doc").Value
            proEX = recaud.Fields("pro").Value
            picEX = recaud.Fields("pics").Value
        Else
            ' Fallback extensions, used only when TNLFTYPE has no rows, so the search and filter
            ' always have a non-empty value to work with.
            audioEX = "mp3"
            videoEX = "wmv"
            docEX = "txt"
            proEX = "fla"
            picEX = "jpg"
        End If
        recaud.Close()

    End Sub


    ''' <summary>
    ''' The Administrator and current-user check boxes only matter in the specific-user mode.
    ''' Button1 reads them only when RadioButton2 is checked, so they are disabled otherwise.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True

        Else
            CheckBox1.Enabled = False
            CheckBox2.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Locks the path in TextBox1. It first refuses a path already stored, then reads the drive's
    ''' file system. A non-NTFS drive is offered hiding instead. For NTFS, it adds a Deny rule whose
    ''' account comes from RadioButton1 (Everyone) or RadioButton2 with CheckBox1 (Administrator) or
    ''' CheckBox2 (current user), and whose right comes from RadioButton3 (Write), RadioButton5
    ''' (Read) or RadioButton4 (FullControl). The TBLMDATA row is saved only after the rule call
    ''' returns.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ''''''LOCKS AVAILABLE
        'TOTAL LOCK:          deny everyone:(F, Y)	    
        'read lock:	        deny everyone:(R, Y)	
        'write lock:	    deny everyone:(W, Y)	
        '''''''LOCK PARTNERS
        'ADMIN                ____\Administrator:(F, Y)
        'NON ADMIN USERS    "____\Administrator"


        ''''''TO lock already locked files/folders !!!!!
        'LOCK ONLY UNLOCKED SELECTED FILE
        Dim rsearchbf As New ADODB.Recordset
        Dim sqlbf As String
        ' Every stored location is loaded into arr before the comparison, so a path can be locked
        ' only once until Button8 or Button4 deletes its row.
        sqlbf = "select * from TBLMDATA"
        rsearchbf.Open(sqlbf, adcon, 1, 3)
        arr.Clear()
        If Not (rsearchbf.EOF) Then
            Do Until rsearchbf.EOF
                arr.Add(rsearchbf.Fields("location").Value)
                rsearchbf.MoveNext()
            Loop
        End If
        rsearchbf.Close()
        Dim index As Integer = 0
        For index = 0 To arr.Count - 1
            ' The trimmed text is compared with each stored location as a whole string. "D:\Data"
            ' and "D:\Data\" count as different paths and do not block each other.
            If Trim(TextBox1.Text) = arr(index) Then
                MsgBox("          This folder is already locked!!!!" & vbCrLf & "Please UNLOCK the folder at first and then lock it.")
                Exit Sub
            End If
        Next
        ''''''''''''''''''''''''''''''''''''


        TextBox1.Text = Trim(TextBox1.Text)

        ' An empty path ends the click before any status text, log line or database row is
        ' written.
        If TextBox1.Text = "" Then
            Exit Sub
        End If

        'TOTAL LOCK:          deny everyone:(F,AD)	    full control	This folder, subfolders and files
        'read lock:	        deny everyone:(R, AD)	read and execute	This folder, subfolders and files
        'write lock:	    deny everyone:(W,AD)	write	            This folder, subfolders and files

        'changing tag
        Application.DoEvents()
        ' DoEvents before and after the change lets the status bar and log repaint before the slow
        ' work that follows blocks the UI thread.
        ToolStripStatusLabel1.Text = "Status: Locking in Progress..."
        txtlog.Text = "Tried Lock for: " & TextBox1.Text & vbCrLf & txtlog.Text
        Application.DoEvents()


        'scan files
        Dim davol As String
        ' Takes the first three characters as the volume root, for example "D:\Music\Song.mp3"
        ' gives "D:\". A path shorter than three characters makes Substring throw here, outside
        ' the Try block below.
        davol = TextBox1.Text.Substring(0, 3)
        Dim lpVolumeNameBuffer As New System.Text.StringBuilder(260)
        Dim lpFileSystemNameBuffer As New System.Text.StringBuilder(260)
        Dim lpMaximumComponentLength As Integer
        Dim lpVolumeSerialNumber As Integer
        Dim lpFileSystemFlags As Integer
        ' Only the file-system name buffer is used from this call. If the call writes nothing, the
        ' buffer stays empty and the drive counts as not NTFS below.
        GetVolumeInformation(davol, lpVolumeNameBuffer, 260, lpVolumeSerialNumber, lpMaximumComponentLength, lpFileSystemFlags, lpFileSystemNameBuffer, 260)

        Dim filesystemname As String
        filesystemname = lpFileSystemNameBuffer.ToString()

        ' A length of three or less means a bare drive root such as "E:\". Locking it needs an
        ' explicit Yes; No ends the click with nothing changed.
        If TextBox1.TextLength <= 3 Then
            Dim answer As Integer
            answer = MsgBox("Its Not Recomended to lock a HDD drive and we take no responsibility for the drive lock. " & vbCrLf & "You can proceed at your own risk, and we dont guarantee any unlock after you proceed with drive lock", MsgBoxStyle.YesNo, "Quarevex")
            If answer = vbYes Then
            Else
                Exit Sub
            End If
        End If

        Dim finalname() As String
        ' The last part after splitting on backslashes becomes the stored name. For example,
        ' "C:\Docs\plan.txt" gives "plan.txt", while a drive root "E:\" gives the empty last part
        ' after the trailing backslash.
        finalname = Split(TextBox1.Text, "\")

        '''''''''''NTFS filesystem check


        If filesystemname <> "NTFS" Then
            ' The Deny rules below need NTFS ACLs, so other file systems (FAT32, exFAT and so on)
            ' only get the option to hide the folder.
            MsgBox("Not a Valid NTFS Drive. Cannot Lock.!", MsgBoxStyle.Information)

            Dim answer As Integer
            answer = MsgBox("Do you want to superhide the folder ?", MsgBoxStyle.YesNo)
            If answer = vbYes Then

                ' Runs attrib to set the Hidden and System attributes on the quoted path, which
                ' allows spaces. Waiting with a timeout of -1 blocks until attrib exits, so the
                ' record is written only after the attributes are set.
                Shell("attrib " & Chr(34) & Trim(TextBox1.Text) & Chr(34) & " +h +s", AppWinStyle.Hide, True, -1)

                MsgBox("The folder is successfully superhidden")
                '''Make a File location DataBase SEt!!
                Dim rloc As New ADODB.Recordset
                Dim sql As String
                sql = "select * from TBLMDATA"
                rloc.Open(sql, adcon, 1, 3)
                ' Saves a row for the hidden path so the duplicate check and the grid both know
                ' about it.
                rloc.AddNew()
                rloc.Fields("filetype").Value = FILE2BLCKTYPE
                rloc.Fields("name").Value = finalname(finalname.Length - 1)
                rloc.Fields("location").Value = Trim(TextBox1.Text)
                rloc.Fields("time").Value = Now()
                rloc.Fields("extensions").Value = "-blank-"
                rloc.Fields("users").Value = "All Users"
                rloc.Fields("locktype").Value = "FULL"
                ' Button4 looks for the status "Hidden" and runs attrib -h -s on such rows instead
                ' of removing ACL rules.
                rloc.Fields("status").Value = "Hidden"
                rloc.Update()
                rloc.Close()

                ' Reloads the grid so the new row shows up right away; the grid is not updated in
                ' place.
                refreshgriddata()
                ToolStripStatusLabel1.Text = "Status: Done"


                txtlog.Text = "Superhidden : " & TextBox1.Text & vbCrLf & txtlog.Text
            Else
                ToolStripStatusLabel1.Text = "Status: Done"
            End If

            ' The lock below needs NTFS, so the branch ends here, superhidden or not.
            Exit Sub
        End If

        ''''''''Make a File location DataBase SEt!!
        Dim rsdf As New ADODB.Recordset
        Dim nq As String
        nq = "select * from TBLMDATA"
        ' AddNew opens a pending row. It is saved only by one of the Update calls inside the lock
        ' branches below, so a failed rule call or an early exit leaves TBLMDATA unchanged.
        rsdf.Open(nq, adcon, 1, 3)
        rsdf.AddNew()
        rsdf.Fields("filetype").Value = FILE2BLCKTYPE
        rsdf.Fields("name").Value = finalname(finalname.Length - 1)
        ' The trimmed path is stored because Button8 and Button4 later look up rows by exact
        ' location text.
        rsdf.Fields("location").Value = Trim(TextBox1.Text)
        rsdf.Fields("time").Value = Now()
        rsdf.Fields("status").Value = "Locked"
        ' Folders get "-blank-" so they drop out of every extension filter. Files get
        ' FileInfo.Extension with its leading dot, for example ".pdf", which is the form
        ' refreshgriddatafilter searches for.
        If FILE2BLCKTYPE = "Folder" Then
            rsdf.Fields("extensions").Value = "-blank-"
        Else
            rsdf.Fields("extensions").Value = My.Computer.FileSystem.GetFileInfo(TextBox1.Text).Extension()

        End If

        '''''''''Lock Folder or file
        '#apply USERS partner
        '#apply Lock Type
        'SET OWNER!!!!
        Try

            Dim thepath As String
            thepath = TextBox1.Text
            Dim sec As FileSecurity = File.GetAccessControl(thepath)
            Dim account As New NTAccount(SystemInformation.UserDomainName, SystemInformation.UserName)
            sec.SetOwner(account)

            ' Everyone mode. The lock-type radio buttons are checked in the order Write, Read,
            ' Full, and only the first checked one applies.
            If RadioButton1.Checked = True Then
                'lock admin
                If RadioButton3.Checked = True Then
                    'write locked
                    If FILE2BLCKTYPE = "Folder" Then
                        ' FILE2BLCKTYPE, set by the last browse action, chooses between the
                        ' directory and file forms of the call. A stale value from an earlier
                        ' browse would send a path to the wrong form.
                        DirectoryExample.AddDirectorySecurity(thepath, "EVERYONE", FileSystemRights.Write, AccessControlType.Deny)
                    Else
                        DirectoryExample.AddFileSecurity(thepath, "EVERYONE", FileSystemRights.Write, AccessControlType.Deny)
                    End If

                    rsdf.Fields("users").Value = "All Users"
                    rsdf.Fields("locktype").Value = "Write"
                    ' Update comes after the rule call, so if DirectoryExample throws, control
                    ' jumps to the Catch and the pending row is not saved.
                    rsdf.Update()

                ElseIf RadioButton5.Checked = True Then
                    'Read locked
                    If FILE2BLCKTYPE = "Folder" Then
                        DirectoryExample.AddDirectorySecurity(thepath, "EVERYONE", FileSystemRights.Read, AccessControlType.Deny)
                    Else
                        DirectoryExample.AddFileSecurity(thepath, "EVERYONE", FileSystemRights.Read, AccessControlType.Deny)
                    End If
                    rsdf.Fields("users").Value = "All Users"
                    rsdf.Fields("locktype").Value = "Read"
                    rsdf.Update()
                ElseIf RadioButton4.Checked = True Then
                    'full locked
                    If FILE2BLCKTYPE = "Folder" Then
                        DirectoryExample.AddDirectorySecurity(thepath, "EVERYONE", FileSystemRights.FullControl, AccessControlType.Deny)
                    Else
                        DirectoryExample.AddFileSecurity(thepath, "EVERYONE", FileSystemRights.FullControl, AccessControlType.Deny)

                    End If
                    rsdf.Fields("users").Value = "All Users"
                    rsdf.Fields("locktype").Value = "FULL"
                    rsdf.Update()
                End If
                ' Shown after the Everyone branch whichever lock-type radio button was checked.
                MsgBox("Locked For All USERS")

            End If

            '''''''lock specific user selected
            If RadioButton2.Checked = True Then
                'ADMIN SELECTED
                If CheckBox1.Checked = True Then

                    'admin select
                    If RadioButton3.Checked = True Then
                        'write locked
                        If FILE2BLCKTYPE = "Folder" Then
                            ' The account is built from the current domain or machine name plus
                            ' "\Administrator". On a machine named PC01 it becomes
                            ' "PC01\Administrator".
                            DirectoryExample.AddDirectorySecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Write, AccessControlType.Deny)
                        Else
                            DirectoryExample.AddFileSecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Write, AccessControlType.Deny)
                        End If


                        rsdf.Fields("users").Value = "Admin"
                        rsdf.Fields("locktype").Value = "Write"
                        rsdf.Update()
                    ElseIf RadioButton5.Checked = True Then
                        'Read locked
                        If FILE2BLCKTYPE = "Folder" Then
                            DirectoryExample.AddDirectorySecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Read, AccessControlType.Deny)
                        Else
                            DirectoryExample.AddFileSecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Read, AccessControlType.Deny)


                        End If

                        rsdf.Fields("users").Value = "Admin"
                        rsdf.Fields("locktype").Value = "Read"

                        rsdf.Update()
                    ElseIf RadioButton4.Checked = True Then
                        'full locked
                        If FILE2BLCKTYPE = "Folder" Then
                            DirectoryExample.AddDirectorySecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.FullControl, AccessControlType.Deny)
                        Else
                            DirectoryExample.AddFileSecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.FullControl, AccessControlType.Deny)

                        End If

                        rsdf.Fields("users").Value = "Admin"
                        rsdf.Fields("locktype").Value = "FULL"
                        rsdf.Update()

                    End If
                    MsgBox("Locked For Adminitrator")

                ElseIf CheckBox2.Checked = True Then
                    ' Reached only when CheckBox1 is unchecked, so Administrator wins if both
                    ' boxes are ticked. The account is domain plus the signed-in user name.
                    If RadioButton3.Checked = True Then 'write locked
                        If FILE2BLCKTYPE = "Folder" Then
                            DirectoryExample.AddDirectorySecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Write, AccessControlType.Deny)
                        Else
                            DirectoryExample.AddFileSecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Write, AccessControlType.Deny)
                        End If
                        ' The plain user name is stored without the domain, which is the value
                        ' shown in the User column.
                        rsdf.Fields("users").Value = SystemInformation.UserName
                        rsdf.Fields("locktype").Value = "Write"
                        rsdf.Update()
                    ElseIf RadioButton5.Checked = True Then 'Read locked
                        If FILE2BLCKTYPE = "Folder" Then
                            DirectoryExample.AddDirectorySecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Read, AccessControlType.Deny)
                        Else
                            DirectoryExample.AddFileSecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Read, AccessControlType.Deny)
                        End If
                        rsdf.Fields("users").Value = SystemInformation.UserName
                        rsdf.Fields("locktype").Value = "Read"
                        rsdf.Update()
                    ElseIf RadioButton4.Checked = True Then 'full locked
                        If FILE2BLCKTYPE = "Folder" Then
                            DirectoryExample.AddDirectorySecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.FullControl, AccessControlType.Deny)
                        Else
                            DirectoryExample.AddFileSecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.FullControl, AccessControlType.Deny)
                        End If
                        rsdf.Fields("users").Value = SystemInformation.UserName
                        rsdf.Fields("locktype").Value = "FULL"
                        rsdf.Update()
                    End If
                    MsgBox("Locked For " & SystemInformation.UserName)

                Else
                    ' Leaving here skips rsdf.Update, so no TBLMDATA record is written for this
                    ' attempt.
                    MsgBox("Check The User Against Which you wanna Lock...", MsgBoxStyle.Information)
                    ToolStripStatusLabel1.Text = "Status: Done"

                    Exit Sub
                End If

            End If

            ' Reached after either mode finishes. The row was already saved by an Update in one of
            ' the branches above.
            rsdf.Close()

            '''refresh DATABASE GRID
            refreshgriddata()
            ToolStripStatusLabel1.Text = "Status: Done"


            ' New log entries are put in front of the existing text, so txtlog always shows the
            ' newest action first.
            txtlog.Text = "Locked : " & TextBox1.Text & vbCrLf & txtlog.Text

        Catch ex As Exception
            ' Any failure in the rule calls or the database writes shows its message and resets
            ' the status. The log gets no "Locked" line in that case.
            MsgBox(ex.Message)
            ToolStripStatusLabel1.Text = "Status: Done"
        End Try
        ''''''DONE FINALLY!!!!

        arr.Clear()


    End Sub


    ''' <summary>
    ''' Chooses a folder to lock. SelectedPath is cleared first, so cancelling the dialog leaves it
    ''' empty and the handler exits without changing TextBox1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ''''''''''''selecting folder return path
        FolderBrowserDialog1.SelectedPath = ""
        FolderBrowserDialog1.ShowDialog()

        ' Check to make sure we got something
        If FolderBrowserDialog1.SelectedPath = "" Then
            Exit Sub
        End If

        TextBox1.Text = FolderBrowserDialog1.SelectedPath
        txtlog.Text = "Browsed Folder Lock for: " & TextBox1.Text & vbCrLf & txtlog.Text

        ' Tells Button1 and Button8 to use the directory form of the DirectoryExample calls for
        ' this path.
        FILE2BLCKTYPE = "Folder"

    End Sub

    ''' <summary>
    ''' Unlocks the path in TextBox1. It removes all nine account-and-right Deny pairs that Button1
    ''' can add, rather than reading the stored lock type, and then deletes the matching TBLMDATA
    ''' row. Which form it uses, folder or file, comes from FILE2BLCKTYPE as set by the last browse,
    ''' not from the stored record.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        TextBox1.Text = Trim(TextBox1.Text)

        If TextBox1.Text = "" Then
            Exit Sub
        End If

        'scan files
        Dim davol As String
        ' Same three-character volume root as in Button1. A path shorter than three characters
        ' throws here, before the Try block.
        davol = TextBox1.Text.Substring(0, 3)
        Dim finalname() As String
        finalname = Split(TextBox1.Text, "\")
        Dim lpVolumeNameBuffer As New System.Text.StringBuilder(260)
        Dim lpFileSystemNameBuffer As New System.Text.StringBuilder(260)
        Dim lpMaximumComponentLength As Integer
        Dim lpVolumeSerialNumber As Integer
        Dim lpFileSystemFlags As Integer
        GetVolumeInformation(davol, lpVolumeNameBuffer, 260, lpVolumeSerialNumber, lpMaximumComponentLength, lpFileSystemFlags, lpFileSystemNameBuffer, 260)

        Dim filesystemname As String
        filesystemname = lpFileSystemNameBuffer.ToString()

        '''''''''''NTFS filesystem check


        Try
            ' On a non-NTFS drive, a Yes clears the Hidden and System attributes that Button1's
            ' hiding set.
            If filesystemname <> "NTFS" Then
                MsgBox("Not a Valid NTFS Drive. Cannot Lock.!", MsgBoxStyle.Information)
                Dim answer As Integer


                answer = MsgBox("Do you want to superhide the folder ?", MsgBoxStyle.YesNo)

                If answer = vbYes Then
                    ' The quoted path allows spaces, and waiting with -1 blocks until attrib has
                    ' finished.
                    Shell("attrib " & Chr(34) & Trim(TextBox1.Text) & Chr(34) & " -h -s", AppWinStyle.Hide, True, -1)

                    MsgBox("The folder is successfully unhidden")

                    ToolStripStatusLabel1.Text = "Status: Done"

                Else
                    ToolStripStatusLabel1.Text = "Status: Done"

                End If


            End If


            txtlog.Text = "Browsed Un-Lock for: " & TextBox1.Text & vbCrLf & txtlog.Text
            Application.DoEvents()
            ToolStripStatusLabel1.Text = "Status: Unlocking..."
            Application.DoEvents()

            '''get locktype
            Dim thepath As String
            ' Removes every account-and-right pair that Button1 can add: Everyone, Administrator
            ' and the current user, each with FullControl, Write and Read. Removing a pair that
            ' was never added is part of the normal sequence.
            thepath = TextBox1.Text
            ''''''''''''''LOCK TYPE REMOVAL
            If FILE2BLCKTYPE = "Folder" Then 'remove folder lock with type
                'removing folder security of all users
                DirectoryExample.RemoveDirectorySecurity(thepath, "EVERYONE", FileSystemRights.FullControl, AccessControlType.Deny)
                DirectoryExample.RemoveDirectorySecurity(thepath, "EVERYONE", FileSystemRights.Write, AccessControlType.Deny)
                DirectoryExample.RemoveDirectorySecurity(thepath, "EVERYONE", FileSystemRights.Read, AccessControlType.Deny)
                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.FullControl, AccessControlType.Deny)
                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Write, AccessControlType.Deny)
                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Read, AccessControlType.Deny)
                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.FullControl, AccessControlType.Deny)
                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Write, AccessControlType.Deny)
                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Read, AccessControlType.Deny)

                If FILE2BLCKTYPE = "Folder" Then
                    ' A folder path ending in a backslash, such as "D:\" from the folder dialog,
                    ' is a drive root, which gets the drive message.
                    If thepath.EndsWith("\") Then
                        MsgBox("Drive Un-Locked.")
                    Else
                        MsgBox("Folder Un-Locked.")
                    End If


                Else
                    MsgBox("File Un-Locked.")
                End If

            Else 'file remove locktype
                ' The file form of the same nine removals, used when the last browse was a file or
                ' a search result.
                DirectoryExample.RemoveFileSecurity(thepath, "EVERYONE", FileSystemRights.FullControl, AccessControlType.Deny)
                DirectoryExample.RemoveFileSecurity(thepath, "EVERYONE", FileSystemRights.Write, AccessControlType.Deny)
                DirectoryExample.RemoveFileSecurity(thepath, "EVERYONE", FileSystemRights.Read, AccessControlType.Deny)
                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.FullControl, AccessControlType.Deny)
                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Write, AccessControlType.Deny)
                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Read, AccessControlType.Deny)
                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.FullControl, AccessControlType.Deny)
                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Write, AccessControlType.Deny)
                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Read, AccessControlType.Deny)
                MsgBox("File Un-Locked.")

            End If

            Dim rec As New ADODB.Recordset
            Dim sqlc As String
            ' The row is found by the exact text in TextBox1, which Button8 has already trimmed,
            ' matching the trimmed location Button1 stored.
            sqlc = "select * from TBLMDATA where location='" & TextBox1.Text.Replace("'", "''") & "'"
            rec.Open(sqlc, adcon, 1, 3)
            If Not rec.EOF Then
                ' Deletes only the current row, the first match. Button1's duplicate check keeps
                ' each location to a single row.
                rec.Delete()
            End If
            rec.Close()

            '''refresh DATABASE GRID
            refreshgriddata()
            ' The grid is rebuilt from the table, so the unlocked path disappears from the list.
            ToolStripStatusLabel1.Text = "Status: Done"


            txtlog.Text = "Unlocked: " & TextBox1.Text & vbCrLf & txtlog.Text

        Catch ex As Exception
            MsgBox(ex.Message)
            ToolStripStatusLabel1.Text = "Status: Done"
        End Try

    End Sub

    ''' <summary>
    ''' Chooses a single file to lock. FileName is cleared first, so cancelling the dialog leaves it
    ''' empty and ends the handler.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        OpenFileDialog1.FileName = ""


        OpenFileDialog1.ShowDialog()



        ' Check to make sure we got something
        If OpenFileDialog1.FileName = "" Then
            Exit Sub
        End If

        TextBox1.Text = OpenFileDialog1.FileName
        txtlog.Text = "Browsed File Lock for: " & TextBox1.Text & vbCrLf & txtlog.Text

        ' Tells Button1 and Button8 to use the file form of the DirectoryExample calls.
        FILE2BLCKTYPE = "File"


    End Sub

    ''' <summary>
    ''' Rewrites the search mask from whichever type radio button is checked, for example "*.fla"
    ''' when the project type is "fla". The same body is used by the video, audio, document and
    ''' picture handlers, so any change in the group gives the same result.
    ''' </summary>
    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        If RadioButton15.Checked = True Then 'AUDIO
            TextBox2.Text = "*." & audioEX
        End If

        If RadioButton14.Checked = True Then '''''VIDEO
            TextBox2.Text = "*." & videoEX
        End If

        If RadioButton13.Checked = True Then '''''DOCUMENTS
            TextBox2.Text = "*." & docEX
        End If

        If RadioButton12.Checked = True Then '''''PROJECTS
            TextBox2.Text = "*." & proEX
        End If

        If RadioButton22.Checked = True Then '''''PICS
            TextBox2.Text = "*." & picEX
        End If
    End Sub

    ''' <summary>
    ''' The custom-mask box is editable only while RadioButton11 is checked. Checking it clears the
    ''' box so no type mask is left over.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton11.Checked = True Then
            TextBox2.Enabled = True
            TextBox2.Text = ""
        Else
            TextBox2.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Sets every Select cell to 1. With zero rows, r starts at 0, equals RowCount and leaves at
    ''' once.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        '''Check all 
        Dim r As Integer
        ' The loop runs to RowCount, but the exit test stops it before the out-of-range index, so
        ' rows 0 to RowCount - 1 are visited.
        For r = 0 To Me.DataGridView1.RowCount
            If r = Me.DataGridView1.RowCount Then Exit For
            Me.DataGridView1.Rows(r).Cells(0).Value = 1

        Next

    End Sub

    ''' <summary>
    ''' Sets every Select cell back to 0, with the same bounds as the check-all loop.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        '''Uncheck all 
        Dim r As Integer
        For r = 0 To Me.DataGridView1.RowCount
            If r = Me.DataGridView1.RowCount Then Exit For
            Me.DataGridView1.Rows(r).Cells(0).Value = 0

        Next

    End Sub

    ''' <summary>
    ''' Unlocks every row whose Select box is ticked, using the grid's own cells for path, type and
    ''' status. Hidden rows get attrib -h -s and the others get all nine Deny removals. Each ticked
    ''' row's record is deleted even if its path no longer exists, which clears stale entries.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '''''''''''Unlock all locks selected
        Dim i As Integer
        i = 0

        pb2.Minimum = 0
        ' One step per grid row, so after the last row the bar is exactly at Maximum. With no
        ' rows, Minimum and Maximum are both 0.
        pb2.Maximum = Me.DataGridView1.RowCount

        Application.DoEvents()
        ToolStripStatusLabel1.Text = "Status: Unlocking..."
        txtlog.Text = "Tried Mass-Unlock" & vbCrLf & txtlog.Text
        Application.DoEvents()

        Dim thepath As String
        Dim exists As Boolean
        Dim ftype As String


        ' Loops by index over the grid, which is not changed until refreshgriddata runs after the
        ' loop, so deleting rows from the table does not shift the indexes.
        Do Until i = Me.DataGridView1.RowCount
            ' Cell 3 is Location and cell 1 is Type, by the column order in makegriddata.
            thepath = Me.DataGridView1.Rows(i).Cells(3).Value
            ftype = Me.DataGridView1.Rows(i).Cells(1).Value
            If ftype = "Folder" Then
                exists = My.Computer.FileSystem.DirectoryExists(thepath)
            Else
                exists = My.Computer.FileSystem.FileExists(thepath)
            End If


            ' Matches both the number 1 written by the check-all link and the True stored when a
            ' user ticks the box. Unticked rows are skipped but still advance the progress bar.
            If (Me.DataGridView1.Rows(i).Cells(0).Value = 1 Or Me.DataGridView1.Rows(i).Cells(0).Value = True) Then
                Try
                    ' A missing path skips the removal but still reaches the database delete
                    ' below.
                    If (exists = True) Then 'file exist check
                        'remove lock
                        If (Me.DataGridView1.Rows(i).Cells(8).Value = "Hidden") Then
                            ' Rows saved with status "Hidden" came from Button1's non-NTFS branch,
                            ' so clearing the Hidden and System attributes undoes them.
                            Shell("attrib " & Chr(34) & thepath & Chr(34) & " -h -s", AppWinStyle.Hide, True, -1)
                        Else
                            If ftype = "Folder" Then
                                DirectoryExample.RemoveDirectorySecurity(thepath, "EVERYONE", FileSystemRights.FullControl, AccessControlType.Deny)
                                DirectoryExample.RemoveDirectorySecurity(thepath, "EVERYONE", FileSystemRights.Write, AccessControlType.Deny)
                                DirectoryExample.RemoveDirectorySecurity(thepath, "EVERYONE", FileSystemRights.Read, AccessControlType.Deny)
                                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.FullControl, AccessControlType.Deny)
                                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Write, AccessControlType.Deny)
                                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Read, AccessControlType.Deny)
                                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.FullControl, AccessControlType.Deny)
                                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Write, AccessControlType.Deny)
                                DirectoryExample.RemoveDirectorySecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Read, AccessControlType.Deny)

                            Else
                                DirectoryExample.RemoveFileSecurity(thepath, "EVERYONE", FileSystemRights.FullControl, AccessControlType.Deny)
                                DirectoryExample.RemoveFileSecurity(thepath, "EVERYONE", FileSystemRights.Write, AccessControlType.Deny)
                                DirectoryExample.RemoveFileSecurity(thepath, "EVERYONE", FileSystemRights.Read, AccessControlType.Deny)
                                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.FullControl, AccessControlType.Deny)
                                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Write, AccessControlType.Deny)
                                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\Administrator", FileSystemRights.Read, AccessControlType.Deny)
                                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.FullControl, AccessControlType.Deny)
                                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Write, AccessControlType.Deny)
                                DirectoryExample.RemoveFileSecurity(thepath, SystemInformation.UserDomainName & "\" & SystemInformation.UserName, FileSystemRights.Read, AccessControlType.Deny)

                            End If
                        End If

                    End If

                    'remove database
                    Dim rsdf As New ADODB.Recordset
                    ' Trimmed to match the trimmed location Button1 stored, so the lookup finds
                    ' the row.
                    thepath = Trim(thepath)
                    Dim nq As String
                    nq = "select * from TBLMDATA where location='" & thepath.Replace("'", "''") & "'"
                    rsdf.Open(nq, adcon, 1, 3)

                    ' 1 is ADODB's adAffectCurrent, so only the first matching row is deleted.
                    If Not rsdf.EOF Then rsdf.Delete(1)
                    rsdf.Close()

                    txtlog.Text = "Mass Unlock > Un-Locked : " & thepath & vbCrLf & txtlog.Text

                Catch ex As Exception
                    ' A failure is shown in the status bar only, and the loop goes on to the next
                    ' row. The status is then overwritten with "Status: Done" after the loop.
                    ToolStripStatusLabel1.Text = "Error: " & ex.Message
                End Try

            End If
            i = i + 1
            pb2.Value = i
        Loop
        ' Rebuilds the grid once after all rows are processed, so cleared rows vanish together.
        refreshgriddata()
        MsgBox("Selected Folders Unlocked!", MsgBoxStyle.Information)
        ToolStripStatusLabel1.Text = "Status: Done"
        pb2.Value = 0

    End Sub

    ''' <summary>
    ''' Shows only rows whose stored extension matches the chosen type, for example ".mp3" when the
    ''' audio extension is "mp3". RadioButton10 restores the full list. If none of these buttons is
    ''' checked, the grid stays as it is.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        '''''''''''''''''FILTERING DATABASE
        If RadioButton7.Checked = True Then '''''VIDEO
            refreshgriddatafilter("." & videoEX)
        End If

        If RadioButton8.Checked = True Then '''''DOCUMENTS
            refreshgriddatafilter("." & docEX)
        End If

        If RadioButton9.Checked = True Then '''''PROJECTS
            refreshgriddatafilter("." & proEX)
        End If

        If RadioButton6.Checked = True Then '''''AUDIO
            refreshgriddatafilter("." & audioEX)
        End If

        If RadioButton21.Checked = True Then '''''PICS
            refreshgriddatafilter("." & picEX)
        End If

        If RadioButton10.Checked = True Then '''''ALL
            refreshgriddata()
        End If

    End Sub

    ''' <summary>
    ''' Puts the double-clicked file's full path (cell 1) into the lock box and switches to the lock
    ''' tab. It also marks the path as a file, so Button1 and Button8 use the file form of the
    ''' calls.
    ''' </summary>
    Private Sub DataGridView2_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentDoubleClick, DataGridView2.CellDoubleClick
        ' Mono raises CellDoubleClick but never CellContentDoubleClick; a header's row index is -1.
        If Me.DataGridView2.Rows.Count <= 0 OrElse e.RowIndex < 0 Then
            Exit Sub
        End If

        FILE2BLCKTYPE = "File"
        Dim FileName As String = Me.DataGridView2.Rows(e.RowIndex).Cells(1).Value
        TextBox1.Text = FileName
        Application.DoEvents()
        ' DoEvents around the tab switch lets the new path and tab paint before control returns.
        TabControl1.SelectedTab = TabPage1
        Application.DoEvents()

        'doubleclick row value and show in folder/file box and click on browse file/folder tab!!!
    End Sub


    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the configuration form inside the main MDI window, where the extension types are
    ''' edited. Changes there are read again only when this form loads.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        '''''''''''goto new configuration page/form
        frmconfig.Show()
        frmconfig.MdiParent = Frmmain
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        '''''''''''goto new configuration page/form
        frmconfig.Show()
        frmconfig.MdiParent = Frmmain
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged

    End Sub


    Private Sub RadioButton21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton21.CheckedChanged
        'NOTHING
    End Sub

    ''' <summary>
    ''' Same body as the project radio handler. It recomputes the mask from whichever type is now
    ''' checked.
    ''' </summary>
    Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        If RadioButton15.Checked = True Then 'AUDIO
            TextBox2.Text = "*." & audioEX
        End If

        If RadioButton14.Checked = True Then '''''VIDEO
            TextBox2.Text = "*." & videoEX
        End If

        If RadioButton13.Checked = True Then '''''DOCUMENTS
            TextBox2.Text = "*." & docEX
        End If

        If RadioButton12.Checked = True Then '''''PROJECTS
            TextBox2.Text = "*." & proEX
        End If

        If RadioButton22.Checked = True Then '''''PICS
            TextBox2.Text = "*." & picEX
        End If
    End Sub

    ''' <summary>
    ''' Same mask update, raised when the audio type changes.
    ''' </summary>
    Private Sub RadioButton15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
        If RadioButton15.Checked = True Then 'AUDIO
            TextBox2.Text = "*." & audioEX
        End If

        If RadioButton14.Checked = True Then '''''VIDEO
            TextBox2.Text = "*." & videoEX
        End If

        If RadioButton13.Checked = True Then '''''DOCUMENTS
            TextBox2.Text = "*." & docEX
        End If

        If RadioButton12.Checked = True Then '''''PROJECTS
            TextBox2.Text = "*." & proEX
        End If

        If RadioButton22.Checked = True Then '''''PICS
            TextBox2.Text = "*." & picEX
        End If
    End Sub

    ''' <summary>
    ''' Same mask update, raised when the document type changes.
    ''' </summary>
    Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        If RadioButton15.Checked = True Then 'AUDIO
            TextBox2.Text = "*." & audioEX
        End If

        If RadioButton14.Checked = True Then '''''VIDEO
            TextBox2.Text = "*." & videoEX
        End If

        If RadioButton13.Checked = True Then '''''DOCUMENTS
            TextBox2.Text = "*." & docEX
        End If

        If RadioButton12.Checked = True Then '''''PROJECTS
            TextBox2.Text = "*." & proEX
        End If

        If RadioButton22.Checked = True Then '''''PICS
            TextBox2.Text = "*." & picEX
        End If
    End Sub


    ''' <summary>
    ''' Same mask update, raised when the picture type changes.
    ''' </summary>
    Private Sub RadioButton22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton22.CheckedChanged
        If RadioButton15.Checked = True Then 'AUDIO
            TextBox2.Text = "*." & audioEX
        End If

        If RadioButton14.Checked = True Then '''''VIDEO
            TextBox2.Text = "*." & videoEX
        End If

        If RadioButton13.Checked = True Then '''''DOCUMENTS
            TextBox2.Text = "*." & docEX
        End If

        If RadioButton12.Checked = True Then '''''PROJECTS
            TextBox2.Text = "*." & proEX
        End If

        If RadioButton22.Checked = True Then '''''PICS
            TextBox2.Text = "*." & picEX
        End If
    End Sub

    ''' <summary>
    ''' Searches every drive except A:\ for files matching the mask and lists them in DataGridView2.
    ''' The file and folder counts add up across drives, and the final message reports the file
    ''' total.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '''''''''''''Search for files!!!
        'enables progressbar
        Application.DoEvents()
        pb1.Visible = True
        Application.DoEvents()

        ' The mask is recomputed here so a type radio button always wins. Only with RadioButton11
        ' (custom) checked does the typed text in TextBox2 get used.
        If RadioButton15.Checked = True Then '''''AUDIO
            TextBox2.Text = "*." & audioEX
        End If
        If RadioButton14.Checked = True Then '''''VIDEO
            TextBox2.Text = "*." & videoEX
        End If

        If RadioButton13.Checked = True Then '''''DOCUMENTS
            TextBox2.Text = "*." & docEX
        End If

        If RadioButton12.Checked = True Then '''''PROJECTS
            TextBox2.Text = "*." & proEX
        End If

        If RadioButton22.Checked = True Then '''''PICS
            TextBox2.Text = "*." & picEX
        End If

        '''''''''searchbox
        Dim searchmask As String
        Dim drivename As String
        ' A blank mask ends the search before the button is disabled or the grid is cleared.
        searchmask = Trim(TextBox2.Text)
        If searchmask = "" Then
            Exit Sub
        End If
        Dim filecount As Long
        Dim foldercount As Long
        ' The button is disabled for the whole scan, so a second click cannot start a nested
        ' search while DoEvents is pumping messages.
        Button3.Enabled = False

        ' One FileSearch instance is reused for every drive. Its lists are emptied at the start of
        ' each drive.
        Dim objDir As New FileSearch()
        Dim drive As DriveInfo
        Dim foundfile As FileInfo
        ''''''''RESET

        DataGridView2.Rows.Clear()
        For Each drive In My.Computer.FileSystem.Drives
            drivename = drive.Name

            ' Drive A:\ is skipped; every other drive letter, including removable and network
            ' drives, is searched.
            If drivename <> "A:\" Then
                Application.DoEvents()
                ' From here to the end of the handler, any failing statement is skipped and the
                ' next one runs, so a drive that is not ready does not end the search.
                On Error Resume Next
                ToolStripStatusLabel1.Text = "Folders: " & foldercount
                Application.DoEvents()
                ' FileSearch appends and never clears, so both lists are reset for each drive. The
                ' file and folder counts still accumulate across all drives.
                objDir.Files.Clear()
                objDir.Directories.Clear()
                ' Searches the drive root with the file mask and "*" as the folder mask, so every
                ' subfolder is visited.
                objDir.Search(New DirectoryInfo(drivename), searchmask, "*")
                filecount = filecount + objDir.Files.Count
                foldercount = foldercount + objDir.Directories.Count
                Application.DoEvents()
                ' Each FileInfo found on this drive gets its own row, grown one at a time like the
                ' lock grid.
                For Each foundfile In objDir.Files
                    'append the information of files to datagridview
                    If DataGridView2.RowCount = 0 Then
                        DataGridView2.RowCount = 1
                    Else
                        DataGridView2.RowCount = DataGridView2.RowCount + 1
                    End If
                    DataGridView2.Rows(DataGridView2.RowCount - 1).Cells(0).Value = foundfile.Name
                    DataGridView2.Rows(DataGridView2.RowCount - 1).Cells(1).Value = foundfile.FullName
                    DataGridView2.Rows(DataGridView2.RowCount - 1).Cells(2).Value = foundfile.CreationTime
                    DataGridView2.Rows(DataGridView2.RowCount - 1).Cells(3).Value = foundfile.FullName

                Next
                Application.DoEvents()
            End If


        Next
        Application.DoEvents()
        'disables progressbar
        pb1.Visible = False
        ' Enabled again after every drive is done, even if steps were skipped by the error
        ' handling.
        Button3.Enabled = True
        Application.DoEvents()
        ' filecount is the file total across all drives searched.
        MsgBox("Search Ended!! " & filecount & " Files Found.", MsgBoxStyle.Information)
    End Sub


    ''' <summary>
    ''' Empties only the on-screen log. Saved log files are not touched.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        '''''''''''''CLEAR
        txtlog.Clear()

    End Sub

    ''' <summary>
    ''' Saves the log text to a chosen file, with a header line holding the current date and time.
    ''' An empty log ends the handler without opening the dialog.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '''''SAVING
        If txtlog.Text = "" Then
            Exit Sub
        End If


        Dim savem As New SaveFileDialog()


        ' The first filter is the .txt entry, and AddExtension with DefaultExt appends ".txt" to a
        ' name typed without one.
        savem.Filter = "Quarevex Log File (*.txt)|*.txt|All files (*.*)|*.*"
        savem.FilterIndex = 1
        savem.RestoreDirectory = True
        savem.AddExtension = True
        savem.OverwritePrompt = True
        savem.DefaultExt = ".txt"

        If savem.ShowDialog() = DialogResult.OK Then
            ' OpenFile gives the stream the dialog chose, which replaces an existing file after
            ' the overwrite prompt. Closing the writer also closes that stream.
            Dim io As New System.IO.StreamWriter(savem.OpenFile())

            If Not (io Is Nothing) Then
                io.Write("========== Quarevex Log Report : " & Now() & " ==========" & vbCrLf & txtlog.Text)

            End If

            io.Close()
        End If


        MsgBox("Log File Saved!!", MsgBoxStyle.Information)
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    ''' <summary>
    ''' Shows the compact lock form inside the main MDI window and then disposes this form. Any
    ''' state held in this form's controls, such as the log text, is lost.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        '''''Mini form
        frmlockshort.MdiParent = Frmmain
        frmlockshort.Show()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Recursive file finder. Matching files and every visited subfolder are added to two
    ''' ArrayLists that build up across calls until the caller clears them.
    ''' </summary>
    Public Class FileSearch

        ''' <summary>
        ''' Defaults used when no mask is given: every file name, and every subfolder.
        ''' </summary>
        Private Const DefaultFileMask As String = "*.*"
        Private Const DefaultDirectoryMask As String = "*"

        Private _InitialDirectory As DirectoryInfo
        Private _DirectoryMask As String
        Private _FileMask As String
        ''' <summary>
        ''' Directories holds DirectoryInfo items and Files holds FileInfo items, in the order they
        ''' are found.
        ''' </summary>
        Private _Directories As New ArrayList
        Private _Files As New ArrayList

        Public Property InitialDirectory() As DirectoryInfo
            Get
                Return Me._InitialDirectory
            End Get
            Set(ByVal Value As DirectoryInfo)
                Me._InitialDirectory = Value
            End Set
        End Property

        Public Property DirectoryMask() As String
            Get
                Return Me._DirectoryMask
            End Get
            Set(ByVal Value As String)
                Me._DirectoryMask = Value
            End Set
        End Property

        Public Property FileMask() As String
            Get
                Return Me._FileMask
            End Get
            Set(ByVal Value As String)
                Me._FileMask = Value
            End Set
        End Property

        ''' <summary>
        ''' The lists are returned directly, not as copies, which is why the caller can call Clear
        ''' on them between searches.
        ''' </summary>
        Public ReadOnly Property Directories() As ArrayList
            Get
                Return Me._Directories
            End Get
        End Property

        Public ReadOnly Property Files() As ArrayList
            Get
                Return Me._Files
            End Get
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Wraps the path in a DirectoryInfo and stores the masks. No search runs until Search is
        ''' called.
        ''' </summary>
        Public Sub New(ByVal BaseDirectory As String, Optional ByVal FileMask As String = DefaultFileMask, Optional ByVal DirectoryMask As String = DefaultDirectoryMask)
            MyBase.New()
            Initialize(New DirectoryInfo(BaseDirectory), FileMask, DirectoryMask)
        End Sub

        ''' <summary>
        ''' Only stores the start folder and masks. It does not clear results from an earlier
        ''' search.
        ''' </summary>
        Public Sub Initialize(ByVal BaseDirectory As DirectoryInfo, Optional ByVal FileMask As String = DefaultFileMask, Optional ByVal DirectoryMask As String = DefaultDirectoryMask)
            Me._InitialDirectory = BaseDirectory
            Me._FileMask = FileMask
            Me._DirectoryMask = DirectoryMask
        End Sub

        ''' <summary>
        ''' A given BaseDirectory replaces the stored one. Each mask left as Nothing resets to its
        ''' default, so masks set through Initialize or the constructor do not carry over. For
        ''' example, New FileSearch("C:\", "*.txt") followed by Search() searches "*.*".
        ''' </summary>
        Public Sub Search(Optional ByVal BaseDirectory As DirectoryInfo = Nothing, Optional ByVal FileMask As String = Nothing, Optional ByVal DirectoryMask As String = Nothing)
            If Not IsNothing(BaseDirectory) Then
                Me._InitialDirectory = BaseDirectory
            End If

            ' Throws only when no folder was given here or earlier, through the constructor,
            ' Initialize or InitialDirectory.
            If IsNothing(Me._InitialDirectory) Then
                Throw New ArgumentException("A Directory Must be specified!", "Directory")
            End If

            If IsNothing(FileMask) Then
                Me._FileMask = DefaultFileMask
            Else
                Me._FileMask = FileMask
            End If

            If IsNothing(DirectoryMask) Then
                Me._DirectoryMask = DefaultDirectoryMask
            Else
                Me._DirectoryMask = DirectoryMask
            End If

            ' The search starts at the stored folder, which is never added to Directories itself;
            ' only its subfolders are.
            DoSearch(Me._InitialDirectory)
        End Sub

        ''' <summary>
        ''' Depth-first: a folder's matching files are added first, then each subfolder is searched
        ''' in full before the next one. Results therefore come out grouped by folder.
        ''' </summary>
        Private Sub DoSearch(ByVal BaseDirectory As DirectoryInfo)
            'Get All files in BaseDirectory.FileMask
            Try
                ' GetFiles looks only in this folder; the subfolders are covered by the recursion
                ' below. Denied access or too long a path skips the files here, but the subfolders
                ' are still tried.
                Me._Files.AddRange(BaseDirectory.GetFiles(Me._FileMask))
            Catch UnauthorizedAccessException As UnauthorizedAccessException
                'User does not have access to this directory.
            Catch PathTooLongException As PathTooLongException
                'The path of this directory is too long.
            End Try

            'for every Sub Directory in BaseDirectory.DirectoryMask
            'recursively Call self.DoSearch
            Try
                ' Denied access and too long a path skip this folder's subfolders only. Any other
                ' error stops the whole search and reaches the caller.
                Dim CurrentDirectoryArray() As DirectoryInfo = BaseDirectory.GetDirectories(Me._DirectoryMask)
                ' All subfolders are recorded before any is searched, so Directories counts
                ' folders even where the files below could not be read.
                Me._Directories.AddRange(CurrentDirectoryArray)
                Dim CurrentDirectory As DirectoryInfo
                ' Each subfolder goes through the same two steps. The recursion depth grows with
                ' folder nesting depth.
                For Each CurrentDirectory In CurrentDirectoryArray
                    Me.DoSearch(CurrentDirectory)
                Next CurrentDirectory
            Catch UnauthorizedAccessException As UnauthorizedAccessException
                'do nothing (user does not have access)
            Catch PathTooLongException As PathTooLongException
                'do nothing (path too long)
            End Try
        End Sub
    End Class
End Class
