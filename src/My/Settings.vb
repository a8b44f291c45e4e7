Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes a setting that still holds its default value as an empty value, which the next
        ' start then reads back as "" or cannot read; so each value is marked as set before saving.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each spvValue As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                spvValue.PropertyValue = spvValue.PropertyValue
            Next
        End Sub

    End Class

End Namespace
