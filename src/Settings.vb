''' <summary>
''' The settings that no other form sets: the home pages, the engine of new tabs (ie or fire),
''' SmartColor, and where a page's new window opens. A page's new window opens in a tab while
''' NewWindowInTabOpen is True, else in a window of its own while NewWindowInWindow is True.
''' </summary>
Public Class Settings

    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Lines = My.Settings.home.Cast(Of String).ToArray
        ComboBox1.SelectedItem = My.Settings.engineName
        CheckBox1.Checked = My.Settings.SmartColor
        CheckBox2.Checked = My.Settings.NewWindowInTabOpen
        CheckBox3.Checked = My.Settings.NewWindowInWindow
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.home.Clear()
        For Each page As String In TextBox1.Lines
            If page <> "" Then
                My.Settings.home.Add(page)
            End If
        Next
        My.Settings.engineName = ComboBox1.SelectedItem
        My.Settings.SmartColor = CheckBox1.Checked
        My.Settings.NewWindowInTabOpen = CheckBox2.Checked
        My.Settings.NewWindowInWindow = CheckBox3.Checked
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
