' Supplies a fixed set of SOAP service addresses as read-only application settings, one for each
' reporting service of a national tax agency and of three regional ones. MySettings inherits
' ApplicationSettingsBase. Each property reads its value from the base indexer by a key string,
' and falls back to the address in its attribute. Callers reach the values through one
' synchronized instance, either as MySettings.Default or as My.Settings through the module at the
' end. Nothing here writes a value, and Option Strict Off does not matter to these getters because
' each one converts explicitly with CType.
Option Strict Off
Option Explicit On

Namespace My

    Partial Friend Class MyApplication
    End Class

End Namespace

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' The instance is created once, on first use of the class, and wrapped by Synchronized so
        ''' concurrent reads through it are locked. Every caller shares this one object.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        ''' <summary>
        ''' This is the single entry point for all the addresses below. It always returns the same
        ''' synchronized instance and never a new one.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                ' defaultInstance is assigned in the shared field initializer, which runs before
                ' any shared member is first used. That is why this getter needs no null check or
                ' lock of its own and never returns Nothing.
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Application-scoped settings are read-only at run time. Each value comes from the
        ''' applicationSettings section of the configuration file, and the DefaultSettingValue
        ''' address is used only when that file has no entry with the matching name. The
        ''' WebServiceUrl marker lets a web reference proxy take its Url from this setting. These
        ''' rules hold for every property in this class.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactFEV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_siiService() As String
            Get
                ' The indexer returns Object and looks the value up by this exact string. The key
                ' must stay equal to the setting name in the configuration file, because a
                ' mismatch fails at run time rather than at build.
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' Received invoices default to the "fr" folder and the FRV1 service name. The attribute
        ''' text is used only when the configuration file lacks this key, so editing the default has
        ''' no effect wherever the file already sets a value.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fr/SiiFactFRV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_siiService() As String
            Get
                ' The key also has to equal the property's own name, because
                ' ApplicationSettingsBase registers each setting under the name of the property
                ' that declares it. Renaming one without the other makes the indexer throw
                ' SettingsPropertyNotFoundException.
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' Investment goods use the "bi" folder and the BIV1 name. Every regional counterpart
        ''' further down keeps this same tail and changes only the part of the address before
        ''' SSII-FACT.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/bi/SiiFactBIV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_siiService() As String
            Get
                ' Application scope gives this property no setter, and Save on this instance
                ' writes nothing for it. A value edited in the file while the program runs is seen
                ' only after Reload is called on this instance.
                Return CType(Me("Expertis_Business_SII_BienesInversion_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' Intra-community operations use the "oi" folder and the OIV1 service name, matching their
        ''' folder letters the same way FE, FR and BI do.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/oi/SiiFactOIV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_siiService() As String
            Get
                ' The getter returns the stored text unchanged and does not parse it as an
                ' address. Whatever the configuration holds reaches the caller as is, including an
                ' empty entry.
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' The default path for collections uses the same "fe" folder as issued invoices, and
        ''' payments below use the "fr" folder of received invoices. Only the service name at the
        ''' end differs, so keep that pairing when changing an address, for every agency.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactCOBV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_siiService() As String
            Get
                ' Worked case: if the file has no entry named
                ' Expertis_Business_SII_CobrosEmitidos_siiService, this returns the attribute's
                ' address ending in fe/SiiFactCOBV1SOAP. If the file has such an entry, the entry
                ' wins even when it points to another folder.
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' Payments default to the PAGV1 service. This setting and received invoices therefore
        ''' share a folder but never a full address.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fr/SiiFactPAGV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_siiService() As String
            Get
                ' CType on the indexer's Object result is a plain reference conversion for a
                ' String value. A value of Nothing converts to Nothing rather than raising an
                ' error.
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' Operations with tax relevance use their own "pm" folder for all four agencies.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/pm/SiiFactCMV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_siiService() As String
            Get
                ' The service name CMV1 does not echo its "pm" folder. In contrast, the FE, FR, BI
                ' and OI names repeat their folder letters.
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' Gipuzkoa addresses carry an extra "JBS/HACI" segment before "SSII-FACT" that the other
        ''' agencies' addresses lack. Keep it when editing any gipuzkoa default.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactFEV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService() As String
            Get
                ' Regional keys put the agency token between the service name and the trailing
                ' siiService. For example, FacturasEmitidas plus gipuzkoa gives
                ' Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService, while the national
                ' key has no agency token at all.
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' This class holds no logic that chooses an agency. Each property is read only under its
        ''' own name, so a Gipuzkoa value and its national counterpart never affect each other.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fr/SiiFactFRV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_gipuzkoa_siiService() As String
            Get
                ' The DebuggerNonUserCode marker on each property lets the debugger step over
                ' these getters by default.
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_gipuzkoa_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' The Gipuzkoa investment-goods default ends in the same bi/SiiFactBIV1SOAP tail as the
        ''' national one. Only the leading part of the address tells the two agencies apart.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/bi/SiiFactBIV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_gipuzkoa_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/oi/SiiFactOIV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService() As String
            Get
                ' Because Default is typed as MySettings, a caller that names a property that is
                ' not declared here fails at build time, even with Option Strict Off. A typo in
                ' the key string inside a getter, by contrast, shows up only at run time.
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactCOBV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_gipuzkoa_siiService() As String
            Get
                ' Gipuzkoa collections reuse the COBV1 service name. A configuration override of
                ' the national collections key leaves this key untouched.
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_gipuzkoa_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' The tax-relevance default ends in pm/SiiFactCMV1SOAP for every agency, so only the host
        ''' part varies for this service.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/pm/SiiFactCMV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' Declaration order differs between agencies: here payments follow the tax-relevance
        ''' entry, and in Araba they precede it. Order has no effect, because each value is found by
        ''' key and not by position.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fr/SiiFactPAGV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_gipuzkoa_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' Araba and Bizkaia defaults place SSII-FACT directly after the host. The national ones
        ''' put a wlpl segment before it.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactFEV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_araba_siiService() As String
            Get
                ' A configuration entry overrides the default for its own key only. One agency's
                ' address can therefore be redirected without touching the others.
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_araba_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fr/SiiFactFRV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_araba_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/bi/SiiFactBIV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_araba_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_araba_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/oi/SiiFactOIV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_araba_siiService() As String
            Get
                ' Araba, like the national host and Gipuzkoa, has an intra-community entry. Each
                ' of the three keys is independent, so overriding one changes only that agency's
                ' address.
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_araba_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactCOBV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_araba_siiService() As String
            Get
                ' No fallback to the national collections entry exists here. With no configuration
                ' entry for this key, only this attribute's Araba address is returned.
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_araba_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fr/SiiFactPAGV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_araba_siiService() As String
            Get
                ' Araba payments default to fr/SiiFactPAGV1SOAP under the Araba host. No value is
                ' shared between agencies, even where the tails match.
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_araba_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/pm/SiiFactCMV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService() As String
            Get
                ' This property and its key are spelled "OpTranscendenciaTributaria", unlike the
                ' national, Gipuzkoa and Bizkaia counterparts. Callers and configuration entries
                ' must use this exact spelling, or the lookup fails.
                Return CType(Me("Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' Bizkaia keys follow the regional pattern with bizkaia as the agency token. Bizkaia has
        ''' seven properties in this class, one fewer than each other agency, because no Bizkaia
        ''' intra-community property is declared.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactFEV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fr/SiiFactFRV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/bi/SiiFactBIV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_BienesInversion_bizkaia_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/pm/SiiFactCMV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_bizkaia_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactCOBV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_bizkaia_siiService() As String
            Get
                ' Bizkaia collections use the same fe/SiiFactCOBV1SOAP tail as the collections
                ' defaults of the other three agencies.
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_bizkaia_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fr/SiiFactPAGV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_bizkaia_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' The additional-properties services of all four agencies sit in the "fe" folder, each
        ''' with its own service name.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactINMV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_siiService() As String
            Get
                ' Worked case: an entry named
                ' Expertis_Business_SII_InmueblesAdicionales_siiService in the file replaces this
                ' default. An entry under a misspelled name is ignored, and the default is
                ' returned instead.
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactINMV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_bizkaia_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_bizkaia_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactINMV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_araba_siiService() As String
            Get
                ' The regional additional-properties keys keep the agency token before siiService.
                ' For example, InmueblesAdicionales plus araba gives
                ' Expertis_Business_SII_InmueblesAdicionales_araba_siiService.
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_araba_siiService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactINMV1SOAP"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_gipuzkoa_siiService() As String
            Get
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_gipuzkoa_siiService"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        ''' <summary>
        ''' HelpKeyword ties this property to the "My.Settings" keyword for design-time help lookup.
        ''' It has no effect on run-time behavior.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.My.MySettings
            Get
                ' Returns the shared instance, so reads through My.Settings and through
                ' MySettings.Default see the same values.
                Return Global.Cyrinex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
