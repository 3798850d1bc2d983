Namespace My
    Partial Friend NotInheritable Class MySettings
        ''' <summary>
        ''' Mono saves a setting that still holds its default value as empty, even a collection
        ''' that was changed in place (Add, Remove), so each value is assigned back to its setting
        ''' before saving, which keeps it.
        ''' </summary>
        Protected Overrides Sub OnSettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                Me(value.Name) = value.PropertyValue
            Next
            MyBase.OnSettingsSaving(sender, e)
        End Sub
    End Class
End Namespace
