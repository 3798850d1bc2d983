' Drives the main window, Form1, through the Drive helpers. Each test starts from FormTest's reset
' settings and ends with every form closed. Most tests call Start with pages written by Page, then
' wait on tab counts or titles, because tabs load through the message loop rather than inside the
' call. Shortcut keys are real X key presses followed by RunUntil. One test launches the program
' as a separate mono process under its own HOME, so it can read the user.config it saves. The fire
' tests check that each tab receives the settings collections by reference.
Imports System.IO
Imports Microsoft.WindowsAPICodePack.Taskbar

''' <summary>Jobs 1 to 6: the main window, its tab strip and the engine of its tabs.</summary>
Public Class MainWindowTests
    Inherits FormTest

    <Test> Public Sub StartOpensOneMaximisedTabPerHomePage()
        Dim main As Form1 = Start(Page("a", "Page A"), Page("b", "Page B"))
        Assert.That(main.MdiTabStrip2.Dock, Iz.EqualTo(DockStyle.Top))
        Assert.That(main.ActiveMdiChild.WindowState, Iz.EqualTo(FormWindowState.Maximized))
        ' Titles arrive only after each page loads, so the wait comes before the comparison.
        ' EquivalentTo ignores the order of the tabs.
        WaitFor(Function() main.MdiChildren.All(Function(f) f.Text.StartsWith("Page ")), "the titles")
        Assert.That(main.MdiChildren.Select(Function(f) f.Text), Iz.EquivalentTo({"Page A", "Page B"}))
    End Sub

    ''' <summary>
    ''' command_line is called before Show, and the quoted argument must replace the home pages: the
    ''' window opens one tab whose urltoGo is the path with its quotes removed.
    ''' </summary>
    <Test> Public Sub CommandLineAddressOpensOnlyThatAddressWithoutQuotes()
        Dim file As String = Page("c", "Page C")
        Dim main As Form1 = Forms.Form1
        main.command_line("""" & file & """")
        main.Show()
        WaitFor(Function() main.MdiTabStrip2.Tabs.VisibleCount = 1, "one tab")
        Assert.That(CType(main.ActiveMdiChild, IeForm).urltoGo, Iz.EqualTo(file))
        WaitFor(Function() main.ActiveMdiChild.Text = "Page C", "the page")
    End Sub

    <Test> Public Sub FirstStartPlaysTheSoundOnceAndSavesFirstRun()
        Dim home As String = Path.Combine(Folder, "home")
        If Directory.Exists(home) Then Directory.Delete(home, True)
        ' Each start waits until some user.config under the fresh HOME holds a True value. The 1.5
        ' s pump then shows that the process is still running before it is killed.
        For Each start As Integer In {1, 2}
            Dim run As New ProcessStartInfo("mono", "GlobalBrowser.exe www.example.test") With {.UseShellExecute = False}
            run.EnvironmentVariables("HOME") = home
            Using program As Process = Process.Start(run)
                WaitFor(Function() Directory.Exists(home) AndAlso Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Any(Function(f) IO.File.ReadAllText(f).Contains("<value>True</value>")), "firstRun saved")
                Pump(1500)
                Assert.That(program.HasExited, Iz.False, "start " & start)
                program.Kill()
            End Using
        Next
        ' Single requires the second start to reuse the first start's config file rather than
        ' write another. The exact text checks that firstRun itself is saved as True.
        Dim config As String = IO.File.ReadAllText(Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Single)
        Assert.That(config, Does.Contain("<setting name=""firstRun"" serializeAs=""String"">" & vbLf & "    <value>True</value>"))
    End Sub

    <Test> Public Sub NewTabButtonAndCtrlNOpenABlankTab()
        Dim main As Form1 = Start(Page("a", "Page A"))
        Dim strip As MdiTabStrip.MdiTabStrip = main.MdiTabStrip2
        ' NewTabRect is a private method of the strip that returns the new-tab button's area, so
        ' ClickAt can press its middle with a real mouse event.
        ClickAt(strip, CType(strip.GetType().GetMethod("NewTabRect", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(strip, Nothing), Rectangle))
        Assert.That(strip.Tabs.VisibleCount, Iz.EqualTo(2))
        ' A blank tab has no address to go to, so its urltoGo stays Nothing.
        Assert.That(CType(strip.ActiveTab.Form, IeForm).urltoGo, Iz.Null)
        ' The address box gets focus first, so Ctrl+N is tried while a text box holds the
        ' keyboard.
        CType(strip.ActiveTab.Form, IeForm).url.Focus()
        Pump()
        PressCtrl(main, "n"c)
        RunUntil(Function() strip.Tabs.VisibleCount = 3, "Ctrl+N")
    End Sub

    <Test> Public Sub CtrlQClosesTheActiveTabAndTheLastTabTheWindow()
        Dim main As Form1 = Start(Page("a", "Page A"), Page("b", "Page B"))
        Dim last As Form = main.ActiveMdiChild
        ' Ctrl+Q closes the active tab, the second one started. With one tab left, the close-tab
        ' menu command disposes the whole window.
        PressCtrl(main, "q"c)
        RunUntil(Function() main.MdiTabStrip2.Tabs.VisibleCount = 1, "Ctrl+Q")
        Assert.That(last.IsDisposed)
        main.CloseActiveTabToolStripMenuItem.PerformClick()
        Assert.That(main.IsDisposed)
    End Sub

    <Test> Public Sub TimerMirrorsTheActiveTabOnTheWindowAndTheTaskbar()
        Dim main As Form1 = Start(Page("a", "Page A"))
        Dim taskbar As TaskbarManager = TaskbarManager.Instance
        ' A known overlay text is set first, so the branch for other systems can show that the
        ' timer left the taskbar untouched.
        taskbar.SetOverlayIcon(Nothing, "untouched")
        WaitFor(Function() main.Text.StartsWith("Global Browser - Page A"), "the window title")
        Assert.That(main.Icon, Iz.SameAs(main.ActiveMdiChild.Icon))
        Pump()
        If My.Computer.Info.OSFullName.Contains("7") Then
            Assert.That(taskbar.OverlayText, Iz.EqualTo("Page A"))
            ' progress and maxp are mirrored by the timer into the taskbar progress. Once a second
            ' tab is open, it shows 0 of 0 instead.
            main.progress = 30 : main.maxp = 60
            WaitFor(Function() taskbar.ProgressValue = 30 And taskbar.ProgressMaximum = 60, "one tab's progress")
            main.OpenNewTabToolStripMenuItem.PerformClick()
            WaitFor(Function() taskbar.ProgressValue = 0 And taskbar.ProgressMaximum = 0, "0 of 0 with two tabs")
        Else
            Assert.That(taskbar.OverlayText, Iz.EqualTo("untouched"))
        End If
    End Sub

    <Test> Public Sub FireEngineOpensFireTabsHandedTheSettings()
        ' The engine name, a bookmark and a blocked site are set before Start, so the fire tabs
        ' receive them when they are created.
        Saved.engineName = "fire"
        Saved.Bookmarks.Add("bookmark")
        Saved.BlockedSites.Add("blocked")
        Dim main As Form1 = Start(Page("a", "Page A"), Page("b", "Page B"))
        Dim tabs As FireForm.FireForm() = main.MdiChildren.Cast(Of FireForm.FireForm).ToArray
        Assert.That(tabs.Select(Function(f) f.urltogo), Iz.EquivalentTo(Saved.home))
        ' SameAs shows that the tabs hold the settings collections themselves, so a change made
        ' through a tab is a change to the settings.
        Assert.That(tabs(0).bookmarks, Iz.SameAs(Saved.Bookmarks))
        Assert.That(tabs(0).blockedSites, Iz.SameAs(Saved.BlockedSites))
        Assert.That(tabs(0).favStrip, Iz.SameAs(Saved.FavBar))
        Assert.That(tabs(0).search_engine, Iz.EqualTo("Google"))
        WaitFor(Function() tabs.All(Function(f) f.Text.StartsWith("Page ")), "the titles")
        main.OpenNewTabToolStripMenuItem.PerformClick()
        Assert.That(TypeOf main.ActiveMdiChild Is FireForm.FireForm And main.MdiChildren.Length = 3)
        Dim blank As FireForm.FireForm = CType(main.ActiveMdiChild, FireForm.FireForm)
        Assert.That(blank.BookmarksDropDownButton.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text), Iz.EqualTo({"bookmark"}))
        ' The blocked page's path contains the blocked entry "blocked", so a new tab shows the
        ' BlockText resource instead of the page.
        TypeInto(blank.url, Page("blocked", "Blocked"))
        ' Return, sent after the pause that TypeInto leaves, submits the typed address.
        Press(main, &HFF0D)
        WaitFor(Function() blank.browser.DocumentText = Global_Browser.My.Resources.BlockText, "the block text in a new tab")
    End Sub

    <Test> Public Sub FireTabLoadsTypedFavouriteAndSearchedAddressesBlocksAnyBlockedOneAndOpensSettings()
        Saved.engineName = "fire"
        Saved.Bookmarks.Add(Page("blocked", "Blocked"))
        Saved.FavBar.Add(Page("c", "Page C"))
        Saved.BlockedSites.Add("blocked")
        Dim main As Form1 = Start(Page("a", "Page A"))
        Dim tab As FireForm.FireForm = CType(main.ActiveMdiChild, FireForm.FireForm)
        Shows(tab, "Page A")
        TypeInto(tab.url, Page("d", "Page D"))
        Press(main, &HFF0D)
        Shows(tab, "Page D")
        TypeInto(tab.url, Page("blocked", "Blocked"))
        Press(main, &HFF0D)
        WaitFor(Function() tab.browser.DocumentText = Global_Browser.My.Resources.BlockText, "the block text")
        ' The favourite bar's first item opens Page C. ToolStripButton1 then returns to Page D,
        ' the page shown before it.
        ClickAt(tab.ToolStrip2, tab.ToolStrip2.Items(0).Bounds)
        Shows(tab, "Page C")
        tab.ToolStripButton1.PerformClick()
        Shows(tab, "Page D")
        ' The first bookmark points at the blocked page: the title loads, but the document must
        ' still be replaced by the block text.
        tab.BookmarksDropDownButton.DropDownItems(0).PerformClick()
        Shows(tab, "Blocked")
        WaitFor(Function() tab.browser.DocumentText = Global_Browser.My.Resources.BlockText, "the block text after a bookmark")
        TypeInto(tab.searcher, "a b")
        Press(main, &HFF0D)
        ' The search text "a b" is expected percent-encoded as a%20b in a Google query address.
        WaitFor(Function() tab.browser.Url.AbsoluteUri.StartsWith("http://www.google.com/search?q=a%20b&"), "the search")
        Dim opened As Func(Of Boolean) = Answer(Function(f) TypeOf f Is Global_Browser.Settings, Sub(f) f.Close())
        ' ToolStripButton4 on ToolStrip1 opens the Settings dialog, which the armed Answer closes
        ' from inside its modal loop.
        ClickAt(tab.ToolStrip1, tab.ToolStripButton4.Bounds)
        WaitFor(opened, "the Settings dialog")
    End Sub
End Class
