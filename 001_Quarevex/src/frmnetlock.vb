' Keeps a list of host names to block and applies it by rewriting the Windows hosts file. ListBox1
' holds that list, and every handler reads or changes it. Entries come from three sources: result
' links scraped from a web search page, a site the user types, and preset categories that expand
' to fixed host sets. On load, ListBox1 is rebuilt from hosts-file lines that carry either of two
' addresses. Nothing reaches disk until Button4 deletes and recreates the hosts file from
' ListBox1, maps every entry to the first address, marks the file read-only and offers a restart.
Imports System.Net
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Management
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports ADOX
Public Class frmnetlock

    ''' <summary>
    ''' Searches for the typed text and lists each result link found in the returned HTML as a
    ''' checkable item in CheckedListBox1. The user then picks items there and Button2 adds them to
    ''' the blocked list.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The trimmed text is written back into the box, so the query the user sees is the one
        ' that is sent.
        TextBox1.Text = Trim(TextBox1.Text)
        If TextBox1.Text = "" Then
            Exit Sub
        End If
        ' Old results are cleared before the new search, so the two sets never mix. An empty query
        ' exits above and leaves the old results in place.
        CheckedListBox1.Items.Clear()
        ' Any runtime error after this point moves on to the next statement instead of leaving the
        ' handler. So the status text and progress reset at the end still run.
        On Error Resume Next
        ToolStripStatusLabel1.Text = "Status:Finding..."
        Dim count, start1, end1 As Integer
        Dim s, s1 As String
        s = "<h3 class=r><a href="
        s1 = "class=l"
        ' The query is escaped before it goes into the URL, so "a b" is sent as "a%20b" and
        ' characters such as & cannot split the query string. num=100 asks for up to a hundred
        ' results on the single page that is fetched.
        Dim page As String = "http://www.google.co.in/search?hl=en&q=" + Uri.EscapeDataString(TextBox1.Text) + "&btnG=Google+Search&meta=&aq=f&oq=&num=100"
        start1 = 0
        end1 = 0

        ' Lets the "Finding..." status repaint before GetUrl blocks the UI thread for the whole
        ' request.
        Application.DoEvents()
        ' GetUrl returns an empty string on any failure. Then no marker is found, the list stays
        ' empty and the "No Search Results" branch runs.
        page = GetUrl(page)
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
            start1 = page.IndexOf(s, end1)
            If start1 <> -1 Then
                ' This search starts 10 characters into the matched 20-character heading marker,
                ' so it finds the next "class=l" that follows this result's link.
                end1 = page.IndexOf(s1, start1 + 10)
                If end1 = -1 Then Exit Do
                Dim t As String = page.Substring(start1, end1 - start1)
                t = Replace(t, s, "")
                t = Replace(t, """", "")
                CheckedListBox1.Items.Add(t)
            End If
            count = count + 1
        Loop
        ' Panel1 holds the result list and is shown only when at least one link was found. Label1
        ' reports the count.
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
    ''' Downloads the URL with a WebRequest and reads the whole response body as one string. Any
    ''' exception from creating the request, sending it or reading the body returns an empty string
    ''' instead, and callers treat that as a page with no results.
    ''' </summary>
    Public Function GetUrl(ByVal url As String) As String
        Try
            Dim request As WebRequest = WebRequest.Create(url)
            Dim response As WebResponse = request.GetResponse()
            ' StreamReader with no encoding given reads the body as UTF-8 unless the stream starts
            ' with a byte order mark.
            Dim reader As New StreamReader(response.GetResponseStream())
            GetUrl = reader.ReadToEnd()
            ' Closing frees the connection; only two to one host may be open at once.
            response.Close()
        Catch ex As Exception
            GetUrl = ""
        End Try
    End Function

    ''' <summary>
    ''' Checks every search result. The loop stops when the index reaches the item count, so an
    ''' empty list does nothing.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim loopcount As Integer = 0
        Do While loopcount <> CheckedListBox1.Items.Count
            CheckedListBox1.SetItemChecked(loopcount, True)
            loopcount = loopcount + 1
        Loop
    End Sub

    ''' <summary>
    ''' Unchecks every search result, with the same loop bounds as the check-all link above.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Dim loopcount As Integer = 0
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
                ' addblockedsite takes the Uri host.
                setsite = Replace(CheckedListBox1.Items(stopper).ToString, "http://", "")
                addblockedsite(setsite)
            End If
            stopper = stopper + 1
        Loop
        Application.DoEvents()
        TabControl1.SelectedTab = TabPage2
        Application.DoEvents()
        MsgBox("Done!!", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Rebuilds ListBox1 from the hosts file each time the form loads, so the list shows what is on
    ''' disk. If the hosts file does not exist, the list starts empty.
    ''' </summary>
    Private Sub frmnetlock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim hostspath As String = Environment.SystemDirectory + "\drivers\etc\hosts"
        Dim strLine As String
        Dim iFile As System.IO.StreamReader
        Dim hostsexists As Boolean = System.IO.File.Exists(hostspath)
        If hostsexists = True Then
            iFile = System.IO.File.OpenText(hostspath)
            Do While iFile.Peek <> -1
                strLine = iFile.ReadLine()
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
    ''' Replaces the hosts file with exactly the entries now in ListBox1. Lines that were not loaded
    ''' into the list, including the localhost line skipped on load, are not written back.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim hostspath As String = Environment.SystemDirectory + "\drivers\etc\hosts"
        ' The read-only attribute set at the end of the last save must be cleared first, because
        ' FileInfo.Delete raises an exception on a read-only file.
        FileSystem.SetAttr(hostspath, vbNormal)
        Dim hostsinfo As New System.IO.FileInfo(hostspath)
        hostsinfo.Delete()
        Dim hostswriter As IO.TextWriter
        ' CreateText makes a new file, and its TextWriter writes UTF-8 text.
        hostswriter = IO.File.CreateText(hostspath)
        hostswriter.WriteLine("# Quarevex Blocked Websites!!")
        hostswriter.WriteLine("")
        If ListBox1.Items.Count >= 1 Then
            Dim entry As Integer
            ' entry starts at 0 because an Integer defaults to zero. Each entry becomes one line
            ' with the first address, a space and the host name, in list order.
            Do Until entry = ListBox1.Items.Count
                hostswriter.WriteLine("203.0.113.10" + " " + ListBox1.Items(entry).ToString)
                entry = entry + 1
            Loop
        Else
            ' With an empty list, a blank line takes the place of entries, so the file still has
            ' both the header and the footer comment.
            hostswriter.WriteLine("")
        End If
        hostswriter.WriteLine("")
        hostswriter.WriteLine("# Quarevex Blocked Websites List Ends Here!!")
        hostswriter.Flush()
        hostswriter.Close()
        ' Setting the file read-only again means the next save must clear the attribute before it
        ' can delete the file, as this method does above.
        FileSystem.SetAttr(hostspath, vbReadOnly)
        MsgBox("List Updated.")
        Dim answer As Integer
        answer = MsgBox("You Need to Restart your computer for the changes you made, to take effect. Restart Now?", MsgBoxStyle.YesNo)
        If answer = MsgBoxResult.Yes Then
            ' Runs the system restart command with no delay. End then stops the application at
            ' once, and no further form events run.
            Shell("shutdown.exe -r -t 0", AppWinStyle.MinimizedFocus)
            End
        End If
    End Sub

    ''' <summary>
    ''' Adds one typed site through the same path as search results. Blank input is ignored, and the
    ''' box is cleared after a successful add so the next site can be typed.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TextBox2.Text = Trim(TextBox2.Text)
        If TextBox2.Text = "" Then Exit Sub
        addblockedsite(TextBox2.Text)
        TextBox2.Text = ""
    End Sub

    Private Function addblockedsite(ByVal url As String)
        If InStr(url, "://") = 0 Then url = "http://" & url
        Dim siteuri As New Uri(url)
        url = siteuri.Host
        url = Replace(url, "http://", "")
        If InStr(url, "www.") = 1 Then
            If SrchThruKeys(url) = 0 Then
                ListBox1.Items.Add(url)
            End If
            url = Replace(url, "www.", "")
            If SrchThruKeys(url) = 0 Then
                ListBox1.Items.Add(url)
            End If
        Else
            If SrchThruKeys(url) = 0 Then
                ListBox1.Items.Add(url)
            End If
            If SrchThruKeys("www." & url) = 0 Then
                ListBox1.Items.Add("www." & url)
            End If
        End If
        ' The function has no declared return type, so it returns Object. It always returns 0, and
        ' neither caller uses the value.
        Return 0
    End Function

    ''' <summary>
    ''' Returns 1 when ListBox1.FindStringExact finds an entry for the text, otherwise 0. An empty
    ''' list returns 0 before searching.
    ''' </summary>
    Public Function SrchThruKeys(ByVal site As String)
        If ListBox1.Items.Count <= 0 Then Return 0
        Dim x1 As Integer = ListBox1.FindStringExact(site)
        If x1 >= 0 Then
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Removes the selected entry after the user confirms. The early exit covers a double-click
    ''' with nothing selected. The removal is only in memory until Button4 saves.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        If ListBox1.Items.Count <= 0 OrElse ListBox1.SelectedIndex < 0 Then Exit Sub
        Dim site As String = CStr(ListBox1.Items(ListBox1.SelectedIndex))
        Dim answer As Integer
        answer = MsgBox("Do you want to remove " & site & " from the list of BLOCKED WEBSITES ?", MsgBoxStyle.YesNo)
        If answer = MsgBoxResult.Yes Then
            ' Items.Remove removes the first item equal to the string. Entries added through
            ' addblockedsite or Button5 are not duplicated, so that is the selected one.
            ListBox1.Items.Remove(site)
            MsgBox("Removed : " & site, MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Fills CheckedListBox2 with the fixed domains of the selected category. Each branch clears
    ''' the list first, so the Contains checks only matter if a branch named the same domain twice.
    ''' A selection that matches no branch leaves the list as it was.
    ''' </summary>
    Private Sub ListBox2_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedValueChanged
        ' SelectedItem is an Object compared with a string, so the comparison is late-bound. With
        ' nothing selected, SelectedItem is Nothing and matches no category name.
        If ListBox2.SelectedItem = "Adult Sites" Then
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

        ' The domain strings added in these branches are the keys Button5 looks up. A domain added
        ' here without a matching check in Button5 adds nothing when applied.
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

    ''' <summary>
    ''' Opens frmlockshort as a child of Frmmain and disposes this form. Changes to ListBox1 that
    ''' Button4 has not saved are lost.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        frmlockshort.MdiParent = Frmmain
        frmlockshort.Show()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Expands each checked category domain into a fixed set of host names and appends to ListBox1
    ''' those not already listed. Like the other add paths, this only changes the in-memory list.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim arrlist As New ArrayList
        Dim blockarrlist As New ArrayList
        arrlist.Clear()
        blockarrlist.Clear()
        If CheckedListBox2.Items.Count > 0 Then
            Dim item As Object
            ' CheckedItems gives the checked domain strings, and these are the keys matched by the
            ' Contains checks below.
            For Each item In CheckedListBox2.CheckedItems
                arrlist.Add(item)
            Next
        End If
        If arrlist.Count > 0 Then
            If arrlist.Contains("orkut.com") Then
                'orkut.com
                blockarrlist.Add("www.orkut.com")
                blockarrlist.Add("www.orkut.co.in")
                blockarrlist.Add("www.orkut.com.br")
                blockarrlist.Add("orkut.com")
                blockarrlist.Add("orkut.co.in")
                blockarrlist.Add("orkut.com.br")
                blockarrlist.Add("m.orkut.com")
                blockarrlist.Add("en.blog.orkut.com")
                blockarrlist.Add("blog.orkut.com")

            End If
            If arrlist.Contains("facebook.com") Then
                'facebook.com
                blockarrlist.Add("apps.facebook.com")
                blockarrlist.Add("www.facebook.com")
                blockarrlist.Add("www.facebook.jp")
                blockarrlist.Add("www.facebook.dk")
                blockarrlist.Add("www.facebook.no")
                blockarrlist.Add("facebook.com")
                blockarrlist.Add("facebook.jp")
                blockarrlist.Add("facebook.dk")
                blockarrlist.Add("facebook.no")
                blockarrlist.Add("blog.facebook.com")
                blockarrlist.Add("blog.facebook.dk")
                blockarrlist.Add("blog.facebook.no")
                blockarrlist.Add("blog.facebook.jp")
                blockarrlist.Add("m.facebook.com")
                blockarrlist.Add("no.facebook.com")
                blockarrlist.Add("login.facebook.com")
                blockarrlist.Add("platform.ak.facebook.com")

            End If
            If arrlist.Contains("myspace.com") Then
                'myspace.com
                blockarrlist.Add("www.myspace.com")
                blockarrlist.Add("myspace.com")
                blockarrlist.Add("in.myspace.com")
                blockarrlist.Add("au.myspace.com")
                blockarrlist.Add("at.myspace.com")
                blockarrlist.Add("vids.myspace.com")
                blockarrlist.Add("groups.myspace.com")
                blockarrlist.Add("music.myspace.com")
                blockarrlist.Add("uk.myspace.com")
                blockarrlist.Add("signups.myspace.com")
                blockarrlist.Add("developer.myspace.com")
                blockarrlist.Add("latino.myspace.com")
                blockarrlist.Add("jobs.myspace.com")
                blockarrlist.Add("it.myspace.com")
                blockarrlist.Add("profile.myspace.com")
                blockarrlist.Add("us.myspace.com")
                ' "uk.myspace.com" is added twice in this branch. The Contains check before adding
                ' to ListBox1 keeps a single copy.
                blockarrlist.Add("uk.myspace.com")
                blockarrlist.Add("cn.profile.myspace.com")
                blockarrlist.Add("collect.myspace.com")
                blockarrlist.Add("be.myspace.com")
                blockarrlist.Add("celebrity.myspace.com")
                blockarrlist.Add("film.myspace.com")
                blockarrlist.Add("la.myspace.com")
                blockarrlist.Add("myspace.co.kr")
                blockarrlist.Add("myspace.de")
                blockarrlist.Add("myspace.fr")
            End If
            If arrlist.Contains("twitter.com") Then
                'twitter.com
                blockarrlist.Add("api.twitter.com")
                blockarrlist.Add("www.twitter.com")
                blockarrlist.Add("twitter.com")
                ' This entry is mixed-case. ListBox1.Items.Contains compares strings by exact
                ' value, so an existing "help.twitter.com" would not stop it from being added,
                ' unlike the case-insensitive SrchThruKeys.
                blockarrlist.Add("Help.twitter.com")
                blockarrlist.Add("explore.twitter.com")
                blockarrlist.Add("dev.twitter.com")
                blockarrlist.Add("twitthis.com")
                blockarrlist.Add("blog.twitter.com")
            End If
            If arrlist.Contains("bebo.com") Then
                'bebo.com
                blockarrlist.Add("api.bebo.com")
                blockarrlist.Add("app.bebo.com")
                blockarrlist.Add("www.bebo.com")
                blockarrlist.Add("bebo.com")
                blockarrlist.Add("bebo(-inc.com)")
                blockarrlist.Add("bebo.co.nz")
                blockarrlist.Add("bebo.co.uk")
                blockarrlist.Add("bebo.com.au")
                blockarrlist.Add("bebo.jp")
                blockarrlist.Add("m.bebo.com")
                blockarrlist.Add("bebo2nd.com")
                blockarrlist.Add("beboband.com")
                blockarrlist.Add("bebobands.com")
                blockarrlist.Add("bebobar.com")
                blockarrlist.Add("bebocdn.net")
                blockarrlist.Add("bebocities.com")
                blockarrlist.Add("bebocollege.com")
                blockarrlist.Add("beboed.com")
                blockarrlist.Add("beboers.com")
                blockarrlist.Add("beboframe.com")
                blockarrlist.Add("beboing.com")
                blockarrlist.Add("beboland.com")
                blockarrlist.Add("bebopub.com")
                blockarrlist.Add("mobebo.com")
                blockarrlist.Add("skin.bebo.com")
                blockarrlist.Add("o.bebo.com")
                blockarrlist.Add("uk.bebo2nd.com")
                blockarrlist.Add("up.bebo2nd.com")
                blockarrlist.Add("upload.bebo.com")
                blockarrlist.Add("upload.bebo2nd.com")
            End If
            If arrlist.Contains("digg.com") Then
                blockarrlist.Add("www.digg.com")
            End If
            If arrlist.Contains("reddit.com") Then
                blockarrlist.Add("www.reddit.com")

            End If
            If arrlist.Contains("stumbleupon.com") Then
                blockarrlist.Add("www.stumbleupon.com")
            End If
            If arrlist.Contains("indianpad.com") Then
                blockarrlist.Add("www.indianpad.com")
            End If
            If arrlist.Contains("ebaumsworld.com") Then
                blockarrlist.Add("www.ebaumsworld.com")
            End If
            If arrlist.Contains("hotklix.com") Then
                blockarrlist.Add("www.hotklix.com")
            End If
            If arrlist.Contains("worldsex.com") Then
                blockarrlist.Add("www.worldsex.com")
            End If
            If arrlist.Contains("redtube.com") Then
                blockarrlist.Add("www.redtube.com")
            End If
            If arrlist.Contains("godaddy.com") Then
                blockarrlist.Add("www.godaddy.com")
            End If
            If arrlist.Contains("gmail.com") Then
                blockarrlist.Add("www.gmail.com")
            End If
            If arrlist.Contains("rapidshare.com") Then
                blockarrlist.Add("www.rapidshare.com")
            End If
            If arrlist.Contains("megaupload.com") Then
                blockarrlist.Add("www.megaupload.com")
            End If
            If arrlist.Contains("photobucket.com") Then
                blockarrlist.Add("www.photobucket.com")
            End If
            If arrlist.Contains("flickr.com") Then
                blockarrlist.Add("www.flickr.com")
            End If
            ' The search-engine domain expands to paired .com and .co.in hosts for each service.
            If arrlist.Contains("google.com") Then
                blockarrlist.Add("www.google.com")
                blockarrlist.Add("www.google.co.in")
                blockarrlist.Add("images.google.com")
                blockarrlist.Add("images.google.co.in")
                blockarrlist.Add("video.google.com")
                blockarrlist.Add("video.google.co.in")
                blockarrlist.Add("maps.google.com")
                blockarrlist.Add("maps.google.co.in")
                blockarrlist.Add("news.google.com")
                blockarrlist.Add("news.google.co.in")
                blockarrlist.Add("groups.google.com")
                blockarrlist.Add("groups.google.co.in")
                blockarrlist.Add("books.google.com")
                blockarrlist.Add("books.google.co.in")
                blockarrlist.Add("scholar.google.com")
                blockarrlist.Add("scholar.google.co.in")
                blockarrlist.Add("blogsearch.google.com")
                blockarrlist.Add("blogsearch.google.co.in")
            End If
            If arrlist.Contains("dogpile.com") Then
                blockarrlist.Add("www.dogpile.com")
            End If
            If arrlist.Contains("pictureblog.example") Then
                blockarrlist.Add("www.pictureblog.example")
            End If
            If arrlist.Contains("designblog.example") Then
                blockarrlist.Add("www.designblog.example")
            End If
            If arrlist.Contains("getafreelancer.com") Then
                blockarrlist.Add("www.getafreelancer.com")
            End If
            If arrlist.Contains("freelancefree.com") Then
                blockarrlist.Add("www.freelancefree.com")
            End If
            If arrlist.Contains("naukri.com") Then
                blockarrlist.Add("www.naukri.com")
            End If
            If arrlist.Contains("timesjobs.com") Then
                blockarrlist.Add("www.timesjobs.com")
            End If
            If arrlist.Contains("shine.com") Then
                blockarrlist.Add("www.shine.com")
            End If
            If arrlist.Contains("monsterindia.com") Then
                blockarrlist.Add("www.monsterindia.com")
            End If
            If arrlist.Contains("ibnlive.com") Then
                blockarrlist.Add("www.ibnlive.in.com")
            End If

            If arrlist.Contains("vzit.net") Then
                blockarrlist.Add("www.vzit.net")
            End If
            If arrlist.Contains("ebay.com") Then
                blockarrlist.Add("www.ebay.com")
            End If
            If arrlist.Contains("amazon.com") Then
                blockarrlist.Add("www.amazon.com")
            End If

        End If

        ' Each host is appended only if ListBox1 has no equal string, so pressing the button twice
        ' adds nothing new. When nothing was checked, the list is empty and this loop does not
        ' run.
        For i As Integer = 0 To blockarrlist.Count - 1
            If ListBox1.Items.Contains(blockarrlist(i)) = False Then
                ListBox1.Items.Add(blockarrlist(i))
            End If
        Next
        ' The message is shown whether or not any host was added, including when no category
        ' domain was checked.
        MsgBox("Websites Added to the blocked list. Now please go to the 'Blocked Websites' tab to Update the latest list of blocked websites")
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub
End Class
