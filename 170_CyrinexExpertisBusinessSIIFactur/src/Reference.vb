' Talks SOAP to a remote invoice-reporting service and defines XML-serializable classes for its
' requests and replies. siiService offers five operations, each in two forms. The blocking form
' passes its single argument to Invoke and casts the first returned object. The asynchronous form
' binds a callback once, hands it to InvokeAsync, and that callback raises a typed Completed
' event. The data classes are plain property holders whose attributes map each property to a
' namespaced XML element for XmlSerializer. Url and UseDefaultCredentials share a flag that
' decides whether default credentials are dropped when the endpoint moves off localhost.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The XmlInclude list registers every listed type with the serializer, so values of those types
''' can be written and read inside messages. DebuggerStepThrough makes the debugger step over these
''' members instead of into them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroFactEmitidas.wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacionCliente)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSiiImputacion))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' One delegate per operation is created on the first asynchronous call and reused afterwards.
    ''' All five fields start as Nothing.
    ''' </summary>
    Private SuministroLRFacturasEmitidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AnulacionLRFacturasEmitidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRFacturasEmitidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRFactInformadasClienteOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRFactInformadasAgrupadasClienteOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only when the constructor itself switched on default credentials for a localhost
    ''' endpoint. Any explicit assignment through the UseDefaultCredentials property sets it to
    ''' True.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' The endpoint comes from application settings. If it points to localhost on port 1024 or
    ''' above, default credentials are switched on without counting as an explicit choice. Any other
    ''' endpoint counts as explicitly configured, so later Url changes never touch the credentials.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Assigning through the shadowed Url runs its setter. The base Url is still unset at that
        ' point, so the check inside the setter returns False and nothing else changes.
        Me.Url = My.MySettings.Default.Expertis_Business_SII_FacturasEmitidas_gipuzkoa_siiService
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' Reset after the property assignment, because the UseDefaultCredentials setter has
            ' just set the flag to True.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Declared Shadows, so this logic runs only when the object is typed as siiService. Code
    ''' holding it as SoapHttpClientProtocol reaches the base Url directly and skips the credential
    ''' reset.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold. The current URL is localhost, the credentials were
            ' not set by the caller, and the new URL is not localhost. Example: built with a
            ' localhost URL on port 8080, then pointed at a remote host, default credentials are
            ' turned off. After the caller sets UseDefaultCredentials, the same change leaves them
            ' alone.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so the explicit flag stays False.
                MyBase.UseDefaultCredentials = false
            End If
            ' Assigned last because the test above must see the old URL, not the new one.
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Any assignment, even one that repeats the current value, marks the choice as
            ' explicit for every later Url change.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised only after an asynchronous call finishes, and only if a handler is attached. Blocking
    ''' calls never raise these events.
    ''' </summary>
    Public Event SuministroLRFacturasEmitidasCompleted As SuministroLRFacturasEmitidasCompletedEventHandler
    
    Public Event AnulacionLRFacturasEmitidasCompleted As AnulacionLRFacturasEmitidasCompletedEventHandler
    
    Public Event ConsultaLRFacturasEmitidasCompleted As ConsultaLRFacturasEmitidasCompletedEventHandler
    
    Public Event ConsultaLRFactInformadasClienteCompleted As ConsultaLRFactInformadasClienteCompletedEventHandler
    
    Public Event ConsultaLRFactInformadasAgrupadasClienteCompleted As ConsultaLRFactInformadasAgrupadasClienteCompletedEventHandler
    
    ''' <summary>
    ''' The SOAP action is the empty string, and the body is literal and bare. The parameter's XML
    ''' element is the whole message body, with no wrapper element named after the method.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRFacturasEmitidas", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRFacturasEmitidas", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRFEmitidasType
        ' Invoke serializes the argument, sends it, and deserializes the reply body into results.
        ' A SOAP fault is thrown as an exception instead of being returned.
        Dim results() As Object = Me.Invoke("SuministroLRFacturasEmitidas", New Object() {SuministroLRFacturasEmitidas1})
        Return CType(results(0),RespuestaLRFEmitidasType)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState, so the call cannot be told apart from others that also use
    ''' Nothing, for example when cancelling.
    ''' </summary>
    Public Overloads Sub SuministroLRFacturasEmitidasAsync(ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas)
        Me.SuministroLRFacturasEmitidasAsync(SuministroLRFacturasEmitidas1, Nothing)
    End Sub
    
    Public Overloads Sub SuministroLRFacturasEmitidasAsync(ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas, ByVal userState As Object)
        ' Binds the callback on first use only. Later calls reuse the same delegate.
        If (Me.SuministroLRFacturasEmitidasOperationCompleted Is Nothing) Then
            Me.SuministroLRFacturasEmitidasOperationCompleted = AddressOf Me.OnSuministroLRFacturasEmitidasOperationCompleted
        End If
        ' Returns at once. When the call completes, the cached callback receives an
        ' InvokeCompletedEventArgs carrying the results, any error, the cancel flag and userState.
        Me.InvokeAsync("SuministroLRFacturasEmitidas", New Object() {SuministroLRFacturasEmitidas1}, Me.SuministroLRFacturasEmitidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Shared by every asynchronous call of this operation. userState is the only way a handler can
    ''' tell which call finished.
    ''' </summary>
    Private Sub OnSuministroLRFacturasEmitidasOperationCompleted(ByVal arg As Object)
        ' SuministroLRFacturasEmitidasCompletedEvent is the hidden delegate field Visual Basic
        ' creates for the event. Checking it avoids building event args when nobody listens.
        If (Not (Me.SuministroLRFacturasEmitidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are passed through unchanged, so a handler must check them
            ' before reading the result.
            RaiseEvent SuministroLRFacturasEmitidasCompleted(Me, New SuministroLRFacturasEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' No element name is given for this parameter, so the serializer takes it from the parameter
    ''' name, BajaLRFacturasEmitidas. Renaming the parameter would change the XML element sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaFacturasEmitidas", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaFEmitidasType
        ' Sends the cancellation request and returns the reply object cast to the cancellation
        ' response type.
        Dim results() As Object = Me.Invoke("AnulacionLRFacturasEmitidas", New Object() {BajaLRFacturasEmitidas})
        Return CType(results(0),RespuestaLRBajaFEmitidasType)
    End Function
    
    Public Overloads Sub AnulacionLRFacturasEmitidasAsync(ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas)
        Me.AnulacionLRFacturasEmitidasAsync(BajaLRFacturasEmitidas, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same lazy binding and dispatch as the submission operation, with this operation's own
    ''' callback field.
    ''' </summary>
    Public Overloads Sub AnulacionLRFacturasEmitidasAsync(ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas, ByVal userState As Object)
        If (Me.AnulacionLRFacturasEmitidasOperationCompleted Is Nothing) Then
            Me.AnulacionLRFacturasEmitidasOperationCompleted = AddressOf Me.OnAnulacionLRFacturasEmitidasOperationCompleted
        End If
        Me.InvokeAsync("AnulacionLRFacturasEmitidas", New Object() {BajaLRFacturasEmitidas}, Me.AnulacionLRFacturasEmitidasOperationCompleted, userState)
    End Sub
    
    Private Sub OnAnulacionLRFacturasEmitidasOperationCompleted(ByVal arg As Object)
        ' Skips raising when AnulacionLRFacturasEmitidasCompleted has no handler.
        If (Not (Me.AnulacionLRFacturasEmitidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLRFacturasEmitidasCompleted(Me, New AnulacionLRFacturasEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The argument's class is LRConsultaEmitidasType, but it is written as the element
    ''' ConsultaLRFacturasEmitidas. The attribute sets the wire name, not the class name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFacturasEmitidas", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFacturasEmitidas", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFacturasEmitidasType
        ' Sends the query for issued invoices. Any paging or filtering lives inside the argument
        ' object, not in this method.
        Dim results() As Object = Me.Invoke("ConsultaLRFacturasEmitidas", New Object() {ConsultaLRFacturasEmitidas1})
        Return CType(results(0),RespuestaConsultaLRFacturasEmitidasType)
    End Function
    
    Public Overloads Sub ConsultaLRFacturasEmitidasAsync(ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType)
        Me.ConsultaLRFacturasEmitidasAsync(ConsultaLRFacturasEmitidas1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Cached delegate plus InvokeAsync, like the other operations. Overlapping calls share one
    ''' callback and are told apart by userState.
    ''' </summary>
    Public Overloads Sub ConsultaLRFacturasEmitidasAsync(ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType, ByVal userState As Object)
        If (Me.ConsultaLRFacturasEmitidasOperationCompleted Is Nothing) Then
            Me.ConsultaLRFacturasEmitidasOperationCompleted = AddressOf Me.OnConsultaLRFacturasEmitidasOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRFacturasEmitidas", New Object() {ConsultaLRFacturasEmitidas1}, Me.ConsultaLRFacturasEmitidasOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRFacturasEmitidasOperationCompleted(ByVal arg As Object)
        ' The event field is checked before the cast, so the args are never cast or wrapped when
        ' nobody is listening.
        If (Not (Me.ConsultaLRFacturasEmitidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRFacturasEmitidasCompleted(Me, New ConsultaLRFacturasEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends a client-side query of reported invoices and returns its response type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRFactInformadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasCliente", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasCliente", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasClienteType
        Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasCliente", New Object() {ConsultaLRFactInformadasCliente1})
        Return CType(results(0),RespuestaConsultaLRFactInformadasClienteType)
    End Function
    
    Public Overloads Sub ConsultaLRFactInformadasClienteAsync(ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType)
        Me.ConsultaLRFactInformadasClienteAsync(ConsultaLRFactInformadasCliente1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Binds OnConsultaLRFactInformadasClienteOperationCompleted on first use.
    ''' </summary>
    Public Overloads Sub ConsultaLRFactInformadasClienteAsync(ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType, ByVal userState As Object)
        If (Me.ConsultaLRFactInformadasClienteOperationCompleted Is Nothing) Then
            Me.ConsultaLRFactInformadasClienteOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasClienteOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRFactInformadasCliente", New Object() {ConsultaLRFactInformadasCliente1}, Me.ConsultaLRFactInformadasClienteOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRFactInformadasClienteOperationCompleted(ByVal arg As Object)
        ' Raised on the thread the completion callback runs on. Handlers that touch UI or shared
        ' state must allow for that.
        If (Not (Me.ConsultaLRFactInformadasClienteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRFactInformadasClienteCompleted(Me, New ConsultaLRFactInformadasClienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Grouped variant of the client query. Its request and response elements use the same two
    ''' namespaces as the ungrouped one.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRFactInformadasAgrupadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasAgrupadasClienteType
        Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasAgrupadasCliente", New Object() {ConsultaLRFactInformadasAgrupadasCliente1})
        Return CType(results(0),RespuestaConsultaLRFactInformadasAgrupadasClienteType)
    End Function
    
    Public Overloads Sub ConsultaLRFactInformadasAgrupadasClienteAsync(ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType)
        Me.ConsultaLRFactInformadasAgrupadasClienteAsync(ConsultaLRFactInformadasAgrupadasCliente1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Each operation keeps its own delegate field, so calls to different operations never share a
    ''' callback.
    ''' </summary>
    Public Overloads Sub ConsultaLRFactInformadasAgrupadasClienteAsync(ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType, ByVal userState As Object)
        If (Me.ConsultaLRFactInformadasAgrupadasClienteOperationCompleted Is Nothing) Then
            Me.ConsultaLRFactInformadasAgrupadasClienteOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasAgrupadasClienteOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRFactInformadasAgrupadasCliente", New Object() {ConsultaLRFactInformadasAgrupadasCliente1}, Me.ConsultaLRFactInformadasAgrupadasClienteOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRFactInformadasAgrupadasClienteOperationCompleted(ByVal arg As Object)
        ' The last of the five identical completion paths. Adding an operation means adding a
        ' matching field, event, event-args class and callback.
        If (Not (Me.ConsultaLRFactInformadasAgrupadasClienteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRFactInformadasAgrupadasClienteCompleted(Me, New ConsultaLRFactInformadasAgrupadasClienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending asynchronous call registered under userState. Its Completed event then
    ''' reports Cancelled instead of a result.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Returns True only for an absolute URL whose host is localhost, in any letter case, and whose
    ''' port is 1024 or above. Example: localhost on port 8080 gives True, localhost on port 80
    ''' gives False, and any other host gives False.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A Nothing URL returns False before any parsing.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A string that is not a valid absolute URI makes the Uri constructor throw
        ' UriFormatException. This happens both in the constructor and in the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' A URL without an explicit port gets its scheme's default port, such as 80 for http, so
        ' it fails the 1024 test.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Request body for submitting issued invoices. AnonymousType means the schema declares the
''' element's type inline, and the class adds the list of invoice records to what it inherits.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
Public Class SuministroLRFacturasEmitidas
    Inherits SuministroInformacion
    
    ''' <summary>
    ''' Holds the records in order. Nothing or an empty array writes no record elements.
    ''' </summary>
    Private registroLRFacturasEmitidasField() As LRfacturasEmitidasType
    
    ''' <summary>
    ''' XmlElement on an array property writes each item as its own repeated
    ''' RegistroLRFacturasEmitidas element, with no wrapper around them.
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
''' One submitted invoice, pairing the identity fields with the invoice content. Both parts are
''' written in the SuministroLR namespace declared on the class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
Public Class LRfacturasEmitidasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaExpedidaType
    
    Private facturaExpedidaField As FacturaExpedidaType
    
    ''' <summary>
    ''' The identity data of the issued invoice.
    ''' </summary>
    Public Property IDFactura() As IDFacturaExpedidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The invoice content itself. A Nothing value simply omits the element.
    ''' </summary>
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
''' Identifies one issued invoice by issuer, number and issue date. Every value is a string, so this
''' class does no validation, date formatting or numeric checks; callers must supply text in the
''' format the service expects.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaType
    
    Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' A Nothing value omits the element, because XmlSerializer skips null references that are not
    ''' marked nullable.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String
    
    ''' <summary>
    ''' Held as text, not DateTime, so the exact characters set here are what gets sent.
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
''' Inline schema type nesting the issuer's tax identifier inside IDFacturaExpedidaType. It has only
''' the one NIF element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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
''' One row of the grouped client query reply: a counterparty and how many invoices relate to it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaFactInformadasAgrupadasClienteType
    
    Private clienteField As PersonaFisicaJuridicaUnicaESType
    
    Private numeroFacturasField As String
    
    Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.clienteField
        End Get
        Set
            Me.clienteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The count arrives as text. Callers must parse it before doing arithmetic, and parsing fails
    ''' on empty or non-numeric values.
    ''' </summary>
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
''' A party identified by name and tax identifier. Both the grouped and ungrouped client replies
''' reuse it for the client.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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
''' Status of a reported invoice, with an optional reconciliation state and its timestamp.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class EstadoFacturaImputacionType
    
    Private estadoCuadreField As EstadoCuadreType
    
    ''' <summary>
    ''' Tracks whether EstadoCuadre is present, following the XmlSerializer Specified convention.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    Private timestampEstadoCuadreField As String
    
    ''' <summary>
    ''' Written to XML only while EstadoCuadreSpecified is True. Setting this property alone does
    ''' not set the flag, so the value would silently be left out.
    ''' </summary>
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set
            Me.estadoCuadreField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag out of the XML. On reading, the serializer sets it True only when
    ''' the element was present, so a False flag means the reply had no EstadoCuadre.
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
    
    ''' <summary>
    ''' A plain string, not DateTime, so no time-zone or format conversion is done on it.
    ''' </summary>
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
''' One invoice record in the ungrouped client query reply. It carries the invoice's identity,
''' settlement period, reported data, client and status.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaFactInformadasClienteType
    
    Private iDFacturaField As IDFacturaImputacionType
    
    ''' <summary>
    ''' Uses a nested class specific to this record, distinct from any period type used elsewhere.
    ''' </summary>
    Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
    
    Private datosFacturaInformadaClienteField As FacturaRespuestaInformadaClienteType
    
    Private clienteField As PersonaFisicaJuridicaUnicaESType
    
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
    
    ''' <summary>
    ''' Links to EstadoFacturaImputacionType, whose EstadoCuadreSpecified flag shows whether a
    ''' reconciliation state came back.
    ''' </summary>
    Public Property EstadoFactura() As EstadoFacturaImputacionType
        Get
            Return Me.estadoFacturaField
        End Get
        Set
            Me.estadoFacturaField = value
        End Set
    End Property
End Class
