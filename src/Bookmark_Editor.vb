''' <summary>
''' Lists the saved bookmarks and removes the selected one. Tabs fill their bookmarks menu from the
''' setting when they load, so a removed bookmark is gone from the menu of every new tab.
''' </summary>
Public Class Bookmark_Editor

    Private Sub Bookmark_Editor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(My.Settings.Bookmarks.Cast(Of Object).ToArray)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.Bookmarks.Remove(ListBox1.SelectedItem)
        ListBox1.Items.Remove(ListBox1.SelectedItem)
        My.Settings.Save()
    End Sub
End Class
