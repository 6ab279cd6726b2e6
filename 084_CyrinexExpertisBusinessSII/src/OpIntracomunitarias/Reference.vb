' Implements a SOAP client over the platform's SoapHttpClientProtocol for three remote operations
' on intra-community operation records: submit, cancel and query. It also defines XML-serializable
' classes that form the request and response bodies. A caller fills a
' SuministroLRDetOperacionIntracomunitaria with LROperacionIntracomunitariaType records and passes
' it to the submit method, where Invoke serializes it according to the attributes and casts the
' first result to the typed response. Each operation also has an event-based asynchronous form:
' InvokeAsync uses a lazily cached callback, and that callback raises the matching Completed
' event. The Url and UseDefaultCredentials properties share one flag, so a credential setting made
' automatically for a local endpoint is undone when the endpoint moves off the local machine.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OpIntracomunitarias
    
    ''' <summary>
    ''' The XmlInclude entries register these classes with the XML serializer, so instances of them
    ''' can be written or read wherever a member declares a base type. The binding attribute names
    ''' the SOAP binding that all three operation methods belong to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroOpIntracomunitarias.wsdl")>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for asynchronous submits. It is created on the first async call and
        ''' reused afterwards, so repeated calls do not allocate new delegates.
        ''' </summary>
        Private SuministroLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for asynchronous cancellations, created lazily in the same way as
        ''' the submit callback.
        ''' </summary>
        Private AnulacionLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for asynchronous queries, created lazily in the same way as the
        ''' submit callback.
        ''' </summary>
        Private ConsultaLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a local
        ''' endpoint. Once it is true, the Url setter never touches credentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings. Assigning it goes through the shadowing
        ''' Url setter, which at this point sees the flag still at False.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Expertis_Business_SII_OpIntracomunitarias_siiService
            ' Default credentials are turned on automatically only for a localhost address with a
            ' port of 1024 or above, for example port 8080. In that case the flag is left False so
            ' a later Url change can turn them off again. Every other address sets the flag to
            ' True, which pins the credential setting to whatever the caller chooses.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code that holds this object
        ''' through a SoapHttpClientProtocol reference sets the base Url directly and skips the
        ''' credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, credentials were
                ' enabled automatically, and the new URL is not local. For example, moving from a
                ' localhost address on port 8080 to a remote host turns default credentials off.
                ' Moving between two local ports leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to the base property directly, so the flag stays False; going
                    ' through the shadowing setter would mark the value as explicitly chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every caller assignment through this type is recorded
        ''' in the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After any explicit assignment, even one of True, a later Url change no longer
                ' resets credentials automatically.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only by the asynchronous submit path, after InvokeAsync finishes. A handler must
        ''' be attached before the call or the result is dropped.
        ''' </summary>
        Public Event SuministroLRDetOperacionIntracomunitariaCompleted As SuministroLRDetOperacionIntracomunitariaCompletedEventHandler
        
        Public Event AnulacionLRDetOperacionIntracomunitariaCompleted As AnulacionLRDetOperacionIntracomunitariaCompletedEventHandler
        
        Public Event ConsultaLRDetOperacionIntracomunitariaCompleted As ConsultaLRDetOperacionIntracomunitariaCompletedEventHandler
        
        ''' <summary>
        ''' Bare parameter style makes the argument itself the SOAP body element, named by its
        ''' XmlElement attribute, with no wrapper element named after the method. The empty first
        ''' argument sends an empty SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute("SuministroLRDetOperacionIntracomunitaria", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRDetOperacionesIntracomunitarias", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLROComunitariasType
            ' Invoke looks up this method's attributes by the name given, serializes the single
            ' argument, posts it and deserializes the reply. A SOAP fault surfaces as a
            ' SoapException instead of a result.
            Dim results() As Object = Me.Invoke("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1})
            ' With a bare response the body element is the only result, so index 0 holds the typed
            ' reply.
            Return CType(results(0),RespuestaLROComunitariasType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state. A caller that needs to tell concurrent calls apart, or
        ''' to cancel one, should use the overload that takes a state.
        ''' </summary>
        Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria)
            Me.SuministroLRDetOperacionIntracomunitariaAsync(SuministroLRDetOperacionIntracomunitaria1, Nothing)
        End Sub
        
        Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria, ByVal userState As Object)
            ' Lazy creation of the shared callback: the first async submit binds it and later
            ' calls reuse the same delegate.
            If (Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnSuministroLRDetOperacionIntracomunitariaOperationCompleted
            End If
            ' Returns at once. The reply arrives later through the cached callback, which receives
            ' the results together with any error, the cancel flag and userState.
            Me.InvokeAsync("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1}, Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub
        
        Private Sub OnSuministroLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            ' The CompletedEvent field is the backing delegate that VB creates for the event. When
            ' it is Nothing, no handler is attached and the completed result is discarded without
            ' any exception.
            If (Not (Me.SuministroLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancel flag and user state are passed through unchanged. The
                ' typed event args are built from the raw results array.
                RaiseEvent SuministroLRDetOperacionIntracomunitariaCompleted(Me, New SuministroLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same document/literal/bare shape as the submit operation. The argument's XmlElement has
        ''' no explicit name, so the element takes the parameter name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaDetOperacionesIntracomunitarias", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRBajaOComunitariasType
            ' Sends the cancellation request under its own operation name. The reply's first
            ' element is cast to the cancellation response type, and a different element type
            ' would make the cast throw.
            Dim results() As Object = Me.Invoke("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria})
            Return CType(results(0),RespuestaLRBajaOComunitariasType)
        End Function
        
        Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria)
            Me.AnulacionLRDetOperacionIntracomunitariaAsync(BajaLRDetOperacionIntracomunitaria, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the submit pattern: the callback is bound once, then the call returns
        ''' immediately and completion is reported through the cancellation Completed event.
        ''' </summary>
        Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria, ByVal userState As Object)
            If (Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria}, Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub
        
        Private Sub OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            ' With no handler attached the cancellation outcome is dropped silently, as on the
            ' submit path.
            If (Not (Me.AnulacionLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRDetOperacionIntracomunitariaCompleted(Me, New AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Query operation. Unlike the other two operations, its argument and reply elements belong
        ''' to the query schemas.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRDetOperIntracomunitarias", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRDetOperIntracomunitariasType
            ' The result is cast to the query response type, so a reply of any other type would
            ' throw here.
            Dim results() As Object = Me.Invoke("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias})
            Return CType(results(0),RespuestaConsultaLRDetOperIntracomunitariasType)
        End Function
        
        Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType)
            Me.ConsultaLRDetOperacionIntracomunitariaAsync(ConsultaLRDetOperIntracomunitarias, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the query callback on first use, then starts the call. userState is returned in
        ''' the event args so the caller can match the reply to its request.
        ''' </summary>
        Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType, ByVal userState As Object)
            If (Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnConsultaLRDetOperacionIntracomunitariaOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias}, Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            ' Raises the query event only when a handler is attached. Otherwise the reply is
            ' discarded.
            If (Not (Me.ConsultaLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRDetOperacionIntracomunitariaCompleted(Me, New ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base method, which aborts the pending call started with this same
        ''' userState. That call's Completed event then reports it as cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether default credentials may be enabled automatically. Nothing returns False
        ''' before parsing. A relative or malformed address makes the Uri constructor throw
        ''' UriFormatException, which propagates to the caller.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only the host name "localhost", in any letter case, counts as local. A numeric
            ' loopback address returns False, and so does localhost on port 80, because the port
            ' is below 1024.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Root of the submit request. Being anonymous, it is serialized under the element name given
    ''' on the service method's parameter. The records array is its own content, after whatever the
    ''' base class contributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class SuministroLRDetOperacionIntracomunitaria
        Inherits SuministroInformacion
        
        ''' <summary>
        ''' Holds the records to submit. If it is Nothing or empty, no record elements are written.
        ''' </summary>
        Private registroLRDetOperacionIntracomunitariaField() As LROperacionIntracomunitariaType
        
        ''' <summary>
        ''' On an array, XmlElement writes each record as a repeated sibling element with no
        ''' wrapping list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRDetOperacionIntracomunitaria")>  _
        Public Property RegistroLRDetOperacionIntracomunitaria() As LROperacionIntracomunitariaType()
            Get
                Return Me.registroLRDetOperacionIntracomunitariaField
            End Get
            Set
                Me.registroLRDetOperacionIntracomunitariaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One submitted record, serialized as IDFactura, Contraparte and OperacionIntracomunitaria in
    ''' that order after the members inherited from RegistroSii.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private operacionIntracomunitariaField As OperacionIntracomunitariaType
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies an invoice by its issuer, its series and number, and its issue date. All three
    ''' values are serialized as they are, with no checks in this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaType
        
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Kept as a string, so this class does not enforce a date format and sends the text
        ''' verbatim.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Issuer of the invoice: a name plus exactly one identifier element, chosen by the type of
    ''' Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The runtime type of Item selects the element: a String is written as NIF, and an
        ''' IDOtroType as IDOtro. Any other type makes the XmlSerializer throw
        ''' InvalidOperationException. On reading, the element name decides which type is stored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDOtroType
        
        ''' <summary>
        ''' An enum field always holds a value, even when the element is absent. The companion flag
        ''' decides whether it is written at all.
        ''' </summary>
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Follows the serializer's Specified convention. CodigoPais is written only when this flag
        ''' is True, and reading sets it to True when the element is present.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean
        
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        
        Private idField As String
        
        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Setting CodigoPais alone does not raise
        ''' the flag, so the country is omitted until the flag is also set to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property
        
        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set
                Me.iDTypeField = value
            End Set
        End Property
        
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query reply entry for a payment. It pairs the payment data with the metadata of the
    ''' submission that recorded it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaPagosType
        
        Private datosPagoField As DatosPagoCobroType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set
                Me.datosPagoField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Payment or collection details, shared by both reply kinds. Date and amount are strings, so
    ''' decimal formatting and parsing are left to the code that uses them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType
        
        Private fechaField As String
        
        Private importeField As String
        
        ''' <summary>
        ''' Means of payment, as an enum, so it is always written even when left at its default
        ''' value.
        ''' </summary>
        Private medioField As MedioPagoType
        
        Private cuenta_O_MedioField As String
        
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set
                Me.medioField = value
            End Set
        End Property
        
        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Submission metadata returned by the service: the presenter's tax identifier, a timestamp and
    ''' a verification code. All three are kept as plain strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacion2Type
        
        Private nIFPresentadorField As String
        
        Private timestampPresentacionField As String
        
        Private cSVField As String
        
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property
        
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query reply entry for additional property data, paired with its submission metadata.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
        Private datosInmueblesAdicionalesField As DatosInmuebleType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Location of a property and its cadastral reference string, serialized in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DatosInmuebleType
        
        Private situacionInmuebleField As SituacionInmuebleType
        
        Private referenciaCatastralField As String
        
        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set
                Me.situacionInmuebleField = value
            End Set
        End Property
        
        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query reply entry for a collection. It has the same shape as the payment entry and shares
    ''' DatosPagoCobroType with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosType
        
        Private datosCobroField As DatosPagoCobroType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set
                Me.datosCobroField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' TypeName maps this class to the schema type name without the trailing 1. Renaming the class
    ''' therefore leaves the XML unchanged, while changing TypeName breaks matching with the
    ''' service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType1
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' The total amount travels as a string, so no numeric validation or rounding happens in
        ''' this class.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Optional successor-entity data. It is left out of the XML when Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
End Namespace
