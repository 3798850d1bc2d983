<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MdiTabStrip2 = New MdiTabStrip.MdiTabStrip
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CloseActiveTabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenNewTabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.MdiTabStrip2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MdiTabStrip2
        '
        Me.MdiTabStrip2.ActiveTabBorderColor = System.Drawing.Color.Black
        Me.MdiTabStrip2.ActiveTabColor = System.Drawing.Color.Snow
        Me.MdiTabStrip2.ActiveTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MdiTabStrip2.AllowDrop = True
        Me.MdiTabStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.MdiTabStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MdiTabStrip2.CloseButtonHotForeColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.MdiTabStrip2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.MdiTabStrip2.Dock = System.Windows.Forms.DockStyle.Top
        Me.MdiTabStrip2.ForeColor = System.Drawing.Color.White
        Me.MdiTabStrip2.InactiveTabBorderColor = System.Drawing.Color.Black
        Me.MdiTabStrip2.InactiveTabColor = System.Drawing.Color.Transparent
        Me.MdiTabStrip2.InactiveTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MdiTabStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MdiTabStrip2.MdiNewTabImage = CType(resources.GetObject("MdiTabStrip2.MdiNewTabImage"), System.Drawing.Image)
        Me.MdiTabStrip2.MdiNewTabVisible = True
        Me.MdiTabStrip2.MdiNewTabWidth = 30
        Me.MdiTabStrip2.MdiWindowState = MdiTabStrip.MdiChildWindowState.Maximized
        Me.MdiTabStrip2.MinimumSize = New System.Drawing.Size(50, 33)
        Me.MdiTabStrip2.MouseOverTabColor = System.Drawing.Color.LightSkyBlue
        Me.MdiTabStrip2.MouseOverTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MdiTabStrip2.Name = "MdiTabStrip2"
        Me.MdiTabStrip2.NewTabToolTipText = "New Tab"
        Me.MdiTabStrip2.Padding = New System.Windows.Forms.Padding(5, 3, 20, 5)
        Me.MdiTabStrip2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MdiTabStrip2.Size = New System.Drawing.Size(846, 38)
        Me.MdiTabStrip2.TabIndex = 18
        Me.MdiTabStrip2.Text = "Global Browser"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseActiveTabToolStripMenuItem, Me.OpenNewTabToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 70)
        '
        'CloseActiveTabToolStripMenuItem
        '
        Me.CloseActiveTabToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.CloseActiveTabToolStripMenuItem.Name = "CloseActiveTabToolStripMenuItem"
        Me.CloseActiveTabToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.CloseActiveTabToolStripMenuItem.ShowShortcutKeys = False
        Me.CloseActiveTabToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CloseActiveTabToolStripMenuItem.Text = "Close active tab"
        '
        'OpenNewTabToolStripMenuItem
        '
        Me.OpenNewTabToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.OpenNewTabToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OpenNewTabToolStripMenuItem.Name = "OpenNewTabToolStripMenuItem"
        Me.OpenNewTabToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.OpenNewTabToolStripMenuItem.ShowShortcutKeys = False
        Me.OpenNewTabToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenNewTabToolStripMenuItem.Text = "Open New tab"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(807, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = """"
        Me.Label1.Visible = False
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 632)
        Me.Controls.Add(Me.MdiTabStrip2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Global Browser"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.MdiTabStrip2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MdiTabStrip2 As MdiTabStrip.MdiTabStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseActiveTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenNewTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
