' Provides a SOAP client for a web service with three operations (submitting records, cancelling
' records and querying them), plus the XML-serializable classes that carry the request and
' response bodies. A caller builds a request object, for example a SuministroLRBienesInversion
' holding an array of LRBienesInversionType records, and passes it to the matching siiService
' method. That method hands it to the inherited Invoke, which writes it as XML using the
' attributes on the classes, sends it to Url, and reads the reply back into the response class.
' Each operation also has an Async form that returns at once and later raises a Completed event.
' The Url and UseDefaultCredentials properties share a flag that decides whether a change of
' endpoint also switches off default credentials.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.SII.BienesInversion
    
    ''' <summary>
    ''' The XmlInclude list registers the shown and base request and response types with the
    ''' serializer up front, so an instance of a derived class such as SuministroLRBienesInversion
    ''' can be written where its base type SuministroInformacion is declared. A new derived payload
    ''' type must be added here or serialization of it fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroBienesInversion.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the asynchronous submission, created on first use by
        ''' SuministroLRBienesInversionAsync and reused for every later call on this instance.
        ''' </summary>
        Private SuministroLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for the asynchronous cancellation, created lazily the same way and
        ''' shared by all calls on this instance.
        ''' </summary>
        Private AnulacionLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for the asynchronous query, created lazily and shared by all calls
        ''' on this instance.
        ''' </summary>
        Private ConsultaLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on by the constructor for a local
        ''' endpoint and the caller has not set them. The Url setter uses it to undo that automatic
        ''' choice when moving to a non-local endpoint, and leaves any choice the caller made alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Order matters here: the endpoint is assigned first, then the credential choice is made
        ''' from it.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter. At this point the base Url has not been
            ' assigned and the flag is False, so the setter's first test sees no local URL and
            ' credentials are not touched. A setting value that is not an absolute URI makes the
            ' next line throw when it is parsed.
            Me.Url = My.MySettings.Default.Lornezo_Business_SII_BienesInversion_siiService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any non-local endpoint, credentials are left at the base default and marked
                ' as explicitly chosen, so later Url changes never alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that switching endpoints can also reset credentials the
        ''' constructor enabled. Code that holds this object typed as the base class calls the base
        ''' property and skips that logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Writing through
                    ' Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check has to read the old
                ' value through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, even of the value already in place,
        ''' records that the caller chose the credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set, the Url setter never changes credentials again for the life of this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only after an asynchronous submission finishes. Synchronous calls return their
        ''' result and raise no event.
        ''' </summary>
        Public Event SuministroLRBienesInversionCompleted As SuministroLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Raised only after an asynchronous cancellation finishes.
        ''' </summary>
        Public Event AnulacionLRBienesInversionCompleted As AnulacionLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Raised only after an asynchronous query finishes.
        ''' </summary>
        Public Event ConsultaLRBienesInversionCompleted As ConsultaLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Empty SOAP action, literal use and bare parameter style: the argument is written
        ''' directly as the body element named in its XmlElement attribute, with no wrapper element
        ''' named after the method. The reply body element is mapped to the return type the same
        ''' way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("SuministroLRBienesInversion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
                "nes/es/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBienesInversion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
            "nes/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRBienesInversionType
            ' Invoke finds this method's serialization settings by the name passed in, so the
            ' string must match the method name exactly. It blocks until the reply arrives and
            ' throws on a SOAP fault or a transport error.
            Dim results() As Object = Me.Invoke("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1})
            ' The first entry is the deserialized reply body. If the reply carries no such
            ' element, CType of Nothing yields Nothing, so callers should check the result for
            ' Nothing.
            Return CType(results(0),RespuestaLRBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with no user state, which gives CancelAsync no
        ''' token to pick this call out by.
        ''' </summary>
        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion)
            Me.SuministroLRBienesInversionAsync(SuministroLRBienesInversion1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The outcome, including any error, arrives only
        ''' through SuministroLRBienesInversionCompleted.
        ''' </summary>
        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion, ByVal userState As Object)
            ' The delegate is created once and cached, so repeated calls do not allocate a new
            ' callback each time.
            If (Me.SuministroLRBienesInversionOperationCompleted Is Nothing) Then
                Me.SuministroLRBienesInversionOperationCompleted = AddressOf Me.OnSuministroLRBienesInversionOperationCompleted
            End If
            ' The same operation name and argument array as the synchronous method. userState is
            ' passed back untouched in the completion arguments, so callers can match replies to
            ' requests.
            Me.InvokeAsync("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1}, Me.SuministroLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when an asynchronous submission ends, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnSuministroLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result is dropped, and so is any error, which then
            ' goes unseen.
            If (Not (Me.SuministroLRBienesInversionCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here, so the cast carries
                ' the results array, the error, the cancelled flag and the user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is handed on unconverted. The event arguments class is
                ' what exposes the reply to handlers.
                RaiseEvent SuministroLRBienesInversionCompleted(Me, New SuministroLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No element name is given for the parameter, so the body element takes the parameter's
        ''' own name, BajaLRBienesInversion. Renaming the parameter changes the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
                "nes/es/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal BajaLRBienesInversion As BajaLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaBienesInversion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
            "nes/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRBajaBienesInversionType
            ' Blocks until the reply arrives. Faults and transport errors surface as exceptions
            ' from Invoke.
            Dim results() As Object = Me.Invoke("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion})
            ' The first result entry is the cancellation reply, and it is Nothing if the body
            ' carries no matching element.
            Return CType(results(0),RespuestaLRBajaBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Starts the cancellation with no user state, so the outcome can only be told apart
        ''' through the Completed event.
        ''' </summary>
        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion)
            Me.AnulacionLRBienesInversionAsync(BajaLRBienesInversion, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately. The reply or the error is reported only through
        ''' AnulacionLRBienesInversionCompleted.
        ''' </summary>
        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion, ByVal userState As Object)
            ' Lazily creates and caches the delegate so every cancellation call on this instance
            ' shares it.
            If (Me.AnulacionLRBienesInversionOperationCompleted Is Nothing) Then
                Me.AnulacionLRBienesInversionOperationCompleted = AddressOf Me.OnAnulacionLRBienesInversionOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion}, Me.AnulacionLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous cancellation ends, with the base class's completion arguments.
        ''' </summary>
        Private Sub OnAnulacionLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the outcome, including errors, is discarded.
            If (Not (Me.AnulacionLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies results, error, cancelled flag and user state into the operation's own
                ' event arguments.
                RaiseEvent AnulacionLRBienesInversionCompleted(Me, New AnulacionLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request class is LRConsultaBienesInversionType, but the element written is
        ''' ConsultaLRBienesInversion. The element name comes from the attribute, not from the class
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRBienesInversion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
                "nes/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRBienesInversion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
            "nes/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRBienesInversionType
            ' Synchronous query; it blocks until the reply is read and throws on faults.
            Dim results() As Object = Me.Invoke("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1})
            ' Returns the deserialized query reply, or Nothing when the reply body has no matching
            ' element.
            Return CType(results(0),RespuestaConsultaLRBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Starts the query with no user state attached.
        ''' </summary>
        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType)
            Me.ConsultaLRBienesInversionAsync(ConsultaLRBienesInversion1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The query result is delivered only via
        ''' ConsultaLRBienesInversionCompleted.
        ''' </summary>
        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType, ByVal userState As Object)
            ' The callback delegate is built once and reused for every asynchronous query on this
            ' instance.
            If (Me.ConsultaLRBienesInversionOperationCompleted Is Nothing) Then
                Me.ConsultaLRBienesInversionOperationCompleted = AddressOf Me.OnConsultaLRBienesInversionOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1}, Me.ConsultaLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the base class when an asynchronous query completes, fails or is cancelled.
        ''' </summary>
        Private Sub OnConsultaLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' No subscribers means the query result or error is silently dropped.
            If (Not (Me.ConsultaLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw results and status on to subscribers, wrapped in the query's event
                ' arguments type.
                RaiseEvent ConsultaLRBienesInversionCompleted(Me, New ConsultaLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending asynchronous call that was started
        ''' with this same userState object. Calls started without a user state cannot be singled
        ''' out this way.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a local development server: host "localhost" in any
        ''' letter case, on a port of 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal urlString As String) As Boolean
            ' Nothing and the empty string return False before parsing, so the constructor and Url
            ' setter can pass an unset URL without an exception.
            If ((urlString Is Nothing)  _
                        OrElse (urlString Is String.Empty)) Then
                Return false
            End If
            ' Any other string must be an absolute URI, or the Uri constructor throws. The
            ' exception then escapes from the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(urlString)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for the submission operation. The anonymous XML type means the schema declares
    ''' this type inline in an element, so it is written under the element name given on the proxy
    ''' method's parameter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class SuministroLRBienesInversion
        Inherits SuministroInformacion
        
        ''' <summary>
        ''' Holds the records in order. Each entry is written as a repeated
        ''' RegistroLRBienesInversion element, and Nothing or an empty array writes none.
        ''' </summary>
        Private registroLRBienesInversionField() As LRBienesInversionType
        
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
    ''' One submitted record. The base RegistroSii content is written first, followed by the two
    ''' elements declared here in their property order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRBienesInversionType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Identifies the invoice the record refers to. It is written as the IDFactura element.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Detail of the record, written as the BienesInversion element.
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
    ''' Invoice identification made of issuer, series number and issue date. Every value is plain
    ''' text, so no format is checked before sending.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaType
        
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Kept as a string, so the date text is sent exactly as set, with no culture or date
        ''' conversion. Any required format has to be produced by the caller.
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
    ''' Issuer of the invoice: a name plus exactly one identifier element, chosen by the type of
    ''' Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds either a String or an IDOtroType. The serializer picks the element from the
        ''' runtime type: a String is written as NIF, an IDOtroType as IDOtro. When reading, the
        ''' element that is present decides which type is stored here.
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
        ''' Any value of another type, other than Nothing, makes serialization throw, because only
        ''' these two mappings exist.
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
    ''' Identifier for a party that is identified by country, identifier kind and identifier text
    ''' instead of by a NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDOtroType
        
        ''' <summary>
        ''' As a value type it always has a value, so whether it is sent is governed by
        ''' codigoPaisFieldSpecified.
        ''' </summary>
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' CodigoPais is written only when this is True. When reading, the serializer sets it to
        ''' True only if the element was present, so False means "absent", not the enum's default
        ''' value.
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
        ''' Excluded from the XML itself; the serializer uses it only by name convention to decide
        ''' whether CodigoPais is emitted.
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
    ''' One entry of a query reply: the payment data paired with the data about when and by whom it
    ''' was submitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
    ''' Payment or collection data, shared by the payment and collection reply entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType
        
        Private fechaField As String
        
        ''' <summary>
        ''' The amount is kept as text, so it is sent and received exactly as written, with no
        ''' numeric parsing or decimal separator conversion.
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
    ''' Submission receipt data returned in query replies: who submitted it, when it was submitted,
    ''' and a CSV code, all kept as raw strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
    ''' Query reply entry that pairs extra property data with its submission data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
    ''' Property data: a location value together with a reference string sent as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
    ''' Query reply entry for a collection. It has the same shape as the payment entry, but the data
    ''' element is named DatosCobro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
    ''' TypeName makes this class serialize under the XML type name RespuestaOperacionesSegurosType,
    ''' even though its name here ends in 1. The class can be renamed without changing the XML, as
    ''' long as TypeName is kept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType1
        
        ''' <summary>
        ''' Counterparty of the operation, identified through PersonaFisicaJuridicaType's choice of
        ''' NIF or IDOtro.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' The total is kept as text, so the value from the reply is not parsed or rounded.
        ''' </summary>
        Private importeTotalField As String
        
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
    ''' Party with a name, an optional representative NIF, and exactly one identifier chosen by
    ''' Item's runtime type: a String is written as NIF, an IDOtroType as IDOtro. Any other type
    ''' fails to serialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
    ''' Party identified only by a NIF string. Unlike PersonaFisicaJuridicaType, it has no IDOtro
    ''' alternative.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
    ''' Query reply entry for an operation: the operation data, its submission data and its status,
    ''' written in that element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
        
        Private datosPresentacionField As DatosPresentacion2Type
        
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
