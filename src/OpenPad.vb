''' <summary>
''' A plain text pad, opened from the Tools menu and the status bar's tasks, and by "Copy to
''' OpenPad", which pastes the page's selection into RichTextBox1.
''' </summary>
Public Class OpenPad

End Class
