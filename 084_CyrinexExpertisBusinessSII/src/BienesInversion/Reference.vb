' Wraps three SOAP operations of a remote service for registering, cancelling and querying
' capital-goods records, and defines the XML-serializable classes that carry their requests and
' responses. A caller fills a request object graph and calls a synchronous method. That method
' hands the object to Invoke, which serializes it as the bare SOAP body element named by the
' parameter's XmlElement attribute and returns the deserialized response object. Each Async method
' caches a completion delegate, starts InvokeAsync, and raises the matching Completed event when
' the call finishes. The constructor and the shadowing Url and UseDefaultCredentials properties
' share a flag that decides whether moving away from a local URL turns default credentials off.
' The data classes hold no logic: each is a property bag whose attributes map it onto a schema
' type, and some use an Object-typed Item whose runtime type picks which XML element is written.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BienesInversion
    
    ''' <summary>
    ''' The XmlInclude attributes register these types with the serializer, so instances of them can
    ''' appear where a base or broader declared type is expected. The binding name and namespace tie
    ''' the proxy to the service description. DebuggerStepThrough makes the debugger step over this
    ''' class's members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap"& _ 
        "licaciones/es/aeat/ssii/fact/ws/SuministroBienesInversion.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the asynchronous submit call; it stays Nothing until the first
        ''' SuministroLRBienesInversionAsync call and is then reused by every later call.
        ''' </summary>
        Private SuministroLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created, reused completion callback, used for the asynchronous cancellation
        ''' call.
        ''' </summary>
        Private AnulacionLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created, reused completion callback, used for the asynchronous query call.
        ''' </summary>
        Private ConsultaLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials were chosen on purpose, either by a caller through
        ''' UseDefaultCredentials or by the constructor for a non-local URL. False only while
        ''' default credentials were switched on implicitly because the URL was local. The Url
        ''' setter reads this flag to decide whether it may turn those credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This assignment runs through the shadowing Url setter below, not straight into the
            ' base property.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_BienesInversion_siiService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the previous line. The shadowing UseDefaultCredentials setter
                ' has just set the flag to True, so it is reset here to mark the choice as
                ' implicit. Without the reset, a later switch to a remote URL would keep sending
                ' default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local URL the flag is set to True up front, so no later Url change
                ' will ever alter the credential setting on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: this logic runs only when the property is reached through a
        ''' siiService reference, and code holding a base-class reference sets the base URL without
        ''' the check. Default credentials are cleared only when all three hold: the old URL is
        ''' local, credentials were enabled implicitly, and the new URL is not local. For example,
        ''' localhost:8080 followed by a remote host clears them, while localhost:8080 followed by
        ''' localhost:9090 keeps them.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase so the flag stays False. Moving back to a local URL
                    ' later does not turn the credentials on again, because only the constructor
                    ' does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check has to read the old
                ' value through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even one that repeats the current value, marks the choice as explicit.
        ''' From then on the Url setter never changes credentials.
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
        ''' These events fire only for calls started through the Async methods. Each one fires only
        ''' if at least one handler is attached when the call completes.
        ''' </summary>
        Public Event SuministroLRBienesInversionCompleted As SuministroLRBienesInversionCompletedEventHandler
        
        Public Event AnulacionLRBienesInversionCompleted As AnulacionLRBienesInversionCompletedEventHandler
        
        Public Event ConsultaLRBienesInversionCompleted As ConsultaLRBienesInversionCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with bare parameters: the request object itself becomes the SOAP body
        ''' element SuministroLRBienesInversion in the SuministroLR schema namespace, and the
        ''' response body element RespuestaLRBienesInversion is read back as the return type. The
        ''' empty first argument sends an empty SOAPAction. A SOAP fault or transport failure comes
        ''' out of Invoke as an exception, not as a return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("SuministroLRBienesInversion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci"& _ 
            "ones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
                    ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBienesInve"& _ 
                "rsion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
                "/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRBienesInversionType
            ' The string must equal this method's name, because Invoke uses it to find this
            ' method's SOAP metadata. The single request object is wrapped in a one-element
            ' argument array.
            Dim results() As Object = Me.Invoke("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1})
            ' Invoke returns the response parts as an array, and with a bare single return value
            ' the deserialized response is at index 0.
            Return CType(results(0),RespuestaLRBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion)
            Me.SuministroLRBienesInversionAsync(SuministroLRBienesInversion1, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is bound on first use only, so repeated calls reuse one instance.
        ''' InvokeAsync returns at once and later calls
        ''' OnSuministroLRBienesInversionOperationCompleted with the outcome.
        ''' </summary>
        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion, ByVal userState As Object)
            If (Me.SuministroLRBienesInversionOperationCompleted Is Nothing) Then
                Me.SuministroLRBienesInversionOperationCompleted = AddressOf Me.OnSuministroLRBienesInversionOperationCompleted
            End If
            ' The userState travels unchanged into the completion arguments and is also the key
            ' that CancelAsync uses to find this call.
            Me.InvokeAsync("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1}, Me.SuministroLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the library's InvokeCompletedEventArgs and repackages its Results array, Error,
        ''' Cancelled flag and UserState into the operation's own event arguments. If no handler is
        ''' attached, the outcome, including any error, is silently dropped.
        ''' </summary>
        Private Sub OnSuministroLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' SuministroLRBienesInversionCompletedEvent is the hidden field Visual Basic creates
            ' for the event, so this test checks for attached handlers before building the
            ' arguments.
            If (Not (Me.SuministroLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRBienesInversionCompleted(Me, New SuministroLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter's XmlElement attribute gives only a namespace, so the SOAP body element
        ''' takes its name from the parameter itself, BajaLRBienesInversion. Renaming that parameter
        ''' would change the XML sent. The response element RespuestaLRBajaBienesInversion is
        ''' deserialized as the return type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
            "es/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
                    ByVal BajaLRBienesInversion As BajaLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaBienesInversion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet"& _ 
                "/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRBajaBienesInversionType
            ' The operation name string must match this method's name for Invoke to find its
            ' metadata.
            Dim results() As Object = Me.Invoke("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion})
            ' Index 0 holds the deserialized cancellation response, in the same way as for the
            ' submit call.
            Return CType(results(0),RespuestaLRBajaBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the cancellation with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion)
            Me.AnulacionLRBienesInversionAsync(BajaLRBienesInversion, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds and reuses the cancellation callback, then starts the call without waiting
        ''' for it.
        ''' </summary>
        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion, ByVal userState As Object)
            If (Me.AnulacionLRBienesInversionOperationCompleted Is Nothing) Then
                Me.AnulacionLRBienesInversionOperationCompleted = AddressOf Me.OnAnulacionLRBienesInversionOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion}, Me.AnulacionLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the cancellation outcome to handlers of AnulacionLRBienesInversionCompleted, or
        ''' drops it if there are none.
        ''' </summary>
        Private Sub OnAnulacionLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field of the event, so arguments are built only when
            ' someone listens.
            If (Not (Me.AnulacionLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRBienesInversionCompleted(Me, New AnulacionLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type LRConsultaBienesInversionType is serialized under the element name
        ''' ConsultaLRBienesInversion in the ConsultaLR schema namespace. The reply element
        ''' RespuestaConsultaLRBienesInversion comes from the RespuestaConsultaLR namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRBienesInversion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci"& _ 
            "ones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
                    ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRBienesI"& _ 
                "nversion", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
                "es/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRBienesInversionType
            ' The operation name string must match this method's name for Invoke to find its
            ' metadata.
            Dim results() As Object = Me.Invoke("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1})
            ' Index 0 holds the deserialized query response.
            Return CType(results(0),RespuestaConsultaLRBienesInversionType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the query with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType)
            Me.ConsultaLRBienesInversionAsync(ConsultaLRBienesInversion1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds and reuses the query callback, then starts the call without waiting for it.
        ''' </summary>
        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType, ByVal userState As Object)
            If (Me.ConsultaLRBienesInversionOperationCompleted Is Nothing) Then
                Me.ConsultaLRBienesInversionOperationCompleted = AddressOf Me.OnConsultaLRBienesInversionOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1}, Me.ConsultaLRBienesInversionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the query outcome to handlers of ConsultaLRBienesInversionCompleted, or drops
        ''' it if there are none.
        ''' </summary>
        Private Sub OnConsultaLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field of the event, so arguments are built only when
            ' someone listens.
            If (Not (Me.ConsultaLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRBienesInversionCompleted(Me, New ConsultaLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only forwards to the base class. To cancel a pending Async call, pass the same userState
        ''' object that was given when the call started.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException. That
            ' exception leaves the calling constructor or Url setter before any state has changed.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Root request object for the submit operation. AnonymousType means its schema type is
    ''' declared inline under the element, so it has no named XML type of its own. It inherits
    ''' whatever members SuministroInformacion declares, and those are serialized along with the
    ''' records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci"& _ 
        "ones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class SuministroLRBienesInversion
        Inherits SuministroInformacion
        
        ''' <summary>
        ''' Because the attribute is on an array property, each record is written as a repeated
        ''' RegistroLRBienesInversion element with no wrapping element. A Nothing array writes no
        ''' record elements.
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
    ''' One record in a submit request: it pairs the invoice identification with the capital-good
    ''' data and inherits the members of RegistroSii.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRBienesInversionType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private bienesInversionField As BienDeInversionType
        
        ''' <summary>
        ''' Identifies the invoice the capital-good record belongs to. If left Nothing, no IDFactura
        ''' element is written.
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Capital-good details for this record. If left Nothing, the element is omitted.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaType
        
        ''' <summary>
        ''' Issuer details, held in a nested class that is defined inline in the schema.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' The issue date is a String, not a Date, so the text set here is written verbatim and
        ''' nothing in this class checks its format.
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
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
        ''' The two XmlElement attributes form a choice keyed on runtime type. A String is written
        ''' as a NIF element and an IDOtroType as an IDOtro element. Any other type makes
        ''' serialization throw InvalidOperationException, and Nothing writes neither element. On
        ''' reading, the element name decides which type Item receives.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDOtroType
        
        ''' <summary>
        ''' Optional element. It is written only when CodigoPaisSpecified is True.
        ''' </summary>
        Private codigoPaisField As Global.Cyrinex.Expertis.Business.SII.BienesInversion.CountryType2
        
        Private codigoPaisFieldSpecified As Boolean
        
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        
        Private idField As String
        
        Public Property CodigoPais() As Global.Cyrinex.Expertis.Business.SII.BienesInversion.CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Standard serializer pattern for an optional value-type element. Setting CodigoPais alone
        ''' does not make it appear: with CodigoPais assigned but this flag left False, the element
        ''' is omitted. When reading, the flag becomes True only if the element was present.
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
        
        ''' <summary>
        ''' This enum property has no Specified companion, so it is always written, and its default
        ''' value goes out if it is never set.
        ''' </summary>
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
    ''' One payment entry returned by a query, together with the details of the submission that
    ''' registered it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
    ''' Payment or collection data shared by both the payment and the collection response records.
    ''' Fecha and Importe are strings, so the date and amount text, including the decimal separator,
    ''' is passed through exactly as set or received.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType
        
        Private fechaField As String
        
        Private importeField As String
        
        Private medioField As Global.Cyrinex.Expertis.Business.SII.BienesInversion.MedioPagoType
        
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
        
        ''' <summary>
        ''' Payment method enum with no Specified companion, so a value is always serialized, even
        ''' if it was never assigned.
        ''' </summary>
        Public Property Medio() As Global.Cyrinex.Expertis.Business.SII.BienesInversion.MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set
                Me.medioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text holding the account or other payment means that goes with Medio.
        ''' </summary>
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
    ''' Details of a registered submission as returned in query responses: submitter tax number,
    ''' timestamp and verification code, all kept as received text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
        
        ''' <summary>
        ''' The timestamp is kept as a String, so no date parsing happens during deserialization and
        ''' its original format is preserved.
        ''' </summary>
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
    ''' One additional property entry returned by a query, paired with the submission details that
    ''' registered it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
    ''' Property data: a location code plus a cadastral reference string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DatosInmuebleType
        
        Private situacionInmuebleField As SituacionInmuebleType
        
        Private referenciaCatastralField As String
        
        ''' <summary>
        ''' Enum with no Specified companion, so it is always serialized.
        ''' </summary>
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
    ''' One collection entry returned by a query, mirroring the payment record but with the data
    ''' under DatosCobro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
    ''' TypeName sets the XML type name explicitly, so the numeric suffix on the class name never
    ''' appears in XML. Renaming the class does not change the wire format, but editing TypeName
    ''' does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType1
        
        ''' <summary>
        ''' Counterparty, which may be identified by a national tax number or a foreign
        ''' identification through PersonaFisicaJuridicaType.Item.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Operation key enum with no Specified companion, so it is always written.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' The total amount is kept as text, passed through without numeric parsing.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Predecessor entity, which uses the single-national-tax-number person type, so unlike
        ''' Contraparte it cannot carry a foreign identifier.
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
    ''' Person or entity with a name, an optional representative's tax number, and one identifier
    ''' chosen through Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
        ''' Same type-keyed choice as the issuer's Item: a String is written as NIF, an IDOtroType
        ''' as IDOtro, any other type fails at serialization, and Nothing omits both.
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
    ''' Person or entity identified only by a name and a national tax number string, with no choice
    ''' of identifier kind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacion"& _ 
        "es/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
