' Holds read-only application settings and a SOAP client for one remote operation, along with the
' XML types that client exchanges. MySettings keeps one shared, synchronized instance, and each
' property looks up its own key in it, falling back to the default value in its attribute when
' configuration gives none. The constructor of Ie801RcV32Service reads its endpoint from one of
' those settings. It then sends a DetalleV4Ent and casts the first reply part to CD801AType,
' either by blocking or through an async call that raises a completion event. The shadowing Url
' and UseDefaultCredentials properties share a private flag that decides when automatically
' enabled credentials are turned back off. WineOperationType and LSDOtherInformationType map parts
' of the reply schema to plain strings.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGener"& _ 
        "ator", "9.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' Built once, when the type is first used, and wrapped by Synchronized so that reads
        ''' through this shared instance are thread-safe; every caller that goes through Default or
        ''' My.Settings gets this same object.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)
        
        ''' <summary>
        ''' Returns the single shared instance rather than a new one, so every reader sees the same
        ''' loaded values.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Application-scoped, so it has no setter and cannot be changed at runtime. The value
        ''' comes from the configuration file under this property's name, and the attribute's
        ''' default is used only when that entry is absent.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=dbserver.example;Initial Catalog=xExpertis50DevBodega;Persist Security Info"& _ 
            "=True")>  _
        Public ReadOnly Property xExpertis50DevBodegaConnectionString() As String
            Get
                ' The indexer key must match the property name character for character; a mismatch
                ' makes the lookup fail instead of falling back to the default. The result is cast
                ' to String with late-bound rules, since Option Strict is off.
                Return CType(Me("xExpertis50DevBodegaConnectionString"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Marked as a web service URL. A client class reads this key to set its endpoint, and the
        ''' value can be overridden in configuration without rebuilding.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.ListaD"& _ 
            "ecV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_ListaDec_ListaDecV4Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_ListaDec_ListaDecV4Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Shares its default endpoint with several other keys in this class. Each is still a
        ''' separate setting, so overriding one in configuration leaves the others on their
        ''' defaults.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE101Rc_DAA_Inter_Ie101RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE101Rc_DAA_Inter_Ie101RcV1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' This is the key the Ie801RcV32Service constructor reads, so changing this entry in
        ''' configuration redirects that client.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE818Rc_CertRecep_Intra_Ie818RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE818Rc_CertRecep_Intra_Ie818RcV32Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' The default differs from the shared endpoint used by the keys whose names contain Rc;
        ''' each of these non-Rc keys points at its own operation path.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie818"& _ 
            "V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE818_CertRecep_Intra_Ie818V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE818_CertRecep_Intra_Ie818V32Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie11"& _ 
            "8V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE118_CertRecep_Inter_Ie118V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE118_CertRecep_Inter_Ie118V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie11"& _ 
            "5V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE115_DAA_Inter_Ie115V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE115_DAA_Inter_Ie115V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie11"& _ 
            "0V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE110_DAA_Cancel_Inter_Ie110V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE110_DAA_Cancel_Inter_Ie110V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie815"& _ 
            "V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE815_DAA_Intra_Ie815V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE815_DAA_Intra_Ie815V32Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie810"& _ 
            "V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE810_DAA_Cancel_Intra_Ie810V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE810_DAA_Cancel_Intra_Ie810V32Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie871"& _ 
            "V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE871VX_PE_Intra_Ie871V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE871VX_PE_Intra_Ie871V32Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie11"& _ 
            "3V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE113_DAA_CambioDest_Inter_Ie113V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE113_DAA_CambioDest_Inter_Ie113V1Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' This key and the next one differ only in the word after CambioDest. They are independent
        ''' entries, and a configuration override must use the exact name that the consuming code
        ''' reads.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE103Rc_CambioDestino_Inter_Ie103RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE103Rc_CambioDestino_Inter_Ie103RcV1Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Near duplicate of the previous key, with the same default; a change to one does not
        ''' affect the other.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE103Rc_CambioDest_Inter_Ie103RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE103Rc_CambioDest_Inter_Ie103RcV1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie813"& _ 
            "V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE813_CambioDest_Intra_Ie813V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE813_CambioDest_Intra_Ie813V32Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' One of several keys in the Intra group whose names end in RcV32Service, and they all
        ''' default to the same shared endpoint.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.Detall"& _ 
            "eV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE813Rc_CambioLugarEntrega_Intra_Ie813RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE813Rc_CambioLugarEntrega_Intra_Ie813RcV32Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Last setting in the class. Like the other Rc keys, it is read only through its indexer
        ''' key and can be overridden on its own.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
    ''' HideModuleName lets callers write My.Settings without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.My.MySettings
            Get
                ' Hands back MySettings.Default, so My.Settings and MySettings.Default are the
                ' same synchronized object.
                Return Global.Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace


