' Supplies the SOAP web service endpoint addresses as read-only application settings, with one
' property per service and per regional variant, and makes them reachable through My.Settings.
' Callers go through the Settings property of the hidden module, which hands back the single
' shared MySettings.Default instance. Each property then reads its own value by name through the
' ApplicationSettingsBase indexer. That indexer returns the entry from the application
' configuration file when one exists, and otherwise the address in the property's
' DefaultSettingValue attribute. No member here writes values back, and Option Strict Off permits
' the Object-to-String conversions used below.
Option Strict Off
Option Explicit On

Namespace My

    Partial Friend Class MyApplication
    End Class
End Namespace

Namespace My
    
    ''' <summary>
    ''' HideModuleName lets callers write My.Settings instead of naming this module.
    ''' DebuggerNonUserCode makes the debugger step over the accessor rather than into it.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        ''' <summary>
        ''' Returns the same object as MySettings.Default, so code using either path sees identical
        ''' values and shares one settings cache.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.Expertis.Business.SII.OpIntracomunitarias.gipuzkoa.My.MySettings
            Get
                ' The fully qualified Global path keeps this reference resolvable even if a local
                ' type or namespace called My or Cyrinex shadows the short name inside the
                ' project's root namespace.
                Return Global.Cyrinex.Expertis.Business.SII.OpIntracomunitarias.gipuzkoa.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator",  _
        "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' Runs once, when the class is first touched. Synchronized wraps the new instance so that
        ''' reads from several threads go through a thread-safe accessor. The CType is needed
        ''' because Synchronized is declared to return ApplicationSettingsBase, not MySettings.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings),MySettings)
        
        ''' <summary>
        ''' Every call returns the one instance built by the shared initializer, so values loaded
        ''' from configuration on first read are reused afterwards instead of being reloaded.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' ApplicationScopedSetting gives the value no setter and no per-user copy, so Save never
        ''' changes it. WebServiceUrl marks the string as a service address. The default below
        ''' applies only when the configuration file has no entry under this exact name.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_siiService() As String
            Get
                ' The indexer looks the setting up by the string key, which must match the
                ' property name character for character. A mismatch is not caught at compile time
                ' and shows up as SettingsPropertyNotFoundException on first read. The indexer
                ' returns Object, hence the CType.
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Same shape as the previous property. The default differs only in the segment after /ws/
        ''' ("fr" instead of "fe") and in the final path name. This host + /ws/segment/name pattern
        ''' repeats in every group below.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_siiService() As String
            Get
                ' Key string equals the property name, following the lookup rule above; renaming
                ' one without the other breaks the read.
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Default uses the "bi" segment under the same host as the two properties before it.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_siiService() As String
            Get
                ' Reads by the same key as the property name. An entry in the configuration file
                ' under this name overrides the default.
                Return CType(Me("Expertis_Business_SII_BienesInversion_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Default uses the "oi" segment. Among the unsuffixed properties it is the only one whose
        ''' address carries that segment.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_siiService() As String
            Get
                ' Returns whatever string the configuration holds under this key; nothing here
                ' checks that it is a well-formed address.
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' The default reuses the "fe" segment already used by FacturasEmitidas and differs only in
        ''' its final path name. The segment alone therefore does not identify a service: compare
        ''' the full address when changing either entry.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_siiService() As String
            Get
                ' Same name-keyed lookup. Overriding FacturasEmitidas in configuration leaves this
                ' value unchanged, because each key is separate.
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' The default reuses the "fr" segment of FacturasRecibidas with a different final name,
        ''' mirroring the Cobros/Emitidas pairing above.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_siiService() As String
            Get
                ' Lookup by exact property name, cast to String.
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Default uses the "pm" segment. In this ungrouped set, the property name is spelled
        ''' OpTrascendenciaTributaria.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_siiService() As String
            Get
                ' Key matches the property name, including the OpTrascendencia spelling that the
                ' gipuzkoa and bizkaia variants also use.
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' The suffixed group starts here. It repeats the seven final path names of the unsuffixed
        ''' set on another host, which adds a /JBS/HACI prefix before SSII-FACT. For example, the
        ''' two FacturasEmitidas defaults differ only in host and that prefix; the /ws/fe/ tail is
        ''' identical.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService() As String
            Get
                ' The key carries the _gipuzkoa suffix, so configuration entries for this group
                ' must use the suffixed names or they fall back to the defaults.
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Same host and prefix as the previous property, with the "fr" segment.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_gipuzkoa_siiService() As String
            Get
                ' Name-keyed lookup into the same settings instance as every other property.
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' "bi" segment under the suffixed host. Changing the host for this group means editing
        ''' each default or each configuration entry separately, since nothing shares a base
        ''' address.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_gipuzkoa_siiService() As String
            Get
                ' Lookup by the full suffixed name.
                Return CType(Me("Expertis_Business_SII_BienesInversion_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' "oi" segment on the suffixed host.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService() As String
            Get
                ' Reads the suffixed key; the unsuffixed OpIntracomunitarias entry is never
                ' consulted as a fallback.
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' As in the unsuffixed set, Cobros reuses the "fe" segment with its own final name.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_gipuzkoa_siiService() As String
            Get
                ' Same exact-name rule; a configuration typo in the key silently yields the
                ' default instead of an error, because the lookup is by property name, not by the
                ' configuration text.
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' "pm" segment, spelled OpTrascendenciaTributaria in the property name.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService() As String
            Get
                ' Key string matches that spelling.
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Pagos reuses the "fr" segment, completing the seven-entry suffixed group.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_gipuzkoa_siiService() As String
            Get
                ' Last read in this group; it follows the same lookup and cast as the others.
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_gipuzkoa_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' The _araba group starts here. Its host carries no extra prefix before SSII-FACT, so its
        ''' paths match the unsuffixed ones from SSII-FACT onward.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_araba_siiService() As String
            Get
                ' Lookup by the suffixed name, as in every property of this class.
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_araba_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' "fr" segment on the araba host.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_araba_siiService() As String
            Get
                ' Exact-name read; an override in the configuration file replaces only this one
                ' address.
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_araba_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' "bi" segment on the araba host.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_araba_siiService() As String
            Get
                ' Same pattern of read and cast.
                Return CType(Me("Expertis_Business_SII_BienesInversion_araba_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' "oi" segment on the araba host.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/oi/SiiFactOIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpIntracomunitarias_araba_siiService() As String
            Get
                ' Reads its own key; it is independent of the unsuffixed and gipuzkoa oi entries.
                Return CType(Me("Expertis_Business_SII_OpIntracomunitarias_araba_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Cobros again reuses the "fe" segment.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_araba_siiService() As String
            Get
                ' Same lookup as the rest.
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_araba_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Pagos reuses the "fr" segment.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_araba_siiService() As String
            Get
                ' Exact-name read, cast to String.
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_araba_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' In this group the property name is spelled OpTranscendenciaTributaria (with an n),
        ''' unlike the other groups' OpTrascendencia. Callers and configuration entries must use
        ''' this exact spelling to reach the araba value.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService() As String
            Get
                ' The key string carries the same OpTranscendencia spelling as the property name,
                ' which keeps the name-based lookup working.
                Return CType(Me("Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' The _bizkaia group starts here. Its host carries no extra prefix, and its entries appear
        ''' in a different order from the earlier groups. Order has no effect, because every value
        ''' is found by name.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactFEV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService() As String
            Get
                ' Suffixed exact-name lookup.
                Return CType(Me("Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' "fr" segment on the bizkaia host.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fr/SiiFactFRV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService() As String
            Get
                ' Same read and cast.
                Return CType(Me("Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' "bi" segment on the bizkaia host.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/bi/SiiFactBIV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_BienesInversion_bizkaia_siiService() As String
            Get
                ' Reads only its own suffixed key.
                Return CType(Me("Expertis_Business_SII_BienesInversion_bizkaia_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' "pm" segment. The property name uses the OpTrascendencia spelling.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/pm/SiiFactCMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_OpTrascendenciaTributaria_bizkaia_siiService() As String
            Get
                ' Key matches that spelling exactly.
                Return CType(Me("Expertis_Business_SII_OpTrascendenciaTributaria_bizkaia_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Cobros reuses the "fe" segment, as in the other groups.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactCOBV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_CobrosEmitidos_bizkaia_siiService() As String
            Get
                ' Same name-keyed read.
                Return CType(Me("Expertis_Business_SII_CobrosEmitidos_bizkaia_siiService"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Pagos reuses the "fr" segment.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fr/SiiFactPAGV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_PagosRecibidos_bizkaia_siiService() As String
            Get
                ' Last bizkaia read; it follows the same rule as all the others.
                Return CType(Me("Expertis_Business_SII_PagosRecibidos_bizkaia_siiService"),String)
            End Get
        End Property

        ''' <summary>
        ''' The four InmueblesAdicionales entries start here. Each default ends in a final name used
        ''' nowhere else and sits under the "fe" segment, the same segment FacturasEmitidas and
        ''' CobrosEmitidos use on each host. This first one is unsuffixed.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_siiService() As String
            Get
                ' Same exact-name lookup. The spacing after the comma in the cast has no effect on
                ' behaviour.
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_siiService"), String)
            End Get
        End Property

        ''' <summary>
        ''' Bizkaia variant of the same service: same final path, bizkaia host.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.bizkaia.eus/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_bizkaia_siiService() As String
            Get
                ' Reads the _bizkaia key.
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_bizkaia_siiService"), String)
            End Get
        End Property

        ''' <summary>
        ''' Araba variant, listed here after bizkaia; declaration order does not matter to the
        ''' name-based lookup.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.araba.eus/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_araba_siiService() As String
            Get
                ' Reads the _araba key.
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_araba_siiService"), String)
            End Get
        End Property

        ''' <summary>
        ''' Gipuzkoa variant. Like the other gipuzkoa defaults, its path includes the /JBS/HACI
        ''' prefix.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sii.egoitza.gipuzkoa.eus/JBS/HACI/SSII-FACT/ws/fe/SiiFactINMV1SOAP")>  _
        Public ReadOnly Property Expertis_Business_SII_InmueblesAdicionales_gipuzkoa_siiService() As String
            Get
                ' Final read in the class; it uses the same exact-name indexer and cast as every
                ' property above.
                Return CType(Me("Expertis_Business_SII_InmueblesAdicionales_gipuzkoa_siiService"), String)
            End Get
        End Property
    End Class
End Namespace
