' 095's remembered login (UserSettings), as the login form (Splash) keeps it in the per-user config.
<TestFixture()> Public Class UserSettingsTests

    <Test()> Public Sub ElUsuarioRecordadoSeGuardaAunqueElUsuarioNoTuvieraSusAjustes()
        Dim archivo As String = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
        If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
        UserSettings.SetUser("x")
        Assert.AreEqual("x", UserSettings.GetUser())
    End Sub

End Class
