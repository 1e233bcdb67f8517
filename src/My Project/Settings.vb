Namespace My

    'Under Mono a setting that still holds its default value is saved as an empty value, which the
    'next start reads back instead of the default. Handing each such value to the settings again
    'before they are saved makes the default itself be written.
    Partial Friend NotInheritable Class MySettings

        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                If value.UsingDefaultValue Then value.PropertyValue = value.PropertyValue
            Next
        End Sub
    End Class

End Namespace
