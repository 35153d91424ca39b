Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono saves a setting that still holds its default as an empty value, so that it comes
        ' back blank after the next start. Setting each value to itself makes Mono write them all.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
