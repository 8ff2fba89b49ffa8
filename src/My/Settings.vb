Namespace My
    Partial Friend NotInheritable Class MySettings
        ' Mono saves a setting that was never assigned as an empty value, so each is assigned its own value first.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each p As System.Configuration.SettingsProperty In Properties
                Me(p.Name) = Me(p.Name)
            Next
        End Sub
    End Class
End Namespace
