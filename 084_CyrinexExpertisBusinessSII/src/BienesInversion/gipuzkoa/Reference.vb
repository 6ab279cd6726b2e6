' Provides siiService, a SOAP client with three operations (SuministroLRBienesInversion,
' AnulacionLRBienesInversion and ConsultaLRBienesInversion), each callable synchronously or
' asynchronously, along with the XML-serializable classes that carry their request and response
' data. A caller builds a request object graph and passes it to an operation. The
' SoapHttpClientProtocol base class then serializes that graph as the SOAP body, posts it to Url
' and deserializes the reply into the typed response class. Asynchronous calls return at once, and
' completion comes back through a per-operation SendOrPostCallback that raises the matching
' Completed event. The only state shared inside the client is useDefaultCredentialsSetExplicitly,
' which the constructor, Url and UseDefaultCredentials use together to decide whether default
' credentials stay on when the endpoint moves away from a localhost address.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace BienesInversion.gipuzkoa
    
    ''' <summary>
    ''' The XmlInclude list tells the XML serializer about these types up front, so objects of them
    ''' can be written and read where the declared member type is a base class rather than the
    ''' concrete one. The binding name and namespace tie this proxy to one binding of the service
    ''' description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroBienesInversion.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Stays Nothing until the first SuministroLRBienesInversionAsync call. That call creates
        ''' it once, and every later asynchronous call of the same operation reuses the same
        ''' delegate.
        ''' </summary>
        Private SuministroLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Created lazily on the first AnulacionLRBienesInversionAsync call and reused afterwards,
        ''' the same way as the Suministro callback field.
        ''' </summary>
        Private AnulacionLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Created lazily on the first ConsultaLRBienesInversionAsync call and reused afterwards,
        ''' the same way as the other two callback fields.
        ''' </summary>
        Private ConsultaLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False means default credentials were switched on only because the URL pointed at
        ''' localhost, so the Url setter may switch them off again. True means a caller (or the
        ''' constructor, for non-local URLs) made the choice, so the Url setter leaves it alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings, then sets up credentials. A localhost
        ''' endpoint on a port of 1024 or above gets default credentials automatically. Any other
        ''' endpoint keeps the base class default, and that choice is marked as explicit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, not just the base property,
            ' so the local-to-remote credential check also applies to this first assignment.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_BienesInversion_gipuzkoa_siiService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowed property also sets useDefaultCredentialsSetExplicitly to
                ' True, so the next line must follow it to mark this choice as automatic.
                ' Reversing the two lines would leave the flag True and stop the Url setter from
                ' ever turning these credentials off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as an explicit choice, so later Url changes never
                ' alter UseDefaultCredentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: code that holds this object through a SoapHttpClientProtocol or
        ''' base-class reference sets the base Url directly and skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is used so the flag stays False. A later move back to a
                    ' local URL does not turn default credentials on again, because only the
                    ' constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored after the check, because the check needs the old value
                ' from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also shadowed, so only assignments made through a siiService reference mark the choice
        ''' as explicit. Any assignment through it, True or False, stops the Url setter from
        ''' changing credentials later.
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
        ''' Raised from OnSuministroLRBienesInversionOperationCompleted once per finished
        ''' asynchronous call. If nothing is subscribed when the call finishes, the outcome,
        ''' including any error, is dropped.
        ''' </summary>
        Public Event SuministroLRBienesInversionCompleted As SuministroLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnAnulacionLRBienesInversionOperationCompleted under the same rules as
        ''' SuministroLRBienesInversionCompleted.
        ''' </summary>
        Public Event AnulacionLRBienesInversionCompleted As AnulacionLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnConsultaLRBienesInversionOperationCompleted under the same rules as
        ''' SuministroLRBienesInversionCompleted.
        ''' </summary>
        Public Event ConsultaLRBienesInversionCompleted As ConsultaLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with Bare parameters: the argument is written as the whole SOAP body
        ''' element, named and namespaced by the parameter's XmlElement attribute. The reply body
        ''' element is read back as the return type. The empty first argument sends an empty
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("SuministroLRBienesInversion", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBienesInversion", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBienesInversionType
            ' Invoke runs the HTTP request on the calling thread and blocks until the reply
            ' arrives. A SOAP fault or transport failure surfaces as an exception from this call
            ' rather than as a return value.
            Dim results() As Object = Me.Invoke("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1})
            ' With Bare style the reply has a single body element, so the response object is
            ' always at index 0.
            Return CType(results(0),RespuestaLRBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. It gives the call no token that
        ''' CancelAsync could use to single it out.
        ''' </summary>
        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion)
            Me.SuministroLRBienesInversionAsync(SuministroLRBienesInversion1, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState passed here comes back unchanged in the Completed event args and is the
        ''' token CancelAsync uses to pick this call.
        ''' </summary>
        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion, ByVal userState As Object)
            ' The delegate is built once per instance, so repeated asynchronous calls do not
            ' allocate a new callback each time.
            If (Me.SuministroLRBienesInversionOperationCompleted Is Nothing) Then
                Me.SuministroLRBienesInversionOperationCompleted = AddressOf Me.OnSuministroLRBienesInversionOperationCompleted
            End If
            ' Uses the same operation name and argument layout as the synchronous call. The base
            ' class runs the request in the background and posts the callback when it finishes, so
            ' this method returns before any reply.
            Me.InvokeAsync("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1}, Me.SuministroLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class completion data as a plain Object and repackages it into the
        ''' operation-specific event args.
        ''' </summary>
        Private Sub OnSuministroLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' SuministroLRBienesInversionCompletedEvent is the backing field Visual Basic creates
            ' for the event. It is Nothing when no handler is attached, and in that case nothing
            ' is raised.
            If (Not (Me.SuministroLRBienesInversionCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs to this callback, so the cast
                ' holds for completions started by SuministroLRBienesInversionAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through as they are. A
                ' handler has to check Error and Cancelled before reading the typed result.
                RaiseEvent SuministroLRBienesInversionCompleted(Me, New SuministroLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding style as SuministroLRBienesInversion: bare document/literal with an empty
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRBienesInversion As BajaLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaBienesInversion", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaBienesInversionType
            ' Blocks until the reply arrives. Faults and transport errors are raised as
            ' exceptions.
            Dim results() As Object = Me.Invoke("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion})
            ' The single reply element is cast to RespuestaLRBajaBienesInversionType.
            Return CType(results(0),RespuestaLRBajaBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be cancelled individually by token.
        ''' </summary>
        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion)
            Me.AnulacionLRBienesInversionAsync(BajaLRBienesInversion, Nothing)
        End Sub
        
        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion, ByVal userState As Object)
            ' Lazy, one-time creation of the completion delegate for this operation.
            If (Me.AnulacionLRBienesInversionOperationCompleted Is Nothing) Then
                Me.AnulacionLRBienesInversionOperationCompleted = AddressOf Me.OnAnulacionLRBienesInversionOperationCompleted
            End If
            ' Starts the request in the background and returns immediately. The result arrives
            ' through OnAnulacionLRBienesInversionOperationCompleted.
            Me.InvokeAsync("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion}, Me.AnulacionLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base class completion data into
        ''' AnulacionLRBienesInversionCompletedEventArgs.
        ''' </summary>
        Private Sub OnAnulacionLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' Checks the hidden backing field of AnulacionLRBienesInversionCompleted. With no
            ' subscribers, the completion is ignored.
            If (Not (Me.AnulacionLRBienesInversionCompletedEvent) Is Nothing) Then
                ' The callback argument from InvokeAsync is InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw results array plus error, cancellation and user
                ' state, unchanged.
                RaiseEvent AnulacionLRBienesInversionCompleted(Me, New AnulacionLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same bare document/literal binding as the other two operations. The request type here is
        ''' LRConsultaBienesInversionType, not a class named after the element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRBienesInversion", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRBienesInversion", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRBienesInversionType
            ' Blocks until the reply arrives. Faults and transport errors are raised as
            ' exceptions.
            Dim results() As Object = Me.Invoke("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1})
            ' The single reply element is cast to RespuestaConsultaLRBienesInversionType.
            Return CType(results(0),RespuestaConsultaLRBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so CancelAsync cannot single out this call.
        ''' </summary>
        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType)
            Me.ConsultaLRBienesInversionAsync(ConsultaLRBienesInversion1, Nothing)
        End Sub
        
        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType, ByVal userState As Object)
            ' Lazy, one-time creation of the completion delegate for this operation.
            If (Me.ConsultaLRBienesInversionOperationCompleted Is Nothing) Then
                Me.ConsultaLRBienesInversionOperationCompleted = AddressOf Me.OnConsultaLRBienesInversionOperationCompleted
            End If
            ' Starts the request in the background. The result arrives through
            ' OnConsultaLRBienesInversionOperationCompleted.
            Me.InvokeAsync("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1}, Me.ConsultaLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base class completion data into
        ''' ConsultaLRBienesInversionCompletedEventArgs.
        ''' </summary>
        Private Sub OnConsultaLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' Checks the hidden backing field of ConsultaLRBienesInversionCompleted. With no
            ' subscribers, the completion is ignored.
            If (Not (Me.ConsultaLRBienesInversionCompletedEvent) Is Nothing) Then
                ' The callback argument from InvokeAsync is InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancellation flag and user state are passed on unchanged.
                RaiseEvent ConsultaLRBienesInversionCompleted(Me, New ConsultaLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending asynchronous call that was started
        ''' with this same userState. That call's Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at localhost on a port of 1024 or above. Both the
        ''' constructor and the Url setter rely on it to manage default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, counts as not local and returns before
            ' the URL is parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri requires an absolute, well-formed URL. Anything else throws
            ' UriFormatException here, and the exception propagates out of the constructor or the
            ' Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Anonymous XML type: it has no named schema type of its own and is serialized only as the
    ''' root request element of SuministroLRBienesInversion, under the namespace set here. Its other
    ''' content comes from SuministroInformacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class SuministroLRBienesInversion
        Inherits SuministroInformacion
        
        ''' <summary>
        ''' Nothing or an empty array both result in no RegistroLRBienesInversion elements being
        ''' written.
        ''' </summary>
        Private registroLRBienesInversionField() As LRBienesInversionType
        
        ''' <summary>
        ''' An XmlElement attribute on an array writes each item as a sibling
        ''' RegistroLRBienesInversion element with no wrapping element. On reading, all those
        ''' siblings are collected back into this array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBienesInversion")>  _
        Public Property RegistroLRBienesInversion() As LRBienesInversionType()
            Get
                Return Me.registroLRBienesInversionField
            End Get
            Set
                Me.registroLRBienesInversionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the request: the identifier of an invoice together with its investment-goods
    ''' data. It adds these to whatever RegistroSii carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class LRBienesInversionType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Nothing leaves the IDFactura element out of the XML.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Nothing leaves the BienesInversion element out of the XML.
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
    
    ''' <summary>
    ''' Identifies an invoice by issuer, series number and issue date. The date is kept as text, so
    ''' any format rule is up to the caller because this class checks nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaType
        
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        ''' <summary>
        ''' Written exactly as given. The serializer does not trim or validate it.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Plain string with no date parsing, so the caller must supply whatever text form the
        ''' service expects.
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
    ''' Anonymous type for the issuer element inside IDFacturaComunitariaType. It pairs a name with
    ''' exactly one identifier held in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds either a String or an IDOtroType. The runtime type of the value chooses which XML
        ''' element is written.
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
        ''' Choice mapping: a String is written as NIF, and an IDOtroType as IDOtro. When reading,
        ''' whichever element is present sets Item to the matching type. A value of any other type
        ''' cannot be serialized, and Nothing writes neither element.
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
    ''' Identifier for a party that is not identified by NIF: an optional country code, an
    ''' identifier kind and the identifier text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDOtroType
        
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Backing field for the Specified switch. Because it is False by default, CodigoPais is
        ''' left out of the XML unless a caller sets CodigoPaisSpecified.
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
        ''' Follows the XmlSerializer Specified convention. CodigoPais is written only while this is
        ''' True, and on reading it becomes True only if the element was present. Setting CodigoPais
        ''' alone does not make it appear in the XML.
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
    ''' One payment record in a query response. It pairs the payment data with the details of the
    ''' submission that registered it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaPagosType
        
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
    
    ''' <summary>
    ''' Payment or collection details, shared by the Pagos and Cobros response records. The date and
    ''' amount are held as text, so formatting and decimal separators are the caller's
    ''' responsibility.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType
        
        Private fechaField As String
        
        ''' <summary>
        ''' Stored as a string, so no numeric rounding or culture conversion takes place on this
        ''' side. The value is sent and received exactly as text.
        ''' </summary>
        Private importeField As String
        
        Private medioField As MedioPagoType
        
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
    ''' Submission details returned with each response record. All three values are plain strings
    ''' read back from the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacion2Type
        
        Private nIFPresentadorField As String
        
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
    ''' Response record that pairs additional property data with the submission that registered it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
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
    ''' Property description: a situation value plus a text reference. Either one may be Nothing,
    ''' and in that case its element is left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosInmuebleType
        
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
    ''' Collection counterpart of RegistroRespuestaConsultaPagosType. It uses the same
    ''' DatosPagoCobroType, but under the element name DatosCobro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosType
        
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
    ''' The XmlType TypeName maps this class to the XML type RespuestaOperacionesSegurosType. The VB
    ''' name keeps its trailing 1, and the XML still uses the name without it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType1
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Amount kept as text, so it is sent and received without numeric conversion.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Uses PersonaFisicaJuridicaUnicaESType, which allows only a name and an NIF string, not
        ''' the IDOtro alternative.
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
    ''' Party with a name, an optional representative NIF and one identifier held in Item, chosen
    ''' the same way as in IDFacturaComunitariaTypeIDEmisorFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaType
        
        Private nombreRazonField As String
        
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
        ''' A String is written as NIF, and an IDOtroType as IDOtro. The order of the two attributes
        ''' does not change which element a value maps to. Nothing writes neither element.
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
    ''' Simpler party form with only a name and an NIF string. It has no choice member, so every
    ''' instance serializes the same way.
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
    ''' Response record for these operations. It combines the operation data, the submission details
    ''' and a state value of type EstadoFactura2Type in one entry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Nothing leaves the EstadoOperacionesSeguros element out when serializing. After a reply,
        ''' it stays Nothing if the service sent no such element.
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
