' Implements a SOAP client for submitting, cancelling and querying issued invoices, together with
' the XML-serializable classes that form the request and response bodies. Each remote operation
' follows the same pattern: a blocking method passes the request object to Invoke and casts the
' first result, and an Async pair calls InvokeAsync and later raises a typed completion event
' through a lazily created callback. The shadowed Url and UseDefaultCredentials properties share
' one flag. Through that flag, a proxy aimed at a localhost endpoint on a high port turns on
' default credentials automatically, and the setting is undone when the URL moves elsewhere,
' unless the caller chose the credential setting explicitly. The data classes are plain property
' holders whose layout is controlled entirely by XmlSerializer attributes.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding attribute ties this proxy to a named WSDL binding. The XmlInclude list makes the
''' serializer aware of these classes up front, so a value declared as a base type but holding a
''' derived instance can be written and read. Any new derived request or response class must be
''' listed here, or XmlSerializer rejects it at run time.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroFactEmitidas.wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacionCliente)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSiiImputacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each of these five callback fields stays Nothing until the first asynchronous call of its
    ''' operation. That call creates it once, and every later call of the same operation reuses it.
    ''' </summary>
    Private SuministroLRFacturasEmitidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AnulacionLRFacturasEmitidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRFacturasEmitidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRFactInformadasClienteOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRFactInformadasAgrupadasClienteOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Records whether the credential choice is fixed. It becomes True when a caller sets
    ''' UseDefaultCredentials, or when the constructor starts with a non-local URL. While it is
    ''' True, the Url setter never touches the credential setting.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Reads the endpoint from application settings through the shadowed Url setter. At that moment
    ''' MyBase.Url is still Nothing, so the local-service test on the old value is False and the
    ''' setter only stores the address.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService
        ' For a localhost endpoint on port 1024 or above, default credentials are switched on but
        ' the flag is left False. This means a later move to a remote URL can switch them off
        ' again. Any other starting URL marks the choice as fixed.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Because this property uses Shadows rather than Overrides, the credential logic runs only
    ''' when the proxy is used through a siiService reference. Setting Url through a
    ''' SoapHttpClientProtocol reference goes straight to the base property.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the old URL is local, the credential choice was
            ' never fixed, and the new URL is not local. For example, moving from localhost on
            ' port 8080 to a remote host turns default credentials off. Moving from one localhost
            ' port to another leaves them on.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes through MyBase so the explicit flag stays False. A later switch back and
                ' forth between local and remote addresses therefore remains automatic.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any assignment here, even of the current value, fixes the credential choice permanently for
    ''' this instance. After that, the Url setter no longer changes it.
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
    ''' These five events fire only for calls started through the matching Async methods. The
    ''' synchronous methods return their result directly and never raise them.
    ''' </summary>
    Public Event SuministroLRFacturasEmitidasCompleted As SuministroLRFacturasEmitidasCompletedEventHandler
    
    Public Event AnulacionLRFacturasEmitidasCompleted As AnulacionLRFacturasEmitidasCompletedEventHandler
    
    Public Event ConsultaLRFacturasEmitidasCompleted As ConsultaLRFacturasEmitidasCompletedEventHandler
    
    Public Event ConsultaLRFactInformadasClienteCompleted As ConsultaLRFactInformadasClienteCompletedEventHandler
    
    Public Event ConsultaLRFactInformadasAgrupadasClienteCompleted As ConsultaLRFactInformadasAgrupadasClienteCompletedEventHandler
    
    ''' <summary>
    ''' The empty SOAP action together with literal use and the Bare parameter style means the
    ''' request object itself becomes the single body element, named by the parameter's XmlElement
    ''' attribute. The response body element is mapped to the return type by the attribute on the
    ''' return value.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRFEmitidasType
        ' Invoke serializes the argument array, sends the request and blocks until the reply
        ' arrives. A SOAP fault from the service surfaces as a SoapException instead of a return
        ' value. The single body element of the reply comes back as results(0).
        Dim results() As Object = Me.Invoke("SuministroLRFacturasEmitidas", New Object() {SuministroLRFacturasEmitidas1})
        Return CType(results(0),RespuestaLRFEmitidasType)
    End Function
    
    ''' <summary>
    ''' This convenience overload passes Nothing as the user state, so completion handlers cannot
    ''' tell concurrent calls of this operation apart.
    ''' </summary>
    Public Overloads Sub SuministroLRFacturasEmitidasAsync(ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas)
        Me.SuministroLRFacturasEmitidasAsync(SuministroLRFacturasEmitidas1, Nothing)
    End Sub
    
    ''' <summary>
    ''' The callback is created only on the first call and then cached. InvokeAsync returns
    ''' immediately, and the base class later hands the completion arguments to that callback.
    ''' </summary>
    Public Overloads Sub SuministroLRFacturasEmitidasAsync(ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas, ByVal userState As Object)
        If (Me.SuministroLRFacturasEmitidasOperationCompleted Is Nothing) Then
            Me.SuministroLRFacturasEmitidasOperationCompleted = AddressOf Me.OnSuministroLRFacturasEmitidasOperationCompleted
        End If
        Me.InvokeAsync("SuministroLRFacturasEmitidas", New Object() {SuministroLRFacturasEmitidas1}, Me.SuministroLRFacturasEmitidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' SuministroLRFacturasEmitidasCompletedEvent is the hidden delegate field behind the event
    ''' declaration. Testing it skips building event arguments when no handler is attached, so an
    ''' unobserved completion, including a failed one, is silently dropped.
    ''' </summary>
    Private Sub OnSuministroLRFacturasEmitidasOperationCompleted(ByVal arg As Object)
        If (Not (Me.SuministroLRFacturasEmitidasCompletedEvent) Is Nothing) Then
            ' The base class passes an InvokeCompletedEventArgs as the plain Object argument. Its
            ' deserialized results, error, cancellation flag and user state are copied unchanged
            ' into the operation-specific argument class.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SuministroLRFacturasEmitidasCompleted(Me, New SuministroLRFacturasEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This XmlElement attribute gives only a namespace, so the request element takes its name from
    ''' the parameter, BajaLRFacturasEmitidas. Renaming the parameter would therefore change the
    ''' element sent on the wire.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaFEmitidasType
        ' As in the submission call, the reply's single body element is cast to the cancellation
        ' response type. A reply whose element does not match the mapped name and namespace would
        ' not deserialize into this type.
        Dim results() As Object = Me.Invoke("AnulacionLRFacturasEmitidas", New Object() {BajaLRFacturasEmitidas})
        Return CType(results(0),RespuestaLRBajaFEmitidasType)
    End Function
    
    Public Overloads Sub AnulacionLRFacturasEmitidasAsync(ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas)
        Me.AnulacionLRFacturasEmitidasAsync(BajaLRFacturasEmitidas, Nothing)
    End Sub
    
    ''' <summary>
    ''' The cancellation operation keeps its own callback field and event, separate from the
    ''' submission operation. Completions of the two never cross, even when both are in flight on
    ''' one proxy.
    ''' </summary>
    Public Overloads Sub AnulacionLRFacturasEmitidasAsync(ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas, ByVal userState As Object)
        If (Me.AnulacionLRFacturasEmitidasOperationCompleted Is Nothing) Then
            Me.AnulacionLRFacturasEmitidasOperationCompleted = AddressOf Me.OnAnulacionLRFacturasEmitidasOperationCompleted
        End If
        Me.InvokeAsync("AnulacionLRFacturasEmitidas", New Object() {BajaLRFacturasEmitidas}, Me.AnulacionLRFacturasEmitidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Follows the same guard as the submission handler. When no handler is attached, the result,
    ''' including any error, is discarded.
    ''' </summary>
    Private Sub OnAnulacionLRFacturasEmitidasOperationCompleted(ByVal arg As Object)
        If (Not (Me.AnulacionLRFacturasEmitidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLRFacturasEmitidasCompleted(Me, New AnulacionLRFacturasEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The request class, LRConsultaEmitidasType, is serialized under the explicit element name
    ''' ConsultaLRFacturasEmitidas. The XML name therefore does not follow the .NET class name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFacturasEmitidasType
        Dim results() As Object = Me.Invoke("ConsultaLRFacturasEmitidas", New Object() {ConsultaLRFacturasEmitidas1})
        Return CType(results(0),RespuestaConsultaLRFacturasEmitidasType)
    End Function
    
    Public Overloads Sub ConsultaLRFacturasEmitidasAsync(ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType)
        Me.ConsultaLRFacturasEmitidasAsync(ConsultaLRFacturasEmitidas1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the issued-invoice query without blocking. The caller's userState comes back
    ''' unchanged in the completion event arguments.
    ''' </summary>
    Public Overloads Sub ConsultaLRFacturasEmitidasAsync(ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType, ByVal userState As Object)
        If (Me.ConsultaLRFacturasEmitidasOperationCompleted Is Nothing) Then
            Me.ConsultaLRFacturasEmitidasOperationCompleted = AddressOf Me.OnConsultaLRFacturasEmitidasOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRFacturasEmitidas", New Object() {ConsultaLRFacturasEmitidas1}, Me.ConsultaLRFacturasEmitidasOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRFacturasEmitidasOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRFacturasEmitidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRFacturasEmitidasCompleted(Me, New ConsultaLRFacturasEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Queries the invoices that counterparties have reported for the client. Request and response
    ''' use the query and query-response namespaces rather than the submission ones.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRFactInformadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasCliente", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasCliente", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasClienteType
        Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasCliente", New Object() {ConsultaLRFactInformadasCliente1})
        Return CType(results(0),RespuestaConsultaLRFactInformadasClienteType)
    End Function
    
    Public Overloads Sub ConsultaLRFactInformadasClienteAsync(ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType)
        Me.ConsultaLRFactInformadasClienteAsync(ConsultaLRFactInformadasCliente1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Lazily creates the callback for the client-reported query, then starts the call in the
    ''' background.
    ''' </summary>
    Public Overloads Sub ConsultaLRFactInformadasClienteAsync(ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType, ByVal userState As Object)
        If (Me.ConsultaLRFactInformadasClienteOperationCompleted Is Nothing) Then
            Me.ConsultaLRFactInformadasClienteOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasClienteOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRFactInformadasCliente", New Object() {ConsultaLRFactInformadasCliente1}, Me.ConsultaLRFactInformadasClienteOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRFactInformadasClienteOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRFactInformadasClienteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRFactInformadasClienteCompleted(Me, New ConsultaLRFactInformadasClienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Returns grouped results for the client. Each grouped record, shown further down, pairs a
    ''' counterparty with a count of invoices.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRFactInformadasAgrupadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasAgrupadasClienteType
        Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasAgrupadasCliente", New Object() {ConsultaLRFactInformadasAgrupadasCliente1})
        Return CType(results(0),RespuestaConsultaLRFactInformadasAgrupadasClienteType)
    End Function
    
    Public Overloads Sub ConsultaLRFactInformadasAgrupadasClienteAsync(ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType)
        Me.ConsultaLRFactInformadasAgrupadasClienteAsync(ConsultaLRFactInformadasAgrupadasCliente1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Works like the other Async methods. Its own cached callback routes completion to the
    ''' grouped-query event.
    ''' </summary>
    Public Overloads Sub ConsultaLRFactInformadasAgrupadasClienteAsync(ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType, ByVal userState As Object)
        If (Me.ConsultaLRFactInformadasAgrupadasClienteOperationCompleted Is Nothing) Then
            Me.ConsultaLRFactInformadasAgrupadasClienteOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasAgrupadasClienteOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRFactInformadasAgrupadasCliente", New Object() {ConsultaLRFactInformadasAgrupadasCliente1}, Me.ConsultaLRFactInformadasAgrupadasClienteOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRFactInformadasAgrupadasClienteOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRFactInformadasAgrupadasClienteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRFactInformadasAgrupadasClienteCompleted(Me, New ConsultaLRFactInformadasAgrupadasClienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base implementation, which cancels a pending asynchronous call started with
    ''' the same userState object. A call started through a one-argument overload was given Nothing
    ''' as its state.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides "local" purely from the URL text, without any network lookup. A Nothing URL returns
    ''' False before a Uri is built. Otherwise, a string that is not an absolute URI makes the Uri
    ''' constructor throw instead of returning False.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Both the port and the host name must match. For example, localhost on port 8080 gives
        ' True. Localhost with no port uses the scheme default, 80 for http, which is below 1024
        ' and gives False. A loopback IP address also gives False, because only the host name text
        ' is compared, ignoring case.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' The submission request body. It adds the list of invoice records to whatever it inherits from
''' SuministroInformacion. Because it is an anonymous type, its XML shape belongs to the element
''' itself rather than to a named schema type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class SuministroLRFacturasEmitidas
    Inherits SuministroInformacion
    
    ''' <summary>
    ''' Holds the records to submit in one request. A Nothing array produces no record elements at
    ''' all.
    ''' </summary>
    Private registroLRFacturasEmitidasField() As LRfacturasEmitidasType
    
    ''' <summary>
    ''' XmlElement on an array property writes each record as a repeated RegistroLRFacturasEmitidas
    ''' sibling element with no wrapping element. Reading works the same way in reverse.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRFacturasEmitidas")>  _
    Public Property RegistroLRFacturasEmitidas() As LRfacturasEmitidasType()
        Get
            Return Me.registroLRFacturasEmitidasField
        End Get
        Set
            Me.registroLRFacturasEmitidasField = value
        End Set
    End Property
End Class

''' <summary>
''' One submitted invoice record, pairing the invoice identifier with its invoice data. It derives
''' from RegistroSii, so it also serializes whatever that base class declares.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRfacturasEmitidasType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Both fields are written as child elements named after their properties. A field left as
    ''' Nothing is omitted from the XML.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType
    
    Private facturaExpedidaField As FacturaExpedidaType
    
    Public Property IDFactura() As IDFacturaExpedidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property FacturaExpedida() As FacturaExpedidaType
        Get
            Return Me.facturaExpedidaField
        End Get
        Set
            Me.facturaExpedidaField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifies an issued invoice by issuer, serial number and issue date, all held as text. Nothing
''' here checks the format or consistency of these values before they are sent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaType
    
    ''' <summary>
    ''' The issuer is wrapped in its own anonymous class, so the NIF appears nested under an
    ''' IDEmisorFactura element rather than directly in this element.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' An optional second serial number. Left as Nothing, the element is simply omitted from the
    ''' XML.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String
    
    ''' <summary>
    ''' Kept as a String, the date is sent exactly as the caller formats it. No DateTime conversion
    ''' takes place in either direction.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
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
    
    Public Property NumSerieFacturaEmisorResumenFin() As String
        Get
            Return Me.numSerieFacturaEmisorResumenFinField
        End Get
        Set
            Me.numSerieFacturaEmisorResumenFinField = value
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
''' A nested issuer element whose only content is the NIF string.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaTypeIDEmisorFactura
    
    Private nIFField As String
    
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
End Class

''' <summary>
''' One row of the grouped client query response, pairing a counterparty with how many invoices were
''' reported.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaFactInformadasAgrupadasClienteType
    
    Private clienteField As PersonaFisicaJuridicaUnicaESType
    
    ''' <summary>
    ''' The count arrives as text and is not converted. Callers needing a number must parse it and
    ''' be prepared for a missing value.
    ''' </summary>
    Private numeroFacturasField As String
    
    Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.clienteField
        End Get
        Set
            Me.clienteField = value
        End Set
    End Property
    
    Public Property NumeroFacturas() As String
        Get
            Return Me.numeroFacturasField
        End Get
        Set
            Me.numeroFacturasField = value
        End Set
    End Property
End Class

''' <summary>
''' A name and NIF pair that serves as the counterparty in both client query response record types
''' in this file.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class PersonaFisicaJuridicaUnicaESType
    
    Private nombreRazonField As String
    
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

''' <summary>
''' Carries the reconciliation state of a reported invoice and the time that state was recorded, the
''' time being kept as unparsed text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class EstadoFacturaImputacionType
    
    ''' <summary>
    ''' The state field is always present in memory. Whether it is written or was actually received
    ''' is tracked separately by the Specified flag below.
    ''' </summary>
    Private estadoCuadreField As EstadoCuadreType
    
    ''' <summary>
    ''' Starts as False. Until it is set, the serializer leaves EstadoCuadre out of any XML it
    ''' writes.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    Private timestampEstadoCuadreField As String
    
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set
            Me.estadoCuadreField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML itself. XmlSerializer instead uses it by naming
    ''' convention: when writing, EstadoCuadre is emitted only if this flag is True; when reading,
    ''' the flag is set True if the element was present. If it is False after a response is read,
    ''' EstadoCuadre holds only its default value, which must not be taken as a real state.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property
    
    Public Property TimestampEstadoCuadre() As String
        Get
            Return Me.timestampEstadoCuadreField
        End Get
        Set
            Me.timestampEstadoCuadreField = value
        End Set
    End Property
End Class

''' <summary>
''' One record of the client-reported invoice query response, combining the identifier, settlement
''' period, reported data, counterparty and reconciliation state.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaFactInformadasClienteType
    
    ''' <summary>
    ''' Each nested object stays Nothing when its element is missing from the response. Callers must
    ''' check before walking into them.
    ''' </summary>
    Private iDFacturaField As IDFacturaImputacionType
    
    Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
    
    Private datosFacturaInformadaClienteField As FacturaRespuestaInformadaClienteType
    
    Private clienteField As PersonaFisicaJuridicaUnicaESType
    
    ''' <summary>
    ''' The nested state object has its own Specified flag. A present EstadoFactura does not
    ''' guarantee that its reconciliation state was sent.
    ''' </summary>
    Private estadoFacturaField As EstadoFacturaImputacionType
    
    Public Property IDFactura() As IDFacturaImputacionType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set
            Me.periodoLiquidacionField = value
        End Set
    End Property
    
    Public Property DatosFacturaInformadaCliente() As FacturaRespuestaInformadaClienteType
        Get
            Return Me.datosFacturaInformadaClienteField
        End Get
        Set
            Me.datosFacturaInformadaClienteField = value
        End Set
    End Property
    
    Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.clienteField
        End Get
        Set
            Me.clienteField = value
        End Set
    End Property
    
    Public Property EstadoFactura() As EstadoFacturaImputacionType
        Get
            Return Me.estadoFacturaField
        End Get
        Set
            Me.estadoFacturaField = value
        End Set
    End Property
End Class
