''' <summary>
''' Plays the video file that Media > Open Video hands over in url, also while the form is open.
''' </summary>
Public Class VideoPlayer
    Public WriteOnly Property url() As String
        Set(ByVal value As String)
            Player.URL = value
        End Set
    End Property
End Class
