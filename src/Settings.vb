Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes a setting that still holds its default as an empty value, and an empty
        ' address or colour reads back as a blank one. Giving each value to itself before saving
        ' makes the default the value that is written.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Setting As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                Setting.PropertyValue = Setting.PropertyValue
            Next
        End Sub
    End Class
End Namespace
