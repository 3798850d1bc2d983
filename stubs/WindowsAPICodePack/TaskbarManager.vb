Namespace Taskbar
    ''' <summary>
    ''' Stand-in for the Windows API Code Pack's TaskbarManager. The Windows 7 taskbar is a host
    ''' that isn't here, so it keeps the last overlay icon, its text and the progress it was given.
    ''' </summary>
    Public Class TaskbarManager
        Public Shared ReadOnly Instance As New TaskbarManager
        Public OverlayIcon As Icon
        Public OverlayText As String
        Public ProgressValue As Integer
        Public ProgressMaximum As Integer

        Public Sub SetOverlayIcon(ByVal icon As Icon, ByVal accessibilityText As String)
            OverlayIcon = icon
            OverlayText = accessibilityText
        End Sub

        Public Sub SetProgressValue(ByVal currentValue As Integer, ByVal maximumValue As Integer)
            ProgressValue = currentValue
            ProgressMaximum = maximumValue
        End Sub
    End Class
End Namespace
