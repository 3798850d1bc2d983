''' <summary>
''' Shows the HTML source of a page, which the page's "Page Source" and "View Source" commands put
''' in RichTextBox1.
''' </summary>
Public Class SrcView

End Class
