''' <summary>
''' Plays the music file that Media > Open Music hands over in url, once the form is shown.
''' </summary>
Public Class MsnMusicPlayer
    Public url As String

    Private Sub MsnMusicPlayer_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Player.URL = url
    End Sub
End Class
