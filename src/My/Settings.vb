Namespace My
    Partial Friend NotInheritable Class MySettings

        'Mono's settings provider writes a value still at its default as empty; mark every value as set so the save keeps it
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

        'Mono's ApplicationSettingsBase.GetPreviousVersion is not implemented: ask the setting's provider, as the framework does
        Public Shadows Function GetPreviousVersion(ByVal propertyName As String) As Object
            Dim prop As System.Configuration.SettingsProperty = Me.Properties(propertyName)
            Dim provider As System.Configuration.IApplicationSettingsProvider = TryCast(prop.Provider, System.Configuration.IApplicationSettingsProvider)
            If provider Is Nothing Then Return Nothing
            Dim previous As System.Configuration.SettingsPropertyValue = provider.GetPreviousVersion(Me.Context, prop)
            If previous Is Nothing Then Return Nothing
            Return previous.PropertyValue
        End Function
    End Class
End Namespace
