Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono writes a setting that still holds its default as an empty value, which reads back
        ''' as Color.Empty or False. Setting each value to itself makes Save write the value.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each p As System.Configuration.SettingsPropertyValue In PropertyValues
                p.PropertyValue = p.PropertyValue
            Next
        End Sub
    End Class

End Namespace
