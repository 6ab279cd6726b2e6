' Implements a SOAP client for the IEST2V1 query operation, together with the XML-serializable
' types of its request, header, error reply and shared product and party data. A caller fills an
' IEST2V1Ent and passes it to IEST2V1 for a blocking call or to IEST2V1Async for a background one.
' The IEST2V1SalType reply comes back either as the return value or through the IEST2V1Completed
' event. The endpoint is read from application settings, and the Url and UseDefaultCredentials
' properties share a flag that decides whether default credentials follow a URL change. The data
' classes only hold values; serializer attributes decide element names, nil handling and when
' optional numbers are written.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosTabacoConsulta.araba
    
    ''' <summary>
    ''' Bound to IEST2V1SoapBinding; request building, sending and the Invoke and InvokeAsync
    ''' plumbing come from SoapHttpClientProtocol.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IEST2V1SoapBinding", [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1.wsdl")>  _
    Public Class IEST2V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync, created on the first asynchronous call and
        ''' reused afterwards.
        ''' </summary>
        Private IEST2V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while UseDefaultCredentials was switched on automatically for a localhost
        ''' URL. Any assignment through the UseDefaultCredentials property sets it True, which stops
        ''' the Url setter from changing credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Endpoint and credential choice are settled here, before any call, because Invoke uses
        ''' whatever Url holds.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url setter below, so its credential rule also sees
            ' this first address.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosTabacoConsulta_araba_IEST2V1Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The shadowed UseDefaultCredentials setter has just set the flag True. Resetting
                ' it to False marks the choice as automatic, so a later move to a non-local Url
                ' can undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set True, so later Url changes never touch
                ' the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can also switch off automatically
        ''' enabled credentials.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False; going through the shadowed
                    ' property would mark the setting as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check reads the old address through
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Every write through this property counts as explicit, including the constructor's, which
        ''' is why the constructor resets the flag afterwards.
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
        ''' Raised on the synchronization context captured when InvokeAsync started, once an
        ''' asynchronous IEST2V1 call ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Public Event IEST2V1Completed As IEST2V1CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with bare parameters: the request object itself becomes the SOAP body
        ''' element in its own namespace, rather than being wrapped in an operation element. The
        ''' reply is read from the IEST2V1Sal element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IEST2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1Ent.xsd")> ByVal IEST2V1Ent As IEST2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IEST2V1Sal", [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1.wsdl")> IEST2V1SalType
            ' Blocks until the reply arrives. SOAP faults and transport failures surface as
            ' exceptions from Invoke, and element 0 of the results array is the deserialized
            ' return value.
            Dim results() As Object = Me.Invoke("IEST2V1", New Object() {IEST2V1Ent})
            Return CType(results(0),IEST2V1SalType)
        End Function
        
        ''' <summary>
        ''' Starts the call with no caller state.
        ''' </summary>
        Public Overloads Sub IEST2V1Async(ByVal IEST2V1Ent As IEST2V1Ent)
            Me.IEST2V1Async(IEST2V1Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once; userState identifies this call for CancelAsync and
        ''' comes back in the event arguments.
        ''' </summary>
        Public Overloads Sub IEST2V1Async(ByVal IEST2V1Ent As IEST2V1Ent, ByVal userState As Object)
            ' The delegate is built once and then reused for every later asynchronous call on this
            ' instance.
            If (Me.IEST2V1OperationCompleted Is Nothing) Then
                Me.IEST2V1OperationCompleted = AddressOf Me.OnIEST2V1OperationCompleted
            End If
            Me.InvokeAsync("IEST2V1", New Object() {IEST2V1Ent}, Me.IEST2V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs and repackages its results, error,
        ''' cancellation flag and state into the typed event arguments.
        ''' </summary>
        Private Sub OnIEST2V1OperationCompleted(ByVal arg As Object)
            ' IEST2V1CompletedEvent is the event's hidden backing delegate. When no handler is
            ' attached, the outcome, including any error, is dropped without notice.
            If (Not (Me.IEST2V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IEST2V1Completed(Me, New IEST2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending call started with this userState, by forwarding to the base class.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' The test recognises only localhost addresses on ports 1024 and above. Nothing and empty
        ''' strings count as not local.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException,
            ' which propagates to the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Request message: Cabecera and Cuerpo are child elements, while Id and Test are written as
    ''' attributes of the root element and left out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1Ent.xsd")>  _
    Public Class IEST2V1Ent
        
        Private cabeceraField As CabeceraMensajeType
        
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
    ''' Message header used both by the request and by MensajeError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeType
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' IsNullable writes a Nothing identifier as a nil element, so the element is never
        ''' missing.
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
    ''' Establishment block of the header; both values are plain strings with no format checks, and
    ''' a Nothing value leaves its element out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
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
    ''' One functional error entry; all four values are strings, and Nothing values are omitted on
    ''' write.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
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
        ''' DataType token maps the value to the schema's xs:token type instead of xs:string.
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
    ''' Error reply made of a header and a body listing functional errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Public Class MensajeError
        
        Private cabeceraField As CabeceraMensajeType
        
        Private cuerpoField As MensajeErrorCuerpo
        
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
    End Class

    ''' <summary>
    ''' AnonymousType: mapped to the unnamed type declared inline for the Cuerpo element of
    ''' MensajeError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Public Class MensajeErrorCuerpo
        
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' Read from a wrapper element with one ErrorFuncional child per error, and Nothing entries
        ''' are skipped on write. A missing wrapper leaves the property Nothing, so callers check it
        ''' before looping.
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
    ''' Tobacco measures whose four Decimal values use the Specified pattern. The serializer writes
    ''' a value only when its Specified flag is True, and sets that flag when it reads the element.
    ''' Because a Decimal defaults to 0, the flag is what tells an absent value apart from a real
    ''' zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosTabacoType
        
        ''' <summary>
        ''' Example: PesoBruto = 12.5 with PesoBrutoSpecified left False produces no PesoBruto
        ''' element at all, so callers must set both.
        ''' </summary>
        Private pesoBrutoField As Decimal
        
        Private pesoBrutoFieldSpecified As Boolean
        
        Private valorGlobalTabacoField As Decimal
        
        Private valorGlobalTabacoFieldSpecified As Boolean
        
        Private precioVentaPublicoField As Decimal
        
        Private precioVentaPublicoFieldSpecified As Boolean
        
        Private contenidoUnidadVentaField As Decimal
        
        Private contenidoUnidadVentaFieldSpecified As Boolean
        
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
        ''' XmlIgnore keeps the flag itself out of the XML; the serializer still pairs it with
        ''' PesoBruto by its Specified name suffix.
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
        
        ''' <summary>
        ''' A string needs no flag, because Nothing already leaves the element out.
        ''' </summary>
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
    ''' Product line for tobacco; a Nothing DatosTabaco omits the nested measures block entirely.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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
        ''' Cantidad has no Specified flag, so it is always written, as 0 when never set.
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
    ''' Three string values with no checks; Nothing values are omitted from output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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
    ''' Four string values with no checks; a Nothing value leaves its element out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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
    ''' Both values are nillable, so Nothing is written as a nil element instead of being left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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
    ''' Block of four strings; a Nothing value leaves its element out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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

End Namespace
