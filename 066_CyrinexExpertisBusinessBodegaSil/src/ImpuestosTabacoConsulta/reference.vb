' A SOAP client for one operation, IEST2V1, together with the XML-serializable classes for its
' request, its error message and the entry blocks of its reply schema. Callers build an IEST2V1Ent
' (header with establishment data, body, and Id and Test attributes). They pass it to IEST2V1 for
' a blocking call, or to IEST2V1Async for a background call whose outcome arrives through the
' IEST2V1Completed event. The service instance keeps the endpoint and credential state used by
' every call. The Url setter can switch off default credentials that the constructor switched on
' for a localhost endpoint, unless the caller has set them explicitly. The data classes are
' field-backed properties, and XmlSerializer attributes plus paired Specified flags decide which
' values are written.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosTabacoConsulta

    ''' <summary>
    ''' Proxy over SoapHttpClientProtocol: every call goes through the base Invoke or InvokeAsync,
    ''' which serialize the request with XmlSerializer and post it to Url. DebuggerStepThrough makes
    ''' the debugger step over these members, so break in callers or in the base class instead. One
    ''' instance holds one endpoint and one credential setting for all its calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IEST2V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
        "s/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1.wsdl")>  _
    Public Class IEST2V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback handed to InvokeAsync. It is created on the first async call and
        ''' then reused, so all async calls on one instance share this delegate.
        ''' </summary>
        Private IEST2V1OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the constructor's
        ''' endpoint was not local. While False, the Url setter may switch default credentials off
        ''' again. Only the constructor stores False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Loads the endpoint from the application settings. It turns on default credentials only
        ''' when that endpoint is localhost at a port of 1024 or higher.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosTabaco_Consulta_IEST2V1Service
            ' Example: a settings value for localhost on port 8080 passes (8080 >= 1024). One for
            ' localhost with no port reports port 80 and fails, as does any other host name or an
            ' IP address such as 127.0.0.1.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed UseDefaultCredentials setter, which
                ' marks the flag True. The next line must reset it, or a later Url change could
                ' never undo this automatic choice.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint counts as an explicit choice, so the Url setter
                ' never touches credentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows rather than overrides the base Url. The credential logic runs only when Url is
        ''' set through a reference typed as this class; setting it through a SoapHttpClientProtocol
        ''' reference goes straight to the base property.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Reads the old URL from MyBase.Url before the new one is stored, so the order of
                ' these two steps matters. Default credentials are dropped only when moving from a
                ' localhost endpoint to a non-local one while the caller never set them. For
                ' example, localhost:8080 to a remote host turns them off, while remote to
                ' localhost leaves them as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase so the explicit flag stays False. Going through the
                    ' shadowed property here would mark the choice as made by the caller.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored whether or not credentials changed; the base class uses it for the next
                ' request.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadowed so that any caller assignment, True or False, is recorded as explicit. After
        ''' that, the Url setter no longer overrides the setting.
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
        ''' Raised once per finished IEST2V1Async call, but only if a handler is attached when the
        ''' call completes. The results, error, cancellation state and the caller's userState arrive
        ''' in the event arguments.
        ''' </summary>
        Public Event IEST2V1Completed As IEST2V1CompletedEventHandler

        ''' <summary>
        ''' Document/literal with Bare parameters: the IEST2V1Ent object itself becomes the SOAP
        ''' body element, in the namespace given on the parameter. The reply body element IEST2V1Sal
        ''' is read back as the return value. The empty first argument sends an empty SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IEST2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
                "/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Ent.xsd")> ByVal IEST2V1Ent As IEST2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IEST2V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
            "s/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1.wsdl")> IEST2V1SalType
            ' Blocking call. The base class serializes the argument and sends it, then throws a
            ' SoapException for a SOAP fault or a WebException for a transport failure, so the
            ' next line does not run in those cases.
            Dim results() As Object = Me.Invoke("IEST2V1", New Object() {IEST2V1Ent})
            ' Index 0 holds the return value; with Bare style there are no out parameters after
            ' it.
            Return CType(results(0),IEST2V1SalType)
        End Function

        ''' <summary>
        ''' Overload without a state object. It passes Nothing as userState, so handlers cannot tell
        ''' calls started this way apart by their state.
        ''' </summary>
        Public Overloads Sub IEST2V1Async(ByVal IEST2V1Ent As IEST2V1Ent)
            Me.IEST2V1Async(IEST2V1Ent, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the request in the background and returns at once. The base class tracks pending
        ''' calls by userState and rejects a non-Nothing userState that another pending call is
        ''' still using, so pass a distinct object for each concurrent call.
        ''' </summary>
        Public Overloads Sub IEST2V1Async(ByVal IEST2V1Ent As IEST2V1Ent, ByVal userState As Object)
            ' Creates the callback only once per instance; AddressOf builds a new delegate each
            ' time it runs, so caching avoids one per call.
            If (Me.IEST2V1OperationCompleted Is Nothing) Then
                Me.IEST2V1OperationCompleted = AddressOf Me.OnIEST2V1OperationCompleted
            End If
            ' The base class captures the caller's synchronization context here and later posts
            ' the callback through it. In a UI application the completion event therefore arrives
            ' on the thread that started the call.
            Me.InvokeAsync("IEST2V1", New Object() {IEST2V1Ent}, Me.IEST2V1OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs and re-raises them as the typed
        ''' IEST2V1Completed event. The argument is cast without a check.
        ''' </summary>
        Private Sub OnIEST2V1OperationCompleted(ByVal arg As Object)
            ' IEST2V1CompletedEvent is the hidden delegate field VB creates for the event. When no
            ' handler is attached, the outcome, including any error, is dropped without notice.
            If (Not (Me.IEST2V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded untouched, so a failed or cancelled call still
                ' raises the event, and handlers must check them before using the results.
                RaiseEvent IEST2V1Completed(Me, New IEST2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels the pending async call whose userState is this same object, by forwarding to the
        ''' base class.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Treats a URL as local only when its host is exactly localhost, compared without case,
        ''' and its port is 1024 or higher. Nothing returns False before parsing. A string that is
        ''' not an absolute URI makes New Uri throw UriFormatException, which propagates to the
        ''' constructor or the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal webServiceUrl As String) As Boolean
            If ((webServiceUrl Is Nothing)  _
                        OrElse (webServiceUrl Is String.Empty)) Then
                Return false
            End If
            ' In the Url setter the old URL is always parsed here. The new one is parsed only when
            ' the first two conditions hold, because AndAlso stops at the first False.
            Dim wsUri As System.Uri = New System.Uri(webServiceUrl)
            ' Uri.Port reports the scheme's default when no port is written, e.g. 80 for http and
            ' 443 for https, so a localhost URL with no port fails this test.
            If ((wsUri.Port >= 1024)  _
                AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                    Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Root request object that IEST2V1 sends as the body: a Cabecera element, a Cuerpo element,
    ''' and Id and Test written as attributes on the root. Properties left as Nothing are omitted
    ''' from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/consultas/tab/IEST2V1Ent.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class IEST2V1Ent

        Private cabeceraField As CabeceraMensajeType

        Private cuerpoField As CuerpoConsultaTyPe

        Private idField As String

        Private testField As String

        ''' <summary>
        ''' Same CabeceraMensajeType that MensajeError uses, so one header object can serve both.
        ''' Nothing omits the element.
        ''' </summary>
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
        ''' Serialized as an attribute of the root element rather than as a child element; Nothing
        ''' leaves the attribute out.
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
        ''' Also an attribute; the string is sent as given, with no parsing or checking in this
        ''' class.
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
    ''' Header shared by the request root and MensajeError: a message identifier plus an
    ''' establishment data block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Cabeceras.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class CabeceraMensajeType

        Private identificadorMensajeField As String

        Private datosEstablecimientoField As DatosEstablecimientoType

        ''' <summary>
        ''' IsNullable makes a Nothing value go out as an empty element marked xsi:nil instead of
        ''' being omitted, so this element is always present.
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
        ''' A Nothing value omits the whole establishment block.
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
    ''' Two identifier strings, each omitted from the XML when Nothing; no format is checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Cabeceras.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class DatosEstablecimientoType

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
    ''' One functional error: a code plus three token-typed strings. CodigoError is a plain string
    ''' element, omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Error.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class ErrorFuncionalTipo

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
        ''' DataType token only selects the schema type the serializer maps to. The property stays a
        ''' plain String, and this class does not trim or check it.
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
    ''' Same shape as the request root (header, body, Id and Test attributes), but its body carries
    ''' a list of functional errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Error.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class MensajeError

        ''' <summary>
        ''' Reuses the request's header type, so identifiers read here can be compared directly with
        ''' the ones sent.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType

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
    ''' AnonymousType marks this as an inline schema type with no type name of its own; it appears
    ''' only as the body of MensajeError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _
         "/aeat/adsi/lico/ws/v1/comun/Error.xsd"), _
     System.SerializableAttribute()> _
    Public Class MensajeErrorCuerpo

        Private contenidoErroresField() As ErrorFuncionalTipo

        ''' <summary>
        ''' The array is written as a ContenidoErrores wrapper with one ErrorFuncional child per
        ''' entry. IsNullable False means entries are never written as xsi:nil, and a Nothing array
        ''' omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)> _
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
    ''' Tobacco figures for a product. Each Decimal has a paired Specified flag that XmlSerializer
    ''' consults: the element is written only when the flag is True, and reading XML sets the flag
    ''' True when the element is present. Setting a value alone is not enough; e.g. PesoBruto = 12.5
    ''' with PesoBrutoSpecified left False sends no PesoBruto element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class DatosTabacoType

        Private pesoBrutoField As Decimal

        ''' <summary>
        ''' Starts False, as do the other three flags, so a new instance sends none of the four
        ''' Decimals until their flags are set.
        ''' </summary>
        Private pesoBrutoFieldSpecified As Boolean

        Private valorGlobalTabacoField As Decimal

        Private valorGlobalTabacoFieldSpecified As Boolean

        Private precioVentaPublicoField As Decimal

        Private precioVentaPublicoFieldSpecified As Boolean

        Private contenidoUnidadVentaField As Decimal

        Private contenidoUnidadVentaFieldSpecified As Boolean

        ''' <summary>
        ''' The only string here has no flag; Nothing leaves it out and any other value is written.
        ''' </summary>
        Private descripcionUnidadVentaField As String

        Public Property PesoBruto() As Decimal
            Get
                Return Me.pesoBrutoField
            End Get
            Set
                Me.pesoBrutoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Its name, the property name plus
        ''' Specified, is what ties it to PesoBruto, so renaming either one breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PesoBrutoSpecified() As Boolean
            Get
                Return Me.pesoBrutoFieldSpecified
            End Get
            Set
                Me.pesoBrutoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same rule as PesoBruto: written only while ValorGlobalTabacoSpecified is True.
        ''' </summary>
        Public Property ValorGlobalTabaco() As Decimal
            Get
                Return Me.valorGlobalTabacoField
            End Get
            Set
                Me.valorGlobalTabacoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorGlobalTabacoSpecified() As Boolean
            Get
                Return Me.valorGlobalTabacoFieldSpecified
            End Get
            Set
                Me.valorGlobalTabacoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while PrecioVentaPublicoSpecified is True; a price of 0 with the flag set
        ''' is still sent.
        ''' </summary>
        Public Property PrecioVentaPublico() As Decimal
            Get
                Return Me.precioVentaPublicoField
            End Get
            Set
                Me.precioVentaPublicoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrecioVentaPublicoSpecified() As Boolean
            Get
                Return Me.precioVentaPublicoFieldSpecified
            End Get
            Set
                Me.precioVentaPublicoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while ContenidoUnidadVentaSpecified is True.
        ''' </summary>
        Public Property ContenidoUnidadVenta() As Decimal
            Get
                Return Me.contenidoUnidadVentaField
            End Get
            Set
                Me.contenidoUnidadVentaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ContenidoUnidadVentaSpecified() As Boolean
            Get
                Return Me.contenidoUnidadVentaFieldSpecified
            End Get
            Set
                Me.contenidoUnidadVentaFieldSpecified = value
            End Set
        End Property

        Public Property DescripcionUnidadVenta() As String
            Get
                Return Me.descripcionUnidadVentaField
            End Get
            Set
                Me.descripcionUnidadVentaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Product data for an entry. The strings are omitted when Nothing, and DatosTabaco nests the
    ''' optional figures above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class DatosProductoTabacoType

        Private epigrafeFiscalField As String

        Private codigoEpigrafeField As String

        Private codigoNCField As String

        Private cantidadField As Decimal

        Private unidadMedidaField As String

        Private descripcionProductoField As String

        Private refProductoField As String

        Private datosTabacoField As DatosTabacoType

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

        ''' <summary>
        ''' Has no Specified partner, so this element is always serialized. An unset quantity goes
        ''' out as 0 and cannot be told apart from a real zero.
        ''' </summary>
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

        ''' <summary>
        ''' A Nothing value omits the tobacco block. A block whose four flags are False and whose
        ''' description is Nothing is written as an empty DatosTabaco element.
        ''' </summary>
        Public Property DatosTabaco() As DatosTabacoType
            Get
                Return Me.datosTabacoField
            End Get
            Set
                Me.datosTabacoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Three strings, each omitted from the XML when Nothing; this class checks none of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd"),  _
     System.SerializableAttribute()>  _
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
    ''' Same pattern as DatosRepercusionType with a fourth string, OD_SYNOLOR_Seed; all four are
    ''' omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd"),  _
     System.SerializableAttribute()>  _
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
    ''' Both strings are nullable, so each element is always written, as xsi:nil when the value is
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd"),  _
     System.SerializableAttribute()>  _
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
    ''' Four plain strings, each omitted when Nothing; no relation between them is enforced here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd"),  _
     System.SerializableAttribute()>  _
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
    ''' Mixes two presence rules. TipoMovimiento and Regimen are always written, nil when Nothing,
    ''' while DiferenciasDeMenos is omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd"),  _
     System.SerializableAttribute()>  _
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
    ''' Two dates with different presence rules. FechaMovimiento has no flag and is always written,
    ''' so an unset value goes out as Date.MinValue. FechaRegistroContable is written only when
    ''' FechaRegistroContableSpecified is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class DatosFechaType

        Private fechaMovimientoField As Date

        Private fechaRegistroContableField As Date

        ''' <summary>
        ''' Starts False, so FechaRegistroContable is left out until the flag is set, even if a date
        ''' was assigned.
        ''' </summary>
        Private fechaRegistroContableFieldSpecified As Boolean

        ''' <summary>
        ''' DataType date writes only the calendar part. Any time of day on the value is dropped on
        ''' output and reads back as midnight.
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

        ''' <summary>
        ''' Same date-only rule as FechaMovimiento, but the element is also governed by the
        ''' Specified flag below.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set
                Me.fechaRegistroContableField = value
            End Set
        End Property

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
    ''' One complete entry from the reply schema: nine nested blocks plus an Observaciones string.
    ''' Each block is omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class AsientoCompletoST2TyPe

        Private datosIdentificativosAsientoField As AsientoCompletoST2TyPeDatosIdentificativosAsiento

        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosOpeTransformacionField As DatosOpeTransformacionType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        Private datosProductoField As DatosProductoTabacoType

        Private observacionesField As String

        Private datosPresentacionField As AsientoCompletoST2TyPeDatosPresentacion

        Public Property DatosIdentificativosAsiento() As AsientoCompletoST2TyPeDatosIdentificativosAsiento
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

        Public Property DatosProducto() As DatosProductoTabacoType
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the nested blocks, Observaciones is nullable, so it is always present, as xsi:nil
        ''' when Nothing.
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

        Public Property DatosPresentacion() As AsientoCompletoST2TyPeDatosPresentacion
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inline type for the identifying block of AsientoCompletoST2TyPe. NumeroAsiento, TipoAsiento
    ''' and MotivoAnulacion are omitted when Nothing. NumReferenciaInterno and NumAsientoPrevio are
    ''' always written, as nil when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
        "/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd"),  _
     System.SerializableAttribute()>  _
    Public Class AsientoCompletoST2TyPeDatosIdentificativosAsiento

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

End Namespace
