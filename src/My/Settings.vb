Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono は変更されていない設定を空で保存するので、保存の前にすべてを変更済みにする
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each v As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                ' Assigning the same value leaves it unchanged but sets the value's IsDirty flag,
                ' which is what the Save raising this event looks at.
                v.PropertyValue = v.PropertyValue
            Next
        End Sub
    End Class
End Namespace
