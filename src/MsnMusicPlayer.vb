''' <summary>
''' Plays the music file that Media > Open Music hands over in url, also while the form is open.
''' </summary>
Public Class MsnMusicPlayer
    Public WriteOnly Property url() As String
        Set(ByVal value As String)
            Player.URL = value
        End Set
    End Property
End Class
