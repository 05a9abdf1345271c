Namespace My
    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes a setting that still holds its default value as an
        ''' empty one, which comes back as "" on the next start. Assigning each value to itself
        ''' before the save makes every setting be written as it stands.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                Value.PropertyValue = Value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
