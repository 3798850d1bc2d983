''' <summary>
''' The error dialog: Box shows the message of an error on the bookmark and back-list paths, and
''' OK closes it.
''' </summary>
Public Class ExpDial

End Class
