''' <summary>
''' The About box: the program's name and version, read from the assembly, and a close button.
''' </summary>
Public Class about

    Private Sub about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString
    End Sub
End Class
