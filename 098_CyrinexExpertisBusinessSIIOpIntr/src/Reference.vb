' Calls a remote SOAP service with three operations and defines the XML-serializable classes that
' carry their requests and responses. The siiService class exposes each operation three ways: a
' blocking function, two async overloads, and a private callback that raises a matching Completed
' event. The constructor takes the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share a flag that decides whether changing the endpoint should
' switch default credentials back off. The remaining classes are plain property holders that
' XmlSerializer maps to namespaced elements; some use an Object-typed Item to choose an element by
' runtime type, and one uses a Specified flag to make an element optional.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The XmlInclude list tells the serializer about these types up front, so an instance of one of
''' them can be written or read where a reference of a base type is declared. The binding attribute
''' ties every SoapDocumentMethod below to the binding named siiBinding.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroOpIntracomunita"& _ 
    "rias.wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each of these three callbacks is created the first time its async method runs and is then
    ''' reused for every later call of that method.
    ''' </summary>
    Private SuministroLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AnulacionLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Becomes True once a caller sets UseDefaultCredentials, or when the constructor finds a
    ''' non-local endpoint. While it is False, the Url setter may turn default credentials off
    ''' again.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Must run before any call, because it sets Url from the settings value; Invoke and
    ''' InvokeAsync send to whatever Url holds at that moment.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService
        ' For a local endpoint, default credentials are switched on but recorded as not explicit,
        ' so a later move to a remote Url can undo them. A settings value that is not an absolute
        ' URI makes the System.Uri constructor in IsLocalFileSystemWebService throw here, and no
        ' instance is created.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base property so that every assignment goes through the credential check below
    ''' before the new endpoint is stored.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold. Example: the constructor saw host localHost on port
            ' 8080, so credentials are on and not explicit. Assigning a URL whose host is a public
            ' name then makes the third test True, and credentials are cleared. If the caller had
            ' set UseDefaultCredentials first, the second test fails and the caller's choice is
            ' kept.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' This writes MyBase directly so the explicit flag stays False; going through
                ' Me.UseDefaultCredentials would mark the change as the caller's own choice.
                MyBase.UseDefaultCredentials = false
            End If
            ' The old Url is read in the check above before this line replaces it, so that check
            ' compares the previous endpoint with the new one.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any assignment here, even one that leaves the value unchanged, marks the setting as
    ''' explicit. After that, Url changes never alter it.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' The base value is written first, then the flag is raised; both must happen so the
            ' Url setter honours the caller's choice.
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Each event fires on completion of the matching Async call, but only if at least one handler
    ''' is attached; otherwise the outcome, including any error, is dropped.
    ''' </summary>
    Public Event SuministroLRDetOperacionIntracomunitariaCompleted As SuministroLRDetOperacionIntracomunitariaCompletedEventHandler
    
    Public Event AnulacionLRDetOperacionIntracomunitariaCompleted As AnulacionLRDetOperacionIntracomunitariaCompletedEventHandler
    
    Public Event ConsultaLRDetOperacionIntracomunitariaCompleted As ConsultaLRDetOperacionIntracomunitariaCompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute("SuministroLRDetOperacionIntracomunitaria", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRDetOperacionesIntracomunitarias", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLROComunitariasType
        ' Invoke serializes the single argument as the bare SOAP body element, under the element
        ' name and namespace given by the parameter attribute, then blocks until the reply
        ' arrives. A SOAP fault or transport failure surfaces as an exception from this call, not
        ' as a return value.
        Dim results() As Object = Me.Invoke("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1})
        ' results(0) holds the deserialized RespuestaLRDetOperacionesIntracomunitarias element; a
        ' reply without it gives Nothing here.
        Return CType(results(0),RespuestaLROComunitariasType)
    End Function
    
    ''' <summary>
    ''' Convenience overload that passes Nothing as the user state.
    ''' </summary>
    Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria)
        Me.SuministroLRDetOperacionIntracomunitariaAsync(SuministroLRDetOperacionIntracomunitaria1, Nothing)
    End Sub
    
    Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria, ByVal userState As Object)
        ' The delegate is built lazily on the first async call and cached in the field above.
        If (Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
            Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnSuministroLRDetOperacionIntracomunitariaOperationCompleted
        End If
        ' Returns at once; the base class runs the request and later posts the callback through
        ' the SendOrPostCallback. userState travels back unchanged in the event args and is the
        ' key CancelAsync uses to find this call.
        Me.InvokeAsync("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1}, Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' arg is the InvokeCompletedEventArgs built by the base class. Its Results, Error, Cancelled
    ''' and UserState values are copied into the typed args of the public event.
    ''' </summary>
    Private Sub OnSuministroLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
        ' In Visual Basic, SuministroLRDetOperacionIntracomunitariaCompletedEvent is the hidden
        ' delegate field behind the event, so this test skips the work when nobody is subscribed.
        If (Not (Me.SuministroLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' When Error is set or Cancelled is True, the Results array is not meant to be read;
            ' the caller sees the outcome only through these values.
            RaiseEvent SuministroLRDetOperacionIntracomunitariaCompleted(Me, New SuministroLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function AnulacionLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaDetOperacionesIntracomunitarias", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaOComunitariasType
        ' Same round trip as the other operations: one request element, and the reply element
        ' arrives at index 0.
        Dim results() As Object = Me.Invoke("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria})
        Return CType(results(0),RespuestaLRBajaOComunitariasType)
    End Function
    
    Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria)
        Me.AnulacionLRDetOperacionIntracomunitariaAsync(BajaLRDetOperacionIntracomunitaria, Nothing)
    End Sub
    
    ''' <summary>
    ''' Follows the same pattern as the first operation's async overload: the callback is cached on
    ''' first use and userState identifies the call.
    ''' </summary>
    Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria, ByVal userState As Object)
        If (Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
            Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted
        End If
        Me.InvokeAsync("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria}, Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Drops the result when no handler is attached; otherwise wraps the base args into this
    ''' operation's typed event args.
    ''' </summary>
    Private Sub OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
        If (Not (Me.AnulacionLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AnulacionLRDetOperacionIntracomunitariaCompleted(Me, New AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The request element takes its name from the parameter, ConsultaLRDetOperIntracomunitarias,
    ''' because this attribute gives only a namespace; the reply is read from
    ''' RespuestaConsultaLRDetOperIntracomunitarias.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRDetOperIntracomunitarias", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRDetOperIntracomunitariasType
        Dim results() As Object = Me.Invoke("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias})
        Return CType(results(0),RespuestaConsultaLRDetOperIntracomunitariasType)
    End Function
    
    Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType)
        Me.ConsultaLRDetOperacionIntracomunitariaAsync(ConsultaLRDetOperIntracomunitarias, Nothing)
    End Sub
    
    ''' <summary>
    ''' Follows the same lazy callback and userState pattern as the other two async operations.
    ''' </summary>
    Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType, ByVal userState As Object)
        If (Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
            Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnConsultaLRDetOperacionIntracomunitariaOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias}, Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises ConsultaLRDetOperacionIntracomunitariaCompleted only when a handler exists, passing
    ''' the four values from the base args.
    ''' </summary>
    Private Sub OnConsultaLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRDetOperacionIntracomunitariaCompleted(Me, New ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base class. userState must be the same object given to one of the Async
    ''' calls, or nothing is cancelled.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed string throws UriFormatException here; the caller does not catch
        ' it.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' The request payload for the first operation. XmlSerializer writes its record array as a series
''' of RegistroLRDetOperacionIntracomunitaria elements directly inside the request, with no wrapper
''' element, after any members it inherits.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
Public Class SuministroLRDetOperacionIntracomunitaria
    Inherits SuministroInformacion
    
    ''' <summary>
    ''' When the array is Nothing or empty, no record elements are written at all.
    ''' </summary>
    Private registroLRDetOperacionIntracomunitariaField() As LROperacionIntracomunitariaType
    
    ''' <summary>
    ''' The element name is fixed here, so renaming the property does not change the XML, while
    ''' changing this attribute does.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRDetOperacionIntracomunitaria")>  _
    Public Property RegistroLRDetOperacionIntracomunitaria() As LROperacionIntracomunitariaType()
        Get
            Return Me.registroLRDetOperacionIntracomunitariaField
        End Get
        Set
            Me.registroLRDetOperacionIntracomunitariaField = value
        End Set
    End Property
End Class

''' <summary>
''' One record in the request array. Its three child elements are written in the order the
''' properties are declared: IDFactura, Contraparte, then OperacionIntracomunitaria. A property left
''' as Nothing is simply left out.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
Public Class LROperacionIntracomunitariaType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaComunitariaType
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private operacionIntracomunitariaField As OperacionIntracomunitariaType
    
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
        Get
            Return Me.operacionIntracomunitariaField
        End Get
        Set
            Me.operacionIntracomunitariaField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifies an invoice by its issuer, a series number and an issue date. The number and the date
''' are strings, so the serializer writes whatever text they hold without any format check.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class IDFacturaComunitariaType
    
    Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' Kept as text and never parsed, so the caller must supply the exact date format the service
    ''' expects.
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
''' An anonymous type, so its content appears only inside the IDEmisorFactura element of
''' IDFacturaComunitariaType and it has no XML type name of its own.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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
    ''' The runtime type of Item picks the element: a String is written as NIF, an IDOtroType as
    ''' IDOtro. Any other type makes serialization throw InvalidOperationException. When reading,
    ''' whichever of the two elements is present fills Item, so callers must test its type.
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
''' An identifier described by a type code and an ID string, with an optional country code.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class IDOtroType
    
    Private codigoPaisField As CountryType2
    
    ''' <summary>
    ''' This flag, not CodigoPais itself, decides whether the CodigoPais element is written. Setting
    ''' CodigoPais alone leaves the flag False and the element is omitted. On deserialization the
    ''' flag is set to True only when the element was present.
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
    ''' XmlIgnore keeps the flag out of the XML; XmlSerializer matches it to CodigoPais by the
    ''' Specified suffix on the name.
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
''' A response record that pairs payment data with its submission data. The class sits in the
''' response namespace, while both of its member types belong to the SuministroInformacion
''' namespace.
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
''' Shared by the payment and the collection response records, so a change here affects both.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class DatosPagoCobroType
    
    Private fechaField As String
    
    ''' <summary>
    ''' The amount is carried as text, for example 1234.56, and written or read exactly as given; no
    ''' number parsing or rounding happens here.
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
''' Submission details that come back in query responses. All three values are strings, so any
''' timestamp parsing is left to the caller.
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
''' Pairs additional property data with its submission data in a query response.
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
''' Holds the property's location, as a SituacionInmuebleType value, and its cadastral reference as
''' plain text.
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
''' Has the same shape as the payment record, but its element is named DatosCobro instead of
''' DatosPago.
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
''' TypeName sets the XML type name to RespuestaOperacionesSegurosType, independent of this class
''' name. Renaming the class leaves the XML unchanged, but editing TypeName would change the schema
''' type the serializer expects.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaOperacionesSegurosType1
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private claveOperacionField As ClaveOperacionType
    
    Private importeTotalField As String
    
    ''' <summary>
    ''' Uses the single-identifier person type, so this party can carry only a NIF and never an
    ''' IDOtro.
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
''' Describes a person or company by name, an optional representative NIF, and exactly one
''' identifier chosen through Item.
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
    ''' As in the issuer class, a String Item becomes a NIF element and an IDOtroType becomes
    ''' IDOtro. The order of the attributes does not matter, because the runtime type alone selects
    ''' the element.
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
''' A narrower variant whose NIF is a plain String property, so it has no IDOtro choice and no Item
''' to type-check.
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
