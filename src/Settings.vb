Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes a setting that was never assigned as an empty value, so each one is given
        ' its own value again before a save.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each p As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                p.PropertyValue = p.PropertyValue
            Next
        End Sub
    End Class
End Namespace
