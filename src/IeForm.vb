Option Compare Text
Imports System.Windows.Forms
Imports System.IO
Imports System.Net

''' <summary>
''' Hosts one WebBrowser control as a browser page, which other code opens as an MDI child of Form1
''' after setting urltoGo. Load fills the bookmark menu and favourites bar from saved settings, then
''' loadUrlToGo starts the first navigation. After that, the Navigating, Navigated, ProgressChanged and
''' DocumentCompleted events keep the address box, title, back list, status text, progress and site
''' icons in step with the page. The settings collections Bookmarks, FavBar, BlockedSites and
''' AutoFill, and the searchEngine value, are shared with other forms and saved right after each
''' change here. The SmartClient timer runs from the start, switching Timer1's page-colour matching
''' on or off and swapping the go and refresh buttons as the typed address drifts from the loaded
''' one.
''' </summary>
Public Class IeForm
    ''' <summary>
    ''' Load reads this once and passes it to loadUrlToGo, so a caller must assign it before Show for it to
    ''' be the first page loaded.
    ''' </summary>
    Public urltoGo As String
    Dim tempCliptext As String
    Dim draggedLink As String
    Private Sub IeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = My.Resources.Globe
        ' Mono's ToolStripTextBox sizes itself from its text and leaves its hosted box 1 px wide when
        ' the text is set after the first layout; a minimum width keeps the designer's width.
        url.Control.MinimumSize = New Size(300, 0)
        searcher.Control.MinimumSize = New Size(100, 0)
        searcher.Text = My.Settings.searchEngine
        ' Favicon requests are made only when a network is reported available. Offline, the same
        ' entries are added as text-only items, so the menus still list every saved address.
        If My.Computer.Network.IsAvailable Then
            For Each bm As String In My.Settings.Bookmarks
                ' Each faviconOrFile call makes a blocking web request, so form load time grows with
                ' the number of saved bookmarks and favourites and with how fast their servers
                ' answer.
                BookmarksDropDownButton.DropDownItems.Add(bm, faviconOrFile(bm))
            Next

            For Each fav As String In My.Settings.FavBar
                ToolStrip2.Items.Add(fav, faviconOrFile(fav))
            Next

            GoogleToolStripMenuItem.Image = faviconOrFile("http://www.google.com")
            ' Reuses the same Image object, so the icon is fetched once for both the search menu
            ' and the status-bar tasks menu.
            GoogleToolStripMenuItem1.Image = GoogleToolStripMenuItem.Image
        Else
            For Each bm As String In My.Settings.Bookmarks
                BookmarksDropDownButton.DropDownItems.Add(bm)
            Next

            For Each fav As String In My.Settings.FavBar
                ToolStrip2.Items.Add(fav)
            Next
        End If
        ' Runs only after the menus are filled, so the first page starts loading after all
        ' bookmark and favourites icons have been fetched.
        loadUrlToGo()
        ' ToolStripManager.Renderer is shared by every tool strip in the application that uses
        ' ManagerRenderMode, not just this form's. ContextMenuStrip1 is set to Professional mode
        ' in the designer, so it does not pick up the shared renderer and needs its own instance.
        ToolStripManager.Renderer = New Office2007Renderer.Office2007Renderer
        ContextMenuStrip1.Renderer = New Office2007Renderer.Office2007Renderer
    End Sub
    ''' <summary>
    ''' Copies urltoGo into the address box without waiting for the page. Navigated later overwrites
    ''' url.Text with the address actually reached, such as after a redirect.
    ''' </summary>
    Sub loadUrlToGo()
        browser.Navigate(urltoGo)
        url.Text = urltoGo
    End Sub
    Private Sub browser_DocumentTitleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles browser.DocumentTitleChanged
        Text = browser.DocumentTitle
    End Sub
    ''' <summary>
    ''' Bit40, Bit56, Bit128 and Fortezza count as secure, while Unknown and Insecure count as not
    ''' secure. Mixed matches none of the checks, so the previous display is left in place for it.
    ''' </summary>
    Private Sub browser_EncryptionLevelChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles browser.EncryptionLevelChanged
        If browser.EncryptionLevel = WebBrowserEncryptionLevel.Bit128 Then
            connectionSec()
        End If
        If browser.EncryptionLevel = WebBrowserEncryptionLevel.Bit40 Then
            connectionSec()
        End If
        If browser.EncryptionLevel = WebBrowserEncryptionLevel.Bit56 Then
            connectionSec()
        End If
        If browser.EncryptionLevel = WebBrowserEncryptionLevel.Fortezza Then
            connectionSec()
        End If
        If browser.EncryptionLevel = WebBrowserEncryptionLevel.Unknown Then
            connectionUnSec()
        End If
        If browser.EncryptionLevel = WebBrowserEncryptionLevel.Insecure Then
            connectionUnSec()
        End If
    End Sub
    ''' <summary>
    ''' Marks icona green and puts the lock image on SecIcon. SecIcon starts hidden in the designer,
    ''' so its image shows only once it is made visible.
    ''' </summary>
    Private Sub connectionSec()
        icona.ToolTipText = "Connection Secure"
        icona.BackColor = Color.LightGreen
        SecIcon.Image = My.Resources.Lock
    End Sub
    Private Sub connectionUnSec()
        icona.ToolTipText = "Connection is not Secure"
        ' Restores icona from ToolStrip1's current colour, which Timer1 may have tinted to the
        ' page background, so the two stay matched.
        icona.BackColor = ToolStrip1.BackColor
        SecIcon.Image = My.Resources.Unlock
    End Sub
    Private Sub browser_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles browser.Navigated
        url.Text = browser.Url.ToString
        Me.Text = browser.DocumentTitle
        ' Option Compare Text does not reach String.Contains or Replace, so only this exact
        ' capitalisation of the phrase is replaced in the window title.
        If browser.DocumentTitle.Contains("Internet explorer") Then
            Me.Text = browser.DocumentTitle.Replace("Internet explorer", "Global Browser")
        End If
        ' A page with no title, such as a plain local file, shows its address as the window text
        ' instead.
        If browser.DocumentTitle = "" Then
            Me.Text = url.Text
        End If
        state.Image = Nothing
        ' Every navigation appends an entry to the back drop-down, with its own blocking favicon
        ' fetch. Entries are never removed here, so revisiting a page adds a duplicate and the
        ' list grows for the life of the tab.
        ToolStripSplitButton3.DropDownItems.Add(browser.Url.ToString, faviconOrFile(browser.Url.ToString))
        ' The back button follows the control's own history, not the drop-down, which can still
        ' hold entries while CanGoBack is False.
        If browser.CanGoBack = False Then
            ToolStripSplitButton3.Enabled = False
        Else
            ToolStripSplitButton3.Enabled = True
        End If
        ' The check runs after the page has already loaded and matches substrings, so an entry
        ' "ads" blocks any address containing "uploads". A match replaces the page with the
        ' built-in block text.
        For Each sx As String In My.Settings.BlockedSites
            If browser.Url.ToString.Contains(sx) Then
                browser.DocumentText = My.Resources.BlockText
            End If
        Next
    End Sub
    Private Sub browser_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles browser.Navigating
        ' Shows the loading image and the stop button. Navigated clears the image and
        ' DocumentCompleted hides the button again.
        state.Image = My.Resources.loading
        ToolStripButton4.Visible = True
    End Sub
    Private Sub browser_StatusTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles browser.StatusTextChanged
        state.Text = browser.StatusText
    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        For Each s As String In My.Settings.BlockedSites
            If url.Text = s Then
                browser.DocumentText = My.Resources.BlockText
                Exit Sub
            End If
        Next
        browser.Navigate(url.Text)
    End Sub

    Private Sub url_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles url.GotFocus
        ' While the address box has focus, Enter clicks the hidden go button. SmartClient also
        ' reassigns AcceptButton every tick, so it can override this while the box keeps focus.
        Me.AcceptButton = go
    End Sub
    Private Sub url_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles url.LostFocus
        Me.AcceptButton = Nothing
    End Sub
    Private Sub url_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles url.KeyDown, searcher.KeyDown
        ' Mono's ToolStrip keeps Enter from reaching the form's AcceptButton (go or sera), so the
        ' boxes press it themselves.
        ' Enter in the search box presses sera, its AcceptButton.
        If e.KeyCode = Keys.Enter AndAlso sender Is searcher Then
            sera.PerformClick()
        ElseIf e.KeyCode = Keys.Enter AndAlso AcceptButton IsNot Nothing Then
            AcceptButton.PerformClick()
        End If
    End Sub
    Private Sub searcher_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles searcher.GotFocus
        ' The search box shows the engine name as idle text, so entering the box clears it and
        ' makes Enter click the hidden sera button.
        Me.AcceptButton = sera
        searcher.Text = ""
    End Sub

    Private Sub searcher_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles searcher.LostFocus
        Me.AcceptButton = Nothing
        ' Leaving the box restores the engine name and discards any query that was typed but not
        ' searched. Under Mono a click on a tool strip item, such as the search button, first moves
        ' the focus to ToolStrip1 (on Windows it stays in the box), so the query is kept for it.
        If ActiveControl IsNot ToolStrip1 Then
            searcher.Text = My.Settings.searchEngine
        End If
    End Sub
    Private Sub browser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles browser.DocumentCompleted
        ' favicon is called twice here, giving two web requests for the same icon: one for the
        ' address-bar button and one converted to the window icon. DocumentCompleted fires for
        ' each frame too, so framed pages repeat these requests.
        icona.Image = favicon(url.Text)
        Icon = imagetoicon(favicon(url.Text))
        ToolStripButton4.Visible = False
        ' Zeroes Form1's shared progress values once loading ends, so Form1 stops reporting this
        ' tab's load.
        Form1.progress = 0
        Form1.maxp = 0
    End Sub
    Function favicon(ByVal u As String) As Image
        Try
            Dim urlfavi As New Uri(u)
            Dim imageurl As String = "http://" + urlfavi.Host + "/favicon.ico"
            Dim request As System.Net.WebRequest = System.Net.HttpWebRequest.Create(imageurl)
            Dim response As System.Net.WebResponse = request.GetResponse
            Dim responseStream As System.IO.Stream = response.GetResponseStream()
            Dim userimage As Image = Image.FromStream(responseStream)
            ' An open response keeps its connection, and a third request to the host would wait.
            response.Close()
            Return userimage
        Catch ex As Exception
            ' Any failure falls back to the Globe1 resource, whether a relative or empty address,
            ' a network error or a response that is not an image.
            Return My.Resources.Globe1
        End Try
    End Function
    ''' <summary>
    ''' Does the same lookup as favicon but falls back to the FILE resource. It supplies the icons
    ''' for menu and bar items, while favicon feeds the window icon and icona.
    ''' </summary>
    Function faviconOrFile(ByVal u As String) As Image
        Try
            Dim urlfavi As New Uri(u)
            Dim imageurl As String = "http://" + urlfavi.Host + "/favicon.ico"
            Dim request As System.Net.WebRequest = System.Net.HttpWebRequest.Create(imageurl)
            Dim response As System.Net.WebResponse = request.GetResponse
            Dim responseStream As System.IO.Stream = response.GetResponseStream()
            Dim userimage As Image = Image.FromStream(responseStream)
            ' An open response keeps its connection, and a third request to the host would wait.
            response.Close()
            Return userimage
        Catch ex As Exception
            Return My.Resources.FILE
        End Try
    End Function
    Function imagetoicon(ByVal i As Image) As Icon
        ' Clearing first guarantees that index 0 is the image just added. The list rescales it to
        ' 16x16 at 8-bit depth before the bitmap's handle is wrapped as an icon.
        ImageList1.Images.Clear()
        ImageList1.Images.Add(i)
        Dim bmp As Bitmap = CType(ImageList1.Images(0), Bitmap)
        Return Icon.FromHandle(bmp.GetHicon)
    End Function
    Private Sub go_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles go.Click
        For Each s As String In My.Settings.BlockedSites
            If url.Text.Contains(s) Then
                browser.DocumentText = My.Resources.BlockText
                Exit Sub
            End If
        Next
        browser.Navigate(url.Text)
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim openfile As New OpenFileDialog
        openfile.Filter = "HTML Document|*.htm;*.html"

        If openfile.ShowDialog = DialogResult.OK Then
            ' Navigating to the chosen path loads the local HTML file into this tab. Cancelling
            ' the dialog leaves the page unchanged.
            browser.Navigate(openfile.FileName)
        End If
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        browser.ShowSaveAsDialog()
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Prints the page straight away with the current print settings, without showing a print
        ' dialog.
        browser.Print()
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        browser.ShowPrintPreviewDialog()
    End Sub
    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        browser.ShowPageSetupDialog()
    End Sub

    Private Sub OpenPadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPadToolStripMenuItem.Click
        OpenPad.Show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        browser.GoBack()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        browser.GoForward()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Clears the same indicators that Navigated and DocumentCompleted would clear, so the
        ' toolbar stops showing loading after the page is stopped.
        browser.Stop()
        ToolStripButton4.Visible = False
        state.Image = Nothing
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        browser.Refresh()
        ToolStripButton6.Visible = False
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        browser.Navigate(My.Settings.home(0))
    End Sub
    Private Sub browser_NewWindow(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles browser.NewWindow
        If My.Settings.NewWindowInTabOpen = False Then
            Dim link As HtmlElement = browser.Document.ActiveElement
            Dim linkurl As String = link.GetAttribute("href")
            If linkurl = "" Then
                Exit Sub
            End If
        Else
            e.Cancel = True
            Dim newTab As New IeForm
            Dim link As HtmlElement = browser.Document.ActiveElement
            Dim linkurl As String = link.GetAttribute("href")
            newTab.MdiParent = Form1
            newTab.urltoGo = linkurl
            newTab.Show()
            ' Opened in a tab, the page's new window doesn't open in a window of its own as well.
            Exit Sub
        End If
        If My.Settings.NewWindowInWindow = False Then
            Dim link As HtmlElement = browser.Document.ActiveElement
            Dim linkurl As String = link.GetAttribute("href")
            If linkurl = "" Then
                Exit Sub
            End If
        Else
            e.Cancel = True
            Dim link As HtmlElement = browser.Document.ActiveElement
            Dim linkurl As String = link.GetAttribute("href")
            Dim newWindow As New IeForm()
            newWindow.urltoGo = linkurl
            newWindow.Show()
        End If
    End Sub
    Private Sub GoogleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoogleToolStripMenuItem.Click
        ' The engine name is both the saved setting and the search box's idle text. searchSelector
        ' matches on these exact names.
        My.Settings.searchEngine = "Google"
        My.Settings.Save()
        searcher.Text = "Google"
    End Sub

    Private Sub sera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sera.Click
        ' An empty box does nothing. sera is the hidden AcceptButton while the search box has
        ' focus, so this is the Enter path for a search.
        If searcher.Text.Length <> 0 Then
            Me.searchSelector(searcher.Text, My.Settings.searchEngine)
        End If
    End Sub
    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        If searcher.Text.Length <> 0 Then
            If searcher.Text <> My.Settings.searchEngine Then
                Me.searchSelector(searcher.Text, My.Settings.searchEngine)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the engine names Google and Yahoo start a navigation, and any other value leaves the
    ''' page as it is. Option Compare Text makes these = tests case-insensitive, so "google" also
    ''' matches. The query is percent-escaped, so "a b&amp;c" becomes "a%20b%26c" and cannot break
    ''' the query string.
    ''' </summary>
    Sub searchSelector(ByVal key As String, ByVal engine As String)
        If engine = "Google" Then
            browser.Navigate("http://www.google.com/search?q=" & Uri.EscapeDataString(key) & "&ie=utf-8&oe=utf-8&=aq=t")
        End If

        If engine = "Yahoo" Then
            browser.Navigate("http://search.yahoo.com/search?p=" & Uri.EscapeDataString(key) & "&ie=utf")
        End If

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.Save()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Settings.Show()
    End Sub

    Private Sub OpenMusicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenMusicToolStripMenuItem.Click
        Dim openfile As New OpenFileDialog
        openfile.Filter = "Music Files|*.mp3;*.wma;*.ogg"

        ' The chosen file path is handed over through the player's url field before the form is
        ' shown. Cancelling the dialog does nothing.
        If openfile.ShowDialog = DialogResult.OK Then
            MsnMusicPlayer.url = openfile.FileName
            MsnMusicPlayer.Show()
        End If
    End Sub

    Private Sub OpenVideoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenVideoToolStripMenuItem.Click
        Dim openfile As New OpenFileDialog
        openfile.Filter = "Video Files|*.wmv;*.flv;*.mpg;*.vob|All Files|*.*"

        If openfile.ShowDialog = DialogResult.OK Then
            playVideo(openfile.FileName)
        End If
    End Sub
    Sub playVideo(ByVal video As String)
        ' Any exception from showing the video player is swallowed, so a failure shows nothing to
        ' the user.
        Try
            VideoPlayer.url = video
            VideoPlayer.Show()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub WindowsLiveMailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowsLiveMailToolStripMenuItem.Click
        Try
            ' The mail client is started from a fixed install path. Any failure to start it, such
            ' as the file being absent, shows the error box instead.
            Process.Start("C:\Program Files\Windows Live\Mail\wlmail.exe")
        Catch ex As Exception
            MsgBox("Could not start Windows Live Mail , please make sure that you have installed Windows Live Mail", MsgBoxStyle.Critical, "error")
        End Try
    End Sub

    Private Sub OpenPadToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPadToolStripMenuItem1.Click
        OpenPad.Show()

    End Sub

    Private Sub BookmarksDropDownButton_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BookmarksDropDownButton.DropDownItemClicked
        ' The fixed menu entries are told apart by Name. Saved bookmarks are added with their
        ' address as Text and no Name, so they fall through to Case Else and navigate to that
        ' text.
        Select Case e.ClickedItem.Name
            Case "BookmarkThisPageToolStripMenuItem"
                Try
                    ' The new menu item has no icon, unlike the custom-bookmark path below. Any
                    ' exception raised in this block is reported through ExpDial.
                    My.Settings.Bookmarks.Add(browser.Url.AbsoluteUri)
                    BookmarksDropDownButton.DropDownItems.Add(browser.Url.AbsoluteUri)
                    ' Save writes the collection to the user settings file, and Reload then reads
                    ' it back into memory.
                    My.Settings.Save()
                    My.Settings.Reload()
                Catch ex As Exception
                    ExpDial.Box.Text = ex.Message
                    ExpDial.ShowDialog()
                End Try

            Case "EditBookmarksToolStripMenuItem"
                Bookmark_Editor.ShowDialog()
            Case "AddBookmarkToolStripMenuItem"
                Dim bm As String = InputBox("Location of WebSite", "Add Custom Bookmark", "http://")
                If bm <> "" Then
                    My.Settings.Bookmarks.Add(bm)
                    BookmarksDropDownButton.DropDownItems.Add(bm, faviconOrFile(bm))
                    My.Settings.Save()
                    My.Settings.Reload()
                End If
            Case "ToolStripSeparator1"
            Case "ToolStripSeparator2"
            Case Else
                browser.Navigate(e.ClickedItem.Text)
        End Select
    End Sub
    Private Sub browser_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles browser.ProgressChanged
        ' Maximum is set before Value, so the range test checks against the new limit. When a load
        ' finishes the control reports -1, which the test skips, so the bar keeps its last value.
        ProgressBar.Maximum = e.MaximumProgress
        If e.CurrentProgress >= 0 AndAlso e.CurrentProgress <= e.MaximumProgress Then
            ProgressBar.Value = e.CurrentProgress
        End If
        ' Only with a single visible tab does this tab pass its progress to Form1. With two or
        ' more tabs, Form1 always gets 0 of 0.
        If Form1.MdiTabStrip2.Tabs.VisibleCount = 1 Then
            Form1.maxp = e.MaximumProgress
            Form1.progress = e.CurrentProgress
        Else
            Form1.maxp = 0
            Form1.progress = 0
        End If
    End Sub

    Private Sub PrivacyCleanerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrivacyCleanerToolStripMenuItem.Click
        Try
            ' The relative path resolves against the process's current directory, which need not
            ' be the program's folder.
            Process.Start("helper/PrivacyCleaner.exe")
        Catch ex As Exception
            MsgBox("An error has been occured when Global Browser is executing this command , please re-install Global Browser", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ToolStripSplitButton3_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton3.ButtonClick
        browser.GoBack()
    End Sub

    Private Sub ToolStripSplitButton3_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripSplitButton3.DropDownItemClicked
        Try
            Select Case e.ClickedItem.Name
                Case Else
                    ' Navigates to the text of the clicked back-list entry, which is the address
                    ' Navigated recorded. This starts a fresh navigation rather than stepping back
                    ' through history.
                    browser.Navigate(e.ClickedItem.Text)
            End Select
        Catch ex As Exception
            ExpDial.Box.Text = ex.Message
            ExpDial.ShowDialog()
        End Try
    End Sub


    Private Sub OpenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem1.Click
        Dim ofile As New OpenFileDialog
        ofile.Filter = "HTML Document|*.htm;*.html"
        ofile.Title = "Select file"
        If ofile.ShowDialog = DialogResult.OK Then
            browser.Navigate(ofile.FileName)
        End If
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        ' ExecCommand acts on the current selection or focus inside the loaded page, not on the
        ' address or search boxes.
        browser.Document.ExecCommand("Copy", False, Nothing)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        browser.Document.ExecCommand("Paste", False, Nothing)
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        browser.Document.ExecCommand("SelectAll", False, Nothing)
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        browser.Refresh()
    End Sub

    Private Sub OpenThisPageInNewTabToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenThisPageInNewTabToolStripMenuItem1.Click
        ' Only the address is carried over, so the new tab starts with its own empty history.
        Dim newform As New IeForm
        newform.MdiParent = Form1
        newform.urltoGo = browser.Url.ToString
        newform.Show()

    End Sub

    Private Sub OpenLinkInNewTabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLinkInNewTabToolStripMenuItem.Click
        Dim el As HtmlElement
        ' ActiveElement is whatever element holds focus in the page. Any element without an href
        ' gives an empty string and the warning instead of a new tab.
        el = browser.Document.ActiveElement
        Dim link As String = el.GetAttribute("href")
        If link = "" Then
            MsgBox("This is not a valid hyper-link")
        Else
            Dim newt As New IeForm
            newt.MdiParent = Form1
            newt.Show()
            newt.urltoGo = link
            newt.browser.Navigate(link)
        End If

    End Sub

    Private Sub BookmarkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BookmarkToolStripMenuItem.Click
        ' Uses the address box text, which differs from the loaded page when the user has typed an
        ' address without going to it.
        My.Settings.Bookmarks.Add(url.Text)
        BookmarksDropDownButton.DropDownItems.Add(url.Text, faviconOrFile(url.Text))
        My.Settings.Save()
    End Sub

    Private Sub PropToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropToolStripMenuItem.Click
        browser.ShowPropertiesDialog()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Try
            ' The submenu is rebuilt from settings each time the menu opens, so edits made in
            ' AutoFillEditor appear at once. If the collection is Nothing, the loop throws and the
            ' item is disabled, and nothing in this form enables it again.
            AutoFillToolStripMenuItem.DropDownItems.Clear()
            For Each itm As String In My.Settings.AutoFill
                AutoFillToolStripMenuItem.DropDownItems.Add(itm)
            Next
        Catch ex As Exception
            AutoFillToolStripMenuItem.Enabled = False
        End Try

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        about.ShowDialog()
    End Sub

    Private Sub YouTubeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YouTubeToolStripMenuItem.Click
        My.Settings.searchEngine = "YouTube"
        My.Settings.Save()
        searcher.Text = "YouTube"
    End Sub

    Private Sub YahooToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YahooToolStripMenuItem.Click
        My.Settings.searchEngine = "Yahoo"
        My.Settings.Save()
        searcher.Text = "Yahoo"
    End Sub

    Private Sub AutoFillerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoFillerToolStripMenuItem.Click
        AutoFillEditor.ShowDialog()
    End Sub

    Private Sub AutoFillToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles AutoFillToolStripMenuItem.DropDownItemClicked
        Try
            Select Case e.ClickedItem.Name
                Case Else
                    ' The saved text is pasted through the system clipboard, which is then
                    ' overwritten with a single space. Whatever the user had copied before is
                    ' lost, and errors such as a busy clipboard or no document are ignored.
                    Clipboard.SetText(e.ClickedItem.Text)
                    browser.Document.ExecCommand("Paste", False, Nothing)
                    Clipboard.SetText(" ")
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Settings.ShowDialog()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Runs every 175 ms while SmartColor is on, and acts only when this page is an MDI child.
        ' With one visible tab, the toolbars and Form1's tab strip take the page's background
        ' colour. With more tabs they return to white, and errors such as no document yet are
        ' ignored.
        If Me.IsMdiChild Then
            Try
                Dim shown As Color = ToolStrip1.BackColor
                If Form1.MdiTabStrip2.Tabs.VisibleCount = 1 Then
                    Form1.MdiTabStrip2.BackColor = browser.Document.BackColor
                    ToolStrip1.BackColor = browser.Document.BackColor
                    ToolStrip2.BackColor = browser.Document.BackColor
                    StatusStrip1.BackColor = browser.Document.BackColor
                Else
                    Form1.MdiTabStrip2.BackColor = Color.White
                    ToolStrip1.BackColor = Color.White
                    ToolStrip2.BackColor = Color.White
                    StatusStrip1.BackColor = Color.White
                End If
                ' Mono doesn't repaint a tool strip when its BackColor is set. The three strips change
                ' together, so they are repainted when ToolStrip1's colour has changed.
                If ToolStrip1.BackColor <> shown Then
                    ToolStrip1.Invalidate()
                    ToolStrip2.Invalidate()
                    StatusStrip1.Invalidate()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub CopyToOpenPadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToOpenPadToolStripMenuItem.Click
        ' Copies the page selection and pastes it into OpenPad through the system clipboard,
        ' replacing what the clipboard held.
        browser.Document.ExecCommand("Copy", False, Nothing)
        OpenPad.Show()
        OpenPad.RichTextBox1.Paste()
    End Sub

    Private Sub PageSourceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSourceToolStripMenuItem.Click
        ' Fills the shared SrcView form's text box and shows it. A second call replaces the
        ' earlier source in the same window rather than opening another.
        SrcView.RichTextBox1.Text = ""
        SrcView.RichTextBox1.Text = browser.DocumentText
        SrcView.Show()
    End Sub

    Private Sub SmartClient_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmartClient.Tick
        ' Runs every 300 ms from load on. It keeps Timer1 matched to the SmartColor setting, so a
        ' change takes effect within one tick.
        If My.Settings.SmartColor = False Then
            Timer1.Stop()
        Else
            Timer1.Start()
        End If
        Try
            ' When the loaded address equals the typed one, go hides, refresh shows and Enter is
            ' released. When they differ, go shows and Enter navigates. While the search box has
            ' focus, Enter stays with sera. The = test is case-insensitive under Option Compare
            ' Text, and a Nothing Url throws and is ignored.
            If browser.Url.ToString = url.Text Then
                ToolStripButton6.Visible = False
                If Not searcher.Focused Then Me.AcceptButton = Nothing
                ToolStripButton5.Visible = True
            Else
                ToolStripButton6.Visible = True
                If Not searcher.Focused Then Me.AcceptButton = go
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BlockedSitesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlockedSitesToolStripMenuItem.Click
        BlockList.ShowDialog()
    End Sub
    Function Is_Dark_Color(ByVal color As Color) As Boolean
        If color = Color.Black Then
            Return True
        End If
        If color.GetBrightness = 0 Then
            Return True
        End If
        If color.GetBrightness > 0 Then
            Return False
        End If
    End Function

    Private Sub ToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked
        ' ToolStripButton2 is the add button, which saves the current page to FavBar. Every other
        ' item is a saved favourite whose Text is its address, opened in a new MDI tab or in this
        ' one depending on the setting.
        Select Case e.ClickedItem.Name
            Case "ToolStripButton2"
                My.Settings.FavBar.Add(browser.Url.ToString)
                ToolStrip2.Items.Add(browser.Url.ToString, faviconOrFile(browser.Url.ToString))
                My.Settings.Save()
            Case Else
                Try
                    If My.Settings.OpenFavBarItemInNewFuckngTab = True Then
                        Dim newTab As New IeForm
                        newTab.MdiParent = Form1
                        newTab.urltoGo = e.ClickedItem.Text
                        newTab.Show()
                    Else
                        browser.Navigate(e.ClickedItem.Text)
                    End If
                Catch ex As Exception

                End Try

        End Select
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        navbaropt.ShowDialog()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        browser.Document.ExecCommand("Cut", False, Nothing)
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        ' Cuts the selection and then empties the clipboard. The effect is to delete the selection
        ' without keeping a copy, and any earlier clipboard content is lost as well.
        browser.Document.ExecCommand("cut", False, Nothing)
        Clipboard.Clear()
    End Sub

    Private Sub ViewSourceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSourceToolStripMenuItem.Click
        SrcView.RichTextBox1.Text = ""
        SrcView.RichTextBox1.Text = browser.DocumentText
        SrcView.Show()
    End Sub

    Private Sub ToolStrip2_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ToolStrip2.DragEnter
        ' The dragged link arrives as text; Copy lets it be dropped.
        e.Effect = DragDropEffects.Copy
        draggedLink = e.Data.GetData(DataFormats.Text)
        ToolStrip2.Items.Add(draggedLink, faviconOrFile(draggedLink))
    End Sub

    Private Sub ToolStrip2_DragLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip2.DragLeave
        For Each item As ToolStripItem In ToolStrip2.Items
            If item.Text = draggedLink Then
                ToolStrip2.Items.Remove(item)
                Exit For
            End If
        Next
    End Sub

    Private Sub ToolStrip2_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ToolStrip2.DragDrop
        ' The item DragEnter added for the drag, whose link draggedLink holds, gives way to the
        ' dropped one.
        ToolStrip2_DragLeave(sender, e)
        ToolStrip2.Items.Add(draggedLink, faviconOrFile(draggedLink))
        My.Settings.FavBar.Add(draggedLink)
        My.Settings.Save()
    End Sub

End Class