''' <summary>
''' SOAP client. The base class does the HTTP transport and the XML serialization; the attributes
''' give the binding name and namespace that each call is matched against.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="Ie801RcV32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _ 
    "/aeat/dit/adu/adi1/emcssw/Ie801RcV32.wsdl"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Ie801RcV32Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Cached on the first async call and reused for every later one, so repeated calls do not
    ''' allocate a new delegate.
    ''' </summary>
    Private Ie801RcV32OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only when the constructor itself turned on default credentials for a local endpoint.
    ''' Any explicit assignment through the shadowing property sets it to true, which stops the Url
    ''' setter from undoing the caller's choice.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        ' The endpoint comes from configuration through the shared settings instance, so every new
        ' client starts with whatever value is configured at that moment.
        Me.Url = Global.Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.My.MySettings.Default.Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service
        ' A local endpoint on a port of 1024 or higher gets default credentials automatically. For
        ' example, a settings URL with host localhost and port 8080 takes this branch. Any other
        ' endpoint leaves the base default untouched and marks the flag as explicit.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' Recorded as not explicit so that moving the Url to a non-local address later can
            ' switch credentials back off.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a non-local starting endpoint the flag is true, so the credential-reset branch
            ' in the Url setter can never run for this instance.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows rather than overrides, so this logic runs only when the object is accessed through a
    ''' reference typed as Ie801RcV32Service; a reference typed as the base class sets the URL
    ''' directly.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Uses the old URL, before the assignment below, to tell a local-to-remote move apart
            ' from other changes. Because AndAlso short-circuits, the new value is parsed only
            ' when the first two conditions hold, so a malformed value raises an exception from
            ' the Uri constructor only in that case.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes through MyBase so the flag stays false; writing through the shadowing
                ' property would mark it explicit.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' Goes to the base setting first, then marks the choice as explicit, so later Url
            ' changes never reset it.
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised only by OnIe801RcV32OperationCompleted, which runs when an InvokeAsync call finishes,
    ''' fails or is cancelled.
    ''' </summary>
    Public Event Ie801RcV32Completed As Ie801RcV32CompletedEventHandler
    
    ''' <summary>
    ''' Document/literal with bare parameters, so the DetalleV4Ent object is serialized directly as
    ''' the body element in the given namespace, and the reply body element CD801A is read back as
    ''' the return value.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function Ie801RcV32(  _
                <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/Deta"& _ 
                    "lleV4Ent.xsd")>  _
                ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("CD801A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/"& _ 
        "aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")> CD801AType
        ' Blocks until the reply arrives. The name passed to Invoke must match this method's name
        ' so the base class can find the serialization metadata; a SOAP fault is thrown as an
        ' exception instead of being returned.
        Dim results() As Object = Me.Invoke("Ie801RcV32", New Object() {DetalleV4Ent})
        ' The first result slot holds the deserialized return element; it is cast without a type
        ' check.
        Return CType(results(0),CD801AType)
    End Function
    
    Public Overloads Sub Ie801RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent)
        ' Passes Nothing as the user state, so callers who start several overlapping calls this
        ' way cannot tell their completions apart by state.
        Me.Ie801RcV32Async(DetalleV4Ent, Nothing)
    End Sub
    
    Public Overloads Sub Ie801RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
        If (Me.Ie801RcV32OperationCompleted Is Nothing) Then
            ' Set lazily on the first async call; every later call reuses the same delegate.
            Me.Ie801RcV32OperationCompleted = AddressOf Me.OnIe801RcV32OperationCompleted
        End If
        ' Returns at once. The result reaches subscribers through the completion callback, with
        ' the user state carried along so that CancelAsync can target this call.
        Me.InvokeAsync("Ie801RcV32", New Object() {DetalleV4Ent}, Me.Ie801RcV32OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the base class's completion arguments, which hold the results, any error, the
    ''' cancellation flag and the user state.
    ''' </summary>
    Private Sub OnIe801RcV32OperationCompleted(ByVal arg As Object)
        ' Ie801RcV32CompletedEvent is the hidden backing field of the event; when no handler is
        ' attached, the result of the async call is dropped without notice.
        If (Not (Me.Ie801RcV32CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes the raw results, the error and the cancellation state into
            ' Ie801RcV32CompletedEventArgs, so handlers must check the error and the cancellation
            ' flag before they read any result.
            RaiseEvent Ie801RcV32Completed(Me, New Ie801RcV32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Forwards to the base class, which cancels the pending async call started with the same
        ' userState.
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Returns false for Nothing or an empty string, so an unset endpoint is treated as
        ' non-local instead of failing to parse.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed URL makes this constructor throw, so the method returns only for
        ' absolute URLs.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' The host comparison ignores case, and a URL without a port uses its scheme's default.
        ' For example, LOCALHOST:5000 gives true, while localhost:80 and a remote https host (port
        ' 443) both give false.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Request body for the operation: a single string serialized as a child element in the request
''' schema namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV4Ent"& _ 
    ".xsd")>  _
Public Class DetalleV4Ent
    
    ''' <summary>
    ''' Backing field for clave; it has no default value and no checks, so the caller must set it
    ''' before a call.
    ''' </summary>
    Private claveField As String
    
    ''' <summary>
    ''' Serialized as an element named clave. When it is Nothing the XML serializer leaves the
    ''' element out, and the request carries no key.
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
''' Part of the reply schema; the deserializer fills it when the matching element appears inside the
''' reply.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class WineOperationType
    
    Private wineOperationCodeField As String
    
    ''' <summary>
    ''' Declared as an XML token, yet stored as a plain string; the setter keeps whatever it
    ''' receives without normalizing whitespace.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property WineOperationCode() As String
        Get
            Return Me.wineOperationCodeField
        End Get
        Set
            Me.wineOperationCodeField = value
        End Set
    End Property
End Class

''' <summary>
''' Maps an element whose text is the value and whose language is an attribute. For example, an
''' element with language "es" and the text "abc" fills language with "es" and Value with "abc".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class LSDOtherInformationType
    
    Private languageField As String
    
    Private valueField As String
    
    ''' <summary>
    ''' Read from and written to an XML attribute on the element rather than a child element; the
    ''' value is Nothing when the attribute is absent.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set
            Me.languageField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlText maps this property to the element's own text content, so the element has no Value
    ''' child.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="token")>  _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            ' The setter stores the text as given; no token rules are applied when the value is
            ' set from code.
            Me.valueField = value
        End Set
    End Property
End Class
