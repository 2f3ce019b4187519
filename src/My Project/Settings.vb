Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono's save writes a setting that still holds its default as an empty value, which
        ' turns SaveDir's "C:\DLH1000" into ""; assigning each setting its own value makes the
        ' save write every current value.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                Me(value.Name) = Me(value.Name)
            Next
        End Sub

    End Class

End Namespace
