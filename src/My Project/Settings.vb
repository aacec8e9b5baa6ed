Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono's settings provider writes a setting that was read but never assigned as an empty
        ' value; assigning each setting its own value just before the save makes it write the value.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each p As System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
        End Sub

    End Class
End Namespace
