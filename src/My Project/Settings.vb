Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Takes the connection string from the config file's connectionStrings, as .NET's settings provider
        ' does; Mono's reads applicationSettings alone and would leave the default in place.
        Private Sub MySettings_SettingsLoaded(ByVal sender As Object, ByVal e As System.Configuration.SettingsLoadedEventArgs) Handles MyBase.SettingsLoaded
            Dim connection As System.Configuration.ConnectionStringSettings = System.Configuration.ConfigurationManager.ConnectionStrings("KTALogCollector.My.MySettings.TotalAgility71ConnectionString")
            If connection IsNot Nothing Then Me("TotalAgility71ConnectionString") = connection.ConnectionString
        End Sub
    End Class
End Namespace
