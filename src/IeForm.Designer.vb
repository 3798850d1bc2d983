<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IeForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IeForm))
        Me.sera = New System.Windows.Forms.Button
        Me.go = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToOpenPadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoFillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Search12wOnGoogleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenThisPageInNewTabToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenLinkInNewTabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BookmarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadLinkWithGlobalDownloaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenThisPageInNewTabToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.PropToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.browser = New System.Windows.Forms.WebBrowser
        Me.down = New System.Windows.Forms.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SmartClient = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton
        Me.GoogleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsLiveMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenPadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.SecIcon = New System.Windows.Forms.ToolStripStatusLabel
        Me.state = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSplitButton3 = New System.Windows.Forms.ToolStripSplitButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.icona = New System.Windows.Forms.ToolStripButton
        Me.url = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.searcher = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.GoogleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YouTubeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YahooToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.PageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PageSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SecurityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlockedSitesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenPadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrivacyCleanerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoFillerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MediaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenMusicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenVideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BookmarksDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.BookmarkThisPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditBookmarksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.AddBookmarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.SubscribToThisFeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sera
        '
        Me.sera.Location = New System.Drawing.Point(610, 397)
        Me.sera.Name = "sera"
        Me.sera.Size = New System.Drawing.Size(31, 23)
        Me.sera.TabIndex = 1
        Me.sera.Text = "Button2"
        Me.sera.UseVisualStyleBackColor = True
        '
        'go
        '
        Me.go.Location = New System.Drawing.Point(596, 362)
        Me.go.Name = "go"
        Me.go.Size = New System.Drawing.Size(34, 23)
        Me.go.TabIndex = 0
        Me.go.Text = "Button1"
        Me.go.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.Color.White
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem1, Me.ToolStripSeparator7, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.SelectAllToolStripMenuItem, Me.CopyToolStripMenuItem1, Me.CopyToOpenPadToolStripMenuItem, Me.AutoFillToolStripMenuItem, Me.Search12wOnGoogleToolStripMenuItem, Me.ToolStripSeparator8, Me.RefreshToolStripMenuItem, Me.SaveImageToolStripMenuItem, Me.ToolStripSeparator6, Me.OpenThisPageInNewTabToolStripMenuItem1, Me.OpenLinkInNewTabToolStripMenuItem, Me.BookmarkToolStripMenuItem, Me.ViewSourceToolStripMenuItem, Me.DownloadLinkWithGlobalDownloaderToolStripMenuItem, Me.OpenThisPageInNewTabToolStripMenuItem, Me.PropToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(281, 402)
        '
        'OpenToolStripMenuItem1
        '
        Me.OpenToolStripMenuItem1.Image = CType(resources.GetObject("OpenToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem1.Name = "OpenToolStripMenuItem1"
        Me.OpenToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.OpenToolStripMenuItem1.Text = "Open Page"
        Me.OpenToolStripMenuItem1.ToolTipText = "Open new html page in current tab"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(277, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        Me.CopyToolStripMenuItem.ToolTipText = "Copy text in clipboard"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        Me.PasteToolStripMenuItem.ToolTipText = "Past text that you have copied"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Image = CType(resources.GetObject("SelectAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        Me.SelectAllToolStripMenuItem.ToolTipText = "Select All items in this page"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Image = CType(resources.GetObject("CopyToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.CopyToolStripMenuItem1.Text = "Delete selected"
        '
        'CopyToOpenPadToolStripMenuItem
        '
        Me.CopyToOpenPadToolStripMenuItem.Image = CType(resources.GetObject("CopyToOpenPadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToOpenPadToolStripMenuItem.Name = "CopyToOpenPadToolStripMenuItem"
        Me.CopyToOpenPadToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.CopyToOpenPadToolStripMenuItem.Text = "Copy to OpenPad"
        '
        'AutoFillToolStripMenuItem
        '
        Me.AutoFillToolStripMenuItem.Image = CType(resources.GetObject("AutoFillToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutoFillToolStripMenuItem.Name = "AutoFillToolStripMenuItem"
        Me.AutoFillToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AutoFillToolStripMenuItem.Text = "Auto fill"
        Me.AutoFillToolStripMenuItem.ToolTipText = "Enable to write save data to save time"
        '
        'Search12wOnGoogleToolStripMenuItem
        '
        Me.Search12wOnGoogleToolStripMenuItem.Image = CType(resources.GetObject("Search12wOnGoogleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Search12wOnGoogleToolStripMenuItem.Name = "Search12wOnGoogleToolStripMenuItem"
        Me.Search12wOnGoogleToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.Search12wOnGoogleToolStripMenuItem.Text = "Search 12w on Google"
        Me.Search12wOnGoogleToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(277, 6)
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Image = CType(resources.GetObject("RefreshToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.RefreshToolStripMenuItem.ToolTipText = "Refresh current page"
        '
        'SaveImageToolStripMenuItem
        '
        Me.SaveImageToolStripMenuItem.Image = CType(resources.GetObject("SaveImageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveImageToolStripMenuItem.Name = "SaveImageToolStripMenuItem"
        Me.SaveImageToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.SaveImageToolStripMenuItem.Text = "Save Image"
        Me.SaveImageToolStripMenuItem.ToolTipText = "Save Image"
        Me.SaveImageToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(277, 6)
        '
        'OpenThisPageInNewTabToolStripMenuItem1
        '
        Me.OpenThisPageInNewTabToolStripMenuItem1.Image = CType(resources.GetObject("OpenThisPageInNewTabToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.OpenThisPageInNewTabToolStripMenuItem1.Name = "OpenThisPageInNewTabToolStripMenuItem1"
        Me.OpenThisPageInNewTabToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.OpenThisPageInNewTabToolStripMenuItem1.Text = "Open this page in new tab"
        Me.OpenThisPageInNewTabToolStripMenuItem1.ToolTipText = "Reopen current page in new tab"
        '
        'OpenLinkInNewTabToolStripMenuItem
        '
        Me.OpenLinkInNewTabToolStripMenuItem.Image = CType(resources.GetObject("OpenLinkInNewTabToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenLinkInNewTabToolStripMenuItem.Name = "OpenLinkInNewTabToolStripMenuItem"
        Me.OpenLinkInNewTabToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.OpenLinkInNewTabToolStripMenuItem.Text = "Open link in new tab"
        Me.OpenLinkInNewTabToolStripMenuItem.ToolTipText = "Open selected link in new tab"
        '
        'BookmarkToolStripMenuItem
        '
        Me.BookmarkToolStripMenuItem.Image = CType(resources.GetObject("BookmarkToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BookmarkToolStripMenuItem.Name = "BookmarkToolStripMenuItem"
        Me.BookmarkToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.BookmarkToolStripMenuItem.Text = "Bookmark"
        Me.BookmarkToolStripMenuItem.ToolTipText = "Add this page to bookmark"
        '
        'ViewSourceToolStripMenuItem
        '
        Me.ViewSourceToolStripMenuItem.Image = CType(resources.GetObject("ViewSourceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ViewSourceToolStripMenuItem.Name = "ViewSourceToolStripMenuItem"
        Me.ViewSourceToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ViewSourceToolStripMenuItem.Text = "View Source"
        '
        'DownloadLinkWithGlobalDownloaderToolStripMenuItem
        '
        Me.DownloadLinkWithGlobalDownloaderToolStripMenuItem.Name = "DownloadLinkWithGlobalDownloaderToolStripMenuItem"
        Me.DownloadLinkWithGlobalDownloaderToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.DownloadLinkWithGlobalDownloaderToolStripMenuItem.Text = "Download link with Global Downloader"
        Me.DownloadLinkWithGlobalDownloaderToolStripMenuItem.Visible = False
        '
        'OpenThisPageInNewTabToolStripMenuItem
        '
        Me.OpenThisPageInNewTabToolStripMenuItem.Name = "OpenThisPageInNewTabToolStripMenuItem"
        Me.OpenThisPageInNewTabToolStripMenuItem.Size = New System.Drawing.Size(277, 6)
        '
        'PropToolStripMenuItem
        '
        Me.PropToolStripMenuItem.Image = CType(resources.GetObject("PropToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PropToolStripMenuItem.Name = "PropToolStripMenuItem"
        Me.PropToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.PropToolStripMenuItem.Text = "Properties"
        Me.PropToolStripMenuItem.ToolTipText = "Display properties of current page"
        '
        'browser
        '
        Me.browser.ContextMenuStrip = Me.ContextMenuStrip1
        Me.browser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browser.IsWebBrowserContextMenuEnabled = False
        Me.browser.Location = New System.Drawing.Point(0, 50)
        Me.browser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.browser.Name = "browser"
        Me.browser.ScriptErrorsSuppressed = True
        Me.browser.Size = New System.Drawing.Size(627, 350)
        Me.browser.TabIndex = 4
        '
        'down
        '
        Me.down.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.down.Location = New System.Drawing.Point(0, 422)
        Me.down.Name = "down"
        Me.down.Size = New System.Drawing.Size(627, 29)
        Me.down.TabIndex = 1
        Me.down.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Timer1
        '
        Me.Timer1.Interval = 175
        '
        'SmartClient
        '
        Me.SmartClient.Enabled = True
        Me.SmartClient.Interval = 300
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AllowItemReorder = True
        Me.ToolStrip2.BackColor = System.Drawing.Color.White
        Me.ToolStrip2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripSeparator9})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(627, 25)
        Me.ToolStrip2.Stretch = True
        Me.ToolStrip2.TabIndex = 5
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(117, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(116, 22)
        Me.ToolStripMenuItem1.Text = "Options"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Add Favorite"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.White
        Me.StatusStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton2, Me.ProgressBar, Me.SecIcon, Me.state})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 400)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStrip1.Size = New System.Drawing.Size(627, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoogleToolStripMenuItem1, Me.WindowsLiveMailToolStripMenuItem, Me.OpenPadToolStripMenuItem1})
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(32, 20)
        Me.ToolStripSplitButton2.Text = "Tasks"
        '
        'GoogleToolStripMenuItem1
        '
        Me.GoogleToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.GoogleToolStripMenuItem1.Name = "GoogleToolStripMenuItem1"
        Me.GoogleToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.GoogleToolStripMenuItem1.Text = "Google"
        '
        'WindowsLiveMailToolStripMenuItem
        '
        Me.WindowsLiveMailToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.WindowsLiveMailToolStripMenuItem.Image = CType(resources.GetObject("WindowsLiveMailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WindowsLiveMailToolStripMenuItem.Name = "WindowsLiveMailToolStripMenuItem"
        Me.WindowsLiveMailToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.WindowsLiveMailToolStripMenuItem.Text = "Windows Live Mail"
        '
        'OpenPadToolStripMenuItem1
        '
        Me.OpenPadToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.OpenPadToolStripMenuItem1.Image = CType(resources.GetObject("OpenPadToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.OpenPadToolStripMenuItem1.Name = "OpenPadToolStripMenuItem1"
        Me.OpenPadToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.OpenPadToolStripMenuItem1.Text = "OpenPad"
        '
        'ProgressBar
        '
        Me.ProgressBar.AutoSize = False
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 16)
        '
        'SecIcon
        '
        Me.SecIcon.Image = CType(resources.GetObject("SecIcon.Image"), System.Drawing.Image)
        Me.SecIcon.Name = "SecIcon"
        Me.SecIcon.Size = New System.Drawing.Size(16, 17)
        Me.SecIcon.ToolTipText = "Connection Not Secure"
        Me.SecIcon.Visible = False
        '
        'state
        '
        Me.state.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.state.ForeColor = System.Drawing.Color.Black
        Me.state.Name = "state"
        Me.state.Size = New System.Drawing.Size(53, 17)
        Me.state.Text = "ToolStrip"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton3, Me.ToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripButton1, Me.icona, Me.url, Me.ToolStripButton6, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator1, Me.searcher, Me.ToolStripSplitButton1, Me.ToolStripSeparator2, Me.ToolStripDropDownButton1, Me.BookmarksDropDownButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(627, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSplitButton3
        '
        Me.ToolStripSplitButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton3.Image = CType(resources.GetObject("ToolStripSplitButton3.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton3.Name = "ToolStripSplitButton3"
        Me.ToolStripSplitButton3.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton3.ToolTipText = "Back"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Forward"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Home"
        '
        'icona
        '
        Me.icona.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.icona.Image = CType(resources.GetObject("icona.Image"), System.Drawing.Image)
        Me.icona.ImageTransparentColor = System.Drawing.Color.Black
        Me.icona.Name = "icona"
        Me.icona.Size = New System.Drawing.Size(23, 22)
        '
        'url
        '
        Me.url.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.url.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.url.BackColor = System.Drawing.Color.White
        Me.url.Name = "url"
        Me.url.Size = New System.Drawing.Size(300, 25)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "Click to browse"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Stop"
        Me.ToolStripButton4.Visible = False
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Refresh"
        Me.ToolStripButton5.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'searcher
        '
        Me.searcher.BackColor = System.Drawing.Color.White
        Me.searcher.Name = "searcher"
        Me.searcher.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoogleToolStripMenuItem, Me.YouTubeToolStripMenuItem, Me.YahooToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "Search"
        '
        'GoogleToolStripMenuItem
        '
        Me.GoogleToolStripMenuItem.Image = CType(resources.GetObject("GoogleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GoogleToolStripMenuItem.Name = "GoogleToolStripMenuItem"
        Me.GoogleToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.GoogleToolStripMenuItem.Text = "Google"
        '
        'YouTubeToolStripMenuItem
        '
        Me.YouTubeToolStripMenuItem.Image = CType(resources.GetObject("YouTubeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.YouTubeToolStripMenuItem.Name = "YouTubeToolStripMenuItem"
        Me.YouTubeToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.YouTubeToolStripMenuItem.Text = "YouTube"
        Me.YouTubeToolStripMenuItem.Visible = False
        '
        'YahooToolStripMenuItem
        '
        Me.YahooToolStripMenuItem.Image = CType(resources.GetObject("YahooToolStripMenuItem.Image"), System.Drawing.Image)
        Me.YahooToolStripMenuItem.Name = "YahooToolStripMenuItem"
        Me.YahooToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.YahooToolStripMenuItem.Text = "Yahoo!"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PageToolStripMenuItem, Me.ViewToolStripMenuItem, Me.SecurityToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.MediaToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton1.Text = "Menu"
        '
        'PageToolStripMenuItem
        '
        Me.PageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem})
        Me.PageToolStripMenuItem.Image = CType(resources.GetObject("PageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PageToolStripMenuItem.Name = "PageToolStripMenuItem"
        Me.PageToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.PageToolStripMenuItem.Text = "Page"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Preview"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Image = CType(resources.GetObject("PageSetupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PageSetupToolStripMenuItem.Text = "Page Setup"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DownloadsToolStripMenuItem, Me.PageSourceToolStripMenuItem})
        Me.ViewToolStripMenuItem.Image = CType(resources.GetObject("ViewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'DownloadsToolStripMenuItem
        '
        Me.DownloadsToolStripMenuItem.Image = CType(resources.GetObject("DownloadsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DownloadsToolStripMenuItem.Name = "DownloadsToolStripMenuItem"
        Me.DownloadsToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.DownloadsToolStripMenuItem.Text = "Downloads"
        Me.DownloadsToolStripMenuItem.Visible = False
        '
        'PageSourceToolStripMenuItem
        '
        Me.PageSourceToolStripMenuItem.Image = CType(resources.GetObject("PageSourceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PageSourceToolStripMenuItem.Name = "PageSourceToolStripMenuItem"
        Me.PageSourceToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.PageSourceToolStripMenuItem.Text = "Page Source"
        '
        'SecurityToolStripMenuItem
        '
        Me.SecurityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlockedSitesToolStripMenuItem})
        Me.SecurityToolStripMenuItem.Image = CType(resources.GetObject("SecurityToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SecurityToolStripMenuItem.Name = "SecurityToolStripMenuItem"
        Me.SecurityToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.SecurityToolStripMenuItem.Text = "Security"
        '
        'BlockedSitesToolStripMenuItem
        '
        Me.BlockedSitesToolStripMenuItem.Image = CType(resources.GetObject("BlockedSitesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BlockedSitesToolStripMenuItem.Name = "BlockedSitesToolStripMenuItem"
        Me.BlockedSitesToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.BlockedSitesToolStripMenuItem.Text = "Blocked Sites"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenPadToolStripMenuItem, Me.PrivacyCleanerToolStripMenuItem, Me.AutoFillerToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Image = CType(resources.GetObject("ToolsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'OpenPadToolStripMenuItem
        '
        Me.OpenPadToolStripMenuItem.Image = CType(resources.GetObject("OpenPadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenPadToolStripMenuItem.Name = "OpenPadToolStripMenuItem"
        Me.OpenPadToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.OpenPadToolStripMenuItem.Text = "OpenPad"
        '
        'PrivacyCleanerToolStripMenuItem
        '
        Me.PrivacyCleanerToolStripMenuItem.Image = CType(resources.GetObject("PrivacyCleanerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrivacyCleanerToolStripMenuItem.Name = "PrivacyCleanerToolStripMenuItem"
        Me.PrivacyCleanerToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.PrivacyCleanerToolStripMenuItem.Text = "Privacy Cleaner"
        '
        'AutoFillerToolStripMenuItem
        '
        Me.AutoFillerToolStripMenuItem.Image = CType(resources.GetObject("AutoFillerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutoFillerToolStripMenuItem.Name = "AutoFillerToolStripMenuItem"
        Me.AutoFillerToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AutoFillerToolStripMenuItem.Text = "Auto Filler"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject("SettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'MediaToolStripMenuItem
        '
        Me.MediaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMusicToolStripMenuItem, Me.OpenVideoToolStripMenuItem})
        Me.MediaToolStripMenuItem.Image = CType(resources.GetObject("MediaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MediaToolStripMenuItem.Name = "MediaToolStripMenuItem"
        Me.MediaToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.MediaToolStripMenuItem.Text = "Media"
        '
        'OpenMusicToolStripMenuItem
        '
        Me.OpenMusicToolStripMenuItem.Image = CType(resources.GetObject("OpenMusicToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenMusicToolStripMenuItem.Name = "OpenMusicToolStripMenuItem"
        Me.OpenMusicToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.OpenMusicToolStripMenuItem.Text = "Open Music"
        '
        'OpenVideoToolStripMenuItem
        '
        Me.OpenVideoToolStripMenuItem.Image = CType(resources.GetObject("OpenVideoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenVideoToolStripMenuItem.Name = "OpenVideoToolStripMenuItem"
        Me.OpenVideoToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.OpenVideoToolStripMenuItem.Text = "Open Video"
        Me.OpenVideoToolStripMenuItem.Visible = False
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'BookmarksDropDownButton
        '
        Me.BookmarksDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BookmarksDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BookmarkThisPageToolStripMenuItem, Me.EditBookmarksToolStripMenuItem, Me.ToolStripSeparator4, Me.AddBookmarkToolStripMenuItem, Me.ToolStripSeparator5})
        Me.BookmarksDropDownButton.Image = CType(resources.GetObject("BookmarksDropDownButton.Image"), System.Drawing.Image)
        Me.BookmarksDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BookmarksDropDownButton.Name = "BookmarksDropDownButton"
        Me.BookmarksDropDownButton.Size = New System.Drawing.Size(29, 20)
        Me.BookmarksDropDownButton.ToolTipText = "Bookmarks"
        '
        'BookmarkThisPageToolStripMenuItem
        '
        Me.BookmarkThisPageToolStripMenuItem.Image = CType(resources.GetObject("BookmarkThisPageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BookmarkThisPageToolStripMenuItem.Name = "BookmarkThisPageToolStripMenuItem"
        Me.BookmarkThisPageToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.BookmarkThisPageToolStripMenuItem.Text = "Bookmark this Page"
        '
        'EditBookmarksToolStripMenuItem
        '
        Me.EditBookmarksToolStripMenuItem.Image = CType(resources.GetObject("EditBookmarksToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditBookmarksToolStripMenuItem.Name = "EditBookmarksToolStripMenuItem"
        Me.EditBookmarksToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.EditBookmarksToolStripMenuItem.Text = "Edit Bookmarks"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(176, 6)
        '
        'AddBookmarkToolStripMenuItem
        '
        Me.AddBookmarkToolStripMenuItem.Image = CType(resources.GetObject("AddBookmarkToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddBookmarkToolStripMenuItem.Name = "AddBookmarkToolStripMenuItem"
        Me.AddBookmarkToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AddBookmarkToolStripMenuItem.Text = "Add Bookmark"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(176, 6)
        '
        'SubscribToThisFeedToolStripMenuItem
        '
        Me.SubscribToThisFeedToolStripMenuItem.Name = "SubscribToThisFeedToolStripMenuItem"
        Me.SubscribToThisFeedToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SubscribToThisFeedToolStripMenuItem.Text = "Subscrib to this feed"
        '
        'IeForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 451)
        Me.Controls.Add(Me.browser)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.sera)
        Me.Controls.Add(Me.go)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.down)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "IeForm"
        Me.Text = "Connecting..."
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents url As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents searcher As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents GoogleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecurityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlockedSitesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenPadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MediaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMusicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenVideoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents browser As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStripSplitButton2 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents sera As System.Windows.Forms.Button
    Friend WithEvents go As System.Windows.Forms.Button
    Friend WithEvents GoogleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsLiveMailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenPadToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents down As System.Windows.Forms.Panel
    Friend WithEvents icona As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SecIcon As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BookmarksDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BookmarkThisPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditBookmarksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddBookmarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents state As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents PrivacyCleanerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton3 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents OpenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenThisPageInNewTabToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookmarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenLinkInNewTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenThisPageInNewTabToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AutoFillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadLinkWithGlobalDownloaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YouTubeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YahooToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoFillerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CopyToOpenPadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmartClient As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSplitButton4 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SubscribToThisFeedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Search12wOnGoogleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
