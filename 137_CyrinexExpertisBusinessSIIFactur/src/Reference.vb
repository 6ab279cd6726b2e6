' Wraps a SOAP endpoint for five operations on received-invoice ledgers (submit, cancel, query,
' and two supplier queries), and defines the XML-serializable classes that carry their request and
' response bodies. A caller builds a request object and passes it either to a blocking method,
' which hands it to the base Invoke and casts the first result, or to an Async method, which binds
' a cached callback, starts InvokeAsync and later raises a typed completion event. The service
' class shares the endpoint Url and the default-credentials setting across all calls, and a
' private flag records whether that setting was chosen by the caller or set automatically for a
' local endpoint. The data classes are plain fields behind properties, so the XML shape comes from
' their serialization attributes: an array with no wrapper element, a choice held in an Object,
' and Specified flags that decide whether a value-type element is written.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The XmlInclude list tells the serializer about these types before any call is made, so objects
''' whose runtime type is one of them can pass through the operation signatures; dropping an entry
''' can make serializing an object of that type throw at run time.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroFactRecibidas.wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSiiImputacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacionProveedor))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each of these five delegate fields caches the completion callback for one operation; it
    ''' stays Nothing until the first async call of that operation and is then reused by every later
    ''' one.
    ''' </summary>
    Private SuministroLRFacturasRecibidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AnulacionLRFacturasRecibidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRFacturasRecibidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRFactInformadasProveedorOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRFactInformadasAgrupadasProveedorOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False means the current credential choice was made automatically for a local endpoint, which
    ''' lets the Url setter undo it; True means the caller chose, or the endpoint was never local,
    ''' and the Url setter then leaves credentials alone.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Takes the endpoint from the application's settings default. For a local endpoint (localhost
    ''' on port 1024 or above) default credentials are turned on and marked automatic; for any other
    ''' endpoint the flag is set True at once, so later Url changes never touch credentials.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' Must come after the assignment above: that assignment goes through the shadowing
            ' UseDefaultCredentials property, which sets the flag True as a side effect, and this
            ' line puts it back to False so the choice counts as automatic.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that moving away from a local endpoint also turns automatic default
    ''' credentials off. Example: built against localhost on port 8080, credentials are on with the
    ''' flag False; setting Url to a remote host then writes False to the base credentials before
    ''' storing the new URL.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current URL is local, the credential choice was
            ' automatic, and the new URL is not local. In every other case only the URL changes. A
            ' new value that is not an absolute URI makes the local check throw before anything is
            ' stored.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Written to the base property directly so the flag stays False; going through the
                ' shadowing property would mark the change as explicit.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any assignment through this property, True or False, marks the choice as explicit, after
    ''' which the Url setter no longer changes credentials.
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
    ''' One completion event per operation; each is raised only from the matching private completion
    ''' method below, on the context captured when the async call started.
    ''' </summary>
    Public Event SuministroLRFacturasRecibidasCompleted As SuministroLRFacturasRecibidasCompletedEventHandler
    
    Public Event AnulacionLRFacturasRecibidasCompleted As AnulacionLRFacturasRecibidasCompletedEventHandler
    
    Public Event ConsultaLRFacturasRecibidasCompleted As ConsultaLRFacturasRecibidasCompletedEventHandler
    
    Public Event ConsultaLRFactInformadasProveedorCompleted As ConsultaLRFactInformadasProveedorCompletedEventHandler
    
    Public Event ConsultaLRFactInformadasAgrupadasProveedorCompleted As ConsultaLRFactInformadasAgrupadasProveedorCompletedEventHandler
    
    ''' <summary>
    ''' Blocking submission call. The SOAP attribute gives an empty action, literal use and bare
    ''' style, so the request object itself becomes the body element named in the parameter
    ''' attribute, and the response body element is read back as the return type. A SOAP fault comes
    ''' out of Invoke as an exception, not as a result.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRFacturasRecibidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRFacturasRecibidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRFacturasRecibidas1 As SuministroLRFacturasRecibidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRFacturasRecibidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRFRecibidasType
        ' The name string must match this method's name, because Invoke looks up the method's
        ' serialization metadata by it; the outputs come back as an array whose single return
        ' value sits at index 0.
        Dim results() As Object = Me.Invoke("SuministroLRFacturasRecibidas", New Object() {SuministroLRFacturasRecibidas1})
        Return CType(results(0),RespuestaLRFRecibidasType)
    End Function
    
    ''' <summary>
    ''' Starts the call with Nothing as user state by delegating to the overload below.
    ''' </summary>
    Public Overloads Sub SuministroLRFacturasRecibidasAsync(ByVal SuministroLRFacturasRecibidas1 As SuministroLRFacturasRecibidas)
        Me.SuministroLRFacturasRecibidasAsync(SuministroLRFacturasRecibidas1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Binds the completion callback once, then starts the call; InvokeAsync returns immediately.
    ''' The user state is handed back in the completion event and is the key CancelAsync uses, so
    ''' two calls outstanding at the same time need distinct user-state objects.
    ''' </summary>
    Public Overloads Sub SuministroLRFacturasRecibidasAsync(ByVal SuministroLRFacturasRecibidas1 As SuministroLRFacturasRecibidas, ByVal userState As Object)
        If (Me.SuministroLRFacturasRecibidasOperationCompleted Is Nothing) Then
            Me.SuministroLRFacturasRecibidasOperationCompleted = AddressOf Me.OnSuministroLRFacturasRecibidasOperationCompleted
        End If
        Me.InvokeAsync("SuministroLRFacturasRecibidas", New Object() {SuministroLRFacturasRecibidas1}, Me.SuministroLRFacturasRecibidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the base InvokeCompletedEventArgs and copies its results, error, cancelled flag and
    ''' user state into the typed event args. With no handler subscribed nothing is raised, so the
    ''' outcome of that call, including any error, is not seen by anyone.
    ''' </summary>
    Private Sub OnSuministroLRFacturasRecibidasOperationCompleted(ByVal arg As Object)
        ' The CompletedEvent name is the hidden backing delegate that Visual Basic creates for the
        ' event; testing it skips building event args that no handler would receive.
        If (Not (Me.SuministroLRFacturasRecibidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SuministroLRFacturasRecibidasCompleted(Me, New SuministroLRFacturasRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancellation (Baja) call, same pattern as submission. This parameter attribute sets no
    ''' element name, so the body element takes the parameter's own name, BajaLRFacturasRecibidas;
    ''' renaming the parameter would change the XML sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRFacturasRecibidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal BajaLRFacturasRecibidas As BajaLRFacturasRecibidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaFacturasRecibidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaFRecibidasType
        Dim results() As Object = Me.Invoke("AnulacionLRFacturasRecibidas", New Object() {BajaLRFacturasRecibidas})
        Return CType(results(0),RespuestaLRBajaFRecibidasType)
    End Function
    
    Public Overloads Sub AnulacionLRFacturasRecibidasAsync(ByVal BajaLRFacturasRecibidas As BajaLRFacturasRecibidas)
        Me.AnulacionLRFacturasRecibidasAsync(BajaLRFacturasRecibidas, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same once-only callback binding and user-state rules as the submission Async method.
    ''' </summary>
    Public Overloads Sub AnulacionLRFacturasRecibidasAsync(ByVal BajaLRFacturasRecibidas As BajaLRFacturasRecibidas, ByVal userState As Object)
        If (Me.AnulacionLRFacturasRecibidasOperationCompleted Is Nothing) Then
            Me.AnulacionLRFacturasRecibidasOperationCompleted = AddressOf Me.OnAnulacionLRFacturasRecibidasOperationCompleted
        End If
        Me.InvokeAsync("AnulacionLRFacturasRecibidas", New Object() {BajaLRFacturasRecibidas}, Me.AnulacionLRFacturasRecibidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Same unwrapping as the submission handler; invokeArgs.Results still holds the decoded
    ''' response array for the typed args.
    ''' </summary>
    Private Sub OnAnulacionLRFacturasRecibidasOperationCompleted(ByVal arg As Object)
        If (Not (Me.AnulacionLRFacturasRecibidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLRFacturasRecibidasCompleted(Me, New AnulacionLRFacturasRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Query call: the LRConsultaRecibidasType object is written as a ConsultaLRFacturasRecibidas
    ''' element in the query schema namespace, and the answer is read from the response-query
    ''' namespace.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRFacturasRecibidas(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFacturasRecibidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFacturasRecibidas1 As LRConsultaRecibidasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFacturasRecibidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFacturasRecibidasType
        Dim results() As Object = Me.Invoke("ConsultaLRFacturasRecibidas", New Object() {ConsultaLRFacturasRecibidas1})
        Return CType(results(0),RespuestaConsultaLRFacturasRecibidasType)
    End Function
    
    Public Overloads Sub ConsultaLRFacturasRecibidasAsync(ByVal ConsultaLRFacturasRecibidas1 As LRConsultaRecibidasType)
        Me.ConsultaLRFacturasRecibidasAsync(ConsultaLRFacturasRecibidas1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same once-only callback binding and user-state rules as the submission Async method.
    ''' </summary>
    Public Overloads Sub ConsultaLRFacturasRecibidasAsync(ByVal ConsultaLRFacturasRecibidas1 As LRConsultaRecibidasType, ByVal userState As Object)
        If (Me.ConsultaLRFacturasRecibidasOperationCompleted Is Nothing) Then
            Me.ConsultaLRFacturasRecibidasOperationCompleted = AddressOf Me.OnConsultaLRFacturasRecibidasOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRFacturasRecibidas", New Object() {ConsultaLRFacturasRecibidas1}, Me.ConsultaLRFacturasRecibidasOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRFacturasRecibidasOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRFacturasRecibidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRFacturasRecibidasCompleted(Me, New ConsultaLRFacturasRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Supplier query call, same document/literal bare pattern; request and response elements are
    ''' named after the operation in the query and response-query namespaces.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRFactInformadasProveedor(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasProveedor", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasProveedor1 As ConsultaLRFactInformadasProveedorType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasProveedor", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasProveedorType
        Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasProveedor", New Object() {ConsultaLRFactInformadasProveedor1})
        Return CType(results(0),RespuestaConsultaLRFactInformadasProveedorType)
    End Function
    
    Public Overloads Sub ConsultaLRFactInformadasProveedorAsync(ByVal ConsultaLRFactInformadasProveedor1 As ConsultaLRFactInformadasProveedorType)
        Me.ConsultaLRFactInformadasProveedorAsync(ConsultaLRFactInformadasProveedor1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same once-only callback binding and user-state rules as the other Async methods.
    ''' </summary>
    Public Overloads Sub ConsultaLRFactInformadasProveedorAsync(ByVal ConsultaLRFactInformadasProveedor1 As ConsultaLRFactInformadasProveedorType, ByVal userState As Object)
        If (Me.ConsultaLRFactInformadasProveedorOperationCompleted Is Nothing) Then
            Me.ConsultaLRFactInformadasProveedorOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasProveedorOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRFactInformadasProveedor", New Object() {ConsultaLRFactInformadasProveedor1}, Me.ConsultaLRFactInformadasProveedorOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRFactInformadasProveedorOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRFactInformadasProveedorCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRFactInformadasProveedorCompleted(Me, New ConsultaLRFactInformadasProveedorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Grouped supplier query call, same pattern as the one above; only the element names and the
    ''' request and response types differ.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRFactInformadasAgrupadasProveedor(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasAgrupadasProveedor", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasAgrupadasProveedor1 As ConsultaLRFactInformadasAgrupadasProveedorType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasAgrupadasProveedor", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasAgrupadasProveedorType
        Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasAgrupadasProveedor", New Object() {ConsultaLRFactInformadasAgrupadasProveedor1})
        Return CType(results(0),RespuestaConsultaLRFactInformadasAgrupadasProveedorType)
    End Function
    
    Public Overloads Sub ConsultaLRFactInformadasAgrupadasProveedorAsync(ByVal ConsultaLRFactInformadasAgrupadasProveedor1 As ConsultaLRFactInformadasAgrupadasProveedorType)
        Me.ConsultaLRFactInformadasAgrupadasProveedorAsync(ConsultaLRFactInformadasAgrupadasProveedor1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same once-only callback binding and user-state rules as the other Async methods.
    ''' </summary>
    Public Overloads Sub ConsultaLRFactInformadasAgrupadasProveedorAsync(ByVal ConsultaLRFactInformadasAgrupadasProveedor1 As ConsultaLRFactInformadasAgrupadasProveedorType, ByVal userState As Object)
        If (Me.ConsultaLRFactInformadasAgrupadasProveedorOperationCompleted Is Nothing) Then
            Me.ConsultaLRFactInformadasAgrupadasProveedorOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasAgrupadasProveedorOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRFactInformadasAgrupadasProveedor", New Object() {ConsultaLRFactInformadasAgrupadasProveedor1}, Me.ConsultaLRFactInformadasAgrupadasProveedorOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRFactInformadasAgrupadasProveedorOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRFactInformadasAgrupadasProveedorCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRFactInformadasAgrupadasProveedorCompleted(Me, New ConsultaLRFactInformadasAgrupadasProveedorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base, which cancels the outstanding call started with this same user state;
    ''' a cancelled call still raises its completion event, with Cancelled set, if a handler is
    ''' subscribed.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Submission request body: on top of what SuministroInformacion holds, it carries the invoice
''' records. The array has no wrapper element, so each entry is written as its own
''' RegistroLRFacturasRecibidas element directly inside the request; an array left Nothing writes no
''' records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class SuministroLRFacturasRecibidas
    Inherits SuministroInformacion
    
    Private registroLRFacturasRecibidasField() As LRFacturasRecibidasType
    
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRFacturasRecibidas")>  _
    Public Property RegistroLRFacturasRecibidas() As LRFacturasRecibidasType()
        Get
            Return Me.registroLRFacturasRecibidasField
        End Get
        Set
            Me.registroLRFacturasRecibidasField = value
        End Set
    End Property
End Class

''' <summary>
''' One submitted invoice: its identifier plus its details, on top of what RegistroSii holds. A
''' property left Nothing is left out of the XML rather than written as an empty element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRFacturasRecibidasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaRecibidaType
    
    Private facturaRecibidaField As FacturaRecibidaType
    
    Public Property IDFactura() As IDFacturaRecibidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property FacturaRecibida() As FacturaRecibidaType
        Get
            Return Me.facturaRecibidaField
        End Get
        Set
            Me.facturaRecibidaField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifies a received invoice by issuer, series number and issue date. Every value here is a
''' plain String, so nothing checks formats: the date must already be text in the form the service
''' expects, and Nothing simply omits the element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaRecibidaType
    
    Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    Private numSerieFacturaEmisorResumenFinField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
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
''' Holds an XML choice: Item is either an IDOtroType, written as an IDOtro element, or a String,
''' written as a NIF element. The serializer picks the element name from the runtime type of Item,
''' and reading fills Item with whichever one arrived; any other type makes serialization throw.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaRecibidaTypeIDEmisorFactura
    
    Private itemField As Object
    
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

''' <summary>
''' Identifies an issuer by a non-NIF identifier. CodigoPais is a value type and cannot be Nothing,
''' so the serializer writes it only when CodigoPaisSpecified is True; setting CodigoPais alone
''' therefore sends no country element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDOtroType
    
    Private codigoPaisField As CountryType2
    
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
    ''' XmlIgnore keeps the flag out of the XML; the serializer links it to CodigoPais by its
    ''' Specified suffix, and when reading sets it True only if the country element was present.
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
''' One row of the grouped supplier query answer: a supplier and how many invoices it reported.
''' NumeroFacturas is a String, so the count arrives as text and a caller must parse it; nothing
''' here checks that it is numeric.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType
    
    Private proveedorField As PersonaFisicaJuridicaUnicaESType
    
    Private numeroFacturasField As String
    
    Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.proveedorField
        End Get
        Set
            Me.proveedorField = value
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
''' A person or entity given by name and NIF, both kept as unvalidated strings; Nothing in either
''' omits that element.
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
''' Matching state of an invoice in a query answer, with the time it was recorded.
''' TimestampEstadoCuadre is a String, so the time is not parsed or checked here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class EstadoFacturaImputacionType
    
    Private estadoCuadreField As EstadoCuadreType
    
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
    ''' After reading, False means the answer had no EstadoCuadre element; EstadoCuadre then holds
    ''' the default value of its type and should not be read as a real state. When writing, it must
    ''' be set True for EstadoCuadre to be sent at all.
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
