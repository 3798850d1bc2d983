Namespace Office2007Renderer
    ''' <summary>
    ''' Draws tool strips, status strips and menus in the blue Office 2007 look through the
    ''' professional renderer and the colours of Office2007ColorTable.
    ''' </summary>
    Public Class Office2007Renderer
        Inherits ToolStripProfessionalRenderer

        Public Sub New()
            MyBase.New(New Office2007ColorTable)
            RoundedEdges = True
        End Sub

        ''' <summary>
        ''' A strip with a colour of its own, such as the page colour that IeForm's Timer1 gives it, is
        ''' filled with it, as .NET's professional renderer does (Mono's paints its gradient over any
        ''' colour). Other strips and the drop-down menus keep the Office 2007 look.
        ''' </summary>
        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            If e.ToolStrip.BackColor = SystemColors.Control OrElse TypeOf e.ToolStrip Is ToolStripDropDown Then
                MyBase.OnRenderToolStripBackground(e)
            Else
                Using fill As New SolidBrush(e.ToolStrip.BackColor)
                    e.Graphics.FillRectangle(fill, e.AffectedBounds)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>
    ''' The Office 2007 blue colours: pale blue strip gradients and borders, orange hot and pressed
    ''' items.
    ''' </summary>
    Public Class Office2007ColorTable
        Inherits ProfessionalColorTable

        Private ReadOnly paleBlue As Color = Color.FromArgb(227, 239, 255)
        Private ReadOnly midBlue As Color = Color.FromArgb(199, 224, 255)
        Private ReadOnly deepBlue As Color = Color.FromArgb(173, 209, 255)
        Private ReadOnly borderBlue As Color = Color.FromArgb(101, 147, 207)
        Private ReadOnly paleOrange As Color = Color.FromArgb(255, 245, 204)
        Private ReadOnly orange As Color = Color.FromArgb(255, 219, 117)
        Private ReadOnly deepOrange As Color = Color.FromArgb(255, 189, 105)

        Public Overrides ReadOnly Property ToolStripGradientBegin() As Color
            Get
                Return paleBlue
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripGradientMiddle() As Color
            Get
                Return midBlue
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripGradientEnd() As Color
            Get
                Return deepBlue
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripBorder() As Color
            Get
                Return borderBlue
            End Get
        End Property
        Public Overrides ReadOnly Property StatusStripGradientBegin() As Color
            Get
                Return paleBlue
            End Get
        End Property
        Public Overrides ReadOnly Property StatusStripGradientEnd() As Color
            Get
                Return deepBlue
            End Get
        End Property
        Public Overrides ReadOnly Property MenuBorder() As Color
            Get
                Return borderBlue
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripDropDownBackground() As Color
            Get
                Return Color.FromArgb(250, 250, 250)
            End Get
        End Property
        Public Overrides ReadOnly Property ImageMarginGradientBegin() As Color
            Get
                Return paleBlue
            End Get
        End Property
        Public Overrides ReadOnly Property ImageMarginGradientEnd() As Color
            Get
                Return midBlue
            End Get
        End Property
        Public Overrides ReadOnly Property MenuItemSelected() As Color
            Get
                Return paleOrange
            End Get
        End Property
        Public Overrides ReadOnly Property MenuItemBorder() As Color
            Get
                Return deepOrange
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonSelectedGradientBegin() As Color
            Get
                Return paleOrange
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonSelectedGradientEnd() As Color
            Get
                Return orange
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonPressedGradientBegin() As Color
            Get
                Return orange
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonPressedGradientEnd() As Color
            Get
                Return deepOrange
            End Get
        End Property
    End Class
End Namespace
