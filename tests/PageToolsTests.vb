' Exercises the menus of an IeForm tab and the forms they open. Any modal dialog is handled by
' arming Answer, ChooseFile or Reply before the click that shows it, because PerformClick returns
' only after that dialog's own loop ends. The flag they return is then asserted, to prove the
' dialog really appeared. Settings a test changes are undone by the reset in the next SetUp. Some
' tests reach private members by reflection: the fields of Mono's file dialog,
' WebBrowser.OnNewWindow, and the /proc entries of helper processes.
Imports System.IO

''' <summary>Jobs 14 to 27: a tab's files, tools, dialogs, helpers, colours and new windows.</summary>
Public Class PageToolsTests
    Inherits FormTest

    <Test> Public Sub LocalFilesAndThisPageOrItsLinkInANewTab()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        ' ChooseFile is armed before the click, so it answers the file dialog from inside the
        ' dialog's own modal loop.
        Dim chosen As Func(Of Boolean) = ChooseFile(Page("b", "Page B"))
        tab.OpenToolStripMenuItem.PerformClick()
        Assert.That(chosen())
        Shows(tab, "Page B")
        ' Cancelling the dialog of the second open command must leave the tab on Page B.
        chosen = ChooseFile(Nothing)
        tab.OpenToolStripMenuItem1.PerformClick()
        Pump()
        Assert.That(chosen() And tab.Text = "Page B")
        ' Opening this page in a new tab makes that tab Form1's active child, and it must show the
        ' same page.
        tab.OpenThisPageInNewTabToolStripMenuItem1.PerformClick()
        Shows(Forms.Form1.ActiveMdiChild, "Page B")
        Dim warned As String = Nothing
        ' On a page with no link, the link command shows a message box. Its text is captured and
        ' the box closed from inside its loop.
        Dim answered As Func(Of Boolean) = Answer(AddressOf IsMessageBox, Sub(f)
                                                                             warned = MessageText(f)
                                                                             f.Close()
                                                                         End Sub)
        tab.OpenLinkInNewTabToolStripMenuItem.PerformClick()
        Assert.That(answered() And warned = "This is not a valid hyper-link")
        ' Page puts the href attribute on the body element itself. With it, the link command opens
        ' Page C as a third tab beside the two before.
        tab.url.Text = Page("link", "Link", "href=""" & Page("c", "Page C") & """")
        tab.go.PerformClick()
        Shows(tab, "Link")
        tab.OpenLinkInNewTabToolStripMenuItem.PerformClick()
        Shows(Forms.Form1.ActiveMdiChild, "Page C")
        Assert.That(Forms.Form1.MdiTabStrip2.Tabs.VisibleCount, Iz.EqualTo(3))
    End Sub

    <Test> Public Sub PageSourceShowsTheLoadedHtml()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        tab.PageSourceToolStripMenuItem.PerformClick()
        ' Page rewrites the same content, so reading the file back gives exactly the HTML the tab
        ' loaded.
        Assert.That(Forms.SrcView.Visible And Forms.SrcView.RichTextBox1.Text = IO.File.ReadAllText(Page("a", "Page A")))
        Forms.SrcView.Close()
        ' The second source command, reached from another menu, is checked only for the title
        ' element.
        tab.ViewSourceToolStripMenuItem.PerformClick()
        Assert.That(Forms.SrcView.RichTextBox1.Text, Does.Contain("<title>Page A</title>"))
    End Sub

    <Test> Public Sub OpenPadOpensFromMenuAndTasksAndTakesTypedText()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        tab.OpenPadToolStripMenuItem.PerformClick()
        Dim pad As OpenPad = Forms.OpenPad
        Assert.That(pad.Visible)
        ' The rich text box gets focus before the key presses. Press also sets the X input focus
        ' to the pad window.
        pad.RichTextBox1.Focus()
        Press(pad, AscW("h"))
        Press(pad, AscW("i"))
        WaitFor(Function() pad.RichTextBox1.Text = "hi", "typed text")
        pad.Close()
        tab.OpenPadToolStripMenuItem1.PerformClick()
        Assert.That(Forms.OpenPad.Visible)
    End Sub

    <Test> Public Sub PageCommandsReachMonosWebBrowserWhichLacksThem()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        For Each command As ToolStripItem In {tab.SaveToolStripMenuItem, tab.PrintToolStripMenuItem, tab.PrintPreviewToolStripMenuItem, tab.PageSetupToolStripMenuItem, tab.PropToolStripMenuItem,
                                              tab.CopyToolStripMenuItem, tab.CutToolStripMenuItem, tab.PasteToolStripMenuItem, tab.SelectAllToolStripMenuItem, tab.CopyToolStripMenuItem1, tab.CopyToOpenPadToolStripMenuItem}
            ' Each command is expected to throw NotImplementedException from Mono's WebBrowser.
            ' The command's text names any one that fails.
            Assert.Throws(Of NotImplementedException)(Sub() command.PerformClick(), command.Text)
        Next
    End Sub

    <Test> Public Sub AutoFillEntriesAreAddedListedPastedAndRemoved()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        Dim listed As String() = Nothing
        Dim edited As Func(Of Boolean) = Answer(Function(f) TypeOf f Is AutoFillEditor, Sub(f)
                                                                                           Dim editor As AutoFillEditor = CType(f, AutoFillEditor)
                                                                                           ' Reply is armed inside the editor's modal loop, so
                                                                                           ' the input box that Button1 opens is answered with
                                                                                           ' "my name" before the list is read.
                                                                                           Reply("Type value:", "my name")
                                                                                           editor.Button1.PerformClick()
                                                                                           listed = editor.ListBox1.Items.Cast(Of String).ToArray
                                                                                           f.Close()
                                                                                       End Sub)
        tab.AutoFillerToolStripMenuItem.PerformClick()
        Assert.That(edited())
        Assert.That(listed, Iz.EqualTo({"my name"}))
        ' The context menu is shown before its AutoFill submenu is read, and the saved entry is
        ' expected as the submenu's first item.
        tab.ContextMenuStrip1.Show(tab.browser, Point.Empty)
        Dim entry As ToolStripItem = tab.AutoFillToolStripMenuItem.DropDownItems(0)
        Assert.That(entry.Text, Iz.EqualTo("my name"))
        entry.PerformClick()
        tab.ContextMenuStrip1.Close()
        edited = Answer(Function(f) TypeOf f Is AutoFillEditor, Sub(f)
                                                                   ' Selecting index 0 and clicking Button2 removes the
                                                                   ' only entry, so Saved.AutoFill must end empty.
                                                                   CType(f, AutoFillEditor).ListBox1.SelectedIndex = 0
                                                                   CType(f, AutoFillEditor).Button2.PerformClick()
                                                                   f.Close()
                                                               End Sub)
        tab.AutoFillerToolStripMenuItem.PerformClick()
        Assert.That(edited() And Saved.AutoFill.Count = 0)
    End Sub

    <Test> Public Sub SettingsDialogSetsHomeAndSmartColourForTheNextStart()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        Dim coloured As String = Page("red", "Red", "bgcolor=""#ff0000""")
        Dim applied As Func(Of Boolean) = Answer(Function(f) TypeOf f Is Global_Browser.Settings, Sub(f)
                                                                                                     Dim dialog As Global_Browser.Settings = CType(f, Global_Browser.Settings)
                                                                                                     ' With reset settings, the engine combo box shows
                                                                                                     ' "ie".
                                                                                                     Assert.That(dialog.ComboBox1.SelectedItem, Iz.EqualTo("ie"))
                                                                                                     dialog.TextBox1.Text = coloured
                                                                                                     dialog.CheckBox1.Checked = True
                                                                                                     dialog.CheckBox2.Checked = False
                                                                                                     dialog.Button1.PerformClick()
                                                                                                 End Sub)
        tab.SettingsToolStripMenuItem.PerformClick()
        Assert.That(applied())
        Assert.That(Saved.home.Cast(Of String), Iz.EqualTo({coloured}))
        ' After Button1, the home list holds only the red page, SmartColor is on and both
        ' new-window options are off.
        Assert.That(Saved.SmartColor And Not Saved.NewWindowInTabOpen And Not Saved.NewWindowInWindow)
        ' Closing the window and reloading the saved settings act as a next start, so the window
        ' must open again on the red home page.
        Forms.Form1.Close()
        Saved.Reload()
        Forms.Form1.Show()
        tab = CType(Forms.Form1.ActiveMdiChild, IeForm)
        Shows(tab, "Red")
        ' A point 10 pixels from the right end of the tool strip is taken as empty strip, so its
        ' screen colour is the strip's background. SmartColor must paint it the page's red, and
        ' the tab strip too.
        Dim empty As New Point(tab.ToolStrip1.Width - 10, 10)
        WaitFor(Function() ScreenColor(tab.ToolStrip1, empty) = Color.Red.ToArgb And Forms.Form1.MdiTabStrip2.BackColor.ToArgb = Color.Red.ToArgb, "the page colour")
        Forms.Form1.OpenNewTabToolStripMenuItem.PerformClick()
        tab = CType(Forms.Form1.ActiveMdiChild, IeForm)
        ' With two tabs open, the new blank tab's strip is expected white.
        WaitFor(Function() ScreenColor(tab.ToolStrip1, empty) = Color.White.ToArgb, "white with two tabs")
    End Sub

    <Test> Public Sub MusicAndVideoFilesAreHandedToTheirPlayers()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        For Each command As ToolStripItem In {tab.OpenMusicToolStripMenuItem, tab.OpenVideoToolStripMenuItem}
            ' Cancelling each player's file dialog must open no player.
            Dim cancelled As Func(Of Boolean) = ChooseFile(Nothing)
            command.PerformClick()
            Assert.That(cancelled())
        Next
        Assert.That(Application.OpenForms.OfType(Of MsnMusicPlayer).Any Or Application.OpenForms.OfType(Of VideoPlayer).Any, Iz.False)
        Dim chosen As Func(Of Boolean)
        ' Each kind gets an empty file. The second mp3 and wmv go to the same default player
        ' forms, so each player's text must name the last file it was handed.
        For Each kind As String In {"song.mp3", "film.wmv", "tune.mp3", "clip.wmv"}
            Dim file As String = Path.Combine(Folder, kind)
            IO.File.WriteAllText(file, "")
            chosen = ChooseFile(file)
            If kind.EndsWith("mp3") Then tab.OpenMusicToolStripMenuItem.PerformClick() Else tab.OpenVideoToolStripMenuItem.PerformClick()
            Assert.That(chosen())
            Pump()
        Next
        Assert.That(Forms.MsnMusicPlayer.Player.Text, Iz.EqualTo("Playing: tune.mp3"))
        Assert.That(Forms.VideoPlayer.Player.Text, Iz.EqualTo("Playing: clip.wmv"))
    End Sub

    <Test> Public Sub AboutShowsTheNameAndVersion()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        Dim shown As String = Nothing
        Dim answered As Func(Of Boolean) = Answer(Function(f) TypeOf f Is about, Sub(f)
                                                                                    shown = CType(f, about).Label1.Text
                                                                                    CType(f, about).Button1.PerformClick()
                                                                                End Sub)
        tab.AboutToolStripMenuItem.PerformClick()
        Assert.That(answered())
        ' The version is read from Form1's assembly, so the label must match whatever version was
        ' built.
        Assert.That(shown, Iz.EqualTo("Global Browser " & GetType(Form1).Assembly.GetName.Version.ToString))
    End Sub

    <Test> Public Sub PrivacyCleanerStartsTheHelperAndMailReportsItsAbsence()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        ' Helper processes are counted before the click, since one may already be running.
        ' Afterwards every helper found is killed.
        Dim before As Integer = Helpers().Length
        tab.PrivacyCleanerToolStripMenuItem.PerformClick()
        WaitFor(Function() Helpers().Length > before, "the helper")
        For Each id As String In Helpers()
            Process.GetProcessById(CInt(id)).Kill()
        Next
        Dim errors As New List(Of String)
        ' The helper folder is renamed, relative to the test directory that SetUp sets, so both
        ' commands fail. Finally moves it back even if an assertion throws.
        Directory.Move("helper", "helper gone")
        Try
            For Each command As ToolStripItem In {tab.PrivacyCleanerToolStripMenuItem, tab.WindowsLiveMailToolStripMenuItem}
                Dim answered As Func(Of Boolean) = Answer(AddressOf IsMessageBox, Sub(f)
                                                                                     errors.Add(MessageText(f))
                                                                                     f.Close()
                                                                                 End Sub)
                command.PerformClick()
                Assert.That(answered())
            Next
        Finally
            Directory.Move("helper gone", "helper")
        End Try
        ' Each message is matched against the exact text the program shows, in the order the
        ' commands ran.
        Assert.That(errors(0), Does.StartWith("An error has been occured"))
        Assert.That(errors(1), Does.StartWith("Could not start Windows Live Mail"))
    End Sub

    ''' <summary>The ids of the running helper processes.</summary>
    Private Shared Function Helpers() As String()
        ' Each numeric /proc entry is a process id. Its cmdline file holds that process's command
        ' line, which is searched for the helper's executable name.
        Return Directory.GetDirectories("/proc").Select(Function(d) Path.GetFileName(d)).Where(Function(id) IsNumeric(id) AndAlso
            IO.File.Exists("/proc/" & id & "/cmdline") AndAlso IO.File.ReadAllText("/proc/" & id & "/cmdline").Contains("PrivacyCleaner.exe")).ToArray
    End Function

    ''' <summary>
    ''' A blank tab has no page. Bookmarking it is expected to show the resulting exception message
    ''' in ExpDial rather than a message box.
    ''' </summary>
    <Test> Public Sub BookmarkErrorOfABlankTabIsShownInExpDial()
        Start(Page("a", "Page A"))
        Forms.Form1.OpenNewTabToolStripMenuItem.PerformClick()
        Dim blank As IeForm = CType(Forms.Form1.ActiveMdiChild, IeForm)
        Dim shown As String = Nothing
        Dim answered As Func(Of Boolean) = Answer(Function(f) TypeOf f Is ExpDial, Sub(f)
                                                                                      shown = CType(f, ExpDial).Box.Text
                                                                                      f.Close()
                                                                                  End Sub)
        blank.BookmarkThisPageToolStripMenuItem.PerformClick()
        Assert.That(answered())
        Assert.That(shown, Does.StartWith("Object reference not set"))
    End Sub

    <Test> Public Sub NewWindowOpensAsATabOrAWindowOfItsOwn()
        Dim target As String = Page("c", "Page C")
        Dim tab As IeForm = Open(Page("link", "Link", "href=""" & target & """"))
        Dim request As New System.ComponentModel.CancelEventArgs
        ' OnNewWindow is protected in WebBrowser, so reflection raises the NewWindow event
        ' directly. The same CancelEventArgs is reused for every call.
        Dim opens = Sub() GetType(WebBrowser).GetMethod("OnNewWindow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tab.browser, New Object() {request})
        Dim windows = Function() Application.OpenForms.OfType(Of IeForm).Where(Function(f) Not f.IsMdiChild).ToArray
        opens()
        ' With reset settings, the request is cancelled and opens as a second tab, not as a
        ' window.
        Assert.That(request.Cancel And Forms.Form1.MdiChildren.Length = 2 And windows().Length = 0)
        Shows(Forms.Form1.ActiveMdiChild, "Page C")
        ' With only NewWindowInWindow set, the request opens a top-level IeForm and the tab count
        ' stays at two.
        Saved.NewWindowInTabOpen = False
        Saved.NewWindowInWindow = True
        opens()
        Shows(windows().Single, "Page C")
        Assert.That(Forms.Form1.MdiChildren.Length, Iz.EqualTo(2))
        ' With both options set, a tab opens and no second window does, so the tab option takes
        ' precedence.
        Saved.NewWindowInTabOpen = True
        opens()
        Assert.That(Forms.Form1.MdiChildren.Length = 3 And windows().Length = 1, "a tab alone with both set")
    End Sub

    <Test> Public Sub StripsAndMenusAreDrawnInTheOffice2007Look()
        Dim tab As IeForm = Open(Page("a", "Page A"))
        Assert.That(tab.ToolStrip1.Renderer, Iz.InstanceOf(Of Office2007Renderer.Office2007Renderer))
        ' SameAs shows that the status strip shares the tool strip's renderer instance, not just
        ' its type.
        Assert.That(tab.StatusStrip1.Renderer, Iz.SameAs(tab.ToolStrip1.Renderer))
        Assert.That(tab.ContextMenuStrip1.Renderer, Iz.InstanceOf(Of Office2007Renderer.Office2007Renderer))
        Assert.That(Forms.Form1.ContextMenuStrip1.Renderer, Iz.InstanceOf(Of Office2007Renderer.Office2007Renderer))
        ' Showing the context menu and the drop-down makes the renderer paint them. The pump lets
        ' that painting run, and the only check is that no exception is thrown.
        tab.ContextMenuStrip1.Show(tab.browser, Point.Empty)
        tab.ToolStripDropDownButton1.ShowDropDown()
        Pump()
        tab.ContextMenuStrip1.Close()
    End Sub
End Class
