' MySettings (partial, the project's own settings class): PAYwarePCConnectionString comes from the host
' program's config, <connectionStrings> entry "Ixdara.PAYwarePC.My.MySettings.PAYwarePCConnectionString",
' as .NET's settings provider reads it; Mono's provider reads no <connectionStrings> and keeps the default.
Namespace My
    Partial Friend NotInheritable Class MySettings
        Private Sub MySettings_SettingsLoaded(ByVal sender As Object, ByVal e As Global.System.Configuration.SettingsLoadedEventArgs) Handles Me.SettingsLoaded
            Dim cs As Global.System.Configuration.ConnectionStringSettings = Global.System.Configuration.ConfigurationManager.ConnectionStrings("Ixdara.PAYwarePC.My.MySettings.PAYwarePCConnectionString")
            If cs IsNot Nothing Then Me("PAYwarePCConnectionString") = cs.ConnectionString
        End Sub
    End Class
End Namespace
