Option Compare Text
Namespace FireForm
    ''' <summary>
    ''' The tab of the "fire" engine: one WebBrowser page with an address box, back, forward and
    ''' refresh, a bookmarks drop-down, a favourites bar, a search box and a Settings button. Form1
    ''' hands over the first page in urltogo, the saved lists in bookmarks, blockedSites and favStrip, and
    ''' the search engine in search_engine before Show. A blank tab gets all but urltogo, and what
    ''' is Nothing is skipped.
    ''' </summary>
    Public Class FireForm
        Public urltogo As String
        Public bookmarks As System.Collections.Specialized.StringCollection
        Public blockedSites As System.Collections.Specialized.StringCollection
        Public favStrip As System.Collections.Specialized.StringCollection
        Public search_engine As String

        Private Sub FireForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' Mono leaves a ToolStripTextBox's hosted box 1 px wide once its text is set after the
            ' first layout; a minimum width keeps the designer's width.
            url.Control.MinimumSize = New Size(300, 0)
            searcher.Control.MinimumSize = New Size(120, 0)
            If bookmarks IsNot Nothing Then
                For Each bm As String In bookmarks
                    BookmarksDropDownButton.DropDownItems.Add(bm)
                Next
            End If
            If favStrip IsNot Nothing Then
                For Each fav As String In favStrip
                    ToolStrip2.Items.Add(fav)
                Next
            End If
            If urltogo <> "" Then
                browser.Navigate(urltogo)
            End If
        End Sub

        Private Sub browser_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles browser.Navigated
            url.Text = browser.Url.ToString
            Text = browser.DocumentTitle
            ' Any page reached, also from a bookmark, a favourite or back and forward, is checked.
            If blocked(browser.Url.ToString) Then
                browser.DocumentText = My.Resources.BlockText
            End If
        End Sub

        ''' <summary>
        ''' Whether the address holds an entry of blockedSites.
        ''' </summary>
        Private Function blocked(ByVal address As String) As Boolean
            Return blockedSites IsNot Nothing AndAlso blockedSites.Cast(Of String).Any(Function(s) address.Contains(s))
        End Function

        ''' <summary>
        ''' Enter loads the typed address, or the block text when it holds an entry of blockedSites.
        ''' </summary>
        Private Sub url_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles url.KeyDown
            If e.KeyCode <> Keys.Enter Then
                Exit Sub
            End If
            If blocked(url.Text) Then
                browser.DocumentText = My.Resources.BlockText
            Else
                browser.Navigate(url.Text)
            End If
        End Sub

        ''' <summary>
        ''' Enter searches with search_engine, Google or Yahoo as IeForm.searchSelector does; any other
        ''' engine leaves the page as it is.
        ''' </summary>
        Private Sub searcher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles searcher.KeyDown
            If e.KeyCode <> Keys.Enter Then
                Exit Sub
            End If
            If search_engine = "Google" Then
                browser.Navigate("http://www.google.com/search?q=" & Uri.EscapeDataString(searcher.Text) & "&ie=utf-8&oe=utf-8&=aq=t")
            End If
            If search_engine = "Yahoo" Then
                browser.Navigate("http://search.yahoo.com/search?p=" & Uri.EscapeDataString(searcher.Text) & "&ie=utf")
            End If
        End Sub

        Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
            browser.GoBack()
        End Sub

        Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
            browser.GoForward()
        End Sub

        Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
            browser.Refresh()
        End Sub

        Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
            Settings.ShowDialog()
        End Sub

        Private Sub BookmarksDropDownButton_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BookmarksDropDownButton.DropDownItemClicked
            browser.Navigate(e.ClickedItem.Text)
        End Sub

        Private Sub ToolStrip2_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked
            browser.Navigate(e.ClickedItem.Text)
        End Sub
    End Class
End Namespace
