Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The project's settings: the connection string that MRPProduccionDataContext's
    ''' parameterless constructor opens.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public ReadOnly Property xExpertisDevConnectionString() As String
            Get
                Return CType(Me("xExpertisDevConnectionString"), String)
            End Get
        End Property
    End Class
End Namespace
