Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class ExpertisApp

    ''' <summary>
    ''' Abre la aplicación: lee la configuración de remoting del fichero de configuración (o
    ''' ninguna, con los objetos de negocio en el propio proceso), el código de empresa y el modo
    ''' de autenticación, y abre la sesión: con usuario y contraseña a través del diálogo de
    ''' inicio (Splash), si no directamente; después lee la información de instalación del
    ''' cliente. Devuelve False si no se abre la sesión (cancelada o rechazada).
    ''' </summary>
    Private Shared Function Init(ByVal appConfigFile As String, ByVal createSession As Boolean, ByVal sessionInfo As SessionInfo, _
                                 ByVal showSplash As Boolean, ByVal allowCancel As Boolean) As Boolean

        If showSplash AndAlso s_Splash Is Nothing Then
            InitSplash()
        End If

        ' Remoting: Disabled keeps every service in this process; Automatic and File connect to
        ' the host.
        If Len(appConfigFile) = 0 Then
            ConfigureRemoting()
        Else
            ConfigureRemoting(appConfigFile)
        End If
        If RemotingInfo.Mode <> RemotingMode.Disabled Then
            AddClientChannelSink()
            If RemotingInfo.Mode = RemotingMode.Automatic Then
                ConfigureBusinessRemotingTypes()
            End If
        End If

        ' The enterprise comes from the configuration (EnterpriseId); without one the login is
        ' made on no particular enterprise.
        Dim sEnterpriseId As String = System.Configuration.ConfigurationManager.AppSettings.Get(EnterpriseIdKey)
        If Not String.IsNullOrEmpty(sEnterpriseId) Then
            s_EnterpriseId = New Guid(sEnterpriseId)
        End If

        Dim authentication As AuthenticationInfo = GetAuthentication(s_EnterpriseId)
        authentication.EnterpriseID = s_EnterpriseId

        If s_Splash Is Nothing Then
            If Not Login(authentication, sessionInfo, createSession) Then Return False
        Else
            If authentication.Authentication = AuthenticationMode.UserPassword Then
                ' The splash becomes the login dialog: OK logs in (and closes it only when the
                ' login succeeds), Cancel ends the application. The dialog is a new instance: a
                ' form already shown modeless does not handle its dialog keys (Tab, Enter, Esc)
                ' in a later ShowDialog under Mono.
                CloseSplash()
                s_Splash = New Splash
                s_Splash.SetAuthenticationInfo(authentication, sessionInfo, allowCancel, createSession)
                If s_Splash.ShowDialog() <> DialogResult.OK Then
                    CloseSplash()
                    Return False
                End If
                s_Splash.Waiting()
            Else
                s_Splash.SetAuthenticationInfo(authentication, sessionInfo, allowCancel, createSession)
                If Not Login(authentication, sessionInfo, createSession) Then
                    CloseSplash()
                    Return False
                End If
            End If
        End If

        ' The installation's client information (SaaS, development, public key) is read once the
        ' session is open: the service validates the licence first, at login.
        GetAndSetSetupInfo()

        Return LaunchLoginAction()
    End Function

End Class
