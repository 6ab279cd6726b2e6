' Client proxy and XML data classes for one SOAP query operation, IESH2V1, whose messages travel
' as literal document elements. Callers build an IESH2V1Ent, which holds a header with a message
' id and establishment data plus a query body, and pass it to IESH2V1 on an IESH2V1Service to get
' back an IESH2V1SalType. IESH2V1Async does the same without blocking and reports through the
' IESH2V1Completed event. The service reads its endpoint from application settings and keeps a
' private flag so that changing Url can drop default credentials only when the caller never chose
' them. The other classes hold data only; XmlSerializer maps their properties to elements or
' attributes, and Specified companions and IsNullable settings decide what is written for unset
' values.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosConsulta
    
    ''' <summary>
    ''' Proxy for the binding named in the attribute. The SoapHttpClientProtocol base supplies the
    ''' HTTP transport, the SOAP envelope, XmlSerializer-based reading and writing of message
    ''' bodies, and Invoke/InvokeAsync. DebuggerStepThrough makes the debugger step over these
    ''' members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESH2V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/" & _ 
        "aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1.wsdl")>  _
    Public Class IESH2V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback delegate handed to InvokeAsync. The first IESH2V1Async call creates it and
        ''' every later call reuses it, so every asynchronous call ends in
        ''' OnIESH2V1OperationCompleted.
        ''' </summary>
        Private IESH2V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the constructor found a
        ''' non-local endpoint. The Url setter reads it to decide whether credentials that were
        ''' switched on automatically may be switched off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the proxy with its endpoint from application settings and picks a credential
        ''' default from whether that endpoint counts as local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The assignment runs the shadowing Url setter, so its credential rule already applies
            ' here. The check that follows then parses the stored URL again.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_Consulta_IESH2V1Service
            ' For a local endpoint, default credentials are switched on automatically. The flag
            ' reset on the next line must come after this assignment, because the
            ' UseDefaultCredentials setter sets the flag to true. In this order a later Url change
            ' can still undo the automatic choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint, the current credential setting counts as the caller's
                ' own choice, so later Url changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so every endpoint change passes through the credential check below.
        ''' Reads come straight from the base.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three conditions hold: the old endpoint
                ' was local, the setting was made automatically, and the new endpoint is not
                ' local. Example: the old endpoint is host localhost on port 8080, the flag is
                ' false, and the new endpoint is on any other host. UseDefaultCredentials then
                ' becomes False before the new URL is stored.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check compares against the URL being
                ' replaced.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any explicit assignment, True or False, is remembered
        ''' in useDefaultCredentialsSetExplicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter leaves credentials alone, whatever endpoint is later
                ' assigned.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once for each completed IESH2V1Async call, whether it succeeded, failed or was
        ''' cancelled. The args carry the result, the error, the cancel flag and the userState given
        ''' to the call.
        ''' </summary>
        Public Event IESH2V1Completed As IESH2V1CompletedEventHandler
        
        ''' <summary>
        ''' Literal use with Bare parameters means the IESH2V1Ent argument is written as the whole
        ''' SOAP body element, with no wrapping operation element. The response body element
        ''' IESH2V1Sal is read back as IESH2V1SalType. The empty action string sends an empty
        ''' SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESH2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/" & _ 
            "aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Ent.xsd")> ByVal IESH2V1Ent As IESH2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESH2V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
            "as/es/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1.wsdl")> IESH2V1SalType
            ' Invoke sends the request and blocks until the reply arrives. A SOAP fault or
            ' transport failure surfaces as an exception from this call, not as a return value.
            ' The returned array holds the deserialized response body objects.
            Dim results() As Object = Me.Invoke("IESH2V1", New Object() {IESH2V1Ent})
            ' Element 0 is the deserialized IESH2V1Sal element, the only return value this
            ' operation declares.
            Return CType(results(0),IESH2V1SalType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completion events for calls made through this overload
        ''' cannot be told apart by their state.
        ''' </summary>
        Public Overloads Sub IESH2V1Async(ByVal IESH2V1Ent As IESH2V1Ent)
            Me.IESH2V1Async(IESH2V1Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once; the reply arrives through
        ''' OnIESH2V1OperationCompleted. userState identifies the call in the completion event and
        ''' in CancelAsync. When several calls are pending at the same time, each needs its own
        ''' userState object.
        ''' </summary>
        Public Overloads Sub IESH2V1Async(ByVal IESH2V1Ent As IESH2V1Ent, ByVal userState As Object)
            ' Lazy creation keeps a single delegate instance for the lifetime of the proxy.
            If (Me.IESH2V1OperationCompleted Is Nothing) Then
                Me.IESH2V1OperationCompleted = AddressOf Me.OnIESH2V1OperationCompleted
            End If
            Me.InvokeAsync("IESH2V1", New Object() {IESH2V1Ent}, Me.IESH2V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an InvokeAsync call finishes. It converts the base-class completion data into
        ''' the typed IESH2V1Completed event.
        ''' </summary>
        Private Sub OnIESH2V1OperationCompleted(ByVal arg As Object)
            ' IESH2V1CompletedEvent is the hidden backing delegate of the event. With no handler
            ' attached, the result is simply dropped, including any error.
            If (Not (Me.IESH2V1CompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs to the callback given to
                ' InvokeAsync, so this cast matches.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the base arguments into the event's own args type so handlers receive
                ' the typed result. Results, Error, Cancelled and UserState pass through
                ' unchanged.
                RaiseEvent IESH2V1Completed(Me, New IESH2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Re-exposes the base method. Pass the same userState object that was given to
        ''' IESH2V1Async to cancel that call; its completion event then reports it as cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local: the result is true only for host localhost,
        ''' in any letter case, on port 1024 or above. A Nothing URL returns false before any
        ''' parsing. A string that is not an absolute URI makes the Uri constructor throw, and the
        ''' exception reaches whoever assigned Url.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' When the URL names no port, Uri supplies the default port for its scheme, and the
            ' port test below relies on that.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request message. XmlSerializer writes Cabecera and Cuerpo as child elements in the schema
    ''' namespace, and Id and Test as attributes of the root element. Any property left as Nothing
    ''' is omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/consultas/hid/IESH2V1Ent.xsd")>  _
    Public Class IESH2V1Ent
        
        ''' <summary>
        ''' Header whose shape it shares with MensajeError. It carries the message identifier and
        ''' the establishment data.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Query body, written as the Cuerpo child element.
        ''' </summary>
        Private cuerpoField As CuerpoConsultaTyPe
        
        Private idField As String
        
        Private testField As String
        
        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As CuerpoConsultaTyPe
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attribute on the message root, not as a child element. Nothing leaves the
        ''' attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also an attribute. The string is passed through as set, so the allowed values come from
        ''' the schema, not from this class.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Message header type used by both the request and MensajeError. It holds data only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeType
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' IsNullable makes a Nothing identifier go out as an empty element marked xsi:nil instead
        ''' of being left out. Reading such an element back yields Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value here omits the establishment element entirely, unlike
        ''' IdentificadorMensaje.
        ''' </summary>
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Two plain string elements identifying the establishment. No format checks are made, so the
    ''' values go out exactly as set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosEstablecimientoType
        
        ''' <summary>
        ''' Backing field for NIFEs, written as the NIFEs element.
        ''' </summary>
        Private nIFEsField As String
        
        Private synoLorEsField As String
        
        Public Property NIFEs() As String
            Get
                Return Me.nIFEsField
            End Get
            Set
                Me.nIFEsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property and field names differ in letter case. XmlSerializer uses the property
        ''' name, SYNOLOREs, as the element name.
        ''' </summary>
        Public Property SYNOLOREs() As String
            Get
                Return Me.synoLorEsField
            End Get
            Set
                Me.synoLorEsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One functional error entry, carried in MensajeErrorCuerpo.ContenidoErrores. CodigoError is a
    ''' plain string, while the other three are typed as xs:token.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class ErrorFuncionalTipo
        
        ''' <summary>
        ''' Plain string code with no token typing, so its whitespace is carried exactly as
        ''' received.
        ''' </summary>
        Private codigoErrorField As String
        
        Private motivoErrorField As String
        
        Private posicionErrorField As String
        
        Private valorOriginalField As String
        
        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType token maps the element to xs:token. Its lexical form has no leading or trailing
        ''' spaces, no tabs or line breaks, and no runs of spaces.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MotivoError() As String
            Get
                Return Me.motivoErrorField
            End Get
            Set
                Me.motivoErrorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property PosicionError() As String
            Get
                Return Me.posicionErrorField
            End Get
            Set
                Me.posicionErrorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ValorOriginal() As String
            Get
                Return Me.valorOriginalField
            End Get
            Set
                Me.valorOriginalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Error message with the same header and the same Id and Test attributes as the request. Its
    ''' body carries a list of functional errors instead of a query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeError
        
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Body holding the error list. Nothing omits the Cuerpo element.
        ''' </summary>
        Private cuerpoField As MensajeErrorCuerpo
        
        Private idField As String
        
        Private testField As String
        
        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As MensajeErrorCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' AnonymousType marks this as the unnamed type of the Cuerpo element in the error schema, so
    ''' it has no type name of its own in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Error.xsd", AnonymousType:=true)>  _
    Public Class MensajeErrorCuerpo
        
        ''' <summary>
        ''' Array behind ContenidoErrores. A Nothing array and an empty array serialize differently.
        ''' </summary>
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' Serialized as a ContenidoErrores wrapper with one ErrorFuncional child for each array
        ''' entry. Because IsNullable is false, Nothing entries are skipped rather than written as
        ''' nil elements. An empty array gives an empty wrapper, and a Nothing array leaves the
        ''' wrapper out.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
        Public Property ContenidoErrores() As ErrorFuncionalTipo()
            Get
                Return Me.contenidoErroresField
            End Get
            Set
                Me.contenidoErroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Product data of a record. Its properties map to elements of the same names, in declaration
    ''' order. Cantidad is always written, even when it is 0, while Densidad depends on
    ''' DensidadSpecified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoTypeHidrocarburos
        
        ''' <summary>
        ''' String elements like this one are omitted when Nothing.
        ''' </summary>
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        ''' <summary>
        ''' A value type with no Specified companion, so a quantity that was never set is sent as 0.
        ''' </summary>
        Private cantidadField As Decimal
        
        Private unidadMedidaField As String
        
        Private descripcionProductoField As String
        
        Private refProductoField As String
        
        ''' <summary>
        ''' Written only when DensidadSpecified is True.
        ''' </summary>
        Private densidadField As Decimal
        
        ''' <summary>
        ''' XmlSerializer pairs this flag with Densidad through the Specified suffix. On writing,
        ''' False leaves the Densidad element out; on reading, the flag becomes True when the
        ''' element is present.
        ''' </summary>
        Private densidadFieldSpecified As Boolean
        
        Private datosHidrocarburosField As DatosProductoTypeHidrocarburosDatosHidrocarburos
        
        Public Property EpigrafeFiscal() As String
            Get
                Return Me.epigrafeFiscalField
            End Get
            Set
                Me.epigrafeFiscalField = value
            End Set
        End Property
        
        Public Property CodigoEpigrafe() As String
            Get
                Return Me.codigoEpigrafeField
            End Get
            Set
                Me.codigoEpigrafeField = value
            End Set
        End Property
        
        Public Property CodigoNC() As String
            Get
                Return Me.codigoNCField
            End Get
            Set
                Me.codigoNCField = value
            End Set
        End Property
        
        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        Public Property UnidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property
        
        Public Property DescripcionProducto() As String
            Get
                Return Me.descripcionProductoField
            End Get
            Set
                Me.descripcionProductoField = value
            End Set
        End Property
        
        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set
                Me.refProductoField = value
            End Set
        End Property
        
        Public Property Densidad() As Decimal
            Get
                Return Me.densidadField
            End Get
            Set
                Me.densidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Setting Densidad does not set this flag,
        ''' so callers must set both. Example: Densidad 0.84 with DensidadSpecified False sends no
        ''' Densidad element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DensidadSpecified() As Boolean
            Get
                Return Me.densidadFieldSpecified
            End Get
            Set
                Me.densidadFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nested element holding PoderCalorifico. Nothing omits the whole block.
        ''' </summary>
        Public Property DatosHidrocarburos() As DatosProductoTypeHidrocarburosDatosHidrocarburos
            Get
                Return Me.datosHidrocarburosField
            End Get
            Set
                Me.datosHidrocarburosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous type of the DatosHidrocarburos element. Its single Decimal has no Specified flag,
    ''' so an instance with no value set sends 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=true)>  _
    Public Class DatosProductoTypeHidrocarburosDatosHidrocarburos
        
        Private poderCalorificoField As Decimal
        
        Public Property PoderCalorifico() As Decimal
            Get
                Return Me.poderCalorificoField
            End Get
            Set
                Me.poderCalorificoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three string elements with the REP_ prefix. Each one left as Nothing is omitted from the
    ''' XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosRepercusionType
        
        Private rEP_TipDocumentoIdentField As String
        
        Private rEP_NUMDocumentoIdentField As String
        
        Private rEP_RazonSocialField As String
        
        Public Property REP_TipDocumentoIdent() As String
            Get
                Return Me.rEP_TipDocumentoIdentField
            End Get
            Set
                Me.rEP_TipDocumentoIdentField = value
            End Set
        End Property
        
        Public Property REP_NUMDocumentoIdent() As String
            Get
                Return Me.rEP_NUMDocumentoIdentField
            End Get
            Set
                Me.rEP_NUMDocumentoIdentField = value
            End Set
        End Property
        
        Public Property REP_RazonSocial() As String
            Get
                Return Me.rEP_RazonSocialField
            End Get
            Set
                Me.rEP_RazonSocialField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The same three identity fields as DatosRepercusionType under the OD_ prefix, plus
    ''' OD_SYNOLOR_Seed. None is nillable, so Nothing values are simply not written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosOrigenDestinoType
        
        Private oD_TipDocumentoIdentField As String
        
        Private oD_NUMDocumentoIdentField As String
        
        Private oD_RazonSocialField As String
        
        Private oD_SYNOLOR_SeedField As String
        
        Public Property OD_TipDocumentoIdent() As String
            Get
                Return Me.oD_TipDocumentoIdentField
            End Get
            Set
                Me.oD_TipDocumentoIdentField = value
            End Set
        End Property
        
        Public Property OD_NUMDocumentoIdent() As String
            Get
                Return Me.oD_NUMDocumentoIdentField
            End Get
            Set
                Me.oD_NUMDocumentoIdentField = value
            End Set
        End Property
        
        Public Property OD_RazonSocial() As String
            Get
                Return Me.oD_RazonSocialField
            End Get
            Set
                Me.oD_RazonSocialField = value
            End Set
        End Property
        
        Public Property OD_SYNOLOR_Seed() As String
            Get
                Return Me.oD_SYNOLOR_SeedField
            End Get
            Set
                Me.oD_SYNOLOR_SeedField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Both properties are nillable: a Nothing value is written as an empty element with xsi:nil
    ''' rather than dropped, so both elements always appear.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosJustificanteType
        
        Private tipoJustificanteField As String
        
        Private numJustificanteField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoJustificante() As String
            Get
                Return Me.tipoJustificanteField
            End Get
            Set
                Me.tipoJustificanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set
                Me.numJustificanteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Four string elements, none nillable. Any left as Nothing is omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosOpeTransformacionType
        
        Private tipoOpTransformacionField As String
        
        Private numOpTransformacionField As String
        
        Private uniProcFracDescripcionField As String
        
        Private uniProcFracCodigoField As String
        
        Public Property TipoOpTransformacion() As String
            Get
                Return Me.tipoOpTransformacionField
            End Get
            Set
                Me.tipoOpTransformacionField = value
            End Set
        End Property
        
        Public Property NumOpTransformacion() As String
            Get
                Return Me.numOpTransformacionField
            End Get
            Set
                Me.numOpTransformacionField = value
            End Set
        End Property
        
        Public Property UniProcFracDescripcion() As String
            Get
                Return Me.uniProcFracDescripcionField
            End Get
            Set
                Me.uniProcFracDescripcionField = value
            End Set
        End Property
        
        Public Property UniProcFracCodigo() As String
            Get
                Return Me.uniProcFracCodigoField
            End Get
            Set
                Me.uniProcFracCodigoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Mixes nillable and plain elements. TipoMovimiento and Regimen always appear, as nil when
    ''' Nothing, while DiferenciasDeMenos disappears when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosMovimientoType
        
        Private tipoMovimientoField As String
        
        Private diferenciasDeMenosField As String
        
        Private regimenField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        Public Property DiferenciasDeMenos() As String
            Get
                Return Me.diferenciasDeMenosField
            End Get
            Set
                Me.diferenciasDeMenosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Regimen() As String
            Get
                Return Me.regimenField
            End Get
            Set
                Me.regimenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Date pair for a record. One date is always written; the other is optional through a
    ''' Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosFechaType
        
        ''' <summary>
        ''' A value type with no Specified flag, so it is always written. If it was never set, it
        ''' goes out as the minimum Date value.
        ''' </summary>
        Private fechaMovimientoField As Date
        
        Private fechaRegistroContableField As Date
        
        ''' <summary>
        ''' Controls whether FechaRegistroContable is written. It is set to True on reading when
        ''' that element is present.
        ''' </summary>
        Private fechaRegistroContableFieldSpecified As Boolean
        
        ''' <summary>
        ''' DataType date writes only the calendar date in yyyy-MM-dd form, so any time of day in
        ''' the value is dropped on the way out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaMovimiento() As Date
            Get
                Return Me.fechaMovimientoField
            End Get
            Set
                Me.fechaMovimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set
                Me.fechaRegistroContableField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. Assigning FechaRegistroContable leaves it
        ''' unchanged, so a date set without also setting this flag to True is not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaRegistroContableSpecified() As Boolean
            Get
                Return Me.fechaRegistroContableFieldSpecified
            End Get
            Set
                Me.fechaRegistroContableFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Complete record as described in the response schema. Each property is a separate child
    ''' element, written in declaration order. Properties left as Nothing are omitted, except
    ''' Observaciones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Public Class AsientoCompletoSH2TyPe
        
        Private datosIdentificativosAsientoField As AsientoCompletoSH2TyPeDatosIdentificativosAsiento
        
        Private datosFechaField As DatosFechaType
        
        Private datosMovimientoField As DatosMovimientoType
        
        Private datosOpeTransformacionField As DatosOpeTransformacionType
        
        ''' <summary>
        ''' Supporting-document block. Inside it, both fields are always emitted, as nil when unset.
        ''' </summary>
        Private datosJustificanteField As DatosJustificanteType
        
        Private datosOrigenDestinoField As DatosOrigenDestinoType
        
        Private datosRepercusionField As DatosRepercusionType
        
        Private datosProductoField As DatosProductoTypeHidrocarburos
        
        Private observacionesField As String
        
        ''' <summary>
        ''' Block holding the presentation date and CSV.
        ''' </summary>
        Private datosPresentacionField As AsientoCompletoSH2TyPeDatosPresentacion
        
        Public Property DatosIdentificativosAsiento() As AsientoCompletoSH2TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property
        
        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set
                Me.datosFechaField = value
            End Set
        End Property
        
        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set
                Me.datosMovimientoField = value
            End Set
        End Property
        
        Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
            Get
                Return Me.datosOpeTransformacionField
            End Get
            Set
                Me.datosOpeTransformacionField = value
            End Set
        End Property
        
        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set
                Me.datosJustificanteField = value
            End Set
        End Property
        
        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set
                Me.datosOrigenDestinoField = value
            End Set
        End Property
        
        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set
                Me.datosRepercusionField = value
            End Set
        End Property
        
        Public Property DatosProducto() As DatosProductoTypeHidrocarburos
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nillable: a Nothing value is written as an xsi:nil element instead of being dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As AsientoCompletoSH2TyPeDatosPresentacion
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous type of DatosIdentificativosAsiento. NumReferenciaInterno and NumAsientoPrevio are
    ''' nillable and always present. NumeroAsiento, TipoAsiento and MotivoAnulacion are dropped when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd", AnonymousType:=true)>  _
    Public Class AsientoCompletoSH2TyPeDatosIdentificativosAsiento
        
        Private numeroAsientoField As String
        
        Private numReferenciaInternoField As String
        
        Private numAsientoPrevioField As String
        
        Private tipoAsientoField As String
        
        Private motivoAnulacionField As String
        
        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set
                Me.numeroAsientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set
                Me.numReferenciaInternoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set
                Me.numAsientoPrevioField = value
            End Set
        End Property
        
        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set
                Me.tipoAsientoField = value
            End Set
        End Property
        
        Public Property MotivoAnulacion() As String
            Get
                Return Me.motivoAnulacionField
            End Get
            Set
                Me.motivoAnulacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous type of DatosPresentacion. It holds one date and one string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
        "adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd", AnonymousType:=true)>  _
    Public Class AsientoCompletoSH2TyPeDatosPresentacion
        
        ''' <summary>
        ''' Has no DataType, so unlike DatosFechaType it is serialized as xs:dateTime and keeps the
        ''' time of day. As a value type without a Specified flag, it is always written.
        ''' </summary>
        Private fechaPresentacionField As Date
        
        Private cSVField As String
        
        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string element; Nothing omits it.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
End Namespace
