' Holds application-scoped configuration and defines a SOAP client for one cancellation-reply
' operation, along with the XML types that operation uses. MySettings exposes one shared,
' synchronized instance whose read-only properties return a configured connection string and
' service endpoint addresses, falling back to the defaults in their attributes; the My.Settings
' module property forwards to that instance. Ie810RcV32Service reads its endpoint from one of
' those settings in its constructor. It then sends a DetalleV4Ent key either synchronously,
' returning the first decoded result, or asynchronously, raising a completion event. Its Url and
' UseDefaultCredentials wrappers share a flag that decides whether leaving a local endpoint clears
' default credentials, and the remaining classes are plain property holders mapped onto XML
' elements, attributes and text.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace My

    Partial Friend Class MyApplication
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Created once per AppDomain and wrapped by SettingsBase.Synchronized, so concurrent reads
        ''' and writes through this instance go through one lock. Every caller of Default and
        ''' My.Settings shares this object.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.SettingsBase.Synchronized(New MySettings()), MySettings)

        ''' <summary>
        ''' Entry point for all settings reads; it hands back the synchronized instance above rather
        ''' than a new MySettings each time.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Application-scoped settings have no setter here. The value comes from the application's
        ''' configuration file, and the DefaultSettingValue text is used only when the configuration
        ''' has no entry for this key.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=dbserver.example;Initial Catalog=xExpertis50DevBodega;Persist Security Info=True")>  _
        Public ReadOnly Property xExpertis50DevBodegaConnectionString() As String
            Get
                ' The indexer looks the value up by name, so this key string must match the
                ' setting's name exactly; a mismatch makes the base indexer fail instead of
                ' returning an empty value.
                Return CType(Me("xExpertis50DevBodegaConnectionString"), String)
            End Get
        End Property

        ''' <summary>
        ''' Each WebServiceUrl setting below follows the same pattern: a configured endpoint
        ''' address, read by key, with the attribute text as fallback. A client class passes this
        ''' value to its Url in its constructor, as Ie810RcV32Service does.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.ListaDecV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_ListaDec_ListaDecV4Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_ListaDec_ListaDecV4Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE101Rc_DAA_Inter_Ie101RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE101Rc_DAA_Inter_Ie101RcV1Service"), String)
            End Get
        End Property

        ''' <summary>
        ''' This setting, and several others below, have the same default endpoint as the IE101Rc
        ''' setting. They all resolve to one address unless the configuration file overrides them
        ''' one by one.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE818Rc_CertRecep_Intra_Ie818RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE818Rc_CertRecep_Intra_Ie818RcV32Service"), String)
            End Get
        End Property

        ''' <summary>
        ''' Unlike the DetalleV4 entries, this default points at an operation-specific endpoint; the
        ''' IE118, IE115, IE110, IE815, IE810, IE871, IE113 and IE813 entries below follow the same
        ''' pattern.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie818V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE818_CertRecep_Intra_Ie818V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE818_CertRecep_Intra_Ie818V32Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie118V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE118_CertRecep_Inter_Ie118V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE118_CertRecep_Inter_Ie118V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie115V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE115_DAA_Inter_Ie115V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE115_DAA_Inter_Ie115V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie110V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE110_DAA_Cancel_Inter_Ie110V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE110_DAA_Cancel_Inter_Ie110V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie815V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE815_DAA_Intra_Ie815V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE815_DAA_Intra_Ie815V32Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie810V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE810_DAA_Cancel_Intra_Ie810V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE810_DAA_Cancel_Intra_Ie810V32Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie871V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE871VX_PE_Intra_Ie871V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE871VX_PE_Intra_Ie871V32Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie113V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE113_DAA_CambioDest_Inter_Ie113V1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE113_DAA_CambioDest_Inter_Ie113V1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE103Rc_CambioDestino_Inter_Ie103RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE103Rc_CambioDestino_Inter_Ie103RcV1Service"), String)
            End Get
        End Property

        ''' <summary>
        ''' Two properties with similar names read separate keys, so overriding one in configuration
        ''' leaves the other at its own value.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE103Rc_CambioDest_Inter_Ie103RcV1Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE103Rc_CambioDest_Inter_Ie103RcV1Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie813V32SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE813_CambioDest_Intra_Ie813V32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE813_CambioDest_Intra_Ie813V32Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE813Rc_CambioLugarEntrega_Intra_Ie813RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE813Rc_CambioLugarEntrega_Intra_Ie813RcV32Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")>  _
        Public ReadOnly Property Expertis_Business_EMCS_IE803Rc_CambioDestinatario_Intra_Ie803RcV32Service() As String
            Get
                Return CType(Me("Expertis_Business_EMCS_IE803Rc_CambioDestinatario_Intra_Ie803RcV32Service"), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings instead of qualifying the property with the
    ''' module name.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.My.MySettings
            Get
                ' Forwards to the shared synchronized instance, so My.Settings and
                ' MySettings.Default are the same object.
                Return Global.Cyrinex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

Namespace Expertis.Business.EMCS.IE810Rc_Cancel_Intra
    
    ''' <summary>
    ''' The binding name and namespace must match the service description, because the SOAP
    ''' infrastructure uses them to build request messages for this endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie810RcV32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
        "eat/dit/adu/adi1/emcssw/Ie810RcV32.wsdl")>  _
    Public Class Ie810RcV32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached delegate for asynchronous completion. It is created on the first asynchronous
        ''' call and reused by every later call on this instance.
        ''' </summary>
        Private Ie810RcV32OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by a caller (True) or only turned on
        ''' automatically for a local endpoint (False). The Url setter reads it to decide whether to
        ''' switch credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, so the local-endpoint
            ' credential rule already applies to the initial address.
            Me.Url = Global.Cyrinex.My.MySettings.Default.Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service
            ' A local address turns on default credentials automatically. Any other address leaves
            ' credentials untouched but marks them as explicitly managed, so later Url changes
            ' never reset them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed property, which sets the explicit flag
                ' to True. The next line must follow it to mark the choice as automatic again;
                ' reversing the two lines would leave the flag True.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can undo credentials that were only
        ''' turned on for a local endpoint.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, default
                ' credentials were not set by a caller, and the new address is not local. For
                ' example, moving from localhost on port 8080 to a remote host clears the
                ' credentials. Moving between two local addresses keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the explicit flag stays False. A later move back
                    ' to a local address still does not turn credentials on again, because only
                    ' the constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored after the credential check, because the check compares the
                ' old address with the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment by a caller is recorded as explicit
        ''' and protected from the Url setter's automatic reset.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this flag is True, Url changes no longer alter UseDefaultCredentials for
                ' the rest of the object's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised on the thread that the asynchronous infrastructure posts the completion to, once
        ''' for each Ie810RcV32Async call, whether that call succeeded, failed or was cancelled.
        ''' </summary>
        Public Event Ie810RcV32Completed As Ie810RcV32CompletedEventHandler
        
        ''' <summary>
        ''' An empty SOAP action and Bare parameter style mean the DetalleV4Ent object is serialized
        ''' directly as the body element, with no wrapper element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie810RcV32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/D"& _ 
                "etalleV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("CD810A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _ 
            "/aeat/dit/adu/adi1/emcssw/Ie810RcV32Sal.xsd")> CD810AType
            ' Invoke blocks until the response arrives, then deserializes the body into an object
            ' array. A SOAP fault or transport error is thrown from here instead of being
            ' returned.
            Dim results() As Object = Me.Invoke("Ie810RcV32", New Object() {DetalleV4Ent})
            ' The operation returns one value, so only the first array element is read and cast to
            ' the declared return type.
            Return CType(results(0),CD810AType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so calls made through this overload cannot be told apart in
        ''' the completion event or cancelled one by one with CancelAsync.
        ''' </summary>
        Public Overloads Sub Ie810RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent)
            Me.Ie810RcV32Async(DetalleV4Ent, Nothing)
        End Sub
        
        Public Overloads Sub Ie810RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            ' Lazy creation means the delegate is built once and shared by all pending calls;
            ' their results are told apart by userState, not by the delegate.
            If (Me.Ie810RcV32OperationCompleted Is Nothing) Then
                Me.Ie810RcV32OperationCompleted = AddressOf Me.OnIe810RcV32OperationCompleted
            End If
            ' Returns at once. The response is later delivered to OnIe810RcV32OperationCompleted
            ' through the cached delegate, with userState passed through unchanged.
            Me.InvokeAsync("Ie810RcV32", New Object() {DetalleV4Ent}, Me.Ie810RcV32OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the infrastructure's InvokeCompletedEventArgs as a plain Object, because
        ''' SendOrPostCallback takes a single Object parameter.
        ''' </summary>
        Private Sub OnIe810RcV32OperationCompleted(ByVal arg As Object)
            ' Ie810RcV32CompletedEvent is the hidden backing field of the event. When no handler
            ' is attached, the result is dropped without being unpacked.
            If (Not (Me.Ie810RcV32CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results array, any error, the cancelled flag and the caller's
                ' userState unchanged, so handlers must check Error and Cancelled before reading
                ' results.
                RaiseEvent Ie810RcV32Completed(Me, New Ie810RcV32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with the same userState object;
        ''' its completion event then reports it as cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local development endpoint, which drives the
        ''' automatic default-credential rule in the constructor and in the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, counts as not local and skips URI
            ' parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException,
            ' which reaches the constructor or the Url setter that called this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions are required: the host must be localhost in any letter case and the
            ' port must be 1024 or higher. For example, localhost on port 8080 returns True, while
            ' localhost on the default HTTP port 80 returns False, as does any other host on any
            ' port.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for Ie810RcV32. It is serialized in the DetalleV4Ent namespace, and the method
    ''' parameter's XmlElement attribute supplies the element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV4En"& _ 
        "t.xsd")>  _
    Public Class DetalleV4Ent
        
        ''' <summary>
        ''' Holds the single value sent in the request. An unset value is Nothing, which the
        ''' serializer leaves out of the request.
        ''' </summary>
        Private claveField As String
        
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
    ''' Free text paired with an optional language code, read from the reply namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _ 
        "it/adu/adi1/emcssw/Ie810RcV32Sal.xsd")>  _
    Public Class LSDComplementaryInformationType
        
        Private languageField As String
        
        Private valueField As String
        
        ''' <summary>
        ''' Serialized as an XML attribute of type token, so the serializer collapses surrounding
        ''' and repeated whitespace when reading the value.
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
        ''' XmlText maps this property to the element's text content, not to a child element, so the
        ''' element carries the language attribute and the text together.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Cancellation details from the reply: a reason code plus optional free-text information.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _ 
        "it/adu/adi1/emcssw/Ie810RcV32Sal.xsd")>  _
    Public Class CancellationType
        
        Private cancellationReasonCodeField As String
        
        ''' <summary>
        ''' Nested as a child element using the ComplementaryInformation type above. It stays
        ''' Nothing when the reply leaves it out.
        ''' </summary>
        Private complementaryInformationField As LSDComplementaryInformationType
        
        ''' <summary>
        ''' Read as a token element, so whitespace around the code is normalized before it is
        ''' stored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CancellationReasonCode() As String
            Get
                Return Me.cancellationReasonCodeField
            End Get
            Set
                Me.cancellationReasonCodeField = value
            End Set
        End Property
        
        Public Property ComplementaryInformation() As LSDComplementaryInformationType
            Get
                Return Me.complementaryInformationField
            End Get
            Set
                Me.complementaryInformationField = value
            End Set
        End Property
    End Class
    
End Namespace
