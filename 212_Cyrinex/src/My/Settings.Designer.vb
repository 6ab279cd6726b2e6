Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IEST1V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESA1V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcohol_IESA1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcohol_IESA1V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESM1V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_IESM1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_IESM1V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESH1V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_IESH1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_IESH1V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESX4V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_SrvAnulacionAsiento_IESX4V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_SrvAnulacionAsiento_IESX4V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESA2V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcohol_Consulta_IESA2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcohol_Consulta_IESA2V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESX3V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ConsultaExistencias_IESX3V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ConsultaExistencias_IESX3V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IEST2V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabaco_Consulta_IEST2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabaco_Consulta_IEST2V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESM2V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_Consulta_IESM2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_Consulta_IESM2V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESH2V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_Consulta_IESH2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_Consulta_IESH2V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESX4V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_AnulacionAsiento_araba_IESX4V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_AnulacionAsiento_araba_IESX4V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESX3V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ConsultaExistencias_araba_IESX3V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ConsultaExistencias_araba_IESX3V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESA1V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcoholSuministro_araba_IESA1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcoholSuministro_araba_IESA1V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESA2V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcoholConsulta_araba_IESA2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcoholConsulta_araba_IESA2V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IEST1V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabacoSuministro_araba_IEST1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabacoSuministro_araba_IEST1V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IEST2V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabacoConsulta_araba_IEST2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabacoConsulta_araba_IEST2V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESH1V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosSuministro_araba_IESH1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosSuministro_araba_IESH1V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESH2V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosConsulta_araba_IESH2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosConsulta_araba_IESH2V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESM1V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenesSuministro_araba_IESM1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenesSuministro_araba_IESM1V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESM2V1SOAP")> _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenesConsulta_araba_IESM2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenesConsulta_araba_IESM2V1Service"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Cyrinex.My.MySettings
            Get
                Return Global.Cyrinex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
