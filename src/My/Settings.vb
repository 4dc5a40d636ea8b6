Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes a setting that was never read in this run as blank, so
        ''' every value is read once before it is saved.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each oValue As System.Configuration.SettingsPropertyValue In PropertyValues
                oValue.PropertyValue = oValue.PropertyValue
            Next
        End Sub

    End Class

End Namespace
