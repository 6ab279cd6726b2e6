' Client proxy for a SOAP web service with nine operations in three groups of three. Each
' operation can be called two ways. The synchronous method calls the base class's Invoke and casts
' the first result to the response type. The Async method calls InvokeAsync with a private
' completion callback, which is created on first use and raises the matching Completed event. The
' endpoint URL comes from application settings. A flag shared by the constructor and the shadowed
' Url and UseDefaultCredentials properties decides whether moving off a localhost endpoint drops
' the default Windows credentials.
Option Compare Text
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.gipuzkoa
    
    ''' <summary>
    ''' Each XmlInclude attribute registers a type with the XmlSerializer, so instances of it can be
    ''' written or read, tagged with xsi:type, where a base type is declared. Removing one can make
    ''' serialization of such an instance fail at run time. DebuggerStepThrough makes the debugger
    ''' step over this class's members, and WebServiceBinding names the WSDL binding these
    ''' operations belong to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroOpTrascendTribu.wsdl")>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the asynchronous form of the first operation. It stays Nothing
        ''' until the first Async call creates it, and is then reused for every later call on this
        ''' instance. The eight fields below follow the same rule for their own operations.
        ''' </summary>
        Private SuministroLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnulacionLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set only by SuministroLRAgenciasViajesAsync and read only by that method when it passes
        ''' the callback to InvokeAsync.
        ''' </summary>
        Private SuministroLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnulacionLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The insurance-operations group has three callback fields like the two groups above, each
        ''' bound to its own On...OperationCompleted handler.
        ''' </summary>
        Private SuministroLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnulacionLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself turned on default credentials for a localhost
        ''' endpoint. Any assignment through the UseDefaultCredentials property sets it to True. The
        ''' Url setter reads it to decide whether the automatic credential choice may be undone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint and then picks a credential default. Default credentials are switched
        ''' on only for a localhost endpoint on a port of 1024 or above. For any other URL, the flag
        ''' is set so that later Url changes leave credentials alone.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter, not MyBase.Url, so the local-to-remote
            ' credential check also runs here. A settings value that is not a valid absolute URI
            ' makes the Uri constructor inside IsLocalFileSystemWebService throw, so construction
            ' fails.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets the flag to True as a side effect.
                ' That is why the next line must come after this one and set it back to False,
                ' marking the choice as automatic rather than explicit.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides, so code that holds this object as a SoapHttpClientProtocol or
        ''' WebClientProtocol sets the base Url directly and skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase rather than the shadowed property, so the flag stays
                    ' False. A later move back to localhost does not switch default credentials on
                    ' again, because only the constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the value already held, marks the choice as explicit. From then
        ''' on, no Url change alters it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag is set. The Url setter only ever reads
                ' the two together, so the order matters only for code that reads them separately.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the private On...OperationCompleted handlers once an Async call finishes.
        ''' InvokeAsync delivers the completion callback through the synchronization context
        ''' captured when the call started, so in a UI application the handlers run on that UI
        ''' thread. Each of the nine events has its own handler delegate type and event-args type.
        ''' </summary>
        Public Event SuministroLRCobrosMetalicoCompleted As SuministroLRCobrosMetalicoCompletedEventHandler
        
        Public Event AnulacionLRCobrosMetalicoCompleted As AnulacionLRCobrosMetalicoCompletedEventHandler
        
        Public Event ConsultaLRCobrosMetalicoCompleted As ConsultaLRCobrosMetalicoCompletedEventHandler
        
        Public Event SuministroLRAgenciasViajesCompleted As SuministroLRAgenciasViajesCompletedEventHandler
        
        Public Event AnulacionLRAgenciasViajesCompleted As AnulacionLRAgenciasViajesCompletedEventHandler
        
        Public Event ConsultaLRAgenciasViajesCompleted As ConsultaLRAgenciasViajesCompletedEventHandler
        
        Public Event SuministroLROperacionesSegurosCompleted As SuministroLROperacionesSegurosCompletedEventHandler
        
        Public Event AnulacionLROperacionesSegurosCompleted As AnulacionLROperacionesSegurosCompletedEventHandler
        
        Public Event ConsultaLROperacionesSegurosCompleted As ConsultaLROperacionesSegurosCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with Bare parameters: the argument object is serialized as the whole
        ''' SOAP body element, named and namespaced by the parameter attribute. The response body
        ''' element is deserialized by the return attribute. The empty first argument sends an empty
        ''' SOAPAction. A SOAP fault from the server is thrown by Invoke as a SoapException, and
        ''' transport failures surface as exceptions, not as a Nothing result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRIMetalicoType
            ' The first argument must match this method's name, because Invoke uses it to find the
            ' method's SOAP metadata by reflection. Renaming the method without changing the
            ' string breaks the call. The array holds one element, since the method has no ByRef
            ' parameters.
            Dim results() As Object = Me.Invoke("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1})
            Return CType(results(0),RespuestaLRIMetalicoType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state. A call started this way cannot be picked out by
        ''' CancelAsync, and its Completed event reports UserState as Nothing.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico)
            Me.SuministroLRCobrosMetalicoAsync(SuministroLRCobrosMetalico1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The outcome, including any exception, arrives
        ''' later only through SuministroLRCobrosMetalicoCompleted. userState travels back unchanged
        ''' in the event args and is the key CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico, ByVal userState As Object)
            ' Lazy creation means a single delegate instance per operation, built on the first
            ' asynchronous call.
            If (Me.SuministroLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.SuministroLRCobrosMetalicoOperationCompleted = AddressOf Me.OnSuministroLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1}, Me.SuministroLRCobrosMetalicoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the request finishes, fails or is cancelled.
        ''' SuministroLRCobrosMetalicoCompletedEvent is the hidden backing field Visual Basic
        ''' creates for the event. When no handler is attached, the outcome, including any error, is
        ''' dropped and nothing reports it.
        ''' </summary>
        Private Sub OnSuministroLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuministroLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here, so this narrowing
                ' cast is expected to succeed under Option Strict.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. When Error is
                ' set or Cancelled is True, Results carries no usable response, so handlers should
                ' check those two first.
                RaiseEvent SuministroLRCobrosMetalicoCompleted(Me, New SuministroLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the submit and query operations, this parameter attribute gives no element name.
        ''' The request element is therefore named after the parameter, BajaLRCobrosMetalico, and
        ''' renaming the parameter would change the XML that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaIMetalicoType
            ' A fault from the service is thrown here as an exception, as in the submit operation.
            ' Any per-record outcome comes back inside the returned response object.
            Dim results() As Object = Me.Invoke("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico})
            Return CType(results(0),RespuestaLRBajaIMetalicoType)
        End Function
        
        Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico)
            Me.AnulacionLRCobrosMetalicoAsync(BajaLRCobrosMetalico, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern as SuministroLRCobrosMetalicoAsync. The result arrives only
        ''' through AnulacionLRCobrosMetalicoCompleted.
        ''' </summary>
        Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico, ByVal userState As Object)
            If (Me.AnulacionLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.AnulacionLRCobrosMetalicoOperationCompleted = AddressOf Me.OnAnulacionLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico}, Me.AnulacionLRCobrosMetalicoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Does nothing when no handler is attached to AnulacionLRCobrosMetalicoCompleted, so
        ''' failed cancellations started asynchronously go unreported in that case.
        ''' </summary>
        Private Sub OnAnulacionLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRCobrosMetalicoCompleted(Me, New AnulacionLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The query request is a LRConsultaCobrosMetalicoType serialized under the element
        ''' ConsultaLRCobrosMetalico in a namespace of its own. The response is read from
        ''' RespuestaConsultaLRCobrosMetalico in a separate response namespace. Request and response
        ''' element names must match the service's schema exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRCobrosMetalicoType
            Dim results() As Object = Me.Invoke("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1})
            Return CType(results(0),RespuestaConsultaLRCobrosMetalicoType)
        End Function
        
        Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType)
            Me.ConsultaLRCobrosMetalicoAsync(ConsultaLRCobrosMetalico1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the query and returns at once. The response object is delivered later in the
        ''' event args of ConsultaLRCobrosMetalicoCompleted.
        ''' </summary>
        Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType, ByVal userState As Object)
            If (Me.ConsultaLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.ConsultaLRCobrosMetalicoOperationCompleted = AddressOf Me.OnConsultaLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1}, Me.ConsultaLRCobrosMetalicoOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRCobrosMetalicoCompleted(Me, New ConsultaLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the first operation: the request element is named by the attribute, and
        ''' the response element RespuestaLRAgenciasViajes is mapped to
        ''' RespuestaLRAgenciasViajesType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("SuministroLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRAgenciasViajesType
            Dim results() As Object = Me.Invoke("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1})
            Return CType(results(0),RespuestaLRAgenciasViajesType)
        End Function
        
        Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes)
            Me.SuministroLRAgenciasViajesAsync(SuministroLRAgenciasViajes1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the callback on first use and starts the call. Completion is reported only if
        ''' SuministroLRAgenciasViajesCompleted has a handler.
        ''' </summary>
        Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes, ByVal userState As Object)
            If (Me.SuministroLRAgenciasViajesOperationCompleted Is Nothing) Then
                Me.SuministroLRAgenciasViajesOperationCompleted = AddressOf Me.OnSuministroLRAgenciasViajesOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1}, Me.SuministroLRAgenciasViajesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the base class's completion data unchanged into the operation-specific event
        ''' args.
        ''' </summary>
        Private Sub OnSuministroLRAgenciasViajesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuministroLRAgenciasViajesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRAgenciasViajesCompleted(Me, New SuministroLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with the other cancellation operations, the element name comes from the parameter
        ''' name BajaLRAgenciasViajes, because the attribute sets only the namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaAgenciasViajesType
            Dim results() As Object = Me.Invoke("AnulacionLRAgenciasViajes", New Object() {BajaLRAgenciasViajes})
            Return CType(results(0),RespuestaLRBajaAgenciasViajesType)
        End Function
        
        Public Overloads Sub AnulacionLRAgenciasViajesAsync(ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes)
            Me.AnulacionLRAgenciasViajesAsync(BajaLRAgenciasViajes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own callback field, so a pending cancellation and a pending submission for this
        ''' group are reported through different events.
        ''' </summary>
        Public Overloads Sub AnulacionLRAgenciasViajesAsync(ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes, ByVal userState As Object)
            If (Me.AnulacionLRAgenciasViajesOperationCompleted Is Nothing) Then
                Me.AnulacionLRAgenciasViajesOperationCompleted = AddressOf Me.OnAnulacionLRAgenciasViajesOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRAgenciasViajes", New Object() {BajaLRAgenciasViajes}, Me.AnulacionLRAgenciasViajesOperationCompleted, userState)
        End Sub
        
        Private Sub OnAnulacionLRAgenciasViajesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLRAgenciasViajesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRAgenciasViajesCompleted(Me, New AnulacionLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Query operation for this group, with the same namespace split between request and
        ''' response as ConsultaLRCobrosMetalico.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRAgenciasViajesType
            Dim results() As Object = Me.Invoke("ConsultaLRAgenciasViajes", New Object() {ConsultaLRAgenciasViajes1})
            Return CType(results(0),RespuestaConsultaLRAgenciasViajesType)
        End Function
        
        Public Overloads Sub ConsultaLRAgenciasViajesAsync(ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType)
            Me.ConsultaLRAgenciasViajesAsync(ConsultaLRAgenciasViajes1, Nothing)
        End Sub
        
        Public Overloads Sub ConsultaLRAgenciasViajesAsync(ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType, ByVal userState As Object)
            If (Me.ConsultaLRAgenciasViajesOperationCompleted Is Nothing) Then
                Me.ConsultaLRAgenciasViajesOperationCompleted = AddressOf Me.OnConsultaLRAgenciasViajesOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRAgenciasViajes", New Object() {ConsultaLRAgenciasViajes1}, Me.ConsultaLRAgenciasViajesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Silently discards the outcome when ConsultaLRAgenciasViajesCompleted has no subscribers.
        ''' </summary>
        Private Sub OnConsultaLRAgenciasViajesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRAgenciasViajesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRAgenciasViajesCompleted(Me, New ConsultaLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Submit operation for the insurance-operations group, following the same Invoke-then-cast
        ''' pattern as the two other submit methods.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("SuministroLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLROperacionesSegurosType
            Dim results() As Object = Me.Invoke("SuministroLROperacionesSeguros", New Object() {SuministroLROperacionesSeguros1})
            Return CType(results(0),RespuestaLROperacionesSegurosType)
        End Function
        
        Public Overloads Sub SuministroLROperacionesSegurosAsync(ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros)
            Me.SuministroLROperacionesSegurosAsync(SuministroLROperacionesSeguros1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnSuministroLROperacionesSegurosOperationCompleted, then queues the call
        ''' with the given user state.
        ''' </summary>
        Public Overloads Sub SuministroLROperacionesSegurosAsync(ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros, ByVal userState As Object)
            If (Me.SuministroLROperacionesSegurosOperationCompleted Is Nothing) Then
                Me.SuministroLROperacionesSegurosOperationCompleted = AddressOf Me.OnSuministroLROperacionesSegurosOperationCompleted
            End If
            Me.InvokeAsync("SuministroLROperacionesSeguros", New Object() {SuministroLROperacionesSeguros1}, Me.SuministroLROperacionesSegurosOperationCompleted, userState)
        End Sub
        
        Private Sub OnSuministroLROperacionesSegurosOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuministroLROperacionesSegurosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLROperacionesSegurosCompleted(Me, New SuministroLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request element name is taken from the parameter name BajaLROperacionesSeguros,
        ''' because the attribute sets only the namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaOperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaOperacionesSegurosType
            Dim results() As Object = Me.Invoke("AnulacionLROperacionesSeguros", New Object() {BajaLROperacionesSeguros})
            Return CType(results(0),RespuestaLRBajaOperacionesSegurosType)
        End Function
        
        Public Overloads Sub AnulacionLROperacionesSegurosAsync(ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros)
            Me.AnulacionLROperacionesSegurosAsync(BajaLROperacionesSeguros, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous cancellation for this group; the outcome is reported through
        ''' AnulacionLROperacionesSegurosCompleted.
        ''' </summary>
        Public Overloads Sub AnulacionLROperacionesSegurosAsync(ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros, ByVal userState As Object)
            If (Me.AnulacionLROperacionesSegurosOperationCompleted Is Nothing) Then
                Me.AnulacionLROperacionesSegurosOperationCompleted = AddressOf Me.OnAnulacionLROperacionesSegurosOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLROperacionesSeguros", New Object() {BajaLROperacionesSeguros}, Me.AnulacionLROperacionesSegurosOperationCompleted, userState)
        End Sub
        
        Private Sub OnAnulacionLROperacionesSegurosOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLROperacionesSegurosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLROperacionesSegurosCompleted(Me, New AnulacionLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type is LRConsultaLROperacionesSegurosType, but it is still serialized under
        ''' the element name ConsultaLROperacionesSeguros given by the attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("ConsultaLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLROperacionesSegurosType
            Dim results() As Object = Me.Invoke("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1})
            Return CType(results(0),RespuestaConsultaLROperacionesSegurosType)
        End Function
        
        Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType)
            Me.ConsultaLROperacionesSegurosAsync(ConsultaLROperacionesSeguros1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Last of the nine asynchronous starters, built the same way as the others.
        ''' </summary>
        Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType, ByVal userState As Object)
            If (Me.ConsultaLROperacionesSegurosOperationCompleted Is Nothing) Then
                Me.ConsultaLROperacionesSegurosOperationCompleted = AddressOf Me.OnConsultaLROperacionesSegurosOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1}, Me.ConsultaLROperacionesSegurosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Discards the outcome, including any error, when no handler is attached to
        ''' ConsultaLROperacionesSegurosCompleted.
        ''' </summary>
        Private Sub OnConsultaLROperacionesSegurosOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLROperacionesSegurosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLROperacionesSegurosCompleted(Me, New ConsultaLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with this same userState object.
        ''' That call's Completed event then reports Cancelled as True. A synchronous call already
        ''' running in Invoke is not affected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Despite its name, this reads no file system: it returns True only for a URL whose host
        ''' is localhost, compared without regard to case, and whose port is 1024 or higher. Nothing
        ''' and the empty string return False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw. That exception then
            ' surfaces from the constructor or from the Url setter of this class.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
