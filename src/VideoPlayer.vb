''' <summary>
''' Plays the video file that Media > Open Video hands over in url, once the form is shown.
''' </summary>
Public Class VideoPlayer
    Public url As String

    Private Sub VideoPlayer_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Player.URL = url
    End Sub
End Class
