' Client for a SOAP web service with nine document/literal operations: a Suministro, an Anulacion
' and a Consulta call for each of the CobrosMetalico, AgenciasViajes and OperacionesSeguros record
' groups. Each operation has a blocking method that passes its single request object to the base
' Invoke and casts the first result. It also has two Async overloads that start InvokeAsync; the
' completion is routed through a cached callback and a private handler into a public Completed
' event. The constructor reads the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share one flag, so default credentials switched on for a
' localhost endpoint are switched off again when the address moves elsewhere, unless the caller
' has set them explicitly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.OpTrascendenciaTributaria.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://sii.araba.eus/documentos/SuministroOpTrascendTribu.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
    Partial Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion callback for the asynchronous SuministroLRCobrosMetalico call. It
        ''' stays Nothing until the first Async call creates it, and that delegate is then reused
        ''' for every later call. The eight callback fields below follow the same rule, each for its
        ''' own operation.
        ''' </summary>
        Private SuministroLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnulacionLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created callback, for the AgenciasViajes operations.
        ''' </summary>
        Private SuministroLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnulacionLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created callback, for the OperacionesSeguros operations.
        ''' </summary>
        Private SuministroLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnulacionLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential setting counts as the caller's choice. The
        ''' UseDefaultCredentials setter sets it, and so does the constructor for a non-local
        ''' endpoint. Only while it is False does the Url setter turn default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Picks the endpoint from settings and decides the starting credentials from it. A
        ''' localhost address on a port of 1024 or above gets default credentials that a later move
        ''' to another host undoes; any other address leaves credentials to the base default.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter below, so its credential-reset test also runs
            ' here, against whatever the base Url holds before this assignment.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through Me runs the shadowing setter, which marks the flag True. The
                ' next statement must come after this one to record that the choice was automatic;
                ' without it a later move to a remote Url would keep default credentials on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the credentials are left as the base class has them.
                ' Setting the flag here means later Url changes never touch them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that every assignment through this class first checks
        ''' whether default credentials switched on automatically must be dropped.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the shadowing setter does not run and
                    ' the flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the test, because the test reads the old address from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller has taken over the credential
        ''' choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, Url changes leave the credentials exactly as set, whichever
                ' address follows.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when SuministroLRCobrosMetalicoAsync finishes, whether it succeeded, failed or
        ''' was cancelled. The handler receives the results, the error, the cancel flag and the
        ''' userState given to the Async call. The other eight events pair with their Async methods
        ''' in the same way.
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
        ''' Empty SOAPAction, literal use and Bare style: the request object is serialized as the
        ''' whole body element, named SuministroLRCobrosMetalico in the SuministroLR namespace. The
        ''' response body element RespuestaLRCobrosMetalico is read back into the return type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRIMetalicoType
            ' Invoke looks this method up by the name given, to read its attributes, so the string
            ' must match the method name. It serializes the argument, posts it to Url, and throws
            ' for transport errors or SOAP faults instead of returning.
            Dim results() As Object = Me.Invoke("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1})
            ' With Bare style the response element is the only result, so it sits at index 0.
            Return CType(results(0),RespuestaLRIMetalicoType)
        End Function
        
        ''' <summary>
        ''' Shorthand that starts the call with userState Nothing, so the completed event carries
        ''' Nothing in its UserState.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico)
            Me.SuministroLRCobrosMetalicoAsync(SuministroLRCobrosMetalico1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is started; the result arrives later through
        ''' SuministroLRCobrosMetalicoCompleted.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico, ByVal userState As Object)
            ' The callback is created on first use and kept, so repeated calls do not allocate new
            ' delegates.
            If (Me.SuministroLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.SuministroLRCobrosMetalicoOperationCompleted = AddressOf Me.OnSuministroLRCobrosMetalicoOperationCompleted
            End If
            ' The base class calls the cached callback when the exchange ends, posting it through
            ' the synchronization context captured when the call started. In a UI application the
            ' event therefore runs on the starting thread.
            Me.InvokeAsync("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1}, Me.SuministroLRCobrosMetalicoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs as a plain Object and repackages it
        ''' into the operation's own event args type.
        ''' </summary>
        Private Sub OnSuministroLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            ' SuministroLRCobrosMetalicoCompletedEvent is the backing delegate that VB creates for
            ' the event. With no handler attached it is Nothing, and the outcome is dropped
            ' without building event args.
            If (Not (Me.SuministroLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures are not thrown here; they travel in invokeArgs.Error for the handler to
                ' inspect.
                RaiseEvent SuministroLRCobrosMetalicoCompleted(Me, New SuministroLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter attribute gives no element name, so the serializer uses the parameter name
        ''' BajaLRCobrosMetalico as the body element; renaming the parameter changes the request
        ''' XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaIMetalicoType
            ' Same Invoke path as the Suministro call; only the operation name, the request
            ' element and the response type differ.
            Dim results() As Object = Me.Invoke("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico})
            Return CType(results(0),RespuestaLRBajaIMetalicoType)
        End Function
        
        Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico)
            Me.AnulacionLRCobrosMetalicoAsync(BajaLRCobrosMetalico, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern as SuministroLRCobrosMetalicoAsync, with its own field and
        ''' event, so completions of different operations never reach each other's handlers.
        ''' </summary>
        Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico, ByVal userState As Object)
            If (Me.AnulacionLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.AnulacionLRCobrosMetalicoOperationCompleted = AddressOf Me.OnAnulacionLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico}, Me.AnulacionLRCobrosMetalicoOperationCompleted, userState)
        End Sub
        
        Private Sub OnAnulacionLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler is attached to AnulacionLRCobrosMetalicoCompleted.
            If (Not (Me.AnulacionLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRCobrosMetalicoCompleted(Me, New AnulacionLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Query operation: the request goes out in the ConsultaLR namespace and the answer is read
        ''' from the RespuestaConsultaLR namespace, unlike the Suministro and Anulacion calls, whose
        ''' responses come from RespuestaSuministro.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRCobrosMetalicoType
            Dim results() As Object = Me.Invoke("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1})
            ' A cast failure here would mean the response element was deserialized into another
            ' type than the declared return type.
            Return CType(results(0),RespuestaConsultaLRCobrosMetalicoType)
        End Function
        
        Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType)
            Me.ConsultaLRCobrosMetalicoAsync(ConsultaLRCobrosMetalico1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the query without blocking; the result comes back through
        ''' ConsultaLRCobrosMetalicoCompleted.
        ''' </summary>
        Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType, ByVal userState As Object)
            If (Me.ConsultaLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.ConsultaLRCobrosMetalicoOperationCompleted = AddressOf Me.OnConsultaLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1}, Me.ConsultaLRCobrosMetalicoOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            ' Without a handler the query result is discarded.
            If (Not (Me.ConsultaLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRCobrosMetalicoCompleted(Me, New ConsultaLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as SuministroLRCobrosMetalico, for the AgenciasViajes group: the body
        ''' element is SuministroLRAgenciasViajes and the answer is RespuestaLRAgenciasViajes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("SuministroLRAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRAgenciasViajesType
            Dim results() As Object = Me.Invoke("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1})
            Return CType(results(0),RespuestaLRAgenciasViajesType)
        End Function
        
        Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes)
            Me.SuministroLRAgenciasViajesAsync(SuministroLRAgenciasViajes1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the AgenciasViajes callback once, then hands the request, callback and userState
        ''' to InvokeAsync.
        ''' </summary>
        Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes, ByVal userState As Object)
            If (Me.SuministroLRAgenciasViajesOperationCompleted Is Nothing) Then
                Me.SuministroLRAgenciasViajesOperationCompleted = AddressOf Me.OnSuministroLRAgenciasViajesOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1}, Me.SuministroLRAgenciasViajesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSuministroLRAgenciasViajesOperationCompleted(ByVal arg As Object)
            ' Raises SuministroLRAgenciasViajesCompleted only if something is listening.
            If (Not (Me.SuministroLRAgenciasViajesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRAgenciasViajesCompleted(Me, New SuministroLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with the other Anulacion calls, the body element name comes from the parameter name
        ''' BajaLRAgenciasViajes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaAgenciasViajesType
            Dim results() As Object = Me.Invoke("AnulacionLRAgenciasViajes", New Object() {BajaLRAgenciasViajes})
            Return CType(results(0),RespuestaLRBajaAgenciasViajesType)
        End Function
        
        Public Overloads Sub AnulacionLRAgenciasViajesAsync(ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes)
            Me.AnulacionLRAgenciasViajesAsync(BajaLRAgenciasViajes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern, feeding AnulacionLRAgenciasViajesCompleted.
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
        ''' Query for the AgenciasViajes group; request type LRConsultaAgenciasViajesType, response
        ''' RespuestaConsultaLRAgenciasViajesType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRAgenciasViajesType
            Dim results() As Object = Me.Invoke("ConsultaLRAgenciasViajes", New Object() {ConsultaLRAgenciasViajes1})
            Return CType(results(0),RespuestaConsultaLRAgenciasViajesType)
        End Function
        
        Public Overloads Sub ConsultaLRAgenciasViajesAsync(ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType)
            Me.ConsultaLRAgenciasViajesAsync(ConsultaLRAgenciasViajes1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern, feeding ConsultaLRAgenciasViajesCompleted.
        ''' </summary>
        Public Overloads Sub ConsultaLRAgenciasViajesAsync(ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType, ByVal userState As Object)
            If (Me.ConsultaLRAgenciasViajesOperationCompleted Is Nothing) Then
                Me.ConsultaLRAgenciasViajesOperationCompleted = AddressOf Me.OnConsultaLRAgenciasViajesOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRAgenciasViajes", New Object() {ConsultaLRAgenciasViajes1}, Me.ConsultaLRAgenciasViajesOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaLRAgenciasViajesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRAgenciasViajesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRAgenciasViajesCompleted(Me, New ConsultaLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding for the OperacionesSeguros group: the body element is
        ''' SuministroLROperacionesSeguros and the answer is RespuestaLROperacionesSeguros.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("SuministroLROperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLROperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLROperacionesSegurosType
            Dim results() As Object = Me.Invoke("SuministroLROperacionesSeguros", New Object() {SuministroLROperacionesSeguros1})
            Return CType(results(0),RespuestaLROperacionesSegurosType)
        End Function
        
        Public Overloads Sub SuministroLROperacionesSegurosAsync(ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros)
            Me.SuministroLROperacionesSegurosAsync(SuministroLROperacionesSeguros1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern, feeding SuministroLROperacionesSegurosCompleted.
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
        ''' The body element name comes from the parameter name BajaLROperacionesSeguros, so the
        ''' parameter must keep that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaOperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaOperacionesSegurosType
            Dim results() As Object = Me.Invoke("AnulacionLROperacionesSeguros", New Object() {BajaLROperacionesSeguros})
            Return CType(results(0),RespuestaLRBajaOperacionesSegurosType)
        End Function
        
        Public Overloads Sub AnulacionLROperacionesSegurosAsync(ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros)
            Me.AnulacionLROperacionesSegurosAsync(BajaLROperacionesSeguros, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern, feeding AnulacionLROperacionesSegurosCompleted.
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
        ''' Query for the OperacionesSeguros group; request type LRConsultaLROperacionesSegurosType,
        ''' response RespuestaConsultaLROperacionesSegurosType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("ConsultaLROperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLROperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLROperacionesSegurosType
            Dim results() As Object = Me.Invoke("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1})
            Return CType(results(0),RespuestaConsultaLROperacionesSegurosType)
        End Function
        
        Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType)
            Me.ConsultaLROperacionesSegurosAsync(ConsultaLROperacionesSeguros1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern, feeding ConsultaLROperacionesSegurosCompleted.
        ''' </summary>
        Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType, ByVal userState As Object)
            If (Me.ConsultaLROperacionesSegurosOperationCompleted Is Nothing) Then
                Me.ConsultaLROperacionesSegurosOperationCompleted = AddressOf Me.OnConsultaLROperacionesSegurosOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1}, Me.ConsultaLROperacionesSegurosOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaLROperacionesSegurosOperationCompleted(ByVal arg As Object)
            ' Last of the nine completion handlers; like the others it does nothing when no
            ' handler is attached.
            If (Not (Me.ConsultaLROperacionesSegurosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLROperacionesSegurosCompleted(Me, New ConsultaLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected; this public wrapper lets callers cancel a pending
        ''' Async call by the userState they passed to it. The cancelled call still completes
        ''' through its handler, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local endpoint; both the constructor and the Url
        ''' setter depend on the answer to switch default credentials on or off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before any parsing is attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw
            ' UriFormatException, which then reaches whoever set Url or constructed the client.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, including a numeric loopback address, counts as not local.
            Return false
        End Function
    End Class
    
End Namespace
