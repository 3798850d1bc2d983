' Stand-in for the outside MdiTabStrip tab-strip control: a strip docked in an MDI parent that keeps
' one tab per MDI child, written from what Form1 and IeForm use of it.

Public Enum MdiChildWindowState
    Normal
    Maximized
End Enum

Public Class MdiTab
    Public ReadOnly Property Form As Form

    Friend Sub New(ByVal form As Form)
        Me.Form = form
    End Sub
End Class

Public Class MdiTabCollection
    Inherits Collection(Of MdiTab)

    ''' <summary>Tabs narrow to fit the strip, so every tab is shown.</summary>
    Public ReadOnly Property VisibleCount As Integer
        Get
            Return Me.Count
        End Get
    End Property
End Class

Public Class MdiTabStripTabEventArgs
    Inherits EventArgs
End Class

Public Class MdiTabStrip
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Public Property ActiveTabBorderColor As Color = Color.Gray
    Public Property ActiveTabColor As Color = Color.White
    Public Property ActiveTabFont As Font = DefaultFont
    Public Property CloseButtonHotForeColor As Color = Color.Red
    Public Property InactiveTabBorderColor As Color = Color.Gray
    Public Property InactiveTabColor As Color = Color.Gainsboro
    Public Property InactiveTabFont As Font = DefaultFont
    Public Property MdiNewTabImage As Image
    Public Property MdiNewTabVisible As Boolean = True
    Public Property MdiNewTabWidth As Integer = 30
    Public Property MdiWindowState As MdiChildWindowState = MdiChildWindowState.Maximized
    Public Property MouseOverTabColor As Color = Color.LightSkyBlue
    Public Property MouseOverTabFont As Font = DefaultFont
    Public Property NewTabToolTipText As String = ""
    Public ReadOnly Property Tabs As New MdiTabCollection

    Public Event MdiNewTabClicked As EventHandler
    Public Event MdiTabRemoved As EventHandler(Of MdiTabStripTabEventArgs)

    Private owner As Form
    Private active As MdiTab
    ' Tab under the mouse (Tabs.Count for the new-tab button, -1 for none) and whether on its x.
    Private hot As Integer = -1
    Private hotClose As Boolean
    Private ReadOnly tip As New ToolTip

    Public Sub New()
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True
    End Sub

    Public ReadOnly Property ActiveTab As MdiTab
        Get
            Return Me.active
        End Get
    End Property

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    ' The designer adds the strip before the parent becomes an MDI container, so the parent's
    ' MdiClient exists only from here on.
    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        Dim f As Form = TryCast(Me.Parent, Form)
        If f Is Nothing OrElse Not f.IsMdiContainer OrElse f Is Me.owner Then Return
        Me.owner = f
        AddHandler f.MdiChildActivate, AddressOf Me.Owner_MdiChildActivate
        For Each c As Control In f.Controls
            If TypeOf c Is MdiClient Then AddHandler c.ControlAdded, AddressOf Me.Client_ControlAdded
        Next
    End Sub

    Private Function FindTab(ByVal f As Form) As MdiTab
        For Each t As MdiTab In Me.Tabs
            If t.Form Is f Then Return t
        Next
        Return Nothing
    End Function

    Private Sub Client_ControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs)
        Dim f As Form = TryCast(e.Control, Form)
        If f Is Nothing Then Return
        If Me.MdiWindowState = MdiChildWindowState.Maximized Then f.WindowState = FormWindowState.Maximized
        AddHandler f.TextChanged, AddressOf Me.Child_TextChanged
        AddHandler f.FormClosed, AddressOf Me.Child_FormClosed
        Me.Tabs.Add(New MdiTab(f))
        Me.Invalidate()
    End Sub

    ' FormClosed comes after Mono's MdiClient has finished with the child, so a handler of
    ' MdiTabRemoved may close the parent (on ControlRemoved that fails inside Mono).
    Private Sub Child_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        Dim t As MdiTab = FindTab(CType(sender, Form))
        If t Is Nothing Then Return
        RemoveHandler t.Form.TextChanged, AddressOf Me.Child_TextChanged
        RemoveHandler t.Form.FormClosed, AddressOf Me.Child_FormClosed
        Me.Tabs.Remove(t)
        If t Is Me.active Then Me.active = FindTab(Me.owner.ActiveMdiChild)
        Me.hot = -1
        Me.Invalidate()
        RaiseEvent MdiTabRemoved(Me, New MdiTabStripTabEventArgs)
    End Sub

    Private Sub Owner_MdiChildActivate(ByVal sender As Object, ByVal e As EventArgs)
        Me.active = FindTab(Me.owner.ActiveMdiChild)
        Me.Invalidate()
    End Sub

    Private Sub Child_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.Invalidate()
    End Sub

    Private Function TabRect(ByVal i As Integer) As Rectangle
        Dim room As Integer = Me.Width - Me.Padding.Horizontal - If(Me.MdiNewTabVisible, Me.MdiNewTabWidth, 0)
        Dim w As Integer = Math.Min(200, Math.Max(0, room) \ Math.Max(1, Me.Tabs.Count))
        Return New Rectangle(Me.Padding.Left + i * w, Me.Padding.Top, w, Me.Height - Me.Padding.Vertical)
    End Function

    Private Function NewTabRect() As Rectangle
        Dim r As Rectangle = TabRect(Me.Tabs.Count)
        Return New Rectangle(r.X, r.Y, Me.MdiNewTabWidth, r.Height)
    End Function

    Private Shared Function CloseRect(ByVal r As Rectangle) As Rectangle
        Return New Rectangle(r.Right - 16, r.Y + (r.Height - 8) \ 2, 8, 8)
    End Function

    Private Function HitTest(ByVal p As Point) As Integer
        For i As Integer = 0 To Me.Tabs.Count - 1
            If TabRect(i).Contains(p) Then Return i
        Next
        If Me.MdiNewTabVisible AndAlso NewTabRect().Contains(p) Then Return Me.Tabs.Count
        Return -1
    End Function

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim i As Integer = HitTest(e.Location)
        Dim onClose As Boolean = i >= 0 AndAlso i < Me.Tabs.Count AndAlso CloseRect(TabRect(i)).Contains(e.Location)
        If i = Me.hot AndAlso onClose = Me.hotClose Then Return
        If i <> Me.hot Then Me.tip.SetToolTip(Me, If(i = Me.Tabs.Count, Me.NewTabToolTipText, ""))
        Me.hot = i
        Me.hotClose = onClose
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        Me.hot = -1
        Me.hotClose = False
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button <> MouseButtons.Left Then Return
        Dim i As Integer = HitTest(e.Location)
        If i = Me.Tabs.Count Then
            RaiseEvent MdiNewTabClicked(Me, EventArgs.Empty)
        ElseIf i >= 0 AndAlso CloseRect(TabRect(i)).Contains(e.Location) Then
            Me.Tabs(i).Form.Close()
        ElseIf i >= 0 Then
            Me.Tabs(i).Form.Activate()
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        For i As Integer = 0 To Me.Tabs.Count - 1
            Dim r As Rectangle = TabRect(i)
            Dim isActive As Boolean = Me.Tabs(i) Is Me.active
            Dim back As Color = If(isActive, Me.ActiveTabColor, If(i = Me.hot, Me.MouseOverTabColor, Me.InactiveTabColor))
            Dim f As Font = If(isActive, Me.ActiveTabFont, If(i = Me.hot, Me.MouseOverTabFont, Me.InactiveTabFont))
            Dim c As Rectangle = CloseRect(r)
            Using b As New SolidBrush(back), p As New Pen(If(isActive, Me.ActiveTabBorderColor, Me.InactiveTabBorderColor)),
                  x As New Pen(If(i = Me.hot AndAlso Me.hotClose, Me.CloseButtonHotForeColor, SystemColors.ControlText), 2)
                g.FillRectangle(b, r)
                g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                g.DrawLine(x, c.Left, c.Top, c.Right, c.Bottom)
                g.DrawLine(x, c.Left, c.Bottom, c.Right, c.Top)
            End Using
            TextRenderer.DrawText(g, Me.Tabs(i).Form.Text, f, New Rectangle(r.X + 6, r.Y, r.Width - 26, r.Height),
                SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
        Next
        If Not Me.MdiNewTabVisible Then Return
        Dim n As Rectangle = NewTabRect()
        Using b As New SolidBrush(If(Me.hot = Me.Tabs.Count, Me.MouseOverTabColor, Me.InactiveTabColor)), p As New Pen(Me.InactiveTabBorderColor)
            g.FillRectangle(b, n)
            g.DrawRectangle(p, n.X, n.Y, n.Width - 1, n.Height - 1)
        End Using
        Dim img As Image = Me.MdiNewTabImage
        If img Is Nothing Then
            TextRenderer.DrawText(g, "+", Me.InactiveTabFont, n, SystemColors.ControlText,
                TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        Else
            g.DrawImage(img, n.X + (n.Width - img.Width) \ 2, n.Y + (n.Height - img.Height) \ 2, img.Width, img.Height)
        End If
    End Sub
End Class

