Namespace My
    Partial Friend NotInheritable Class MySettings
        ' Mono's settings provider saves a setting that still holds its default value as an empty
        ' value, which then loads as empty: such a setting gets its default back when loaded.
        Private Sub Me_SettingsLoaded(ByVal sender As Object, ByVal e As System.Configuration.SettingsLoadedEventArgs) Handles Me.SettingsLoaded
            For Each p As System.Configuration.SettingsProperty In Me.Properties
                If CStr(Me(p.Name)) = "" AndAlso CStr(p.DefaultValue) <> "" Then Me(p.Name) = p.DefaultValue
            Next
        End Sub
    End Class
End Namespace
