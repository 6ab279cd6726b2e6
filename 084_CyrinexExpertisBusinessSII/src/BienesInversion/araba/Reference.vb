' Calls a SOAP service over HTTP to submit, cancel and query records, and declares the
' XML-serialized classes that carry those requests and replies. siiService takes its endpoint from
' application settings. Its shadowed Url and UseDefaultCredentials share a flag that decides
' whether default credentials switched on for a localhost address are dropped when the Url moves
' elsewhere. Each operation has a blocking form over Invoke and an Async form over InvokeAsync,
' whose lazily created callback re-raises the reply as an event. The data classes are property
' bags whose XmlSerializer attributes, not their code, fix element names, namespaces, choices and
' optional members.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BienesInversion.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://sii.araba.eus/documentos/SuministroBienesInversion.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja))>  _
    Partial Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation, filled in lazily by the matching Async method.
        ''' </summary>
        Private SuministroLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to this instance's OnAnulacionLRBienesInversionOperationCompleted, so every
        ''' asynchronous cancellation completes through this client's
        ''' AnulacionLRBienesInversionCompleted event.
        ''' </summary>
        Private AnulacionLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same role for queries; its callback raises ConsultaLRBienesInversionCompleted.
        ''' </summary>
        Private ConsultaLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a local address;
        ''' the Url setter may then switch them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Leaves the client pointed at the settings endpoint without sending anything; credentials
        ''' are changed only when that endpoint counts as local.
        ''' </summary>
        Public Sub New()
            ' MyBase.UseDefaultCredentials starts False here, so for a remote endpoint requests go
            ' out without default credentials unless a caller sets them.
            MyBase.New
            ' This goes through the shadowed Url setter while MyBase.Url is still empty, so its
            ' credential check is False and does nothing. A malformed settings value throws in the
            ' local check on the next line.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_BienesInversion_araba_siiService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which sets the flag True. The assignment
                ' below must come after it to put the flag back to False; swapping the two lines
                ' would pin the credentials.
                Me.UseDefaultCredentials = true
                ' Left False so moving the Url to a remote host later drops the automatically
                ' enabled default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote address the current credential setting is treated as deliberate and
                ' Url changes never touch it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url only for callers holding a siiService reference. Setting Url
        ''' through a SoapHttpClientProtocol reference reaches the base property and skips the
        ''' credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base, so this getter and the base property always agree.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when moving from a local address to a
                ' non-local one and nobody set them explicitly. The test reads the old MyBase.Url,
                ' so it must run before the assignment below; afterwards it would compare the new
                ' url with itself.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so useDefaultCredentialsSetExplicitly stays False;
                    ' going through the shadowed property would pin the value.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Because AndAlso stops at the first False, value is parsed as a Uri only when the
                ' old url was local and the flag is False. Otherwise even a malformed value is
                ' stored here without error.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this shadow applies only through a siiService reference. Assigning the base
        ''' property directly changes credentials without setting
        ''' useDefaultCredentialsSetExplicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reports the base value even when it was changed through the base property, so it
                ' can disagree with what the flag implies.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, even to the current value, pins the choice so later Url
                ' changes no longer alter credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by OnSuministroLRBienesInversionOperationCompleted once per asynchronous
        ''' submission, including failed and cancelled ones. The args carry the base's results
        ''' array, error, cancelled flag and the caller's userState.
        ''' </summary>
        Public Event SuministroLRBienesInversionCompleted As SuministroLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Raised the same way once per asynchronous cancellation request.
        ''' </summary>
        Public Event AnulacionLRBienesInversionCompleted As AnulacionLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Raised the same way once per asynchronous query.
        ''' </summary>
        Public Event ConsultaLRBienesInversionCompleted As ConsultaLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Bare parameter style makes the argument itself the SOAP body element, named by the
        ''' XmlElement attribute here rather than by its class. The SOAP action is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("SuministroLRBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBienesInversionType
            ' The string must match this method's name; Invoke uses it to find the serialization
            ' attributes above. A SOAP fault is thrown as SoapException rather than returned.
            Dim results() As Object = Me.Invoke("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1})
            ' With a bare response the array holds one element, the deserialized reply.
            Return CType(results(0),RespuestaLRBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, which leaves the caller no object of its own to match the
        ''' completion or to hand to CancelAsync.
        ''' </summary>
        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion)
            Me.SuministroLRBienesInversionAsync(SuministroLRBienesInversion1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns without waiting for the reply. Success, a SOAP fault and cancellation are
        ''' reported through SuministroLRBienesInversionCompleted rather than returned.
        ''' </summary>
        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and reused for every
            ' later one.
            If (Me.SuministroLRBienesInversionOperationCompleted Is Nothing) Then
                ' The delegate is bound to Me, so completions come back to this instance's
                ' handler.
                Me.SuministroLRBienesInversionOperationCompleted = AddressOf Me.OnSuministroLRBienesInversionOperationCompleted
            End If
            ' Same method-name lookup as the synchronous call; the result arrives through the
            ' callback on the captured synchronization context.
            Me.InvokeAsync("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1}, Me.SuministroLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base's completion object; errors and cancellation arrive here as data in
        ''' that object rather than as exceptions.
        ''' </summary>
        Private Sub OnSuministroLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing when no handler is attached; the
            ' completed result is then discarded without error.
            If (Not (Me.SuministroLRBienesInversionCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
                ' holds for callbacks registered above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results array, error, cancelled flag and userState through unchanged.
                ' The reply is not unwrapped or checked here, so reading it is left to the event
                ' args and the handler.
                RaiseEvent SuministroLRBienesInversionCompleted(Me, New SuministroLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No element name is given, so the parameter name BajaLRBienesInversion becomes the
        ''' request element name; renaming the parameter changes the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal BajaLRBienesInversion As BajaLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaBienesInversionType
            ' Blocks until the reply arrives; the BajaLRBienesInversion argument becomes the
            ' entire SOAP body.
            Dim results() As Object = Me.Invoke("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion})
            ' The bare reply is a single RespuestaLRBajaBienesInversion element, found at index 0
            ' and cast to its response type.
            Return CType(results(0),RespuestaLRBajaBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Cancellation counterpart of the overload without state; Nothing is passed as userState.
        ''' </summary>
        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion)
            Me.AnulacionLRBienesInversionAsync(BajaLRBienesInversion, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup and InvokeAsync call as the submission, keyed on the
        ''' AnulacionLRBienesInversion method name so that method's attributes drive serialization.
        ''' </summary>
        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion, ByVal userState As Object)
            If (Me.AnulacionLRBienesInversionOperationCompleted Is Nothing) Then
                Me.AnulacionLRBienesInversionOperationCompleted = AddressOf Me.OnAnulacionLRBienesInversionOperationCompleted
            End If
            ' The request array holds exactly one element, matching the method's single parameter.
            Me.InvokeAsync("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion}, Me.AnulacionLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous cancellation request, whatever its outcome.
        ''' </summary>
        Private Sub OnAnulacionLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' Same rule as the submission callback: without a handler the cancellation reply is
            ' dropped.
            If (Not (Me.AnulacionLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any error is forwarded inside the event args, so a failed cancellation is
                ' visible only to handlers that inspect it.
                RaiseEvent AnulacionLRBienesInversionCompleted(Me, New AnulacionLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The query request uses the ConsultaLR namespace and its reply uses RespuestaConsultaLR,
        ''' while submission and cancellation share SuministroLR and RespuestaSuministro. The body
        ''' element is named ConsultaLRBienesInversion even though the class is
        ''' LRConsultaBienesInversionType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRBienesInversionType
            ' Blocks until the query reply arrives; a SOAP fault surfaces as an exception, as it
            ' does for the other operations.
            Dim results() As Object = Me.Invoke("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1})
            ' The single bare reply element is cast to RespuestaConsultaLRBienesInversionType.
            Return CType(results(0),RespuestaConsultaLRBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Query overload without state, forwarding Nothing as userState.
        ''' </summary>
        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType)
            Me.ConsultaLRBienesInversionAsync(ConsultaLRBienesInversion1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns without waiting; the query reply arrives only through
        ''' ConsultaLRBienesInversionCompleted.
        ''' </summary>
        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType, ByVal userState As Object)
            If (Me.ConsultaLRBienesInversionOperationCompleted Is Nothing) Then
                Me.ConsultaLRBienesInversionOperationCompleted = AddressOf Me.OnConsultaLRBienesInversionOperationCompleted
            End If
            ' One-element argument array, in the same order as the synchronous call's parameter
            ' list.
            Me.InvokeAsync("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1}, Me.ConsultaLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous query, whether it succeeded or not.
        ''' </summary>
        Private Sub OnConsultaLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' Without a handler the query reply, including any error, is dropped.
            If (Not (Me.ConsultaLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the query's own event args from the base's four values and raises the
                ' event.
                RaiseEvent ConsultaLRBienesInversionCompleted(Me, New ConsultaLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base, which cancels the pending call started with this same userState
        ''' object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Blocking Invoke calls are not reached by this; only pending InvokeAsync calls are.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return False before any parsing, so a client with no Url
            ' yet never counts as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Relative or malformed text makes the Uri constructor throw UriFormatException, which
            ' reaches the constructor or Url setter that asked.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is either the explicit one or the scheme default, 80 for http and 443 for
            ' https, so a url without a port is never local here.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Partial Public Class SuministroLRBienesInversion
        Inherits SuministroInformacion
        
        ''' <summary>
        ''' Records are written in array order and read back in document order; an empty array
        ''' writes no elements, the same as Nothing.
        ''' </summary>
        Private registroLRBienesInversionField() As LRBienesInversionType
        
        ''' <summary>
        ''' XmlElement on an array writes each record as a repeated RegistroLRBienesInversion
        ''' element with no wrapper; a Nothing array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBienesInversion")>  _
        Public Property RegistroLRBienesInversion() As LRBienesInversionType()
            Get
                ' Returns the stored array itself, so changing its elements after a read changes
                ' what the next serialization sends.
                Return Me.registroLRBienesInversionField
            End Get
            Set
                ' Stores the caller's array without copying it, so later changes the caller makes
                ' to it show up in the request.
                Me.registroLRBienesInversionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRBienesInversionType
        Inherits RegistroSii
        
        ''' <summary>
        ''' No XmlElement attribute renames these members, so their element names are the property
        ''' names IDFactura and BienesInversion. They are written after any members inherited from
        ''' RegistroSii.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' If left Nothing, this element is omitted from the request.
        ''' </summary>
        Private bienesInversionField As BienDeInversionType
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set
                Me.bienesInversionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaComunitariaType
        
        ''' <summary>
        ''' These members are serialized in the SuministroInformacion namespace given on this class,
        ''' not in the SuministroLR namespace of the record that holds it.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        ''' <summary>
        ''' Sent exactly as set; Nothing omits the element.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Issue date is a plain string and is not checked or converted before sending.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        ''' <summary>
        ''' Sent as given, with no trimming or length check here; Nothing omits the element.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Typed Object so it can hold either form of identifier; the Item property decides which
        ''' runtime types the serializer accepts.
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
        ''' The serializer picks the element name from the runtime type: a String is written as NIF,
        ''' an IDOtroType as IDOtro. Any other type fails at serialization; Nothing writes neither.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' Any Object is accepted here; an unsupported type is rejected only when Invoke
                ' serializes the request.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDOtroType
        
        ''' <summary>
        ''' Whether this is written is decided by CodigoPaisSpecified, not by its value.
        ''' </summary>
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Backing field for the serializer's specified pattern; not itself serialized.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike CodigoPais, this member has no Specified companion.
        ''' </summary>
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        
        ''' <summary>
        ''' The identifier text is sent exactly as set.
        ''' </summary>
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
        ''' CodigoPais is written only when this is True; it starts False, so setting CodigoPais
        ''' alone emits nothing. On reading it is True only if the element was present.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' Payments and collections share DatosPagoCobroType; only the element name differs,
        ''' DatosPago here and DatosCobro in the collections record.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPagoCobroType
        
        ''' <summary>
        ''' Date kept as text and sent exactly as given, with no parsing or formatting here.
        ''' </summary>
        Private fechaField As String
        
        ''' <summary>
        ''' Amount kept as text and written exactly as set; no culture-based number formatting or
        ''' validation happens here.
        ''' </summary>
        Private importeField As String
        
        ''' <summary>
        ''' The element name Medio comes from the property name, since no attribute renames it.
        ''' </summary>
        Private medioField As MedioPagoType
        
        ''' <summary>
        ''' Cuenta_O_Medio is used as the element name exactly as written, underscores included,
        ''' since no attribute renames it.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacion2Type
        
        ''' <summary>
        ''' Shared by every query response record here, so a change affects payments, collections,
        ''' properties and insurance replies alike.
        ''' </summary>
        Private nIFPresentadorField As String
        
        ''' <summary>
        ''' Held as text rather than as a date, so it is read back exactly as the service wrote it.
        ''' </summary>
        Private timestampPresentacionField As String
        
        ''' <summary>
        ''' Held as text and returned exactly as received.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' The element is named DatosInmueblesAdicionales, after the property.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosInmuebleType
        
        ''' <summary>
        ''' Element names here are the property names SituacionInmueble and ReferenciaCatastral, in
        ''' the SuministroInformacion namespace.
        ''' </summary>
        Private situacionInmuebleField As SituacionInmuebleType
        
        ''' <summary>
        ''' Held and sent as plain text, with no format check.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType1
        
        ''' <summary>
        ''' The XML type name is RespuestaOperacionesSegurosType; the trailing 1 exists only in the
        ''' VB class name, so renaming the class leaves the XML unchanged.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' The total amount is held as text and read back exactly as received, with no number
        ''' parsing.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' If left Nothing, the EntidadSucedida element is omitted when serialized.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' If left Nothing, the Contraparte element is omitted when serialized.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaType
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Written as its own element alongside the NIF or IDOtro chosen in Item; Nothing omits it.
        ''' </summary>
        Private nIFRepresentanteField As String
        
        ''' <summary>
        ''' Holds a String or an IDOtroType; the Item property picks the element name from whichever
        ''' it is.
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
        
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same choice as the issuer's Item: String becomes NIF, IDOtroType becomes IDOtro,
        ''' anything else fails to serialize.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' Accepts any Object; the type is checked only when the object is serialized.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaUnicaESType
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' A plain string, so this party can be identified only by NIF, never by IDOtro.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Of the query records here, only this one carries a state member next to its data and
        ''' submission details.
        ''' </summary>
        Private estadoOperacionesSegurosField As EstadoFactura2Type
        
        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set
                Me.datosOperacionesSegurosField = value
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
        
        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class
    
End Namespace
