''' <summary>
''' The favourites bar's options: whether a favourite opens in a new tab
''' (OpenFavBarItemInNewFuckngTab), and the saved favourites with remove.
''' </summary>
Public Class navbaropt

    Private Sub navbaropt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBox1.Checked = My.Settings.OpenFavBarItemInNewFuckngTab
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(My.Settings.FavBar.Cast(Of Object).ToArray)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        My.Settings.OpenFavBarItemInNewFuckngTab = CheckBox1.Checked
        My.Settings.Save()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.FavBar.Remove(ListBox1.SelectedItem)
        ListBox1.Items.Remove(ListBox1.SelectedItem)
        My.Settings.Save()
    End Sub
End Class
