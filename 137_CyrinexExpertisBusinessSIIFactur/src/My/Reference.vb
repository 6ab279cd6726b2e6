' Exposes a fixed set of read-only, application-scoped string settings that hold SOAP endpoint
' addresses, one per kind of submission and per host group, all through one shared, synchronized
' MySettings instance. Callers reach it through My.Settings, which returns MySettings.Default. In
' a WindowsForms build, the first read of Default also hooks application shutdown so that settings
' are saved on exit when the application asks for it. Each property looks its value up by its own
' name in the ApplicationSettingsBase indexer, so an entry in the configuration file's
' applicationSettings section replaces the attribute default without recompiling. No property has
' a setter, so code here only reads them.
Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' Created once, when the class is first used. Synchronized wraps it so access to property
        ''' values through the base class is serialized across threads. The CType is needed because
        ''' Synchronized returns the base SettingsBase type. Every read, including those through
        ''' My.Settings, goes to this one object.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        ''' <summary>
        ''' Set to True only inside the lock in Default, after the Shutdown handler is attached. It
        ''' keeps Default from attaching AutoSaveSettings more than once, which would make Save run
        ''' once per attachment at exit.
        ''' </summary>
        Private Shared addedHandler As Boolean

        ''' <summary>
        ''' Private lock target used only for the handler registration, so no code outside this
        ''' class can lock on it and stall that registration.
        ''' </summary>
        Private Shared addedHandlerLockObject As New Object

        ''' <summary>
        ''' Shutdown handler attached by Default. It reads SaveMySettingsOnExit when shutdown
        ''' happens, not when it is attached, so the application can change the flag at any time
        ''' before exit and the last value decides whether anything is saved.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                ' My.Settings resolves to the same synchronized defaultInstance, so this saves the
                ' shared object rather than a new one. The properties in this class are
                ' application-scoped, which the default local-file provider does not write back,
                ' so their values stay as configuration gives them.
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region
        
        ''' <summary>
        ''' The single way to the shared instance; My.Settings calls it on every access. In a
        ''' WindowsForms build, it first makes sure AutoSaveSettings is subscribed to
        ''' My.Application.Shutdown. As a result, the save on exit can happen only if Default or
        ''' My.Settings was read at least once during the run.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
                   ' Cheap unlocked check first: once registration is done addedHandler is True,
                   ' and every later read skips the lock entirely.
                   If Not addedHandler Then
                        ' Two threads can both pass the outer check on first use; the lock lets
                        ' only one of them go on at a time.
                        SyncLock addedHandlerLockObject
                            ' Checked again inside the lock because the other thread may have
                            ' finished registration while this one waited. Without this check the
                            ' handler would be added twice and Save would run twice at shutdown.
                            If Not addedHandler Then
                                ' AddressOf binds the Shared AutoSaveSettings, so the subscription
                                ' belongs to no instance and stays in place until the application
                                ' raises Shutdown.
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                ' Set only after AddHandler returns; if AddHandler throws, the
                                ' flag stays False and the next read of Default tries the
                                ' registration again.
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                ' Reached in every build. The registration above exists only when _MyType is
                ' WindowsForms; otherwise this getter simply returns the shared instance.
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' The attributes drive the base class. ApplicationScopedSetting makes the value come from
        ''' the applicationSettings section and read-only at run time. SpecialSetting.WebServiceUrl
        ''' tags it as a web-service address. DefaultSettingValue supplies the string used when the
        ''' configuration file has no entry of this name. Every property below carries the same
        ''' attribute set; only the name and default string differ.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_siiService() As String
            Get
                ' The indexer key must equal the property name exactly. The base class looks the
                ' key up in its property collection and throws SettingsPropertyNotFoundException
                ' for a name it does not know. CType turns the Object the indexer returns into the
                ' declared String.
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' The default address reuses the path segment of the emitted-invoice endpoint instead of
        ''' having one of its own. Each property is still a separate key, so overriding one in
        ''' configuration leaves the other unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Likewise reuses the default path segment of the received-invoice endpoint, but is
        ''' configured on its own under this property's name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Last of the seven consecutive unsuffixed properties. One more unsuffixed property,
        ''' InmueblesAdicionales, is declared after the _bizkaia group.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Start of the _gipuzkoa group: the same operations as the unsuffixed group, each under
        ''' its own key, with defaults on a different host whose path has extra leading segments.
        ''' Nothing in this class chooses between groups, so calling code must read the property for
        ''' the group it wants.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Start of the _araba group: the same operation set and the same path layout as the
        ''' unsuffixed group, with defaults on another host.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_araba_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' This key is spelled OpTranscendenciaTributaria, while the matching keys in the other
        ''' groups use OpTrascendenciaTributaria. A configuration entry meant to override this value
        ''' must use this exact spelling, or the attribute default stays in effect.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Start of the _bizkaia group. Its members follow the same rule: the configuration key is
        ''' the property name, and the attribute default applies when that key is absent.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_bizkaia_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' The InmueblesAdicionales endpoint is declared once per group here: unsuffixed first,
        ''' then _bizkaia, _araba and _gipuzkoa. All four defaults sit under the emitted-invoice
        ''' path segment of their host.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_bizkaia_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_araba_siiService"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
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
    
    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming MySettingsProperty. Because the
    ''' module is Friend, only this assembly can use that shortcut.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        ''' <summary>
        ''' HelpKeyword ties editor help to My.Settings. The return type spells out the full root
        ''' namespace, so MySettings must stay in that namespace for this to compile.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.My.MySettings
            Get
                ' Goes through Default rather than defaultInstance, so every My.Settings access
                ' also runs the one-time shutdown-handler registration in WindowsForms builds.
                Return Global.Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
