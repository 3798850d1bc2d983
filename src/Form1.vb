Option Compare Text
Imports MdiTabStrip
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports rtaGlassEffectsLib
Imports System.Resources

Public Class Form1
    ''' <summary>
    ''' Command-line address after process_command has stripped Label1's text. It stays Nothing when
    ''' no address was passed, and VB's string "=" treats that as equal to "", so tab_on_load falls
    ''' back to the home pages.
    ''' </summary>
    Private commandUrl As String
    Private WithEvents Glass As New rtaGlassEffect
    ''' <summary>
    ''' Read by Timer1 as the taskbar progress value and maximum. They are shown only while a single
    ''' tab is visible.
    ''' </summary>
    Public progress As Integer
    Public maxp As Integer

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Mono registers a menu item's shortcut (Ctrl+Q, Ctrl+N) only when the item is added with
        ' its ShortcutKeys already set, and the designer sets them after adding the items.
        ContextMenuStrip1.Items.Clear()
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {CloseActiveTabToolStripMenuItem, OpenNewTabToolStripMenuItem})
        If Command().Contains("www.") Then
            command_line(Command())
        End If
        If Command().Contains("\") Then
            command_line(Command())
        End If
        If Command().Contains("/") Then
            command_line(Command())
        End If

    End Sub


    Public Sub command_line(ByVal url As String)

        commandUrl = process_command(url)

    End Sub
    Public Function process_command(ByVal a As String) As String
        Try

            ' Label1 is hidden and its text is a single double-quote character, so quoted paths
            ' lose their quotes: "C:\my pages\a.htm" becomes C:\my pages\a.htm.
            Return a.Replace(Label1.Text, "")

        Catch ex As Exception
            Return a
        End Try
    End Function


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tab_on_load(My.Settings.engineName)
        ' firstRun starts False, so the sound plays once and the flag is then saved as True.
        If Not My.Settings.firstRun Then

            My.Computer.Audio.Play("data/ebx.m")

            My.Settings.firstRun = True
            My.Settings.Save()
        End If

        ContextMenuStrip1.Renderer = New Global_Browser.Office2007Renderer.Office2007Renderer
    End Sub

    Public Sub tab_on_load(ByVal engine As String)


        ' Option Compare Text makes these engine checks case-insensitive, so "IE" also matches. An
        ' engineName matching neither opens no tab at all.
        If engine = "ie" Then
            ' A command-line address opens exactly one tab; otherwise each entry in the home list
            ' gets its own tab.
            If commandUrl = "" Then
                For Each item As String In My.Settings.home
                    Dim child As New IeForm
                    child.MdiParent = Me
                    child.urltoGo = item
                    child.Show()
                Next

            Else
                Dim child As New IeForm
                child.MdiParent = Me
                child.urltoGo = commandUrl
                child.Show()


            End If


        End If
        If engine = "fire" Then

            If commandUrl = "" Then
                For Each item As String In My.Settings.home
                    Dim frm As New FireForm.FireForm
                    frm.MdiParent = Me
                    frm.urltogo = item
                    ' Each tab, here and in open_tab, gets bookmarks, blocked sites, favourites
                    ' bar and search engine from settings.
                    frm.bookmarks = My.Settings.Bookmarks
                    frm.blockedSites = My.Settings.BlockedSites
                    frm.favStrip = My.Settings.FavBar
                    frm.search_engine = My.Settings.searchEngine

                    frm.Show()
                Next
            Else
                Dim frm As New FireForm.FireForm
                frm.MdiParent = Me
                frm.urltogo = commandUrl
                frm.bookmarks = My.Settings.Bookmarks
                frm.blockedSites = My.Settings.BlockedSites
                frm.favStrip = My.Settings.FavBar
                frm.search_engine = My.Settings.searchEngine

                frm.Show()

            End If


        End If
    End Sub

    ''' <summary>
    ''' Opens one blank tab with the saved engine, setting no address.
    ''' </summary>
    Private Sub open_tab(ByVal engine As String)

        If engine = "ie" Then
            Dim child As New IeForm
            child.MdiParent = Me

            child.Show()
        End If
        If engine = "fire" Then

            Dim frm1 As New FireForm.FireForm
            frm1.MdiParent = Me
            frm1.bookmarks = My.Settings.Bookmarks
            frm1.blockedSites = My.Settings.BlockedSites
            frm1.favStrip = My.Settings.FavBar
            frm1.search_engine = My.Settings.searchEngine

            frm1.Show()


        End If


    End Sub

    Private Sub MdiTabStrip2_MdiNewTabClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles MdiTabStrip2.MdiNewTabClicked

        open_tab(My.Settings.engineName)
    End Sub

    Private Sub MdiTabStrip2_MdiTabRemoved(ByVal sender As Object, ByVal e As MdiTabStripTabEventArgs) Handles MdiTabStrip2.MdiTabRemoved
        ' Closing the last visible tab closes the main window.
        If MdiTabStrip2.Tabs.VisibleCount < 1 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the timer's default 100 ms interval and mirrors the active tab's title and icon onto
    ''' the main window. With no active tab the exception returns early, so the taskbar is not
    ''' touched.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Me.Text = "Global Browser - " & Me.MdiTabStrip2.ActiveTab.Form.Text
            Me.Icon = Me.MdiTabStrip2.ActiveTab.Form.Icon
        Catch ex As Exception
            Exit Sub
        End Try

        ' Taskbar overlay and progress are set only when the OS name contains "7".
        If My.Computer.Info.OSFullName.Contains("7") Then
            Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager.Instance.SetOverlayIcon(Me.MdiTabStrip2.ActiveTab.Form.Icon, MdiTabStrip2.ActiveTab.Form.Text)
            ' With several tabs the progress is cleared with (0, 0), since progress and maxp hold
            ' just one value pair.
            If MdiTabStrip2.Tabs.VisibleCount > 1 Then
                Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager.Instance.SetProgressValue(0, 0)
            Else
                Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager.Instance.SetProgressValue(progress, maxp)
            End If
        End If

    End Sub

    Private Sub CloseActiveTabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseActiveTabToolStripMenuItem.Click
        If Me.MdiTabStrip2.ActiveTab IsNot Nothing Then Me.MdiTabStrip2.ActiveTab.Form.Close()
    End Sub

    Private Sub OpenNewTabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenNewTabToolStripMenuItem.Click
        open_tab(My.Settings.engineName)

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Try

            ' Shows the active tab's icon on the close item. Errors are swallowed so the menu
            ' still opens when no tab is active.
            CloseActiveTabToolStripMenuItem.Image = Me.MdiTabStrip2.ActiveTab.Form.Icon.ToBitmap


        Catch ex As Exception

        End Try

    End Sub
End Class
