''' <summary>
''' Stand-in for the media player control that the music and video players host. There is no media
''' renderer or sound device here, so it takes the file, shows its name and state (its Text, such
''' as "Playing: song.mp3") and offers play and stop.
''' </summary>
Public Class MediaPlayer
    Inherits UserControl

    Private ReadOnly State As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private WithEvents PlayButton As New Button With {.Text = "Play", .Dock = DockStyle.Bottom}
    Private WithEvents StopButton As New Button With {.Text = "Stop", .Dock = DockStyle.Bottom}
    Private file As String

    Public Sub New()
        Controls.AddRange(New Control() {State, StopButton, PlayButton})
    End Sub

    ''' <summary>
    ''' The file to play; setting it starts playing.
    ''' </summary>
    Public Property URL() As String
        Get
            Return file
        End Get
        Set(ByVal value As String)
            file = value
            Play()
        End Set
    End Property

    Private Sub Play() Handles PlayButton.Click
        ShowState("Playing")
    End Sub

    Private Sub StopPlaying() Handles StopButton.Click
        ShowState("Stopped")
    End Sub

    Private Sub ShowState(ByVal word As String)
        Text = word & ": " & IO.Path.GetFileName(file)
        State.Text = Text
    End Sub
End Class
