' Client proxy for a SOAP web service that exposes nine operations. They are submit, cancel and
' query (Suministro, Anulacion, Consulta) for each of three record groups: CobrosMetalico,
' AgenciasViajes and OperacionesSeguros. Each operation follows one pattern. A blocking method
' sends the request through Invoke and casts the first result. A pair of Async overloads lazily
' caches a completion callback and calls InvokeAsync. A private handler turns the finished call
' into a typed Completed event. The only shared state is the nine cached callbacks and a flag that
' lets the constructor, Url and UseDefaultCredentials agree on when default credentials may be
' switched off again.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The XmlInclude list registers derived types with the XmlSerializer. An instance of one of these
''' types placed in a member declared as its base type can then be written and read with an xsi:type
''' marker instead of failing. The binding name ties every operation below to the same WSDL binding.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroOpTrascendTribu.wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Cached delegate for the asynchronous SuministroLRCobrosMetalico call. It stays Nothing until
    ''' the first Async call creates it, and every later call reuses that same instance. The other
    ''' eight fields below follow the same rule for their own operations.
    ''' </summary>
    Private SuministroLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AnulacionLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SuministroLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AnulacionLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SuministroLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AnulacionLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Records whether the credential choice may still be undone automatically. False means default
    ''' credentials were switched on only because the endpoint is on the local host, so the Url
    ''' setter may switch them off. True means the caller chose, or the start URL was not local, so
    ''' the setter leaves them alone.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Takes the endpoint from the application settings and then decides on credentials from that
    ''' URL. No request is sent here.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.Expertis_Business_SII_OpTrascendenciaTributaria_bizkaia_siiService
        ' A local endpoint (host localhost, port 1024 or higher) gets the current Windows
        ' credentials automatically. The flag is left False so that a later move to another host
        ' removes them again.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For any other start URL the base class default is kept, and marking it explicit
            ' stops the Url setter from ever clearing credentials on its own.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that a change of endpoint can also undo automatically granted
    ''' credentials. Example: built against a localhost URL on port 8080, the object has
    ''' UseDefaultCredentials True and the flag False. Setting Url to a remote host then meets all
    ''' three conditions, so credentials become False before the new URL is stored. Had the caller
    ''' set UseDefaultCredentials itself, the flag would be True and nothing would change.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' The first test reads MyBase.Url before it is overwritten. It must come before the
            ' assignment below, or the old and new URLs could not be compared.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly. Going through Me.UseDefaultCredentials would
                ' set the explicit flag and block this reset for any later URL change.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property only so that any assignment by the caller, True or False, is
    ''' remembered as a deliberate choice.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' After this, the Url setter never changes credentials again for the life of this
            ' object.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised only for calls started through the matching Async method. InvokeAsync posts the
    ''' completion through the SynchronizationContext captured at the start, so in a UI application
    ''' handlers run on the thread that started the call. The other eight events behave the same
    ''' way.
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
    ''' Document/literal with Bare parameters: the single argument is serialized as the whole SOAP
    ''' body element, named and namespaced by its XmlElement attribute. The response body element
    ''' named on the return value is read back as the result. The empty first argument sends an
    ''' empty SOAPAction header.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosMetalico", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosMetalico", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRIMetalicoType
        ' Invoke serializes the argument, posts it to Url and blocks until the reply is
        ' deserialized. A SOAP fault surfaces as an exception, so no result is returned in that
        ' case. The single body element arrives as element 0, and CType throws if it is not of the
        ' declared response type.
        Dim results() As Object = Me.Invoke("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1})
        Return CType(results(0),RespuestaLRIMetalicoType)
    End Function
    
    ''' <summary>
    ''' Convenience overload: it passes Nothing as userState, so the caller cannot single this call
    ''' out later for CancelAsync.
    ''' </summary>
    Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico)
        Me.SuministroLRCobrosMetalicoAsync(SuministroLRCobrosMetalico1, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState travels with the call and comes back in the completion arguments, which lets
    ''' callers with several calls in flight tell them apart. The callback is created once and kept
    ''' in the field above.
    ''' </summary>
    Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico, ByVal userState As Object)
        If (Me.SuministroLRCobrosMetalicoOperationCompleted Is Nothing) Then
            Me.SuministroLRCobrosMetalicoOperationCompleted = AddressOf Me.OnSuministroLRCobrosMetalicoOperationCompleted
        End If
        ' Returns as soon as the request is queued. The result, error or cancellation arrives
        ' later through OnSuministroLRCobrosMetalicoOperationCompleted.
        Me.InvokeAsync("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1}, Me.SuministroLRCobrosMetalicoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion callback given to InvokeAsync. arg is always the InvokeCompletedEventArgs built
    ''' by the base class, so the cast matches what InvokeAsync supplies.
    ''' </summary>
    Private Sub OnSuministroLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
        ' SuministroLRCobrosMetalicoCompletedEvent is the backing delegate Visual Basic creates
        ' for the event. When no handler is attached the result, including any error, is discarded
        ' without building event arguments.
        If (Not (Me.SuministroLRCobrosMetalicoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes the raw Results array, the Error, the Cancelled flag and the caller's
            ' userState to the typed arguments class unchanged. Callers must check Error and
            ' Cancelled before relying on the results.
            RaiseEvent SuministroLRCobrosMetalicoCompleted(Me, New SuministroLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The parameter XmlElement has no name, so the body element takes the parameter name
    ''' BajaLRCobrosMetalico. Renaming the parameter would change the element sent on the wire.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaCobrosMetalico", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaIMetalicoType
        ' Same blocking pattern as the submit call. A reply of another type makes the cast throw
        ' rather than return Nothing.
        Dim results() As Object = Me.Invoke("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico})
        Return CType(results(0),RespuestaLRBajaIMetalicoType)
    End Function
    
    Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico)
        Me.AnulacionLRCobrosMetalicoAsync(BajaLRCobrosMetalico, Nothing)
    End Sub
    
    ''' <summary>
    ''' Shares no state with the submit operation: each operation has its own cached callback and
    ''' event, so handlers for one never see results of another.
    ''' </summary>
    Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico, ByVal userState As Object)
        If (Me.AnulacionLRCobrosMetalicoOperationCompleted Is Nothing) Then
            Me.AnulacionLRCobrosMetalicoOperationCompleted = AddressOf Me.OnAnulacionLRCobrosMetalicoOperationCompleted
        End If
        Me.InvokeAsync("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico}, Me.AnulacionLRCobrosMetalicoOperationCompleted, userState)
    End Sub
    
    Private Sub OnAnulacionLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
        ' Skips building event arguments when nothing is subscribed, as in the submit handler.
        If (Not (Me.AnulacionLRCobrosMetalicoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLRCobrosMetalicoCompleted(Me, New AnulacionLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Query requests and replies use their own namespaces, separate from the submit and cancel
    ''' schemas. A response element that does not match the declared name or namespace is not read
    ''' back as this result.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRCobrosMetalico", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRCobrosMetalico", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRCobrosMetalicoType
        ' Blocks until the query reply is deserialized into RespuestaConsultaLRCobrosMetalicoType.
        Dim results() As Object = Me.Invoke("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1})
        Return CType(results(0),RespuestaConsultaLRCobrosMetalicoType)
    End Function
    
    Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType)
        Me.ConsultaLRCobrosMetalicoAsync(ConsultaLRCobrosMetalico1, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState is optional here too; with Nothing, several pending queries cannot be told apart
    ''' in the completed event.
    ''' </summary>
    Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType, ByVal userState As Object)
        If (Me.ConsultaLRCobrosMetalicoOperationCompleted Is Nothing) Then
            Me.ConsultaLRCobrosMetalicoOperationCompleted = AddressOf Me.OnConsultaLRCobrosMetalicoOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1}, Me.ConsultaLRCobrosMetalicoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises ConsultaLRCobrosMetalicoCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OnConsultaLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRCobrosMetalicoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRCobrosMetalicoCompleted(Me, New ConsultaLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Submit operation for AgenciasViajes, with the same document/literal bare layout as the
    ''' CobrosMetalico submit above.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("SuministroLRAgenciasViajes", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRAgenciasViajes", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRAgenciasViajesType
        ' Element 0 holds the deserialized RespuestaLRAgenciasViajes body.
        Dim results() As Object = Me.Invoke("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1})
        Return CType(results(0),RespuestaLRAgenciasViajesType)
    End Function
    
    Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes)
        Me.SuministroLRAgenciasViajesAsync(SuministroLRAgenciasViajes1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Lazily creates and caches this operation's callback before queuing the request.
    ''' </summary>
    Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes, ByVal userState As Object)
        If (Me.SuministroLRAgenciasViajesOperationCompleted Is Nothing) Then
            Me.SuministroLRAgenciasViajesOperationCompleted = AddressOf Me.OnSuministroLRAgenciasViajesOperationCompleted
        End If
        Me.InvokeAsync("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1}, Me.SuministroLRAgenciasViajesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Without subscribers, results and errors of this call are dropped.
    ''' </summary>
    Private Sub OnSuministroLRAgenciasViajesOperationCompleted(ByVal arg As Object)
        If (Not (Me.SuministroLRAgenciasViajesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SuministroLRAgenciasViajesCompleted(Me, New SuministroLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' As with the other cancel calls, the unnamed XmlElement makes the parameter name
    ''' BajaLRAgenciasViajes the body element name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaAgenciasViajes", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaAgenciasViajesType
        ' A fault from the service throws out of Invoke before the cast is reached.
        Dim results() As Object = Me.Invoke("AnulacionLRAgenciasViajes", New Object() {BajaLRAgenciasViajes})
        Return CType(results(0),RespuestaLRBajaAgenciasViajesType)
    End Function
    
    Public Overloads Sub AnulacionLRAgenciasViajesAsync(ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes)
        Me.AnulacionLRAgenciasViajesAsync(BajaLRAgenciasViajes, Nothing)
    End Sub
    
    ''' <summary>
    ''' Queues the cancel request with its own cached callback.
    ''' </summary>
    Public Overloads Sub AnulacionLRAgenciasViajesAsync(ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes, ByVal userState As Object)
        If (Me.AnulacionLRAgenciasViajesOperationCompleted Is Nothing) Then
            Me.AnulacionLRAgenciasViajesOperationCompleted = AddressOf Me.OnAnulacionLRAgenciasViajesOperationCompleted
        End If
        Me.InvokeAsync("AnulacionLRAgenciasViajes", New Object() {BajaLRAgenciasViajes}, Me.AnulacionLRAgenciasViajesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Forwards Results, Error, Cancelled and userState to AnulacionLRAgenciasViajesCompleted
    ''' handlers.
    ''' </summary>
    Private Sub OnAnulacionLRAgenciasViajesOperationCompleted(ByVal arg As Object)
        If (Not (Me.AnulacionLRAgenciasViajesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLRAgenciasViajesCompleted(Me, New AnulacionLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Query for AgenciasViajes; the request type is LRConsultaAgenciasViajesType.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRAgenciasViajes", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRAgenciasViajes", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRAgenciasViajesType
        ' Blocks until the reply is received and deserialized.
        Dim results() As Object = Me.Invoke("ConsultaLRAgenciasViajes", New Object() {ConsultaLRAgenciasViajes1})
        Return CType(results(0),RespuestaConsultaLRAgenciasViajesType)
    End Function
    
    Public Overloads Sub ConsultaLRAgenciasViajesAsync(ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType)
        Me.ConsultaLRAgenciasViajesAsync(ConsultaLRAgenciasViajes1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Async query; completion arrives through OnConsultaLRAgenciasViajesOperationCompleted.
    ''' </summary>
    Public Overloads Sub ConsultaLRAgenciasViajesAsync(ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType, ByVal userState As Object)
        If (Me.ConsultaLRAgenciasViajesOperationCompleted Is Nothing) Then
            Me.ConsultaLRAgenciasViajesOperationCompleted = AddressOf Me.OnConsultaLRAgenciasViajesOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRAgenciasViajes", New Object() {ConsultaLRAgenciasViajes1}, Me.ConsultaLRAgenciasViajesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises the event only if a handler is attached.
    ''' </summary>
    Private Sub OnConsultaLRAgenciasViajesOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRAgenciasViajesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRAgenciasViajesCompleted(Me, New ConsultaLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Submit for OperacionesSeguros, following the same pattern as the other two submit
    ''' operations.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("SuministroLROperacionesSeguros", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLROperacionesSeguros", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLROperacionesSegurosType
        ' Element 0 is cast to RespuestaLROperacionesSegurosType; a mismatched reply throws.
        Dim results() As Object = Me.Invoke("SuministroLROperacionesSeguros", New Object() {SuministroLROperacionesSeguros1})
        Return CType(results(0),RespuestaLROperacionesSegurosType)
    End Function
    
    Public Overloads Sub SuministroLROperacionesSegurosAsync(ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros)
        Me.SuministroLROperacionesSegurosAsync(SuministroLROperacionesSeguros1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the callback on first use and queues the request with the caller's userState.
    ''' </summary>
    Public Overloads Sub SuministroLROperacionesSegurosAsync(ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros, ByVal userState As Object)
        If (Me.SuministroLROperacionesSegurosOperationCompleted Is Nothing) Then
            Me.SuministroLROperacionesSegurosOperationCompleted = AddressOf Me.OnSuministroLROperacionesSegurosOperationCompleted
        End If
        Me.InvokeAsync("SuministroLROperacionesSeguros", New Object() {SuministroLROperacionesSeguros1}, Me.SuministroLROperacionesSegurosOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Without subscribers the outcome is discarded.
    ''' </summary>
    Private Sub OnSuministroLROperacionesSegurosOperationCompleted(ByVal arg As Object)
        If (Not (Me.SuministroLROperacionesSegurosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SuministroLROperacionesSegurosCompleted(Me, New SuministroLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The body element name comes from the parameter name BajaLROperacionesSeguros.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaOperacionesSeguros", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaOperacionesSegurosType
        ' Blocking cancel; faults surface as exceptions from Invoke.
        Dim results() As Object = Me.Invoke("AnulacionLROperacionesSeguros", New Object() {BajaLROperacionesSeguros})
        Return CType(results(0),RespuestaLRBajaOperacionesSegurosType)
    End Function
    
    Public Overloads Sub AnulacionLROperacionesSegurosAsync(ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros)
        Me.AnulacionLROperacionesSegurosAsync(BajaLROperacionesSeguros, Nothing)
    End Sub
    
    ''' <summary>
    ''' Async cancel with its own cached callback.
    ''' </summary>
    Public Overloads Sub AnulacionLROperacionesSegurosAsync(ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros, ByVal userState As Object)
        If (Me.AnulacionLROperacionesSegurosOperationCompleted Is Nothing) Then
            Me.AnulacionLROperacionesSegurosOperationCompleted = AddressOf Me.OnAnulacionLROperacionesSegurosOperationCompleted
        End If
        Me.InvokeAsync("AnulacionLROperacionesSeguros", New Object() {BajaLROperacionesSeguros}, Me.AnulacionLROperacionesSegurosOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Forwards the completion data to AnulacionLROperacionesSegurosCompleted handlers.
    ''' </summary>
    Private Sub OnAnulacionLROperacionesSegurosOperationCompleted(ByVal arg As Object)
        If (Not (Me.AnulacionLROperacionesSegurosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLROperacionesSegurosCompleted(Me, New AnulacionLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Query for OperacionesSeguros; the request type is LRConsultaLROperacionesSegurosType.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("ConsultaLROperacionesSeguros", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLROperacionesSeguros", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLROperacionesSegurosType
        ' Blocks until the query reply is deserialized.
        Dim results() As Object = Me.Invoke("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1})
        Return CType(results(0),RespuestaConsultaLROperacionesSegurosType)
    End Function
    
    Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType)
        Me.ConsultaLROperacionesSegurosAsync(ConsultaLROperacionesSeguros1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Async query that caches its callback before queuing the request.
    ''' </summary>
    Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType, ByVal userState As Object)
        If (Me.ConsultaLROperacionesSegurosOperationCompleted Is Nothing) Then
            Me.ConsultaLROperacionesSegurosOperationCompleted = AddressOf Me.OnConsultaLROperacionesSegurosOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1}, Me.ConsultaLROperacionesSegurosOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' This is the last of the nine completion handlers and behaves like the others.
    ''' </summary>
    Private Sub OnConsultaLROperacionesSegurosOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLROperacionesSegurosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLROperacionesSegurosCompleted(Me, New ConsultaLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending asynchronous call started with this same userState object. That call
    ''' still completes, with Cancelled set, so a subscribed handler is still raised for it. Calls
    ''' started with the one-argument overloads carry Nothing as userState.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an endpoint counts as a local development service. Examples: a localhost URL
    ''' on port 8080 returns True. Port 80, including a URL with no port for http, returns False. A
    ''' loopback IP address returns False, because only the host text localhost is matched, ignoring
    ''' case.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing, or the String.Empty instance, returns False before any Uri is built.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed URL makes the Uri constructor throw UriFormatException. That
        ' exception leaves the constructor or the Url setter without changing the URL.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Both conditions must hold. Port numbers below 1024 are treated as not local even on
        ' localhost.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
