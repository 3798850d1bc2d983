''' <summary>
''' Dialog that adds one typed entry to the saved AutoFill list.
''' </summary>
Public Class FilleAdder

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Text = ""
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The entry is saved right away so it persists, then AutoFillEditor.reload is called so
        ' its list shows the new entry.
        My.Settings.AutoFill.Add(TextBox1.Text)
        My.Settings.Save()
        AutoFillEditor.reload()
        TextBox1.Text = ""
        Me.Close()
    End Sub
End Class
