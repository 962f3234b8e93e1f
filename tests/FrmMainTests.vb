Imports Microsoft.Win32

' Drives frmMain as the program does: controls found by name, Text set, a site selected, PerformClick.
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Registry key under the current user where the form keeps the last URL, title, description
    ''' and tags. Each test deletes it before and after it runs.
    ''' </summary>
    Const KeyPath As String = "Software\WELSAVEX\SocialPoster"

    ' No test reads values another test saved.
    Public Sub New()
        ' Passing False means no exception is thrown when the key does not exist yet, which is the
        ' normal state on a fresh machine.
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit makes a new instance for each test and disposes it afterwards, so values written
        ' by Go or by the second start in one test are gone before the next test.
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    ''' <summary>
    ''' Show followed by DoEvents lets the form's load work and pending messages finish, so the site
    ''' list and any saved values are in place before the caller asserts.
    ''' </summary>
    Private Shared Function Open() As Form
        Dim f As New SocialSubmit.frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Ctl(f As Form, name As String) As Control
        ' Find with True also searches nested containers. A name that matches nothing makes the
        ' index 0 throw.
        Return f.Controls.Find(name, True)(0)
    End Function

    ' URL, title, description and tags of one page.
    Shared ReadOnly Page As String() = {"http://example.com/", "Example", "A page", "web,news"}

    Private Shared Sub Fill(f As Form)
        Ctl(f, "txtURL").Text = Page(0)
        Ctl(f, "txtTitle").Text = Page(1)
        Ctl(f, "txtDesc").Text = Page(2)
        Ctl(f, "txtTags").Text = Page(3)
    End Sub

    Private Shared Function Fields(f As Form) As String()
        ' The order matches Page (URL, title, description, tags), so the two arrays compare
        ' position by position.
        Return {Ctl(f, "txtURL").Text, Ctl(f, "txtTitle").Text, Ctl(f, "txtDesc").Text, Ctl(f, "txtTags").Text}
    End Function

    Private Shared Function Saved() As String()
        Using k = Registry.CurrentUser.OpenSubKey(KeyPath)
            ' OpenSubKey gives Nothing when the key is absent, so call this only after Go, Clear
            ' or a double-click has saved.
            Return {k.GetValue("Url"), k.GetValue("Title"), k.GetValue("Body"), k.GetValue("Tags")}
        End Using
    End Function

    <Fact>
    Public Sub StartListsSitesAndLoadsSavedValues()
        Using f = Open()
            Dim lst = CType(Ctl(f, "lstMedia"), ListBox)
            Assert.Equal("Social Poster", f.Text)
            ' The list holds 30 sites, with Yahoo! last at index 29.
            Assert.Equal(30, lst.Items.Count)
            Assert.Equal({"Digg", "Propeller", "Reddit", "Del.icio.us"}, lst.Items.Cast(Of String).Take(4))
            Assert.Equal("Yahoo!", lst.Items(29))
            ' The first site is selected at start, so Go is disabled here only because all four
            ' fields are empty.
            Assert.Equal(0, lst.SelectedIndex)
            Assert.Equal({"", "", "", ""}, Fields(f))
            Assert.False(Ctl(f, "cmdGo").Enabled)
        End Using

        ' Writing the key between two starts shows the form reads it when it opens. With all four
        ' fields filled and a site selected, Go starts enabled.
        Using k = Registry.CurrentUser.CreateSubKey(KeyPath)
            k.SetValue("Url", Page(0))
            k.SetValue("Title", Page(1))
            k.SetValue("Body", Page(2))
            k.SetValue("Tags", Page(3))
        End Using
        Using f = Open()
            Assert.Equal(Page, Fields(f))
            Assert.True(Ctl(f, "cmdGo").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GoEnablesOnlyWithAllFourFieldsAndASite()
        Using f = Open()
            Dim go = Ctl(f, "cmdGo")
            Dim names = {"txtURL", "txtTitle", "txtDesc", "txtTags"}
            ' The check runs before each field is filled. Go is still disabled after three of the
            ' four fields, and the check after the loop shows the fourth enables it.
            For Each name In names
                Assert.False(go.Enabled)
                Ctl(f, name).Text = "x"
            Next
            Assert.True(go.Enabled)
            ' Emptying any single field disables Go, and refilling it enables Go again.
            For Each name In names
                Ctl(f, name).Text = ""
                Assert.False(go.Enabled)
                Ctl(f, name).Text = "x"
                Assert.True(go.Enabled)
            Next
            ' SelectedIndex -1 leaves no site selected, which disables Go even with all fields
            ' filled.
            CType(Ctl(f, "lstMedia"), ListBox).SelectedIndex = -1
            Assert.False(go.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GoAndDoubleClickSaveTheValuesForTheNextStart()
        Using f = Open()
            Fill(f)
            ' Backflip, the one site with a description limit.
            CType(Ctl(f, "lstMedia"), ListBox).SelectedIndex = 18
            CType(Ctl(f, "cmdGo"), Button).PerformClick()
            Assert.Equal(Page, Saved())

            ' The pane reports -1 when a page is done, or a count past its maximum.
            Dim bar = CType(CType(Ctl(f, "StatusStrip1"), StatusStrip).Items("statusProgress"), ToolStripProgressBar)
            ' OnProgressChanged is protected, so reflection raises ProgressChanged without loading
            ' any page.
            Dim progress = GetType(WebBrowser).GetMethod("OnProgressChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' A current value of -1 sets the bar to 0. A value of 150 out of 100 is capped at the
            ' maximum, 100.
            progress.Invoke(Ctl(f, "WebBrowser1"), {New WebBrowserProgressChangedEventArgs(-1, 100)})
            Assert.Equal(0, bar.Value)
            progress.Invoke(Ctl(f, "WebBrowser1"), {New WebBrowserProgressChangedEventArgs(150, 100)})
            Assert.Equal(100, bar.Value)

            ' A double-click on the site does what Go does.
            Ctl(f, "txtTitle").Text = "Other"
            ' OnDoubleClick is protected. Invoking it raises the list's DoubleClick handler, which
            ' saves the changed title.
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl(f, "lstMedia"), {EventArgs.Empty})
            Assert.Equal("Other", Saved()(1))
        End Using
        Using f = Open()
            Assert.Equal({"http://example.com/", "Other", "A page", "web,news"}, Fields(f))
        End Using
    End Sub

    ' Presses the confirmation's button once it opens.
    Private Shared Sub ClickClear(f As Form, answer As DialogResult)
        ' The confirmation box blocks PerformClick until it closes. A timer started beforehand
        ' ticks on the UI thread inside the dialog's message loop and presses the button from
        ' there.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms
                                   For Each b In box.Controls.OfType(Of Button)()
                                       ' The main form is skipped. The & mnemonic is removed so
                                       ' "&Yes" matches DialogResult.Yes.ToString(). The timer
                                       ' stops before the click so it cannot press a second time.
                                       If box IsNot f AndAlso b.Text.Replace("&", "") = answer.ToString() Then t.Stop() : b.PerformClick() : Return
                                   Next
                               Next
                           End Sub
        t.Start()
        CType(Ctl(f, "cmdClear"), Button).PerformClick()
        t.Dispose()
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFormOnlyWhenConfirmed()
        Using f = Open()
            Fill(f)
            CType(Ctl(f, "cmdGo"), Button).PerformClick()

            ' Answering No leaves every field as it was.
            ClickClear(f, DialogResult.No)
            Assert.Equal(Page, Fields(f))

            ClickClear(f, DialogResult.Yes)
            Assert.Equal({"", "", "", ""}, Fields(f))
            Assert.False(Ctl(f, "cmdGo").Enabled)
            ' Clear empties only the form. The registry still holds the values saved by the
            ' earlier Go.
            Assert.Equal(Page, Saved())
        End Using
    End Sub

    <Fact>
    Public Sub TagsMenuCopiesTheThreeFormats()
        Using f = Open()
            Dim tags = Ctl(f, "txtTags")
            tags.Text = "web,news"
            Dim items = tags.ContextMenuStrip.Items
            ' The three items match the three MediaTagsTypes: the comma list as typed, commas
            ' turned to spaces, and each tag in double quotes separated by spaces.
            items("CopyToClipboardToolStripMenuItem").PerformClick()
            Assert.Equal("web,news", Clipboard.GetText())
            items("SpaceToClipboardToolStripMenuItem").PerformClick()
            Assert.Equal("web news", Clipboard.GetText())
            items("QuotesToClipboardToolStripMenuItem").PerformClick()
            Assert.Equal("""web"" ""news""", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub UrlTitleAndDescriptionSelectAllOnFocus()
        Using f = Open()
            For Each name In {"txtURL", "txtTitle", "txtDesc"}
                Dim box = CType(Ctl(f, name), TextBox)
                box.Text = "some text"
                ' The caret is collapsed and focus moved away and back so the focus handler runs
                ' again. DoEvents handles the queued messages before the selection length is
                ' compared with the text length.
                box.Select(0, 0)
                Ctl(f, "txtTags").Focus()
                box.Focus()
                Application.DoEvents()
                Assert.Equal(box.Text.Length, box.SelectionLength)
            Next
        End Using
    End Sub
End Class
