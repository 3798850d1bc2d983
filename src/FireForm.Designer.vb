Namespace FireForm
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FireForm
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

        Private Sub InitializeComponent()
            Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
            Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
            Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
            Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
            Me.url = New System.Windows.Forms.ToolStripTextBox
            Me.BookmarksDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
            Me.searcher = New System.Windows.Forms.ToolStripTextBox
            Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
            Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
            Me.browser = New System.Windows.Forms.WebBrowser
            Me.ToolStrip1.SuspendLayout()
            Me.SuspendLayout()
            '
            'ToolStrip1
            '
            Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.url, Me.BookmarksDropDownButton, Me.searcher, Me.ToolStripButton4})
            Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
            Me.ToolStrip1.Name = "ToolStrip1"
            Me.ToolStrip1.Size = New System.Drawing.Size(627, 25)
            Me.ToolStrip1.TabIndex = 0
            '
            'ToolStripButton1
            '
            Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
            Me.ToolStripButton1.Name = "ToolStripButton1"
            Me.ToolStripButton1.Text = "Back"
            '
            'ToolStripButton2
            '
            Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
            Me.ToolStripButton2.Name = "ToolStripButton2"
            Me.ToolStripButton2.Text = "Forward"
            '
            'ToolStripButton3
            '
            Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
            Me.ToolStripButton3.Name = "ToolStripButton3"
            Me.ToolStripButton3.Text = "Refresh"
            '
            'url
            '
            Me.url.Name = "url"
            Me.url.Size = New System.Drawing.Size(300, 25)
            '
            'BookmarksDropDownButton
            '
            Me.BookmarksDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
            Me.BookmarksDropDownButton.Name = "BookmarksDropDownButton"
            Me.BookmarksDropDownButton.Text = "Bookmarks"
            '
            'searcher
            '
            Me.searcher.Name = "searcher"
            Me.searcher.Size = New System.Drawing.Size(120, 25)
            '
            'ToolStripButton4
            '
            Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
            Me.ToolStripButton4.Name = "ToolStripButton4"
            Me.ToolStripButton4.Text = "Settings"
            '
            'ToolStrip2
            '
            Me.ToolStrip2.Location = New System.Drawing.Point(0, 25)
            Me.ToolStrip2.Name = "ToolStrip2"
            Me.ToolStrip2.Size = New System.Drawing.Size(627, 25)
            Me.ToolStrip2.TabIndex = 1
            '
            'browser
            '
            Me.browser.Dock = System.Windows.Forms.DockStyle.Fill
            Me.browser.Location = New System.Drawing.Point(0, 50)
            Me.browser.Name = "browser"
            Me.browser.Size = New System.Drawing.Size(627, 401)
            Me.browser.TabIndex = 2
            '
            'FireForm
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(627, 451)
            Me.Controls.Add(Me.browser)
            Me.Controls.Add(Me.ToolStrip2)
            Me.Controls.Add(Me.ToolStrip1)
            Me.Name = "FireForm"
            Me.Text = "FireForm"
            Me.ToolStrip1.ResumeLayout(False)
            Me.ToolStrip1.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
        Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
        Friend WithEvents url As System.Windows.Forms.ToolStripTextBox
        Friend WithEvents BookmarksDropDownButton As System.Windows.Forms.ToolStripDropDownButton
        Friend WithEvents searcher As System.Windows.Forms.ToolStripTextBox
        Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
        Friend WithEvents browser As System.Windows.Forms.WebBrowser
    End Class
End Namespace
