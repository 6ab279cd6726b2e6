' Client for a remote SOAP service, with the XML-serializable classes its requests and replies are
' made of. Each of the five operations has a blocking method that sends one request object and
' casts back one reply object, and an Async pair that queues the same call and later raises a
' typed Completed event through a callback created once per operation. The constructor takes the
' endpoint from application settings. The shadowed Url and UseDefaultCredentials properties share
' one flag, which decides whether default credentials that were turned on automatically for a
' local endpoint are turned off again when the URL moves elsewhere. The data classes are
' field-backed properties whose attributes give the element names and namespaces the serializer
' writes and reads.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FacturasRecibidas.bizkaia
    
    ''' <summary>
    ''' The XmlInclude list lets the serializer accept these classes when one of them is found at
    ''' run time in a member whose declared type is a base class; the instance is then written with
    ''' an xsi:type marker. A subclass missing from this list makes the XmlSerializer throw "type
    ''' was not expected" instead of sending the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroFactRecibidas.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacionProveedor)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSiiImputacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these five callback fields serves one remote operation. Its Async method fills
        ''' it on the first call and reuses it for every later call, and InvokeAsync runs it when
        ''' the call finishes.
        ''' </summary>
        Private SuministroLRFacturasRecibidasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnulacionLRFacturasRecibidasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLRFacturasRecibidasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLRFactInformadasProveedorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLRFactInformadasAgrupadasProveedorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice counts as the caller's own. From then on the Url setter
        ''' never changes UseDefaultCredentials. It is false only after the constructor has found a
        ''' local endpoint and nothing has assigned the property since.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Order matters here. The URL must be stored before it is tested, and the flag must be
        ''' reset after the credential assignment, because that assignment sets the flag itself.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' Assigning through Me.Url runs the shadowed setter below, not the base one. A
            ' settings value that is not an absolute URI makes the locality check throw
            ' UriFormatException, so construction fails.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_FacturasRecibidas_bizkaia_siiService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which also sets the flag to true. The
                ' next line therefore has to follow it: it puts the flag back to false so these
                ' credentials count as automatic and the Url setter can drop them later.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is set true even though nothing was assigned. A
                ' later change of Url therefore never touches UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property, so this logic runs only when the object is used through
        ''' a siiService reference. Code holding it as SoapHttpClientProtocol sets the base Url
        ''' directly and skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three tests pass: the old URL is local,
                ' the flag is false, and the new URL is not local. Example: built with a localhost
                ' endpoint on port 8080, so default credentials are on and the flag is false;
                ' setting a remote host gives true, true, true and the credentials go off. If the
                ' caller had assigned UseDefaultCredentials in between, the flag would be true and
                ' the setting would stay.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored last, so the test above still sees the previous URL in
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that every assignment through a siiService reference is recorded as an
        ''' explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment marks the choice as explicit, even one that repeats the current
                ' value. Only the constructor ever sets the flag back to false.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each of these five events is raised at most once per Async call of its operation, from
        ''' the matching On...OperationCompleted handler. Subscribers get the result, error, cancel
        ''' state and userState wrapped in the operation's own args class.
        ''' </summary>
        Public Event SuministroLRFacturasRecibidasCompleted As SuministroLRFacturasRecibidasCompletedEventHandler
        
        Public Event AnulacionLRFacturasRecibidasCompleted As AnulacionLRFacturasRecibidasCompletedEventHandler
        
        Public Event ConsultaLRFacturasRecibidasCompleted As ConsultaLRFacturasRecibidasCompletedEventHandler
        
        Public Event ConsultaLRFactInformadasProveedorCompleted As ConsultaLRFactInformadasProveedorCompletedEventHandler
        
        Public Event ConsultaLRFactInformadasAgrupadasProveedorCompleted As ConsultaLRFactInformadasAgrupadasProveedorCompletedEventHandler
        
        ''' <summary>
        ''' Blocks until the reply arrives. With the Bare parameter style the argument itself
        ''' becomes the SOAP body element, named and namespaced by the attribute on the parameter.
        ''' The reply's body element, named on the return type, is read back. An empty string is
        ''' sent as the SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRFacturasRecibidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRFacturasRecibidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRFacturasRecibidas1 As SuministroLRFacturasRecibidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRFacturasRecibidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRFRecibidasType
            ' Invoke finds the operation by this method name, so the string must match the name of
            ' the method it sits in. A SOAP fault or a transport failure comes out of Invoke as an
            ' exception, not as a return value.
            Dim results() As Object = Me.Invoke("SuministroLRFacturasRecibidas", New Object() {SuministroLRFacturasRecibidas1})
            ' The bare reply has a single output element, so index 0 holds the whole response
            ' object.
            Return CType(results(0),RespuestaLRFRecibidasType)
        End Function
        
        ''' <summary>
        ''' Starts the call without a caller token; the completion args then carry Nothing as
        ''' UserState.
        ''' </summary>
        Public Overloads Sub SuministroLRFacturasRecibidasAsync(ByVal SuministroLRFacturasRecibidas1 As SuministroLRFacturasRecibidas)
            Me.SuministroLRFacturasRecibidasAsync(SuministroLRFacturasRecibidas1, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed through unchanged to the completion args, and it is the token to
        ''' give CancelAsync to stop this particular call.
        ''' </summary>
        Public Overloads Sub SuministroLRFacturasRecibidasAsync(ByVal SuministroLRFacturasRecibidas1 As SuministroLRFacturasRecibidas, ByVal userState As Object)
            ' The delegate is created on the first Async call only and cached in the field for
            ' every later call.
            If (Me.SuministroLRFacturasRecibidasOperationCompleted Is Nothing) Then
                Me.SuministroLRFacturasRecibidasOperationCompleted = AddressOf Me.OnSuministroLRFacturasRecibidasOperationCompleted
            End If
            ' Returns at once. When the call ends, the callback receives an
            ' InvokeCompletedEventArgs holding either the reply or the error.
            Me.InvokeAsync("SuministroLRFacturasRecibidas", New Object() {SuministroLRFacturasRecibidas1}, Me.SuministroLRFacturasRecibidasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Tests the hidden backing field that Visual Basic creates for the Event declaration. With
        ''' no subscriber, the finished call's result or error is dropped silently. Otherwise the
        ''' untyped args are rewrapped so that handlers get a typed result.
        ''' </summary>
        Private Sub OnSuministroLRFacturasRecibidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuministroLRFacturasRecibidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRFacturasRecibidasCompleted(Me, New SuministroLRFacturasRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as the method above. Here the parameter attribute gives only a namespace,
        ''' so the element is named after the parameter itself, BajaLRFacturasRecibidas.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRFacturasRecibidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal BajaLRFacturasRecibidas As BajaLRFacturasRecibidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaFacturasRecibidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaFRecibidasType
            ' The operation name string must match this method's name for Invoke to find its SOAP
            ' settings.
            Dim results() As Object = Me.Invoke("AnulacionLRFacturasRecibidas", New Object() {BajaLRFacturasRecibidas})
            Return CType(results(0),RespuestaLRBajaFRecibidasType)
        End Function
        
        Public Overloads Sub AnulacionLRFacturasRecibidasAsync(ByVal BajaLRFacturasRecibidas As BajaLRFacturasRecibidas)
            Me.AnulacionLRFacturasRecibidasAsync(BajaLRFacturasRecibidas, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback and pass-through userState as the other Async methods.
        ''' </summary>
        Public Overloads Sub AnulacionLRFacturasRecibidasAsync(ByVal BajaLRFacturasRecibidas As BajaLRFacturasRecibidas, ByVal userState As Object)
            If (Me.AnulacionLRFacturasRecibidasOperationCompleted Is Nothing) Then
                Me.AnulacionLRFacturasRecibidasOperationCompleted = AddressOf Me.OnAnulacionLRFacturasRecibidasOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRFacturasRecibidas", New Object() {BajaLRFacturasRecibidas}, Me.AnulacionLRFacturasRecibidasOperationCompleted, userState)
        End Sub
        
        Private Sub OnAnulacionLRFacturasRecibidasOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result of the cancellation call is discarded.
            If (Not (Me.AnulacionLRFacturasRecibidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRFacturasRecibidasCompleted(Me, New AnulacionLRFacturasRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Query operation. The argument's class is LRConsultaRecibidasType, but on the wire its
        ''' element name comes from the attribute, not from the class.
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
        ''' Queues the query. Its result reaches callers only through
        ''' ConsultaLRFacturasRecibidasCompleted.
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
        ''' Query operation following the same send-one, cast-one pattern; the request and reply
        ''' element names come from the attributes.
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
        ''' Callback creation and userState handling follow the other Async methods.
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
        ''' Grouped variant of the query above, with its own request and reply classes but the same
        ''' call pattern.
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
        ''' The result arrives through ConsultaLRFactInformadasAgrupadasProveedorCompleted, whose
        ''' args wrap the grouped reply class.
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
        ''' Forwards to the base class, which cancels the pending Async call started with this same
        ''' userState. That call's Completed event then reports it as cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL returns false before any parsing is tried.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException. The
            ' constructor and the Url setter both let that exception through.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. A URL with no explicit port takes its scheme's default port,
            ' which for HTTP and HTTPS is below 1024.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for the submission operation. AnonymousType means the class has no named XML
    ''' type of its own and is written only as the element named on the operation's parameter.
    ''' Members inherited from SuministroInformacion are written before the records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Public Class SuministroLRFacturasRecibidas
        Inherits SuministroInformacion
        
        Private registroLRFacturasRecibidasField() As LRFacturasRecibidasType
        
        ''' <summary>
        ''' Each array entry is written as its own RegistroLRFacturasRecibidas element directly
        ''' inside the parent, with no wrapping list element. Nothing or an empty array writes no
        ''' records. On reading, the array is built from however many such elements appear, and it
        ''' stays Nothing if none do.
        ''' </summary>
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
    ''' One submitted record, pairing the invoice identifier with the invoice body. Members
    ''' inherited from RegistroSii come first, and each property becomes an element named after it.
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
        
        ''' <summary>
        ''' Identifier block, written as an IDFactura element. If left Nothing, the element is left
        ''' out of the XML.
        ''' </summary>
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
    ''' Identifies an invoice by its issuer, serial number fields and issue date. All of them except
    ''' the issuer are plain strings, so no format or length is checked here. Any string property
    ''' left Nothing is omitted from the XML rather than sent empty.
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
        
        ''' <summary>
        ''' The date is kept as text and sent exactly as given.
        ''' </summary>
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
    ''' Holds the issuer as an XML choice: either a NIF element or an IDOtro element, never both.
    ''' The runtime type of Item picks the element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura
        
        Private itemField As Object
        
        ''' <summary>
        ''' The runtime type of Item picks the element: a String is written as NIF, an IDOtroType as
        ''' IDOtro. A value of any other type matches neither mapping and cannot be serialized. On
        ''' reading, Item receives whichever of the two elements was present.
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
    
    ''' <summary>
    ''' Issuer identified by something other than a NIF: an optional country code, an identifier
    ''' kind and the identifier text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDOtroType
        
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Companion flag for CodigoPais, following the XmlSerializer "Specified" convention.
        ''' CodigoPais is written only when this flag is true, and it is set to true on reading when
        ''' the element appears.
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
        ''' XmlIgnore keeps the flag itself out of the XML. Setting CodigoPais alone is not enough;
        ''' this must also be set to True, or the country code is never sent.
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
    ''' One row of the grouped reply: a supplier and the number of invoices for that supplier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType
        
        Private proveedorField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' The count is kept as the text received, so callers that need a number must convert it
        ''' themselves, and conversion fails on non-numeric text.
        ''' </summary>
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
    ''' A person or entity given by name and NIF, both plain strings written as NombreRazon and NIF
    ''' elements. Either one is omitted from the XML when left Nothing.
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
End Namespace
