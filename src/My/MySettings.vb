Namespace My

    Partial Public NotInheritable Class MySettings

        ''' <summary>
        ''' Mono saves a setting that was never read as empty text, which then fails to read back
        ''' (an empty NL breaks New): every setting is read and given its own value first.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each p As System.Configuration.SettingsProperty In Properties
                Me(p.Name) = Me(p.Name)
            Next
        End Sub

    End Class

End Namespace
