Imports System.Net
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Management
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports ADOX
Public Class frmnetlock

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The trimmed text is written back to the box, and an empty search does nothing.
        TextBox1.Text = Trim(TextBox1.Text)
        If TextBox1.Text = "" Then
            Exit Sub
        End If
        ' Results from the previous search are cleared before the new page is read.
        CheckedListBox1.Items.Clear()
        ' From here on, any runtime error skips to the next statement, so a failed step does not
        ' stop the search.
        On Error Resume Next
        ToolStripStatusLabel1.Text = "Status:Finding..."
        Dim count, start1, end1 As Integer
        Dim s, s1 As String
        s = "<h3 class=r><a href="
        s1 = "class=l"
        Dim sss As String = "http://www.google.co.in/search?hl=en&q=" + Uri.EscapeDataString(TextBox1.Text) + "&btnG=Google+Search&meta=&aq=f&oq=&num=100"
        start1 = 0
        end1 = 0

        Application.DoEvents()
        ' GetUrl returns "" on any failure. The loop then finds nothing and the user sees "No
        ' Search Results!!".
        sss = GetUrl(sss)
        ' The bar runs 0 to 100 and advances once per loop pass.
        pb1.Minimum = 0
        pb1.Maximum = 100
        pb1.Value = 0
        count = 0
        Do While start1 <> -1
            Application.DoEvents()
            pb1.Value = count
            Application.DoEvents()
            ' Each search starts at the end of the previous match, so every result is taken once.
            ' When no marker remains, start1 becomes -1 and the loop ends after one more count;
            ' a result with no class marker after it ends the page's results.
            start1 = sss.IndexOf(s, end1)
            If start1 <> -1 Then
                end1 = sss.IndexOf(s1, start1 + 10)
                If end1 = -1 Then Exit Do
                Dim t As String = sss.Substring(start1, end1 - start1)
                t = Replace(t, s, "")
                t = Replace(t, """", "")
                CheckedListBox1.Items.Add(t)
            End If
            count = count + 1
        Loop
        ' The results panel is shown only when at least one site was parsed.
        If CheckedListBox1.Items.Count >= 1 Then
            MsgBox("Search Results!!")
            Panel1.Visible = True
            Label1.Text = "Total Websites Found:" & CheckedListBox1.Items.Count
        Else
            MsgBox("No Search Results!!")
            Panel1.Visible = False
        End If
        ToolStripStatusLabel1.Text = "Status:Done"
        pb1.Value = 0
    End Sub

    ''' <summary>
    ''' Downloads the page as text and returns "" on any exception, so callers never get Nothing.
    ''' </summary>
    Public Function GetUrl(ByVal url As String) As String
        Try
            Dim request As WebRequest = WebRequest.Create(url)
            Dim response As WebResponse = request.GetResponse()
            Dim reader As New StreamReader(response.GetResponseStream())
            GetUrl = reader.ReadToEnd()
            ' Closing frees the connection; only two to one host may be open at once.
            response.Close()
        Catch ex As Exception
            GetUrl = ""
        End Try
    End Function

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim loopcount As Integer = 0
        ' Checks every result. The loop bound is read again on each pass and matches the item
        ' count because no items change here.
        Do While loopcount <> CheckedListBox1.Items.Count
            CheckedListBox1.SetItemChecked(loopcount, True)
            loopcount = loopcount + 1
        Loop
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Dim loopcount As Integer = 0
        ' Unchecks every result in the same way the Select All link checks them.
        Do While loopcount <> CheckedListBox1.Items.Count
            CheckedListBox1.SetItemChecked(loopcount, False)
            loopcount = loopcount + 1
        Loop
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim stopper As Integer = 0
        Dim setsite As String
        Do While stopper <> CheckedListBox1.Items.Count
            If CheckedListBox1.GetItemChecked(stopper) = True Then
                ' Removes the scheme only. The path and any trailing text are dropped later when
                ' podmereurldhokao takes the Uri host.
                setsite = Replace(CheckedListBox1.Items(stopper).ToString, "http://", "")
                podmereurldhokao(setsite)
            End If
            stopper = stopper + 1
        Loop
        Application.DoEvents()
        ' Switches to the Blocked Websites tab so the added entries are visible. They are not
        ' saved until Button4 is clicked.
        TabControl1.SelectedTab = TabPage2
        Application.DoEvents()
        MsgBox("Done!!", MsgBoxStyle.Information)
    End Sub

    Private Sub frmnetlock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the hosts file under the system directory. When the file is missing, the list
        ' simply stays empty.
        Dim dgsfnam As String = Environment.SystemDirectory + "\drivers\etc\hosts"
        Dim strLine As String
        Dim iFile As System.IO.StreamReader
        Dim dgsfls As Boolean = System.IO.File.Exists(dgsfnam)
        If dgsfls = True Then
            iFile = System.IO.File.OpenText(dgsfnam)
            Do While iFile.Peek <> -1
                strLine = iFile.ReadLine()
                ' Any line containing this address, anywhere and in any case, becomes an entry
                ' with every copy of the address removed. It is the same address Button4 writes,
                ' so entries saved earlier show up again on the next load.
                If InStr(strLine, "203.0.113.10", CompareMethod.Text) <> 0 Then
                    ListBox1.Items.Add(Replace(strLine, "203.0.113.10", "").Trim)
                End If
                ' Lines that carry the second address are listed too, but for the loopback name
                ' localhost. After Button4 saves, they are written back with the first address, so
                ' one save moves them all to it.
                If InStr(strLine, "127.0.0.1", CompareMethod.Text) <> 0 AndAlso Replace(strLine, "127.0.0.1", "").Trim <> "localhost" Then
                    ListBox1.Items.Add(Replace(strLine, "127.0.0.1", "").Trim)
                End If
            Loop
            iFile.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the whole hosts file from ListBox1. Any line that did not hold one of the two
    ''' addresses when the form loaded is not written back.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim dgsfnam As String = Environment.SystemDirectory + "\drivers\etc\hosts"
        ' Clears the read-only attribute first because this method leaves the file read-only and
        ' the delete below would fail on it.
        FileSystem.SetAttr(dgsfnam, vbNormal)
        Dim dgsifile As New System.IO.FileInfo(dgsfnam)
        dgsifile.Delete()
        Dim dgsofile As IO.TextWriter
        dgsofile = IO.File.CreateText(dgsfnam)
        dgsofile.WriteLine("# Quarevex Blocked Websites!!")
        dgsofile.WriteLine("")
        If ListBox1.Items.Count >= 1 Then
            Dim dgsrch As Integer
            ' One line per entry in list order. The counter starts at 0 because Integer variables
            ' default to 0.
            Do Until dgsrch = ListBox1.Items.Count
                dgsofile.WriteLine("203.0.113.10" + " " + ListBox1.Items(dgsrch).ToString)
                dgsrch = dgsrch + 1
            Loop
        Else
            ' An empty list still writes a well-formed file: the header and footer comments around
            ' blank lines.
            dgsofile.WriteLine("")
        End If
        dgsofile.WriteLine("")
        dgsofile.WriteLine("# Quarevex Blocked Websites List Ends Here!!")
        dgsofile.Flush()
        dgsofile.Close()
        ' Set read-only again so the next save passes through the SetAttr above. The list only
        ' takes effect after the prompted restart.
        FileSystem.SetAttr(dgsfnam, vbReadOnly)
        MsgBox("List Updated.")
        Dim yh As Integer
        yh = MsgBox("You Need to Restart your computer for the changes you made, to take effect. Restart Now?", MsgBoxStyle.YesNo)
        If yh = MsgBoxResult.Yes Then
            ' Restarts at once with no delay. End then stops this program without running further
            ' event code.
            Shell("shutdown.exe -r -t 0", AppWinStyle.MinimizedFocus)
            End
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TextBox2.Text = Trim(TextBox2.Text)
        ' Blank input is ignored. Otherwise the box is cleared after the entry is added.
        If TextBox2.Text = "" Then Exit Sub
        podmereurldhokao(TextBox2.Text)
        TextBox2.Text = ""
    End Sub

    Private Function podmereurldhokao(ByVal urlta As String)
        If InStr(urlta, "://") = 0 Then urlta = "http://" & urlta
        Dim geturls1 As New Uri(urlta)
        urlta = geturls1.Host
        urlta = Replace(urlta, "http://", "")
        If InStr(urlta, "www.") = 1 Then
            If SrchThruKeys(urlta) = 0 Then
                ListBox1.Items.Add(urlta)
            End If
            urlta = Replace(urlta, "www.", "")
            If SrchThruKeys(urlta) = 0 Then
                ListBox1.Items.Add(urlta)
            End If
        Else
            If SrchThruKeys(urlta) = 0 Then
                ListBox1.Items.Add(urlta)
            End If
            If SrchThruKeys("www." & urlta) = 0 Then
                ListBox1.Items.Add("www." & urlta)
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Returns 1 when ListBox1.FindStringExact finds an entry for the text, otherwise 0. An empty
    ''' list returns 0 before searching.
    ''' </summary>
    Public Function SrchThruKeys(ByVal sr1ch As String)
        If ListBox1.Items.Count <= 0 Then Return 0
        Dim x1 As Integer = ListBox1.FindStringExact(sr1ch)
        If x1 >= 0 Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ' Guard so a double-click on an empty list or with no selection does nothing.
        If ListBox1.Items.Count <= 0 OrElse ListBox1.SelectedIndex < 0 Then Exit Sub
        Dim rem10 As String = CStr(ListBox1.Items(ListBox1.SelectedIndex))
        Dim h As Integer
        h = MsgBox("Do you want to remove " & rem10 & " from the list of BLOCKED WEBSITES ?", MsgBoxStyle.YesNo)
        If h = MsgBoxResult.Yes Then
            ' Remove deletes the first item equal to this text. The confirmation shows the same
            ' text.
            ListBox1.Items.Remove(rem10)
            MsgBox("Removed : " & rem10, MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Each category replaces the whole preset list, so checks from an earlier category are lost on
    ''' switching. The compared names must match the ListBox2 items set in the designer exactly.
    ''' </summary>
    Private Sub ListBox2_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedValueChanged
        If ListBox2.SelectedItem = "Adult Sites" Then
            ' The list is cleared just above, so each Contains test here is always False and every
            ' name gets added.
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("redtube.com") Then
            Else
                CheckedListBox2.Items.Add("redtube.com")
            End If
            If CheckedListBox2.Items.Contains("worldsex.com") Then
            Else
                CheckedListBox2.Items.Add("worldsex.com")
            End If
        End If
        If ListBox2.SelectedItem = "Mail Servers" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("godaddy.com") Then
            Else
                CheckedListBox2.Items.Add("godaddy.com")
            End If
            If CheckedListBox2.Items.Contains("gmail.com") Then
            Else
                CheckedListBox2.Items.Add("gmail.com")
            End If
        End If
        If ListBox2.SelectedItem = "File Sharing" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("rapidshare.com") Then
            Else
                CheckedListBox2.Items.Add("rapidshare.com")
            End If
            If CheckedListBox2.Items.Contains("megaupload.com") Then
            Else
                CheckedListBox2.Items.Add("megaupload.com")
            End If
        End If
        If ListBox2.SelectedItem = "Photo Sharing" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("flickr.com") Then
            Else
                CheckedListBox2.Items.Add("flickr.com")
            End If
            If CheckedListBox2.Items.Contains("photobucket.com") Then
            Else
                CheckedListBox2.Items.Add("photobucket.com")
            End If
        End If
        If ListBox2.SelectedItem = "Search Engines" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("google.com") Then
            Else
                CheckedListBox2.Items.Add("google.com")
            End If
            If CheckedListBox2.Items.Contains("dogpile.com") Then
            Else
                CheckedListBox2.Items.Add("dogpile.com")
            End If
        End If

        If ListBox2.SelectedItem = "Social Networking" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("orkut.com") Then
            Else
                CheckedListBox2.Items.Add("orkut.com")
            End If
            If CheckedListBox2.Items.Contains("facebook.com") Then
            Else
                CheckedListBox2.Items.Add("facebook.com")
            End If
            If CheckedListBox2.Items.Contains("myspace.com") Then
            Else
                CheckedListBox2.Items.Add("myspace.com")
            End If
            If CheckedListBox2.Items.Contains("twitter.com") Then
            Else
                CheckedListBox2.Items.Add("twitter.com")
            End If
            If CheckedListBox2.Items.Contains("bebo.com") Then
            Else
                CheckedListBox2.Items.Add("bebo.com")
            End If
        End If
        If ListBox2.SelectedItem = "Social Bookmarking" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("digg.com") Then
            Else
                CheckedListBox2.Items.Add("digg.com")
            End If
            If CheckedListBox2.Items.Contains("reddit.com") Then
            Else
                CheckedListBox2.Items.Add("reddit.com")
            End If
            If CheckedListBox2.Items.Contains("stumbleupon.com") Then
            Else
                CheckedListBox2.Items.Add("stumbleupon.com")
            End If
            If CheckedListBox2.Items.Contains("indianpad.com") Then
            Else
                CheckedListBox2.Items.Add("indianpad.com")
            End If
            If CheckedListBox2.Items.Contains("ebaumsworld.com") Then
            Else
                CheckedListBox2.Items.Add("ebaumsworld.com")
            End If
            If CheckedListBox2.Items.Contains("hotklix.com") Then
            Else
                CheckedListBox2.Items.Add("hotklix.com")
            End If

            If CheckedListBox2.Items.Contains("current.com") Then
            Else
                CheckedListBox2.Items.Add("current.com")
            End If

        End If
        If ListBox2.SelectedItem = "Blogs" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("pictureblog.example") Then
            Else
                CheckedListBox2.Items.Add("pictureblog.example")
            End If
            If CheckedListBox2.Items.Contains("designblog.example") Then
            Else
                CheckedListBox2.Items.Add("designblog.example")
            End If

        End If
        If ListBox2.SelectedItem = "Freelancing" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("getafreelancer.com") Then
            Else
                CheckedListBox2.Items.Add("getafreelancer.com")
            End If
            If CheckedListBox2.Items.Contains("freelancefree.com") Then
            Else
                CheckedListBox2.Items.Add("freelancefree.com")
            End If

        End If
        If ListBox2.SelectedItem = "Job Sites" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("naukri.com") Then
            Else
                CheckedListBox2.Items.Add("naukri.com")
            End If
            If CheckedListBox2.Items.Contains("monsterindia.com") Then
            Else
                CheckedListBox2.Items.Add("monsterindia.com")
            End If
            If CheckedListBox2.Items.Contains("shine.com") Then
            Else
                CheckedListBox2.Items.Add("shine.com")
            End If
            If CheckedListBox2.Items.Contains("timesjobs.com") Then
            Else
                CheckedListBox2.Items.Add("timesjobs.com")
            End If

        End If
        If ListBox2.SelectedItem = "News Portal" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("ibnlive.com") Then
            Else
                CheckedListBox2.Items.Add("ibnlive.com")
            End If
            If CheckedListBox2.Items.Contains("vzit.net") Then
            Else
                CheckedListBox2.Items.Add("vzit.net")
            End If
        End If
        If ListBox2.SelectedItem = "Shopping Sites" Then
            CheckedListBox2.Items.Clear()
            If CheckedListBox2.Items.Contains("ebay.com") Then
            Else
                CheckedListBox2.Items.Add("ebay.com")
            End If
            If CheckedListBox2.Items.Contains("amazon.com") Then
            Else
                CheckedListBox2.Items.Add("amazon.com")
            End If
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ' Shows frmlockshort inside Frmmain and then disposes this form. Any unsaved list changes
        ' are lost.
        frmlockshort.MdiParent = Frmmain
        frmlockshort.Show()
        Me.Dispose()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim arrlist As New ArrayList
        Dim orkutarrlist As New ArrayList
        arrlist.Clear()
        orkutarrlist.Clear()
        If CheckedListBox2.Items.Count > 0 Then
            Dim theitemss As Object
            For Each theitemss In CheckedListBox2.CheckedItems
                arrlist.Add(theitemss)
            Next
        End If
        If arrlist.Count > 0 Then
            ' These Contains tests are exact, case-sensitive string matches. They must match the
            ' names added in ListBox2_SelectedValueChanged, or a checked preset adds nothing.
            If arrlist.Contains("orkut.com") Then
                'orkut.com
                orkutarrlist.Add("www.orkut.com")
                orkutarrlist.Add("www.orkut.co.in")
                orkutarrlist.Add("www.orkut.com.br")
                orkutarrlist.Add("orkut.com")
                orkutarrlist.Add("orkut.co.in")
                orkutarrlist.Add("orkut.com.br")
                orkutarrlist.Add("m.orkut.com")
                orkutarrlist.Add("en.blog.orkut.com")
                orkutarrlist.Add("blog.orkut.com")

            End If
            If arrlist.Contains("facebook.com") Then
                'facebook.com
                orkutarrlist.Add("apps.facebook.com")
                orkutarrlist.Add("www.facebook.com")
                orkutarrlist.Add("www.facebook.jp")
                orkutarrlist.Add("www.facebook.dk")
                orkutarrlist.Add("www.facebook.no")
                orkutarrlist.Add("facebook.com")
                orkutarrlist.Add("facebook.jp")
                orkutarrlist.Add("facebook.dk")
                orkutarrlist.Add("facebook.no")
                orkutarrlist.Add("blog.facebook.com")
                orkutarrlist.Add("blog.facebook.dk")
                orkutarrlist.Add("blog.facebook.no")
                orkutarrlist.Add("blog.facebook.jp")
                orkutarrlist.Add("m.facebook.com")
                orkutarrlist.Add("no.facebook.com")
                orkutarrlist.Add("login.facebook.com")
                orkutarrlist.Add("platform.ak.facebook.com")

            End If
            If arrlist.Contains("myspace.com") Then
                'myspace.com
                orkutarrlist.Add("www.myspace.com")
                orkutarrlist.Add("myspace.com")
                orkutarrlist.Add("in.myspace.com")
                orkutarrlist.Add("au.myspace.com")
                orkutarrlist.Add("at.myspace.com")
                orkutarrlist.Add("vids.myspace.com")
                orkutarrlist.Add("groups.myspace.com")
                orkutarrlist.Add("music.myspace.com")
                orkutarrlist.Add("uk.myspace.com")
                orkutarrlist.Add("signups.myspace.com")
                orkutarrlist.Add("developer.myspace.com")
                orkutarrlist.Add("latino.myspace.com")
                orkutarrlist.Add("jobs.myspace.com")
                orkutarrlist.Add("it.myspace.com")
                orkutarrlist.Add("profile.myspace.com")
                orkutarrlist.Add("us.myspace.com")
                orkutarrlist.Add("uk.myspace.com")
                orkutarrlist.Add("cn.profile.myspace.com")
                orkutarrlist.Add("collect.myspace.com")
                orkutarrlist.Add("be.myspace.com")
                orkutarrlist.Add("celebrity.myspace.com")
                orkutarrlist.Add("film.myspace.com")
                orkutarrlist.Add("la.myspace.com")
                orkutarrlist.Add("myspace.co.kr")
                orkutarrlist.Add("myspace.de")
                orkutarrlist.Add("myspace.fr")
            End If
            If arrlist.Contains("twitter.com") Then
                'twitter.com
                orkutarrlist.Add("api.twitter.com")
                orkutarrlist.Add("www.twitter.com")
                orkutarrlist.Add("twitter.com")
                orkutarrlist.Add("Help.twitter.com")
                orkutarrlist.Add("explore.twitter.com")
                orkutarrlist.Add("dev.twitter.com")
                orkutarrlist.Add("twitthis.com")
                orkutarrlist.Add("blog.twitter.com")
            End If
            If arrlist.Contains("bebo.com") Then
                'bebo.com
                orkutarrlist.Add("api.bebo.com")
                orkutarrlist.Add("app.bebo.com")
                orkutarrlist.Add("www.bebo.com")
                orkutarrlist.Add("bebo.com")
                orkutarrlist.Add("bebo(-inc.com)")
                orkutarrlist.Add("bebo.co.nz")
                orkutarrlist.Add("bebo.co.uk")
                orkutarrlist.Add("bebo.com.au")
                orkutarrlist.Add("bebo.jp")
                orkutarrlist.Add("m.bebo.com")
                orkutarrlist.Add("bebo2nd.com")
                orkutarrlist.Add("beboband.com")
                orkutarrlist.Add("bebobands.com")
                orkutarrlist.Add("bebobar.com")
                orkutarrlist.Add("bebocdn.net")
                orkutarrlist.Add("bebocities.com")
                orkutarrlist.Add("bebocollege.com")
                orkutarrlist.Add("beboed.com")
                orkutarrlist.Add("beboers.com")
                orkutarrlist.Add("beboframe.com")
                orkutarrlist.Add("beboing.com")
                orkutarrlist.Add("beboland.com")
                orkutarrlist.Add("bebopub.com")
                orkutarrlist.Add("mobebo.com")
                orkutarrlist.Add("skin.bebo.com")
                orkutarrlist.Add("o.bebo.com")
                orkutarrlist.Add("uk.bebo2nd.com")
                orkutarrlist.Add("up.bebo2nd.com")
                orkutarrlist.Add("upload.bebo.com")
                orkutarrlist.Add("upload.bebo2nd.com")
            End If
            If arrlist.Contains("digg.com") Then
                orkutarrlist.Add("www.digg.com")
            End If
            If arrlist.Contains("reddit.com") Then
                orkutarrlist.Add("www.reddit.com")

            End If
            If arrlist.Contains("stumbleupon.com") Then
                orkutarrlist.Add("www.stumbleupon.com")
            End If
            If arrlist.Contains("indianpad.com") Then
                orkutarrlist.Add("www.indianpad.com")
            End If
            If arrlist.Contains("ebaumsworld.com") Then
                orkutarrlist.Add("www.ebaumsworld.com")
            End If
            If arrlist.Contains("hotklix.com") Then
                orkutarrlist.Add("www.hotklix.com")
            End If
            If arrlist.Contains("worldsex.com") Then
                orkutarrlist.Add("www.worldsex.com")
            End If
            If arrlist.Contains("redtube.com") Then
                orkutarrlist.Add("www.redtube.com")
            End If
            If arrlist.Contains("godaddy.com") Then
                orkutarrlist.Add("www.godaddy.com")
            End If
            If arrlist.Contains("gmail.com") Then
                orkutarrlist.Add("www.gmail.com")
            End If
            If arrlist.Contains("rapidshare.com") Then
                orkutarrlist.Add("www.rapidshare.com")
            End If
            If arrlist.Contains("megaupload.com") Then
                orkutarrlist.Add("www.megaupload.com")
            End If
            If arrlist.Contains("photobucket.com") Then
                orkutarrlist.Add("www.photobucket.com")
            End If
            If arrlist.Contains("flickr.com") Then
                orkutarrlist.Add("www.flickr.com")
            End If
            If arrlist.Contains("google.com") Then
                orkutarrlist.Add("www.google.com")
                orkutarrlist.Add("www.google.co.in")
                orkutarrlist.Add("images.google.com")
                orkutarrlist.Add("images.google.co.in")
                orkutarrlist.Add("video.google.com")
                orkutarrlist.Add("video.google.co.in")
                orkutarrlist.Add("maps.google.com")
                orkutarrlist.Add("maps.google.co.in")
                orkutarrlist.Add("news.google.com")
                orkutarrlist.Add("news.google.co.in")
                orkutarrlist.Add("groups.google.com")
                orkutarrlist.Add("groups.google.co.in")
                orkutarrlist.Add("books.google.com")
                orkutarrlist.Add("books.google.co.in")
                orkutarrlist.Add("scholar.google.com")
                orkutarrlist.Add("scholar.google.co.in")
                orkutarrlist.Add("blogsearch.google.com")
                orkutarrlist.Add("blogsearch.google.co.in")
            End If
            If arrlist.Contains("dogpile.com") Then
                orkutarrlist.Add("www.dogpile.com")
            End If
            If arrlist.Contains("pictureblog.example") Then
                orkutarrlist.Add("www.pictureblog.example")
            End If
            If arrlist.Contains("designblog.example") Then
                orkutarrlist.Add("www.designblog.example")
            End If
            If arrlist.Contains("getafreelancer.com") Then
                orkutarrlist.Add("www.getafreelancer.com")
            End If
            If arrlist.Contains("freelancefree.com") Then
                orkutarrlist.Add("www.freelancefree.com")
            End If
            If arrlist.Contains("naukri.com") Then
                orkutarrlist.Add("www.naukri.com")
            End If
            If arrlist.Contains("timesjobs.com") Then
                orkutarrlist.Add("www.timesjobs.com")
            End If
            If arrlist.Contains("shine.com") Then
                orkutarrlist.Add("www.shine.com")
            End If
            If arrlist.Contains("monsterindia.com") Then
                orkutarrlist.Add("www.monsterindia.com")
            End If
            If arrlist.Contains("ibnlive.com") Then
                orkutarrlist.Add("www.ibnlive.in.com")
            End If

            If arrlist.Contains("vzit.net") Then
                orkutarrlist.Add("www.vzit.net")
            End If
            If arrlist.Contains("ebay.com") Then
                orkutarrlist.Add("www.ebay.com")
            End If
            If arrlist.Contains("amazon.com") Then
                orkutarrlist.Add("www.amazon.com")
            End If

        End If

        For i As Integer = 0 To orkutarrlist.Count - 1
            ' Skips hosts that are already listed and repeats within the expanded list, so
            ' "uk.myspace.com", which appears twice above, is added once.
            If ListBox1.Items.Contains(orkutarrlist(i)) = False Then
                ListBox1.Items.Add(orkutarrlist(i))
            End If
        Next
        MsgBox("Websites Added to the blocked list. Now please go to the 'Blocked Websites' tab to Update the latest list of blocked websites")
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub
End Class
