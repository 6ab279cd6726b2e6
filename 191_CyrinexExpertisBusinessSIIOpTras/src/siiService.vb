' Wraps a SOAP document/literal web service with nine operations: a Suministro, an Anulacion and a
' Consulta call for each of the CobrosMetalico, AgenciasViajes and OperacionesSeguros registers.
' Each operation has a blocking method that calls Invoke and casts the first result. It also has
' two Async overloads that call InvokeAsync with a lazily created callback, which turns the
' framework completion into the matching Completed event. The endpoint address comes from
' application settings at construction. The Url and UseDefaultCredentials properties share a flag,
' so default credentials switched on automatically for a localhost endpoint are dropped if the
' address later moves elsewhere, unless the caller set them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding attribute ties these methods to the WSDL binding named siiBinding. Each XmlInclude
''' registers a type that the XmlSerializer may meet as a derived type inside request or response
''' graphs, so it can be written with its runtime type instead of the serializer throwing on an
''' unknown subtype.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroOpTrascendTribu.wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion delegates, one per operation, each created on the first Async call of that
    ''' operation and reused afterwards. Nothing means that operation has never been started
    ''' asynchronously on this instance.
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
    ''' True once the caller has assigned UseDefaultCredentials, or when the address was not local
    ''' at construction. While it is False, the Url setter may turn default credentials off again
    ''' when the endpoint moves away from localhost.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Reads the endpoint from settings, then enables default credentials only when that endpoint
    ''' is localhost on port 1024 or above.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Goes through the shadowed Url setter while useDefaultCredentialsSetExplicitly is still
        ' False, so whether that setter's reset branch runs depends only on the earlier base
        ' address.
        Me.Url = My.MySettings.Default.Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' The shadowed setter also sets useDefaultCredentialsSetExplicitly to True as a side
            ' effect. That is why the next line must come after this one, to mark the choice as
            ' automatic rather than the caller's.
            Me.UseDefaultCredentials = true
            ' Left False so that a later move to a non-local Url clears the credentials enabled
            ' here.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a remote endpoint the credential setting counts as already decided, so later Url
            ' changes never touch it.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base property so that changing the address can undo the automatic credential
    ''' choice made for localhost.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current address is local, default credentials
            ' were enabled automatically, and the new address is not local. Moving from
            ' localhost:8080 to a remote host turns them off, while moving from localhost:8080 to
            ' localhost:9090 leaves them on.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so the flag stays False; going through
                ' Me.UseDefaultCredentials would mark the choice as explicit.
                MyBase.UseDefaultCredentials = false
            End If
            ' The new address is stored only after the check, because the check must read the old
            ' value through MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property only to record that the caller decided, which stops the Url setter
    ''' from overriding that decision.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' No member here resets this once it is True, so the Url setter's reset can no longer
            ' apply for the life of the instance.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised through the synchronization context that was current when
    ''' SuministroLRCobrosMetalicoAsync was called, not on an arbitrary worker thread.
    ''' </summary>
    Public Event SuministroLRCobrosMetalicoCompleted As SuministroLRCobrosMetalicoCompletedEventHandler
    
    Public Event AnulacionLRCobrosMetalicoCompleted As AnulacionLRCobrosMetalicoCompletedEventHandler
    
    Public Event ConsultaLRCobrosMetalicoCompleted As ConsultaLRCobrosMetalicoCompletedEventHandler
    
    Public Event SuministroLRAgenciasViajesCompleted As SuministroLRAgenciasViajesCompletedEventHandler
    
    Public Event AnulacionLRAgenciasViajesCompleted As AnulacionLRAgenciasViajesCompletedEventHandler
    
    Public Event ConsultaLRAgenciasViajesCompleted As ConsultaLRAgenciasViajesCompletedEventHandler
    
    ''' <summary>
    ''' The event args are built for failed and cancelled calls as well, with the Error and
    ''' Cancelled values carrying the outcome, so handlers should check those before using the
    ''' results.
    ''' </summary>
    Public Event SuministroLROperacionesSegurosCompleted As SuministroLROperacionesSegurosCompletedEventHandler
    
    Public Event AnulacionLROperacionesSegurosCompleted As AnulacionLROperacionesSegurosCompletedEventHandler
    
    Public Event ConsultaLROperacionesSegurosCompleted As ConsultaLROperacionesSegurosCompletedEventHandler
    
    ''' <summary>
    ''' With bare parameters and literal use, the argument itself becomes the SOAP body element,
    ''' named and namespaced by the XmlElement attribute on the parameter. The response body element
    ''' is read back as the return type using the attribute on the return value.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRIMetalicoType
        ' Invoke looks up this method's attributes by the name passed, serializes the argument
        ' array, posts the request to Url and blocks until the reply is parsed. A SOAP fault
        ' surfaces as a SoapException rather than as a result.
        Dim results() As Object = Me.Invoke("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1})
        ' With bare style the reply carries a single body element, so the array holds exactly one
        ' item, at index 0.
        Return CType(results(0),RespuestaLRIMetalicoType)
    End Function
    
    ''' <summary>
    ''' Supplies no state, so a caller that needs to cancel this call or tell it apart from others
    ''' should use the overload that takes userState.
    ''' </summary>
    Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico)
        Me.SuministroLRCobrosMetalicoAsync(SuministroLRCobrosMetalico1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Returns at once; the outcome arrives only through the SuministroLRCobrosMetalicoCompleted
    ''' event.
    ''' </summary>
    Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico, ByVal userState As Object)
        ' Creates the shared delegate on first use; later calls reuse the stored one.
        If (Me.SuministroLRCobrosMetalicoOperationCompleted Is Nothing) Then
            Me.SuministroLRCobrosMetalicoOperationCompleted = AddressOf Me.OnSuministroLRCobrosMetalicoOperationCompleted
        End If
        ' userState travels with the call and comes back unchanged in the event args, so a handler
        ' can match a completion to its request.
        Me.InvokeAsync("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1}, Me.SuministroLRCobrosMetalicoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Callback handed to InvokeAsync; the framework passes its InvokeCompletedEventArgs as arg,
    ''' which is why the cast below is made.
    ''' </summary>
    Private Sub OnSuministroLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
        ' SuministroLRCobrosMetalicoCompletedEvent is the hidden backing field Visual Basic
        ' creates for the event. With no handler attached, the completion is dropped, including
        ' any error it carried.
        If (Not (Me.SuministroLRCobrosMetalicoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The raw results array, the error, the cancel flag and the state are handed unchanged
            ' to the operation-specific args type.
            RaiseEvent SuministroLRCobrosMetalicoCompleted(Me, New SuministroLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike the Suministro and Consulta methods, the parameter attribute gives no element name,
    ''' so the request element takes the parameter's own name, BajaLRCobrosMetalico.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaIMetalicoType
        ' Follows the same request path as SuministroLRCobrosMetalico; only the operation name,
        ' argument type and expected reply type differ.
        Dim results() As Object = Me.Invoke("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico})
        ' A reply deserialized as any other type would make CType throw InvalidCastException,
        ' while Nothing passes through as Nothing.
        Return CType(results(0),RespuestaLRBajaIMetalicoType)
    End Function
    
    ''' <summary>
    ''' Delegates to the overload below with no user state.
    ''' </summary>
    Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico)
        Me.AnulacionLRCobrosMetalicoAsync(BajaLRCobrosMetalico, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses the same lazy-delegate and InvokeAsync pattern as the Suministro call, keyed to the
    ''' AnulacionLRCobrosMetalico operation name.
    ''' </summary>
    Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico, ByVal userState As Object)
        If (Me.AnulacionLRCobrosMetalicoOperationCompleted Is Nothing) Then
            Me.AnulacionLRCobrosMetalicoOperationCompleted = AddressOf Me.OnAnulacionLRCobrosMetalicoOperationCompleted
        End If
        Me.InvokeAsync("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico}, Me.AnulacionLRCobrosMetalicoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Fires AnulacionLRCobrosMetalicoCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OnAnulacionLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
        If (Not (Me.AnulacionLRCobrosMetalicoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLRCobrosMetalicoCompleted(Me, New AnulacionLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The argument type is LRConsultaCobrosMetalicoType, but it is written as the element
    ''' ConsultaLRCobrosMetalico in the ConsultaLR schema namespace. The reply is expected as
    ''' RespuestaConsultaLRCobrosMetalico.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRCobrosMetalicoType
        ' The operation name passed here must match this method's name, because Invoke uses it to
        ' find the SOAP attributes above.
        Dim results() As Object = Me.Invoke("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1})
        Return CType(results(0),RespuestaConsultaLRCobrosMetalicoType)
    End Function
    
    Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType)
        Me.ConsultaLRCobrosMetalicoAsync(ConsultaLRCobrosMetalico1, Nothing)
    End Sub
    
    Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType, ByVal userState As Object)
        If (Me.ConsultaLRCobrosMetalicoOperationCompleted Is Nothing) Then
            Me.ConsultaLRCobrosMetalicoOperationCompleted = AddressOf Me.OnConsultaLRCobrosMetalicoOperationCompleted
        End If
        ' If the caller supplies a userState already in use by another pending call, the base
        ' class decides how that is handled; distinct states keep calls apart.
        Me.InvokeAsync("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1}, Me.ConsultaLRCobrosMetalicoOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRCobrosMetalicoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRCobrosMetalicoCompleted(Me, New ConsultaLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This method handles the AgenciasViajes register. It has the same shape as
    ''' SuministroLRCobrosMetalico, differing only in element names and types.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("SuministroLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRAgenciasViajesType
        Dim results() As Object = Me.Invoke("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1})
        ' The result is cast to RespuestaLRAgenciasViajesType, the type declared on the return
        ' attribute.
        Return CType(results(0),RespuestaLRAgenciasViajesType)
    End Function
    
    Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes)
        Me.SuministroLRAgenciasViajesAsync(SuministroLRAgenciasViajes1, Nothing)
    End Sub
    
    Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes, ByVal userState As Object)
        If (Me.SuministroLRAgenciasViajesOperationCompleted Is Nothing) Then
            ' The delegate stored here is reused by every later SuministroLRAgenciasViajesAsync
            ' call on this instance.
            Me.SuministroLRAgenciasViajesOperationCompleted = AddressOf Me.OnSuministroLRAgenciasViajesOperationCompleted
        End If
        Me.InvokeAsync("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1}, Me.SuministroLRAgenciasViajesOperationCompleted, userState)
    End Sub
    
    Private Sub OnSuministroLRAgenciasViajesOperationCompleted(ByVal arg As Object)
        If (Not (Me.SuministroLRAgenciasViajesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Any exception thrown by a handler runs on the completion context, not inside the
            ' original Async call.
            RaiseEvent SuministroLRAgenciasViajesCompleted(Me, New SuministroLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' As with the other Anulacion methods, the request element takes the parameter name
    ''' BajaLRAgenciasViajes, because the attribute gives none.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaAgenciasViajesType
        Dim results() As Object = Me.Invoke("AnulacionLRAgenciasViajes", New Object() {BajaLRAgenciasViajes})
        ' A SOAP fault from the service has already been raised as an exception by Invoke before
        ' this cast is reached.
        Return CType(results(0),RespuestaLRBajaAgenciasViajesType)
    End Function
    
    Public Overloads Sub AnulacionLRAgenciasViajesAsync(ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes)
        Me.AnulacionLRAgenciasViajesAsync(BajaLRAgenciasViajes, Nothing)
    End Sub
    
    Public Overloads Sub AnulacionLRAgenciasViajesAsync(ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes, ByVal userState As Object)
        If (Me.AnulacionLRAgenciasViajesOperationCompleted Is Nothing) Then
            ' Same lazy initialization as the other operations; Nothing in the field means this
            ' operation has not yet been started asynchronously.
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
    ''' The query request is LRConsultaAgenciasViajesType, serialized under the element name
    ''' ConsultaLRAgenciasViajes.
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
        ' Control returns before the request is sent; the reply is delivered later through
        ' OnConsultaLRAgenciasViajesOperationCompleted.
        Me.InvokeAsync("ConsultaLRAgenciasViajes", New Object() {ConsultaLRAgenciasViajes1}, Me.ConsultaLRAgenciasViajesOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRAgenciasViajesOperationCompleted(ByVal arg As Object)
        ' Without a subscriber, the reply and any error are discarded silently.
        If (Not (Me.ConsultaLRAgenciasViajesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRAgenciasViajesCompleted(Me, New ConsultaLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This method handles the OperacionesSeguros register. It is shaped like the other two
    ''' Suministro methods, differing only in element names and types.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("SuministroLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLROperacionesSegurosType
        Dim results() As Object = Me.Invoke("SuministroLROperacionesSeguros", New Object() {SuministroLROperacionesSeguros1})
        ' Only index 0 is read, matching the single bare response element.
        Return CType(results(0),RespuestaLROperacionesSegurosType)
    End Function
    
    Public Overloads Sub SuministroLROperacionesSegurosAsync(ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros)
        Me.SuministroLROperacionesSegurosAsync(SuministroLROperacionesSeguros1, Nothing)
    End Sub
    
    Public Overloads Sub SuministroLROperacionesSegurosAsync(ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros, ByVal userState As Object)
        If (Me.SuministroLROperacionesSegurosOperationCompleted Is Nothing) Then
            ' Creates the shared delegate on first use.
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
    ''' The request element is named BajaLROperacionesSeguros after the parameter, since the
    ''' attribute sets only the namespace.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaOperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaOperacionesSegurosType
        Dim results() As Object = Me.Invoke("AnulacionLROperacionesSeguros", New Object() {BajaLROperacionesSeguros})
        Return CType(results(0),RespuestaLRBajaOperacionesSegurosType)
    End Function
    
    Public Overloads Sub AnulacionLROperacionesSegurosAsync(ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros)
        Me.AnulacionLROperacionesSegurosAsync(BajaLROperacionesSeguros, Nothing)
    End Sub
    
    Public Overloads Sub AnulacionLROperacionesSegurosAsync(ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros, ByVal userState As Object)
        If (Me.AnulacionLROperacionesSegurosOperationCompleted Is Nothing) Then
            Me.AnulacionLROperacionesSegurosOperationCompleted = AddressOf Me.OnAnulacionLROperacionesSegurosOperationCompleted
        End If
        ' The operation name must match AnulacionLROperacionesSeguros, because InvokeAsync
        ' resolves the method's attributes by it.
        Me.InvokeAsync("AnulacionLROperacionesSeguros", New Object() {BajaLROperacionesSeguros}, Me.AnulacionLROperacionesSegurosOperationCompleted, userState)
    End Sub
    
    Private Sub OnAnulacionLROperacionesSegurosOperationCompleted(ByVal arg As Object)
        If (Not (Me.AnulacionLROperacionesSegurosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLROperacionesSegurosCompleted(Me, New AnulacionLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The argument type LRConsultaLROperacionesSegurosType is written as the element
    ''' ConsultaLROperacionesSeguros in the ConsultaLR namespace.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("ConsultaLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLROperacionesSegurosType
        Dim results() As Object = Me.Invoke("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1})
        Return CType(results(0),RespuestaConsultaLROperacionesSegurosType)
    End Function
    
    Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType)
        Me.ConsultaLROperacionesSegurosAsync(ConsultaLROperacionesSeguros1, Nothing)
    End Sub
    
    Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType, ByVal userState As Object)
        If (Me.ConsultaLROperacionesSegurosOperationCompleted Is Nothing) Then
            Me.ConsultaLROperacionesSegurosOperationCompleted = AddressOf Me.OnConsultaLROperacionesSegurosOperationCompleted
        End If
        ' Completes through OnConsultaLROperacionesSegurosOperationCompleted, which raises
        ' ConsultaLROperacionesSegurosCompleted.
        Me.InvokeAsync("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1}, Me.ConsultaLROperacionesSegurosOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLROperacionesSegurosOperationCompleted(ByVal arg As Object)
        ' Checks the backing field so that no args object is built when nobody listens.
        If (Not (Me.ConsultaLROperacionesSegurosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLROperacionesSegurosCompleted(Me, New ConsultaLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base method without adding behavior. It asks the base class to cancel the
    ''' pending call started with this userState, which then completes with Cancelled set.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an address counts as a local endpoint; both the constructor and the Url
    ''' setter rely on it.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Null or empty addresses count as non-local, which also keeps them away from the Uri
        ' constructor.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed address makes the Uri constructor throw UriFormatException here,
        ' and the exception then propagates from the constructor or the Url setter that called
        ' this.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        ' Any address that fails either test is treated as remote, so default credentials are not
        ' enabled for it.
        Return false
    End Function
End Class
