' Client-side proxy and message classes for a SOAP service that takes submissions, cancellations
' and queries of investment-asset records. A caller builds a request graph from the data classes
' and passes it to one of three service methods. The base SOAP protocol serialises that graph as a
' bare document-literal body, posts it to the configured Url and deserialises the reply into the
' matching response class. Each operation has a blocking form and an event-based asynchronous
' form; the asynchronous forms share the base class's pending-call tracking, which CancelAsync
' uses. The Url and UseDefaultCredentials properties share one flag that controls when default
' credentials are turned off.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding name and namespace must match the service description, or requests will not be
''' accepted. Each XmlInclude registers a type with the serialiser so that a subclass instance
''' placed in a member declared as one of its base types can still be written and read.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://sii.araba.eus/documentos/SuministroBienesInversion.w"& _ 
    "sdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' One completion delegate per operation. Each is created on the first asynchronous call of its
    ''' operation and reused on later calls, so repeated calls do not allocate new delegates.
    ''' </summary>
    Private SuministroLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AnulacionLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only while the Url is a local development address and no caller has assigned
    ''' UseDefaultCredentials. While it is false, moving the Url to a non-local address turns
    ''' default credentials off again.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Takes the endpoint from application settings and then decides whether default credentials
    ''' start on. Both steps go through the shadowed members below, so the order of assignments
    ''' matters.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.Expertis_Business_SII_BienesInversion_araba_siiService
        ' A localhost address on port 1024 or above gets default credentials automatically. Any
        ' other address leaves credentials to the caller.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' Must come after the assignment above, because the shadowed UseDefaultCredentials
            ' setter always sets the flag to true. Resetting it here marks the credentials as
            ' automatic rather than chosen by a caller.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a non-local address the flag is set as if a caller had chosen, so later Url
            ' changes never alter the credential setting.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that moving away from a local address can undo the automatic
    ''' credentials set in the constructor.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold. For example, going from localhost:8080 to a remote
            ' host while the flag is false clears the credentials. Going from localhost:8080 to
            ' localhost:9090 keeps them, and so does any change after a caller set
            ' UseDefaultCredentials.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes through MyBase rather than the shadowed property, so the flag stays false
                ' and a later move back to a remote address is handled the same way.
                MyBase.UseDefaultCredentials = false
            End If
            ' The Url is stored in every case; only the credential side effect depends on the
            ' condition.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadowed so that any assignment by a caller is recorded as explicit and is never overridden
    ''' by a later Url change.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Set on every assignment, even one that repeats the current value.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised once per finished asynchronous call, through the completion callbacks below. The
    ''' subscriber reads the outcome, the error, the cancelled flag and the caller's userState from
    ''' the event arguments.
    ''' </summary>
    Public Event SuministroLRBienesInversionCompleted As SuministroLRBienesInversionCompletedEventHandler
    
    Public Event AnulacionLRBienesInversionCompleted As AnulacionLRBienesInversionCompletedEventHandler
    
    Public Event ConsultaLRBienesInversionCompleted As ConsultaLRBienesInversionCompletedEventHandler
    
    ''' <summary>
    ''' An empty SOAP action, literal encoding and Bare style make the parameter element itself the
    ''' whole SOAP body, with no wrapper element named after the method. The element and namespace
    ''' names on the parameter and on the return value must match the service schemas exactly.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("SuministroLRBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBienesInversionType
        ' Invoke serialises the argument, sends the request and blocks until the reply arrives. A
        ' SOAP fault or transport failure is thrown here as an exception rather than returned.
        Dim results() As Object = Me.Invoke("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1})
        ' With the Bare style the reply body holds a single element, so the first slot of the
        ' results array holds the whole deserialised response.
        Return CType(results(0),RespuestaLRBienesInversionType)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as the userState. Because the base class tracks pending calls by userState,
    ''' only one such untracked call can be pending at a time.
    ''' </summary>
    Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion)
        Me.SuministroLRBienesInversionAsync(SuministroLRBienesInversion1, Nothing)
    End Sub
    
    Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion, ByVal userState As Object)
        ' The delegate is created lazily, once per instance.
        If (Me.SuministroLRBienesInversionOperationCompleted Is Nothing) Then
            Me.SuministroLRBienesInversionOperationCompleted = AddressOf Me.OnSuministroLRBienesInversionOperationCompleted
        End If
        ' Returns at once. The base class later calls the stored delegate with an
        ' InvokeCompletedEventArgs that carries the results, any error, the cancelled flag and the
        ' userState.
        Me.InvokeAsync("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1}, Me.SuministroLRBienesInversionOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion callback for the submit operation. It converts the generic completion data into
    ''' the operation's own event arguments.
    ''' </summary>
    Private Sub OnSuministroLRBienesInversionOperationCompleted(ByVal arg As Object)
        ' Checks the event's backing field so that no argument object is built when nobody has
        ' subscribed; in that case the result is dropped.
        If (Not (Me.SuministroLRBienesInversionCompletedEvent) Is Nothing) Then
            ' The cast holds because InvokeAsync always completes with this argument type.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed through unchanged, so a failed
            ' call still raises the event, with Error set.
            RaiseEvent SuministroLRBienesInversionCompleted(Me, New SuministroLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The parameter attribute names no element, so in Bare style the request element takes the
    ''' parameter's own name, BajaLRBienesInversion. Renaming the parameter changes the XML sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal BajaLRBienesInversion As BajaLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaBienesInversionType
        ' Same blocking flow as the submit operation; faults surface as exceptions.
        Dim results() As Object = Me.Invoke("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion})
        ' The first slot holds the cancellation response element.
        Return CType(results(0),RespuestaLRBajaBienesInversionType)
    End Function
    
    ''' <summary>
    ''' A single-argument overload with a Nothing userState.
    ''' </summary>
    Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion)
        Me.AnulacionLRBienesInversionAsync(BajaLRBienesInversion, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same lazy delegate and asynchronous flow as the submit operation, with the cancellation
    ''' callback.
    ''' </summary>
    Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion, ByVal userState As Object)
        If (Me.AnulacionLRBienesInversionOperationCompleted Is Nothing) Then
            Me.AnulacionLRBienesInversionOperationCompleted = AddressOf Me.OnAnulacionLRBienesInversionOperationCompleted
        End If
        Me.InvokeAsync("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion}, Me.AnulacionLRBienesInversionOperationCompleted, userState)
    End Sub
    
    Private Sub OnAnulacionLRBienesInversionOperationCompleted(ByVal arg As Object)
        ' Raises the cancellation event only when it has subscribers; errors and cancellation are
        ' reported through the arguments.
        If (Not (Me.AnulacionLRBienesInversionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLRBienesInversionCompleted(Me, New AnulacionLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The request object's class name differs from its XML element name; the element name comes
    ''' from the parameter attribute, so the class can be renamed without changing the wire format.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRBienesInversion", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRBienesInversionType
        ' Sends the query and blocks until the reply arrives.
        Dim results() As Object = Me.Invoke("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1})
        ' The first slot holds the query response.
        Return CType(results(0),RespuestaConsultaLRBienesInversionType)
    End Function
    
    ''' <summary>
    ''' A single-argument overload with a Nothing userState.
    ''' </summary>
    Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType)
        Me.ConsultaLRBienesInversionAsync(ConsultaLRBienesInversion1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same lazy delegate and asynchronous flow, using the query callback.
    ''' </summary>
    Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType, ByVal userState As Object)
        If (Me.ConsultaLRBienesInversionOperationCompleted Is Nothing) Then
            Me.ConsultaLRBienesInversionOperationCompleted = AddressOf Me.OnConsultaLRBienesInversionOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1}, Me.ConsultaLRBienesInversionOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRBienesInversionOperationCompleted(ByVal arg As Object)
        ' Same subscriber check as the other callbacks, for the query event.
        If (Not (Me.ConsultaLRBienesInversionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRBienesInversionCompleted(Me, New ConsultaLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base class, which cancels the pending asynchronous call started with the
    ''' same userState. The matching Completed event is then raised with Cancelled set.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an address counts as a local development server. This result drives both the
    ''' constructor and the Url setter.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A missing Url is treated as non-local, so it never turns on default credentials.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' The Uri constructor throws on a relative or malformed string, so such a Url fails at
        ' assignment time.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Root request for the submit operation. As an anonymous type it has no named schema type of its
''' own; its element name and namespace come from the service method's parameter attribute. Members
''' inherited from SuministroInformacion are serialised before the record list.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
Public Class SuministroLRBienesInversion
    Inherits SuministroInformacion
    
    ''' <summary>
    ''' Holds the records in the order they are written to the XML.
    ''' </summary>
    Private registroLRBienesInversionField() As LRBienesInversionType
    
    ''' <summary>
    ''' There is no array wrapper, so each record becomes a sibling RegistroLRBienesInversion
    ''' element. A Nothing or empty array writes no record elements at all.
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
''' One submitted record. It pairs the invoice identifier with the asset data and adds them to the
''' members inherited from RegistroSii.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
Public Class LRBienesInversionType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaComunitariaType
    
    Private bienesInversionField As BienDeInversionType
    
    ''' <summary>
    ''' Identifies the invoice the asset belongs to, by issuer, series number and issue date.
    ''' </summary>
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
''' Invoice identifier. Its namespace differs from the record that contains it, so its child
''' elements are qualified with the SuministroInformacion namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaComunitariaType
    
    Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' Kept as a string, so the serialiser writes it exactly as given. Any date format the service
    ''' requires must be applied by the caller.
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
''' Issuer block of an invoice identifier. It has a name plus exactly one identifying element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaComunitariaTypeIDEmisorFactura
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Holds either the NIF or the IDOtro value; its runtime type selects which one.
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
    ''' Choice mapping. A String value is written as a NIF element and an IDOtroType value as an
    ''' IDOtro element; when reading, the element name decides which type is created.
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
''' Identifies a party by a country code, an ID type and an ID value.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class IDOtroType
    
    Private codigoPaisField As CountryType2
    
    ''' <summary>
    ''' Companion flag for CodigoPais. The serialiser writes CodigoPais only when this flag is True,
    ''' and sets it to True when reading a message that contains the element.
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
    ''' XmlIgnore keeps the flag itself out of the XML. Callers must set it to True together with
    ''' CodigoPais, or the country is left out.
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
''' One payment entry in a query response, with the payment details and the details of the filing
''' that recorded it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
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
''' Payment or collection details, shared by payment and collection response entries.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class DatosPagoCobroType
    
    Private fechaField As String
    
    ''' <summary>
    ''' The amount is held as text, so there is no numeric conversion or rounding; the caller
    ''' controls the decimal format sent.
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
''' Filing details returned with each response entry: the filer's NIF, a filing timestamp and a CSV
''' value. All three are kept as the service sent them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
''' Response entry for an additional property, with the same filing details as the other entries.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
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
''' Property location data, with its situation value and a cadastral reference string.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
''' Collection entry. It has the same shape as the payment entry but is serialised under the
''' DatosCobro element name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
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
''' TypeName drops the numeric suffix, so the XML type is RespuestaOperacionesSegurosType whatever
''' the class is called. The suffix only keeps the class name apart from a same-named type in
''' another namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaOperacionesSegurosType1
    
    ''' <summary>
    ''' Counterparty, which may be identified by NIF or by a foreign ID.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private claveOperacionField As ClaveOperacionType
    
    Private importeTotalField As String
    
    ''' <summary>
    ''' A successor entity, which always has a Spanish-style single NIF rather than a choice.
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
''' A party with a name, an optional representative NIF and one identifying element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
    ''' The same NIF/IDOtro choice as the invoice issuer. The listed order of the attributes does
    ''' not matter, since the serialiser matches on the value's runtime type.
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
''' A party that can only be identified by NIF, with no foreign ID alternative.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
''' Query response entry for an insurance operation, adding the record's state to the operation and
''' filing details.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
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

''' <summary>
''' Registration state of a returned record, with its last-change timestamp, status, and error code
''' and text when the record was rejected.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class EstadoFactura2Type
    
    Private timestampUltimaModificacionField As String
    
    Private estadoRegistroField As EstadoRegistroSIIType1
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Public Property TimestampUltimaModificacion() As String
        Get
            Return Me.timestampUltimaModificacionField
        End Get
        Set
            Me.timestampUltimaModificacionField = value
        End Set
    End Property
    
    Public Property EstadoRegistro() As EstadoRegistroSIIType1
        Get
            Return Me.estadoRegistroField
        End Get
        Set
            Me.estadoRegistroField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Declared as xs:integer in the schema but held as a string, so codes of any length pass
    ''' through without conversion.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set
            Me.codigoErrorRegistroField = value
        End Set
    End Property
    
    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set
            Me.descripcionErrorRegistroField = value
        End Set
    End Property
End Class

''' <summary>
''' Query response entry for travel agency data, with the same filing and state blocks as the
''' insurance entry.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaAgenciasViajesType
    
    Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Private estadoAgenciasViajesField As EstadoFactura2Type
    
    Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
        Get
            Return Me.datosAgenciasViajesField
        End Get
        Set
            Me.datosAgenciasViajesField = value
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
    
    Public Property EstadoAgenciasViajes() As EstadoFactura2Type
        Get
            Return Me.estadoAgenciasViajesField
        End Get
        Set
            Me.estadoAgenciasViajesField = value
        End Set
    End Property
End Class
