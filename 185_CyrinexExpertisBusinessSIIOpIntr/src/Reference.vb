' A SOAP client for a web service with three operations (submit, cancel and query of records),
' plus the data classes that the XML serializer turns into request and response bodies.
' `siiService` sends each operation either synchronously through `Invoke`, or asynchronously
' through `InvokeAsync`. In the async case a lazily created callback turns the base class's
' completion arguments into a typed `Completed` event. The shadowed `Url` and
' `UseDefaultCredentials` properties share one flag, which records whether credentials were chosen
' by the caller or switched on automatically for a local endpoint. The data classes hold no logic:
' their attributes alone decide element names, namespaces, choice elements and which optional
' values are written.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' `XmlInclude` lists the base types that may appear inside messages of this binding so the
''' serializer can map them. The binding attribute ties every `SoapDocumentMethod` below to the
''' binding named here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/SuministroOpIntracomunitarias.wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Callback handed to `InvokeAsync` for the submit operation. It is created on the first async
    ''' call and reused for later ones, so each call does not allocate a new delegate.
    ''' </summary>
    Private SuministroLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AnulacionLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True when the caller set `UseDefaultCredentials`, or when the endpoint was not local at
    ''' construction. While it is false, the `Url` setter may switch default credentials off again.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Takes the endpoint from application settings. Default credentials are enabled only when that
    ''' endpoint counts as local (`localhost` with a port of 1024 or more).
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' `Url` is shadowed, so this assignment runs the custom setter below rather than setting
        ' the base property directly.
        Me.Url = My.MySettings.Default.Expertis_Business_SII_OpIntracomunitarias_siiService
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' The assignment just above goes through the shadowing setter, which sets the flag to
            ' true. Resetting it here marks the credentials as automatic, so a later move to a
            ' remote URL can clear them.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a remote endpoint the flag is set to true, so the `Url` setter never touches
            ' credentials afterwards.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base `Url` so that leaving a local endpoint also drops credentials that were
    ''' only enabled automatically for it.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current URL is local, the credentials were not
            ' set by the caller, and the new URL is not local. Example: moving from
            ' `localhost:8080` to a remote host with the flag false turns credentials off. If the
            ' caller had set `UseDefaultCredentials` themselves, the flag is true and their choice
            ' stays.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                MyBase.UseDefaultCredentials = false
            End If
            ' The new value is stored only after the check, because the check reads the old
            ' `MyBase.Url`.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any explicit assignment, true or false, marks the credentials as chosen by the caller, which
    ''' stops the `Url` setter from changing them.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised on completion of the async call. The event args carry the result, any error, the
    ''' cancelled flag and the caller's user state.
    ''' </summary>
    Public Event SuministroLRDetOperacionIntracomunitariaCompleted As SuministroLRDetOperacionIntracomunitariaCompletedEventHandler
    
    Public Event AnulacionLRDetOperacionIntracomunitariaCompleted As AnulacionLRDetOperacionIntracomunitariaCompletedEventHandler
    
    Public Event ConsultaLRDetOperacionIntracomunitariaCompleted As ConsultaLRDetOperacionIntracomunitariaCompletedEventHandler
    
    ''' <summary>
    ''' `Bare` parameter style sends the argument object itself as the SOAP body element, with no
    ''' wrapper element named after the method. The empty first argument gives an empty
    ''' `SOAPAction`.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute("SuministroLRDetOperacionIntracomunitaria", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
            "ciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRDetOperacionesIntracomunitarias", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
            "ciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLROComunitariasType
        ' `Invoke` serializes the argument under the element name and namespace set on the
        ' parameter, posts it, and deserializes the reply. The one return element arrives as the
        ' first entry of the results array. SOAP faults come back as exceptions from this call.
        Dim results() As Object = Me.Invoke("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1})
        Return CType(results(0),RespuestaLROComunitariasType)
    End Function
    
    ''' <summary>
    ''' Convenience overload that passes no user state. A cancel therefore cannot single this call
    ''' out by a state object of its own.
    ''' </summary>
    Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria)
        Me.SuministroLRDetOperacionIntracomunitariaAsync(SuministroLRDetOperacionIntracomunitaria1, Nothing)
    End Sub
    
    Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria, ByVal userState As Object)
        ' The delegate is built on demand, the first time an async submit is started.
        If (Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
            Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnSuministroLRDetOperacionIntracomunitariaOperationCompleted
        End If
        ' `userState` travels with the request. It is handed back in the completion event and
        ' identifies the call for `CancelAsync`.
        Me.InvokeAsync("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1}, Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when the async submit finishes and forwards the outcome to subscribers of the typed
    ''' event.
    ''' </summary>
    Private Sub OnSuministroLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
        ' The implicit `...Event` field behind the event holds the handler list. When it is
        ' `Nothing`, no one listens and the args are never built.
        If (Not (Me.SuministroLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
            ' The base class passes `InvokeCompletedEventArgs` as a plain `Object`. Its `Results`
            ' array is handed on so the typed args can expose the deserialized response.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SuministroLRDetOperacionIntracomunitariaCompleted(Me, New SuministroLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The parameter's `XmlElementAttribute` gives no element name, so the request element takes
    ''' the parameter's name, `BajaLRDetOperacionIntracomunitaria`. Renaming that parameter would
    ''' change the XML sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
            "ciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaDetOperacionesIntracomunitarias", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
            "ciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRBajaOComunitariasType
        ' Sends the cancellation request and returns the first deserialized result, cast to its
        ' response type.
        Dim results() As Object = Me.Invoke("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria})
        Return CType(results(0),RespuestaLRBajaOComunitariasType)
    End Function
    
    ''' <summary>
    ''' Overload without user state; it delegates to the two-argument form with `Nothing`.
    ''' </summary>
    Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria)
        Me.AnulacionLRDetOperacionIntracomunitariaAsync(BajaLRDetOperacionIntracomunitaria, Nothing)
    End Sub
    
    Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria, ByVal userState As Object)
        ' Lazily creates the completion callback for async cancellations, once per client
        ' instance.
        If (Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
            Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted
        End If
        ' The operation name given here must match this method's name so the base class can find
        ' the matching SOAP method metadata.
        Me.InvokeAsync("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria}, Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the base completion args into the typed cancellation event, but only when a handler is
    ''' attached.
    ''' </summary>
    Private Sub OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
        If (Not (Me.AnulacionLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLRDetOperacionIntracomunitariaCompleted(Me, New AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' As with cancellation, the request element name comes from the parameter name
    ''' `ConsultaLRDetOperIntracomunitarias`, because the attribute names no element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
            "ciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRDetOperIntracomunitarias", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
            "ciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRDetOperIntracomunitariasType
        ' Sends the query and casts the first result to the query response type.
        Dim results() As Object = Me.Invoke("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias})
        Return CType(results(0),RespuestaConsultaLRDetOperIntracomunitariasType)
    End Function
    
    ''' <summary>
    ''' Overload without user state; it delegates with `Nothing`.
    ''' </summary>
    Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType)
        Me.ConsultaLRDetOperacionIntracomunitariaAsync(ConsultaLRDetOperIntracomunitarias, Nothing)
    End Sub
    
    Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType, ByVal userState As Object)
        ' Lazily creates the completion callback for async queries.
        If (Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
            Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnConsultaLRDetOperacionIntracomunitariaOperationCompleted
        End If
        ' Starts the query; the outcome arrives through the callback set up just above.
        Me.InvokeAsync("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias}, Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises the typed query event from the base completion args when at least one handler is
    ''' attached.
    ''' </summary>
    Private Sub OnConsultaLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRDetOperacionIntracomunitariaCompleted(Me, New ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending async call that was started with the same `userState`. Its completion
    ''' event then reports it as cancelled.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Treats only a URL on host `localhost` (case ignored) with a port of 1024 or more as a local
    ''' endpoint.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            ' A missing URL is treated as not local, so no `Uri` is parsed.
            Return false
        End If
        ' A relative or malformed URL makes this constructor throw `UriFormatException`. Because
        ' of `AndAlso` in the `Url` setter, the new value is parsed only when the current URL is
        ' local and the flag is false.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Root element of the submit request. As an anonymous type it has no XML type name of its own. The
''' serializer writes the members inherited from `SuministroInformacion` before the record array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Public Class SuministroLRDetOperacionIntracomunitaria
    Inherits SuministroInformacion
    
    ''' <summary>
    ''' Each array entry becomes one repeated `RegistroLRDetOperacionIntracomunitaria` element
    ''' directly under the root, with no wrapper element. `Nothing` or an empty array writes no
    ''' records.
    ''' </summary>
    Private registroLRDetOperacionIntracomunitariaField() As LROperacionIntracomunitariaType
    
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
''' One submitted record, extending `RegistroSii`. Its three elements are written in declaration
''' order after the base members: invoice identity, counterparty, operation details.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Public Class LROperacionIntracomunitariaType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Identifies the invoice this record refers to.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' The other party to the operation.
    ''' </summary>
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
''' Invoice identity: issuer, series and number, and issue date. The date is a `String`, so its text
''' goes out exactly as set, with no date formatting by the serializer.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaComunitariaType
    
    ''' <summary>
    ''' Issuer block, holding a name and either a tax number or a foreign identifier.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' Kept as text, so the caller must produce the format the service expects.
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
''' Issuer details. As an anonymous type it is serialized inline inside `IDEmisorFactura`.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaComunitariaTypeIDEmisorFactura
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Holds either a `String` (written as `NIF`) or an `IDOtroType` (written as `IDOtro`), per the
    ''' attributes on `Item`.
    ''' </summary>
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
    ''' Choice element: the runtime type of `Item` picks the element name. Any other type makes
    ''' serialization fail. When reading, whichever of the two elements is present sets `Item` to
    ''' the matching type.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDOtroType
    
    ''' <summary>
    ''' Written only when `CodigoPaisSpecified` is true.
    ''' </summary>
    Private codigoPaisField As CountryType2
    
    ''' <summary>
    ''' Controls output of `CodigoPais` through the serializer's `Specified` convention. On read,
    ''' the serializer sets it to true when the element is present.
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
    ''' `XmlIgnore` keeps the flag itself out of the XML; it only gates `CodigoPais`.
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
    
    ''' <summary>
    ''' Kind of identifier given in `ID`.
    ''' </summary>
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
''' One entry of a payments query response, pairing the payment data with the data of the submission
''' that recorded it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaPagosType
    
    ''' <summary>
    ''' Serialized as `DatosPago`, reusing the shared payment/collection type.
    ''' </summary>
    Private datosPagoField As DatosPagoCobroType
    
    ''' <summary>
    ''' Submission metadata for this entry.
    ''' </summary>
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
''' Payment or collection data shared by payment and collection responses. `Fecha` and `Importe` are
''' strings, so numbers and dates are sent and read as raw text with no parsing or culture
''' formatting.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class DatosPagoCobroType
    
    Private fechaField As String
    
    ''' <summary>
    ''' The amount as text. The serializer never checks decimal separators or ranges, so the value
    ''' goes out exactly as stored.
    ''' </summary>
    Private importeField As String
    
    ''' <summary>
    ''' How the payment was made, as a `MedioPagoType` value.
    ''' </summary>
    Private medioField As MedioPagoType
    
    ''' <summary>
    ''' Account or other means, free text paired with `Medio`.
    ''' </summary>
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
''' Submission metadata returned by the service: who presented the data, when, and a `CSV` code. All
''' three are held as text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class DatosPresentacion2Type
    
    Private nIFPresentadorField As String
    
    ''' <summary>
    ''' A timestamp kept as a string, exactly as received.
    ''' </summary>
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
''' One entry of an additional-properties query response, pairing property data with submission
''' metadata.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
    
    ''' <summary>
    ''' Written as the `DatosInmueblesAdicionales` element, using the shared property type.
    ''' </summary>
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
''' Property data: a location code and a cadastral reference string.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class DatosInmuebleType
    
    ''' <summary>
    ''' Location code of the property, as a `SituacionInmuebleType` value.
    ''' </summary>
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
''' One entry of a collections query response. It has the same shape as the payments entry, but its
''' element is named `DatosCobro`.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaCobrosType
    
    ''' <summary>
    ''' Reuses `DatosPagoCobroType`, so payments and collections share field names and formats.
    ''' </summary>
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
''' `TypeName` fixes the XML type name independently of the class name, so renaming this class does
''' not change the schema type it maps to.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaOperacionesSegurosType1
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Operation key, as a `ClaveOperacionType` value.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType
    
    ''' <summary>
    ''' The total as text, passed through without numeric conversion.
    ''' </summary>
    Private importeTotalField As String
    
    ''' <summary>
    ''' Serialized as `EntidadSucedida`, using the single-identifier person type.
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

''' <summary>
''' A party with a name, an optional representative's tax number, and one identifier chosen between
''' `NIF` and `IDOtro`. Members are written in declaration order, so the identifier element follows
''' the name and representative.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class PersonaFisicaJuridicaType
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' A `Nothing` value makes the serializer omit the element.
    ''' </summary>
    Private nIFRepresentanteField As String
    
    Private itemField As Object
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    Public Property NIFRepresentante() As String
        Get
            Return Me.nIFRepresentanteField
        End Get
        Set
            Me.nIFRepresentanteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Choice element: a `String` value is written as `NIF`, an `IDOtroType` as `IDOtro`, and other
    ''' types cause a serialization error. The order of the two attributes does not affect which one
    ''' is picked.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

''' <summary>
''' A party identified only by a name and a tax number. Unlike `PersonaFisicaJuridicaType`, there is
''' no foreign-identifier alternative.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
    "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class PersonaFisicaJuridicaUnicaESType
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Plain string element. A `Nothing` value makes the serializer omit it.
    ''' </summary>
    Private nIFField As String
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
End Class
