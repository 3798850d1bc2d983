''' <summary>Jobs 7 to 13: a browser tab's page, navigation, search, bookmarks, favourites and blocks.</summary>
Public Class BrowserTabTests
    Inherits FormTest

    <Test> Public Sub LoadFillsTheMenusFromSettingsThenOpensThePage()
        Saved.Bookmarks.Add("http://bookmark.test/")
        Saved.FavBar.Add("http://favourite.test/")
        Saved.searchEngine = "Yahoo"
        Dim tab As IeForm = Open(Page("a", "Page A"))
        Assert.That(tab.searcher.Text, Iz.EqualTo("Yahoo"))
        Assert.That(tab.BookmarksDropDownButton.DropDownItems.Cast(Of ToolStripItem).Last.Text, Iz.EqualTo("http://bookmark.test/"))
        Assert.That(tab.ToolStrip2.Items.Cast(Of ToolStripItem).Last.Text, Iz.EqualTo("http://favourite.test/"))
        Shows(tab, "Page A")
        Assert.That(tab.Icon, Iz.Not.Null)
    End Sub

    <Test> Public Sub EnterLoadsTheTypedAddressAndTheTabFollows()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        Dim b As String = Page("b", "Page B Internet explorer")
        TypeInto(tab.url, b)
        Press(tab.MdiParent, &HFF0D)
        RunUntil(Function() tab.Text = "Page B Global Browser", "the typed page")
        Assert.That(tab.url.Text, Iz.EqualTo(New Uri(b).ToString))
        Assert.That(tab.ToolStripSplitButton3.DropDownItems.Count, Iz.EqualTo(2))
        Assert.That(tab.ToolStripSplitButton3.Enabled)
        Assert.That(tab.state.Text, Iz.EqualTo("Done"))
        Assert.That(tab.ProgressBar.Value, Iz.EqualTo(100))
        Assert.That(tab.ToolStripButton4.Visible, Iz.False)
        Assert.That(tab.state.Image, Iz.Null)
    End Sub

    <Test> Public Sub PagesOfASiteWithAFaviconLoadOneAfterAnother()
        Dim icon As New IO.MemoryStream
        Using image As New Bitmap(16, 16)
            image.Save(icon, Imaging.ImageFormat.Png)
        End Using
        Dim site As New Net.HttpListener
        site.Prefixes.Add("http://127.0.0.2/")
        site.Start()
        Dim serve As New Threading.Thread(Sub()
                                              Try
                                                  Do
                                                      Dim asked As Net.HttpListenerContext = site.GetContext()
                                                      Dim path As String = asked.Request.Url.AbsolutePath
                                                      Dim body() As Byte = If(path = "/favicon.ico", icon.ToArray, Text.Encoding.UTF8.GetBytes("<html><head><title>" & path & "</title></head></html>"))
                                                      asked.Response.ContentLength64 = body.Length
                                                      asked.Response.OutputStream.Write(body, 0, body.Length)
                                                      asked.Response.Close()
                                                  Loop
                                              Catch ex As Exception
                                              End Try
                                          End Sub) With {.IsBackground = True}
        serve.Start()
        Try
            Dim tab As IeForm = Open("http://127.0.0.2/one")
            Dim first As Icon = tab.Icon
            TypeInto(tab.url, "http://127.0.0.2/two")
            Press(tab.MdiParent, &HFF0D)
            WaitFor(Function() tab.Text = "/two" And Not tab.ToolStripButton4.Visible And tab.Icon IsNot first, "the second page")
        Finally
            site.Close()
        End Try
    End Sub

    <Test> Public Sub BackForwardBackListRefreshStopAndHome()
        Dim a As String = Page("a", "Page A")
        Dim tab As IeForm = Open(a)
        tab.url.Text = Page("b", "Page B")
        tab.go.PerformClick()
        Shows(tab, "Page B")
        tab.ToolStripSplitButton3.PerformButtonClick()
        Shows(tab, "Page A")
        tab.ToolStripButton3.PerformClick()
        Shows(tab, "Page B")
        tab.ToolStripSplitButton3.DropDownItems(0).PerformClick()
        Shows(tab, "Page A")
        Page("a", "Page A again")
        tab.ToolStripButton5.PerformClick()
        Shows(tab, "Page A again")
        tab.RefreshToolStripMenuItem.PerformClick()
        tab.ToolStripButton4.PerformClick()
        Assert.That(tab.state.Image, Iz.Null)
        tab.url.Text = Page("c", "Page C")
        tab.go.PerformClick()
        tab.ToolStripButton4.PerformClick()
        Pump()
        Assert.That(tab.Text, Iz.EqualTo("Page A again"))
        tab.ToolStripButton1.PerformClick()
        WaitFor(Function() tab.browser.Url.LocalPath = a And tab.ToolStripSplitButton3.DropDownItems.Count = 6, "home")
    End Sub

    <Test> Public Sub SearchGoesToTheChosenEngineWhichIsSaved()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        Assert.That(tab.searcher.Text, Iz.EqualTo("Google"))
        TypeInto(tab.searcher, "a b&c")
        Press(tab.MdiParent, &HFF0D)
        WaitFor(Function() tab.browser.Url.AbsoluteUri.StartsWith("http://www.google.com/search?q=a%20b%26c&"), "Google")
        tab.YahooToolStripMenuItem.PerformClick()
        Assert.That(Saved.searchEngine, Iz.EqualTo("Yahoo"))
        TypeInto(tab.searcher, "a b&c")
        Dim search As ToolStripSplitButton = tab.ToolStripSplitButton1
        ClickAt(tab.ToolStrip1, New Rectangle(search.Bounds.Location, search.ButtonBounds.Size))
        WaitFor(Function() tab.browser.Url.AbsoluteUri.StartsWith("http://search.yahoo.com/search?p=a%20b%26c&"), "Yahoo")
        For Each engine As ToolStripItem In {tab.GoogleToolStripMenuItem, tab.YouTubeToolStripMenuItem}
            engine.PerformClick()
            TypeInto(tab.searcher, If(engine Is tab.GoogleToolStripMenuItem, "", "y"))
            Press(tab.MdiParent, &HFF0D)
            Pump()
            Assert.That(tab.browser.Url.AbsoluteUri, Does.StartWith("http://search.yahoo.com/search?p=a%20b%26c&"), engine.Text)
        Next
        Assert.That(Saved.searchEngine & tab.searcher.Text, Iz.EqualTo("YouTubey"))
    End Sub

    <Test> Public Sub BookmarksAreAddedGoneToKeptAndRemoved()
        Dim a As String = Page("a", "Page A")
        Dim tab As IeForm = Open(a)
        tab.BookmarkThisPageToolStripMenuItem.PerformClick()
        Assert.That(Saved.Bookmarks, Iz.EqualTo({New Uri(a).AbsoluteUri}))
        Dim b As String = Page("b", "Page B")
        Dim replied As Func(Of Boolean) = Reply("Add Custom Bookmark", b)
        tab.AddBookmarkToolStripMenuItem.PerformClick()
        Assert.That(replied() And Saved.Bookmarks.Contains(b))
        tab.BookmarksDropDownButton.DropDownItems.Cast(Of ToolStripItem).Last.PerformClick()
        Shows(tab, "Page B")
        tab.BookmarkToolStripMenuItem.PerformClick()
        Saved.Reload()
        Assert.That(Saved.Bookmarks.Count, Iz.EqualTo(3), "kept for the next start")
        Dim removed As Func(Of Boolean) = Answer(Function(f) TypeOf f Is Bookmark_Editor, Sub(f)
                                                                                             Dim editor As Bookmark_Editor = CType(f, Bookmark_Editor)
                                                                                             editor.ListBox1.SelectedItem = b
                                                                                             editor.Button1.PerformClick()
                                                                                             editor.Close()
                                                                                         End Sub)
        tab.EditBookmarksToolStripMenuItem.PerformClick()
        Assert.That(removed())
        Saved.Reload()
        Forms.Form1.OpenNewTabToolStripMenuItem.PerformClick()
        Dim items As String() = CType(Forms.Form1.ActiveMdiChild, IeForm).BookmarksDropDownButton.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray
        Assert.That(items, Has.No.Member(b).And.Member(New Uri(a).AbsoluteUri))
    End Sub

    <Test> Public Sub FavouritesAreAddedAndOpenHereOrInANewTab()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        ClickAt(tab.ToolStrip2, tab.ToolStripButton2.Bounds)
        Dim favourite As ToolStripItem = tab.ToolStrip2.Items.Cast(Of ToolStripItem).Last
        Assert.That(Saved.FavBar.Cast(Of String), Iz.EqualTo({favourite.Text}))
        tab.url.Text = Page("b", "Page B")
        tab.go.PerformClick()
        Shows(tab, "Page B")
        ClickAt(tab.ToolStrip2, favourite.Bounds)
        Shows(tab, "Page A")
        Dim dragged As String = Page("c", "Page C")
        Dim link As New DragEventArgs(New DataObject(DataFormats.Text, dragged), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        Dim bar As IDropTarget = tab.ToolStrip2
        bar.OnDragEnter(link)
        Assert.That(link.Effect = DragDropEffects.Copy And tab.ToolStrip2.Items.Cast(Of ToolStripItem).Last.Text = dragged, "the link dragged over the bar")
        bar.OnDragLeave(EventArgs.Empty)
        bar.OnDragEnter(link)
        bar.OnDragDrop(link)
        Assert.That(Saved.FavBar.Cast(Of String), Iz.EqualTo({favourite.Text, dragged}))
        Assert.That(tab.ToolStrip2.Items.Cast(Of ToolStripItem).Count(Function(i) i.Text = dragged), Iz.EqualTo(1), "the dropped link")
        Dim opened As Func(Of Boolean) = Answer(Function(f) TypeOf f Is navbaropt, Sub(f)
                                                                                      CType(f, navbaropt).CheckBox1.Checked = True
                                                                                      f.Close()
                                                                                  End Sub)
        tab.ToolStripMenuItem1.PerformClick()
        Assert.That(opened() And Saved.OpenFavBarItemInNewFuckngTab)
        ClickAt(tab.ToolStrip2, favourite.Bounds)
        Assert.That(Forms.Form1.MdiTabStrip2.Tabs.VisibleCount, Iz.EqualTo(2))
        Shows(Forms.Form1.ActiveMdiChild, "Page A")
    End Sub

    <Test> Public Sub BlockedSitesShowTheBlockTextAndOthersLoadOnce()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        Dim added As Func(Of Boolean) = Answer(Function(f) TypeOf f Is BlockList, Sub(f)
                                                                                     Dim list As BlockList = CType(f, BlockList)
                                                                                     For Each site As String In {"blocked", "banned"}
                                                                                         list.TextBox1.Text = site
                                                                                         list.Button1.PerformClick()
                                                                                     Next
                                                                                     f.Close()
                                                                                 End Sub)
        tab.BlockedSitesToolStripMenuItem.PerformClick()
        Assert.That(added() And Saved.BlockedSites.Count = 2)
        tab.url.Text = Page("banned", "Banned")
        tab.go.PerformClick()
        Assert.That(tab.browser.DocumentText, Iz.EqualTo(Global_Browser.My.Resources.BlockText))
        tab.url.Text = Page("b", "Page B")
        tab.go.PerformClick()
        Shows(tab, "Page B")
        Pump()
        Assert.That(tab.ToolStripSplitButton3.DropDownItems.Cast(Of ToolStripItem).Count(Function(i) i.Text = tab.url.Text), Iz.EqualTo(1), "loaded once")
        tab.url.Text = Page("blocked", "Blocked")
        tab.ToolStripButton6.PerformClick()
        Shows(tab, "Blocked")
        Assert.That(tab.browser.DocumentText, Iz.EqualTo(Global_Browser.My.Resources.BlockText), "blocked after loading")
    End Sub
End Class
