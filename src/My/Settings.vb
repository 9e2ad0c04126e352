Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono's LocalFileSettingsProvider writes an empty value for every setting that was only read
        ' (still at its default or as loaded), so the next start would read "" for texts, Color.Empty,
        ' no font and a zero date. Assigning each value to itself makes Save write the real value.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
