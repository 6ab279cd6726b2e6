' Holds the application's settings (one database connection string and a set of SOAP endpoint
' addresses) and a SOAP client for the Ie110RcV1 operation, along with the request and response
' types it exchanges. MySettings exposes each setting as a read-only property backed by the .NET
' configuration system, and the My.Settings module property hands out its one shared instance.
' Ie110RcV1Service reads its starting endpoint from that instance when constructed. It then sends
' a DetalleV4Ent either synchronously through Invoke or asynchronously through InvokeAsync, and
' raises Ie110RcV1Completed when an asynchronous call finishes. Its Url and UseDefaultCredentials
' wrappers share a flag, so default credentials that were switched on only because the endpoint
' was local are withdrawn when the endpoint moves elsewhere.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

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
        ''' The single settings object, created when the class is first used.
        ''' ApplicationSettingsBase.Synchronized returns a synchronized wrapper, so reads from
        ''' several threads all go through the same locked instance rather than separate copies.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        ''' <summary>
        ''' Every caller gets this same wrapper, so values loaded from configuration are read once
        ''' and shared. My.Settings below forwards here.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Application-scoped, so the property has no setter. At run time the value comes from the
        ''' application's configuration file, and the attribute's value is used only when that file
        ''' has no entry for this key. SpecialSetting marks it as a connection string for tools that
        ''' edit settings.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=sqlhost.example;Initial Catalog=xExpertis50DevBodega;Persist Security Info=Tr"& _ 
            "ue")>  _
        Public ReadOnly Property xExpertis50DevBodegaConnectionString() As String
            Get
                ' The base indexer finds the setting by this exact key, so the string must stay
                ' identical to the property name. CType turns the stored Object back into a
                ' String.
                Return CType(Me("xExpertis50DevBodegaConnectionString"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' An endpoint setting marked WebServiceUrl. Like the others in this class, it can be
        ''' changed in the configuration file without rebuilding, because clients read it when they
        ''' are constructed.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.ListaD"& _ 
            "ecV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_ListaDec_ListaDecV4Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_ListaDec_ListaDecV4Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Several endpoint settings in this class, this one included, share the same default
        ''' value. Unless the configuration file overrides them one by one, the matching clients all
        ''' start with one address.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE101Rc_DAA_Inter_Ie101RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE101Rc_DAA_Inter_Ie101RcV1Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Read by the Ie110RcV1Service constructor as its initial Url, so editing this entry in
        ''' configuration redirects every client created after the settings load.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE818Rc_CertRecep_Intra_Ie818RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE818Rc_CertRecep_Intra_Ie818RcV32Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Unlike the Rc-named entries, this one and the following non-Rc entries each have a
        ''' default of their own rather than the shared one.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie818V"& _ 
            "32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE818_CertRecep_Intra_Ie818V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE818_CertRecep_Intra_Ie818V32Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie118"& _ 
            "V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE118_CertRecep_Inter_Ie118V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE118_CertRecep_Inter_Ie118V1Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie115"& _ 
            "V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE115_DAA_Inter_Ie115V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE115_DAA_Inter_Ie115V1Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie11"& _ 
            "0V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE110_DAA_Cancel_Inter_Ie110V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE110_DAA_Cancel_Inter_Ie110V1Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie815V"& _ 
            "32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE815_DAA_Intra_Ie815V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE815_DAA_Intra_Ie815V32Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie810"& _ 
            "V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE810_DAA_Cancel_Intra_Ie810V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE810_DAA_Cancel_Intra_Ie810V32Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie871V"& _ 
            "32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE871VX_PE_Intra_Ie871V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE871VX_PE_Intra_Ie871V32Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie113"& _ 
            "V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE113_DAA_CambioDest_Inter_Ie113V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE113_DAA_CambioDest_Inter_Ie113V1Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' This key and the CambioDest one below are separate settings with separate configuration
        ''' entries, although they share a default. Overriding one in configuration leaves the other
        ''' at its default.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE103Rc_CambioDestino_Inter_Ie103RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE103Rc_CambioDestino_Inter_Ie103RcV1Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Same default as the CambioDestino entry above, but it is looked up under its own key.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE103Rc_CambioDest_Inter_Ie103RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE103Rc_CambioDest_Inter_Ie103RcV1Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie813V"& _ 
            "32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE813_CambioDest_Intra_Ie813V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE813_CambioDest_Intra_Ie813V32Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE813Rc_CambioLugarEntrega_Intra_Ie813RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE813Rc_CambioLugarEntrega_Intra_Ie813RcV32Service"),String)
            End Get
        End Property
        
        <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE803Rc_CambioDestinatario_Intra_Ie803RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE803Rc_CambioDestinatario_Intra_Ie803RcV32Service"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming the module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.My.MySettings
            Get
                ' Forwards to MySettings.Default, so My.Settings and MySettings.Default are the
                ' same object, and a value read through either is the same.
                Return Global.Cyrinex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

Namespace Expertis.Business.EMCS.IE110Rc_Cancel_Inter
    
    ''' <summary>
    ''' The binding name and namespace tie this client to the service description it was built from.
    ''' SoapHttpClientProtocol uses them when it builds and reads messages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie110RcV1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie110RcV1.wsdl")>  _
    Public Class Ie110RcV1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback given to InvokeAsync. It is created on the first asynchronous call
        ''' and reused for later calls.
        ''' </summary>
        Private Ie110RcV1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has chosen the credential setting, or whenever the starting endpoint
        ''' is not local. While it is false, the Url setter may turn default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            ' The base constructor runs first, so MyBase.Url has its base value when the shadowed
            ' Url setter below checks it.
            MyBase.New
            ' Goes through the shadowed setter. Before this line no local address has been set, so
            ' that setter's credential reset cannot trigger here.
            Me.Url = Global.Cyrinex.My.MySettings.Default.Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowed UseDefaultCredentials setter also sets the explicit flag to true.
                ' That is why the next line has to come after it and reset the flag to false.
                Me.UseDefaultCredentials = true
                ' Marks the credentials as implied by the local endpoint rather than chosen by a
                ' caller, so a later move to a remote Url can undo them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint nothing was granted automatically, so the Url setter
                ' never changes credentials on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can also withdraw credentials that
        ''' were granted only for a local endpoint.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. The current address is local, nobody set
                ' credentials explicitly, and the new address is not local. Example: a client
                ' built against localhost on port 8080 got credentials implicitly. Assigning a Url
                ' on another host clears them, and assigning localhost on port 9000 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays false.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is replaced in every case. Only the credential change depends on the
                ' check above.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any assignment from outside is recorded as a deliberate choice, which
        ''' the Url setter then leaves alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Applies the value before recording it. The constructor relies on this order and
                ' resets the flag right afterwards.
                MyBase.UseDefaultCredentials = value
                ' From here on, changes to Url no longer touch the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for calls started through Ie110RcV1Async. The synchronous Ie110RcV1 returns
        ''' its result directly.
        ''' </summary>
        Public Event Ie110RcV1Completed As Ie110RcV1CompletedEventHandler
        
        ''' <summary>
        ''' Literal use with the Bare parameter style puts the DetalleV4Ent element directly in the
        ''' SOAP body, not inside a wrapper element named after the method. The XmlElement
        ''' attributes on the parameter and the return value fix the element names and namespaces
        ''' exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie110RcV1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV"& _
            "4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("IE110", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _
            "eat/dit/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd")> IE110Tipo
            ' Invoke serializes the argument array in order, blocks until the reply arrives, and
            ' returns the deserialized outputs. A SOAP fault reply comes back as an exception from
            ' Invoke rather than as a result.
            Dim results() As Object = Me.Invoke("Ie110RcV1", New Object() {DetalleV4Ent})
            ' The return value is element 0. CType throws if the reply deserialized into some
            ' other type.
            Return CType(results(0),IE110Tipo)
        End Function
        
        Public Overloads Sub Ie110RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent)
            ' Passes Nothing as the user state, so handlers see UserState as Nothing. Such a call
            ' can only be cancelled by passing Nothing to CancelAsync.
            Me.Ie110RcV1Async(DetalleV4Ent, Nothing)
        End Sub
        
        Public Overloads Sub Ie110RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            ' The delegate is built lazily, on the first asynchronous call only, and stored for
            ' reuse.
            If (Me.Ie110RcV1OperationCompleted Is Nothing) Then
                Me.Ie110RcV1OperationCompleted = AddressOf Me.OnIe110RcV1OperationCompleted
            End If
            ' Returns at once. userState comes back in the completed event and is the key that
            ' CancelAsync uses to pick this call.
            Me.InvokeAsync("Ie110RcV1", New Object() {DetalleV4Ent}, Me.Ie110RcV1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an InvokeAsync call finishes, through the callback registered above. arg is
        ''' the InvokeCompletedEventArgs the base class supplies.
        ''' </summary>
        Private Sub OnIe110RcV1OperationCompleted(ByVal arg As Object)
            ' Ie110RcV1CompletedEvent is the field Visual Basic creates behind the event. It is
            ' Nothing when no handler is attached, and then the outcome is simply dropped.
            If (Not (Me.Ie110RcV1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the whole Results array, Error, Cancelled and UserState into the typed
                ' arguments class, so handlers receive them as Ie110RcV1CompletedEventArgs.
                RaiseEvent Ie110RcV1Completed(Me, New Ie110RcV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending asynchronous call that was started with the same userState. The
        ''' shadowing method only passes the request on to the base class.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A URL counts as local only when its host is localhost, in any letter case, and its port
        ''' is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and empty input return false before any parsing, so these two values never
            ' reach the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string
            ' rather than returning false.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Examples: localhost on port 8080 gives true, localhost on the default port 80 gives
            ' false, and any other host on port 8080 gives false.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request message for Ie110RcV1. XmlType places its elements in the input schema's namespace,
    ''' which the method parameter's XmlElement attribute matches.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV4Ent.xsd")>  _
    Public Class DetalleV4Ent
        
        ''' <summary>
        ''' Backing store for clave, the only value the request carries.
        ''' </summary>
        Private claveField As String
        
        ''' <summary>
        ''' Serialized as the clave child element. When the value is Nothing, XmlSerializer leaves
        ''' the element out.
        ''' </summary>
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response-side type in the output schema's namespace. It groups the code and the free-text
    ''' detail that describe a cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _
        "/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd")>  _
    Public Class CancelacionTipo
        
        ''' <summary>
        ''' Backing store for CodigoRazonCancelacion. It stays Nothing when the reply omits the
        ''' element.
        ''' </summary>
        Private codigoRazonCancelacionField As String
        
        ''' <summary>
        ''' Backing store for InformacionComplementaria. It stays Nothing when the reply omits the
        ''' element.
        ''' </summary>
        Private informacionComplementariaField As String
        
        ''' <summary>
        ''' DataType token maps the element to the xs:token schema type. Values are read and written
        ''' through XmlSerializer as that type rather than as a plain string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CodigoRazonCancelacion() As String
            Get
                Return Me.codigoRazonCancelacionField
            End Get
            Set
                Me.codigoRazonCancelacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also typed as xs:token, like CodigoRazonCancelacion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property InformacionComplementaria() As String
            Get
                Return Me.informacionComplementariaField
            End Get
            Set
                Me.informacionComplementariaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response-side type in the output schema's namespace. It carries a single Arc element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _
        "/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd")>  _
    Public Class DocumentoTipo
        
        ''' <summary>
        ''' Backing store for Arc. It stays Nothing if the reply has no Arc element.
        ''' </summary>
        Private arcField As String
        
        ''' <summary>
        ''' Typed as xs:token for XmlSerializer. The property itself adds no checks of its own.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Arc() As String
            Get
                Return Me.arcField
            End Get
            Set
                Me.arcField = value
            End Set
        End Property
    End Class
    
End Namespace
