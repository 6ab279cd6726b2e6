Option Compare Text
Option Strict On
Option Explicit On

Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Mi clase de autoguardar para My.Settings"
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
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_gipuzkoa_siiService"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.Expertis.Business.SII.My.MySettings
            Get
                Return Global.Cyrinex.Expertis.Business.SII.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
