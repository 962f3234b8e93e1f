Imports Microsoft.Win32

Public Class frmMain

    '========================================
    ' Declare variables
    '========================================
    Dim MediaList() As MediaWebsiteType


    '========================================
    ' Form Events
    '========================================

    ' Select all text in url when clicked into
    Private Sub txtURL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.GotFocus
        txtURL.SelectAll()
    End Sub

    ' If required elements selected, then enable go button
    Private Sub txtURL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.TextChanged
        ' Go is enabled only when all four fields have text and a site is selected. All the text
        ' boxes and the site list call this one check.
        cmdGo.Enabled = ((txtURL.Text <> "") And (txtTitle.Text <> "") And (txtDesc.Text <> "") And (txtTags.Text <> "") And (lstMedia.SelectedIndex <> -1))
    End Sub

    ''' <summary>
    ''' Clears only the form. The saved registry values stay until Go is next pressed.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' Confirm clear request
        If MsgBox("Are you sure?", MsgBoxStyle.YesNo, "Social Poster") = MsgBoxResult.Yes Then
            ' Clearing a field fires TextChanged, which disables Go.
            txtURL.Text = ""
            txtTitle.Text = ""
            txtDesc.Text = ""
            txtTags.Text = ""
        End If

    End Sub

    ' Load form values
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The 29 here is the upper bound, giving entries 0 to 29. Adding a site means raising it
        ' and filling the new index.
        MediaList = New MediaWebsiteType(29) {}
        ' Define form title
        Me.Text = My.Application.Info.Title

        ' Load pre defined data list
        MediaList(0).sName = "Digg"
        MediaList(0).sUrl = "http://digg.com/submit?phase=2&url=[[url]]&title=[[title]]&bodytext=[[body]]&topic="

        MediaList(1).sName = "Propeller"
        MediaList(1).sUrl = "http://www.propeller.com/submit?storyUrl=[[url]]&storyTitle=[[title]]&storyText=[[body]]&storyTags=[[tags]]"

        MediaList(2).sName = "Reddit"
        MediaList(2).sUrl = "http://reddit.com/submit?url=[[url]]&title=[[title]]"

        MediaList(3).sName = "Del.icio.us"
        MediaList(3).TagType = MediaTagsTypes.MediaTagsTypesSpaces
        MediaList(3).sUrl = "http://del.icio.us/post/?url=[[url]]&title=[[title]]&notes=[[body]]&tags=[[tags]]"

        MediaList(4).sName = "StumbleUpon"
        MediaList(4).sUrl = "http://www.stumbleupon.com/submit?url=[[url]]&title=[[title]]&newcomment=[[body]]&tagnames=[[tags]]"

        MediaList(5).sName = "Socia Logs"
        MediaList(5).sUrl = "http://socialogs.com/add_story.php?story_url=[[url]]&story_title=[[title]]&story_desc=[[body]]&story_tags=[[tags]]"

        MediaList(6).sName = "Indianpad"
        MediaList(6).sUrl = "http://www.indianpad.com/submit.php?url=[[url]]"

        MediaList(7).sName = "Google"
        MediaList(7).sUrl = "http://www.google.com/bookmarks/mark?op=add&bkmk=[[url]]&title=[[title]]&labels=[[tags]]&annotation=[[body]]&cd=bm&btnA=Add"

        MediaList(8).sName = "Technorati"
        ' This address has no [[tags]] placeholder, so the quoted tag format only takes effect if
        ' one is added.
        MediaList(8).TagType = MediaTagsTypes.MediaTagsTypesQuotes
        MediaList(8).sUrl = "http://technorati.com/faves/?add=[[url]]"

        MediaList(9).sName = "Furl"
        MediaList(9).sUrl = "http://www.furl.net/savedialog.jsp?p=1&t=[[title]]&u=[[url]]&r=&v=1&description=[[body]]&keywords=[[tags]]&c=[[body]]"

        MediaList(10).sName = "Diigo"
        MediaList(10).TagType = MediaTagsTypes.MediaTagsTypesSpaces
        MediaList(10).sUrl = "http://www.diigo.com/post?b_mode=0&c_mode=0&url=[[url]]&title=[[title]]&comments=[[body]]&tags=[[tags]]"

        MediaList(11).sName = "Wirefan"
        MediaList(11).sUrl = "http://www.wirefan.com/grpost.php?d=[[body]]&u=[[url]]&h=[[title]]&t=[[tags]]"

        MediaList(12).sName = "Bibsonomy"
        MediaList(12).sUrl = "http://www.bibsonomy.org/ShowBookmarkEntry?c=b&jump=yes&url=[[url]]&description=[[title]]&extended=[[body]]&tags=[[tags]]"

        MediaList(13).sName = "Blinklist"
        MediaList(13).sUrl = "http://www.blinklist.com/?Action=Blink/addblink.php&Description=[[body]]&Url=[[url]]&Title=[[title]]&Tag=[[tags]]"

        MediaList(14).sName = "Blogmemes"
        MediaList(14).sUrl = "http://www.blogmemes.net/post.php?title=[[title]]&url=[[url]]&content_body=[[body]]&meme_tags=[[tags]]&meme_trackback=[[url]]&content_type=0&step=2&debates=&favicon="

        MediaList(15).sName = "Faves.Com"
        MediaList(15).sUrl = "http://bluedot.us/Authoring.aspx?u=[[url]]&t=[[title]]&noteText=[[body]]&tagsText=[[tags]]"

        MediaList(16).sName = "Ask Jeeves"
        MediaList(16).sUrl = "http://myjeeves.ask.com/mysearch/BookmarkIt?v=1.2&t=webpages&url=[[url]]&title=[[title]]&abstext=[[body]]&tagField=[[tags]]"

        MediaList(17).sName = "Simpy"
        MediaList(17).sUrl = "http://www.simpy.com/simpy/LinkAdd.do?href=[[url]]&title=[[title]]&tags=[[tags]]&note=[[body]]"

        MediaList(18).sName = "Backflip"
        ' Backflip is the only entry with a text limit. Zero, the default, means the description
        ' is sent whole.
        MediaList(18).nTextLimit = 200
        MediaList(18).sUrl = "http://www.backflip.com/add_page_pop.ihtml?url=[[url]]&title=[[title]]&note=[[body]]"

        MediaList(19).sName = "Spurl"
        MediaList(19).sUrl = "http://www.spurl.net/spurl.php?url=[[url]]&title=[[title]]&tags=[[tags]]&description=[[body]]"

        MediaList(20).sName = "Newsvine"
        MediaList(20).sUrl = "http://www.newsvine.com/_tools/seed&save?u=[[url]]&h=[[title]]&s=[[body]]&t=[[tags]]"

        MediaList(21).sName = "Netvouz"
        MediaList(21).sUrl = "http://www.netvouz.com/action/submitBookmark?url=[[url]]&name=[[title]]&description=[[body]]&tags=[[tags]]&title=[[title]]"

        MediaList(22).sName = "Folkd"
        MediaList(22).sUrl = "http://www.folkd.com/submit/[[url]]"

        MediaList(23).sName = "Blinkbits"
        MediaList(23).sUrl = "http://blinkbits.com/bookmarklets/save.php?v=1&source_url=[[url]]&title=[[title]]&body=[[body]]&blink_name=[[tags]]&Pop=no"

        MediaList(24).sName = "Bmaccess"
        MediaList(24).sUrl = "http://www.bmaccess.net/webtool/crap.php?title=[[title]]&url=[[url]]&description=[[body]]&tagname=[[tags]]"

        MediaList(25).sName = "Shadows"
        MediaList(25).sUrl = "http://www.shadows.com/bookmark/saveLink.rails?page=[[url]]&title=[[title]]&comments=[[body]]&tag=[[tags]]"

        MediaList(26).sName = "Smarking"
        MediaList(26).sUrl = "http://smarking.com/editbookmark/?url=[[url]]&title=[[title]]&languages=English&doctype=Web page&tags=[[tags]]&description=[[body]]"

        MediaList(27).sName = "Sphinn"
        ' This address has no placeholders, so the page opens with no fields filled in.
        MediaList(27).sUrl = "http://sphinn.com/submit"

        MediaList(28).sName = "Magnolia"
        MediaList(28).sUrl = "http://ma.gnolia.com/beta/bookmarklet/add?title=[[title]]&description=[[body]]&url=[[url]]&tags=[[tags]]"

        MediaList(29).sName = "Yahoo!"
        MediaList(29).sUrl = "http://myweb2.search.yahoo.com/myresults/bookmarklet?title=[[title]]&popup=true&u=[[url]]"

        ' Load data into media list
        For N As Integer = 0 To MediaList.GetUpperBound(0)
            ' The list position must match the MediaList index, because cmdGo_Click uses
            ' lstMedia.SelectedIndex to pick the entry.
            lstMedia.Items.Add(MediaList(N).sName)
        Next N

        ' Set first row now as selection
        If lstMedia.Items.Count > 0 Then
            ' Selecting a row fires SelectedIndexChanged, which re-runs the Go check while the
            ' fields are still empty.
            lstMedia.SelectedIndex = 0
        End If

        ' Load saved local values 
        Dim RegKey As RegistryKey
        ' Opened read-only. On first run the key is absent, Nothing comes back, and the fields
        ' stay empty.
        RegKey = Registry.CurrentUser.OpenSubKey("Software\WELSAVEX\SocialPoster", False)
        If Not RegKey Is Nothing Then
            ' A missing value returns Nothing, which leaves the text box empty. Each assignment
            ' fires TextChanged, so Go becomes enabled once all four are loaded.
            txtURL.Text = RegKey.GetValue("Url")
            txtTitle.Text = RegKey.GetValue("Title")
            txtDesc.Text = RegKey.GetValue("Body")
            txtTags.Text = RegKey.GetValue("Tags")
            RegKey.Close()
        End If
    End Sub

    ' Save values and build URL
    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click

        ' Define form title
        Me.Text = My.Application.Info.Title

        ' Save values for next load
        Dim RegKey As RegistryKey
        ' CreateSubKey opens the key or creates it. The values are saved before building the
        ' address, so they are kept even if the page fails to load.
        RegKey = Registry.CurrentUser.CreateSubKey("Software\WELSAVEX\SocialPoster", RegistryKeyPermissionCheck.Default)
        RegKey.SetValue("Url", txtURL.Text)
        RegKey.SetValue("Title", txtTitle.Text)
        RegKey.SetValue("Body", txtDesc.Text)
        RegKey.SetValue("Tags", txtTags.Text)
        RegKey.Close()

        ' Build URL
        Dim sUrl As String
        Dim nMedia As Integer
        nMedia = lstMedia.SelectedIndex
        ' The template's placeholders are [[url]], [[title]], [[body]] and [[tags]]. Replace swaps
        ' every copy, so Furl, which uses [[body]] twice, gets the description in both places.
        sUrl = MediaList(nMedia).sUrl
        ' Each value is escaped, so an &, #, + or % in it stays inside its own parameter.
        sUrl = Replace(sUrl, "[[url]]", Uri.EscapeDataString(txtURL.Text))
        sUrl = Replace(sUrl, "[[title]]", Uri.EscapeDataString(txtTitle.Text))

        ' Limit body text to required limit
        If MediaList(nMedia).nTextLimit <> 0 Then
            ' Cut the description to the site's limit. Math.Min keeps Substring in range, so with
            ' a limit of 200 a 150-character description is kept whole and a 350-character one is
            ' cut to its first 200 characters.
            sUrl = Replace(sUrl, "[[body]]", Uri.EscapeDataString(txtDesc.Text.Substring(0, Math.Min(txtDesc.Text.Length, MediaList(nMedia).nTextLimit))))
        Else
            sUrl = Replace(sUrl, "[[body]]", Uri.EscapeDataString(txtDesc.Text))
        End If

        ' Depending on Media, format the tags as required
        sUrl = Replace(sUrl, "[[tags]]", Uri.EscapeDataString(GetTags(txtTags.Text, MediaList(nMedia).TagType)))

        ' Remove any spaces - may not work in all forms
        sUrl = Replace(sUrl, " ", "%20")

        ' Navigate to above URL
        WebBrowser1.Navigate(sUrl)

    End Sub

    ' Select all text in title when clicked into
    Private Sub txtTitle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.GotFocus
        txtTitle.SelectAll()
    End Sub

    ' Change go button status
    Private Sub txtTitle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
        ' Title changes share the URL box's Go check.
        txtURL_TextChanged(sender, e)
    End Sub

    ' Select all text in description when clicked into
    Private Sub txtDesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesc.GotFocus
        txtDesc.SelectAll()
    End Sub

    ' Change go button status
    Private Sub txtDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesc.TextChanged
        txtURL_TextChanged(sender, e)
    End Sub

    ' Change go button status
    Private Sub txtTags_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTags.TextChanged
        txtURL_TextChanged(sender, e)
    End Sub

    ' Handle double click as same as clicking button
    Private Sub lstMedia_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMedia.DoubleClick
        ' While Go is enabled, a double-click does everything Go does, including saving the values.
        If cmdGo.Enabled Then cmdGo_Click(sender, e)
    End Sub

    ' Change go button status
    Private Sub lstMedia_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMedia.SelectedIndexChanged
        ' A change of site re-runs the Go check.
        txtURL_TextChanged(sender, e)
    End Sub

    ' Set progress to bar
    Private Sub WebBrowser1_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowser1.ProgressChanged
        statusProgress.Minimum = 0
        ' Maximum is set before Value so the new value is kept within this page's range; the
        ' -1 sent when a page is done shows as an empty bar.
        statusProgress.Maximum = CInt(e.MaximumProgress)
        statusProgress.Value = Math.Max(0, Math.Min(CInt(e.CurrentProgress), statusProgress.Maximum))
    End Sub

    ' Set status text to message
    Private Sub WebBrowser1_StatusTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser1.StatusTextChanged
        statusMsg.Text = WebBrowser1.StatusText
    End Sub


    '========================================
    ' Standard functions
    '========================================

    ' Change all the comma tags into desired tag type
    Private Function GetTags(ByVal sCommaTags As String, ByVal TagType As MediaTagsTypes) As String
        ' If require comma then just return string
        If TagType = MediaTagsTypes.MediaTagsTypesComma Then
            ' For tags "web,news", comma type returns the text unchanged, spaces gives "web news",
            ' and any other type gives "web" "news" with each tag in quotes. Spaces typed after
            ' commas are kept.
            Return sCommaTags
        End If

        ' If require spaces instead of commas then replace
        If TagType = MediaTagsTypes.MediaTagsTypesSpaces Then
            Return Replace(sCommaTags, ",", " ")
        End If

        ' Otherwise wrap each tag in quotes
        Return Chr(34) & Replace(sCommaTags, ",", Chr(34) & " " & Chr(34)) & Chr(34)
    End Function

    Private Sub CopyToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        ' The comma format copies the tags exactly as typed.
        Clipboard.SetData(DataFormats.Text, txtTags.Text)
    End Sub

    Private Sub SpaceToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpaceToClipboardToolStripMenuItem.Click
        Clipboard.SetData(DataFormats.Text, GetTags(txtTags.Text, MediaTagsTypes.MediaTagsTypesSpaces))
    End Sub

    Private Sub QuotesToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuotesToClipboardToolStripMenuItem.Click
        Clipboard.SetData(DataFormats.Text, GetTags(txtTags.Text, MediaTagsTypes.MediaTagsTypesQuotes))
    End Sub

    ''' <summary>
    ''' cmdGo_Click resets the caption, and this adds the loaded page's title after it.
    ''' </summary>
    Private Sub WebBrowser1_DocumentTitleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser1.DocumentTitleChanged
        'Define form title
        Me.Text = My.Application.Info.Title & " - " & WebBrowser1.DocumentTitle
    End Sub
End Class
