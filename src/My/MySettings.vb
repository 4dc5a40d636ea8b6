Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono saves a setting that still holds its default value as blank, so a string setting
        ''' reads back as "" and a list can no longer be stored. Every setting is set before a save.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each oProperty As Configuration.SettingsProperty In Properties
                Me(oProperty.Name) = Me(oProperty.Name)
            Next
        End Sub

    End Class

End Namespace
