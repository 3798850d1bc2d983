''' <summary>
''' Stand-in for the Privacy Cleaner helper program that Global Browser starts from its helper
''' folder. The real helper is another program and is not here, so this one only opens a small
''' window that says what it is.
''' </summary>
Module PrivacyCleaner
    Sub Main()
        Dim window As New Form With {.Text = "Privacy Cleaner", .ClientSize = New Size(320, 80)}
        window.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = "Privacy Cleaner stand-in: the real helper program is not part of this build."})
        Application.Run(window)
    End Sub
End Module
