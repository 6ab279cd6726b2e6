' Sends a single stock-balance query, named IESX3V1, to a SOAP web service and maps its request
' and response XML onto plain classes. A caller fills an IESX3V1Ent with a header (Cabecera:
' message identifier and establishment data) and a body (Cuerpo: a page number and a product
' filter), then calls IESX3V1 or IESX3V1Async on an IESX3V1Service. The base
' SoapHttpClientProtocol serializes that object as the literal SOAP body, posts it to the
' configured Url, and reads the reply back into an IESX3V1SalType. That reply's Item holds either
' a MensajeError with a list of functional errors or an IESX3V1Sal with per-product balances plus
' a current page number and an ExistenMasRegistros marker. The asynchronous path runs InvokeAsync,
' then OnIESX3V1OperationCompleted, then the IESX3V1Completed event, whose
' IESX3V1CompletedEventArgs.Result rethrows any failure. The client's Url and
' UseDefaultCredentials share one flag, so the order in which callers set them changes the
' credentials that are sent.
Namespace ConsultaExistencias
    
    ''' <summary>
    ''' Client proxy. Its Url and UseDefaultCredentials hide the base members so that default
    ''' Windows credentials can follow the endpoint, being on for a localhost endpoint on a high
    ''' port until the caller takes control of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESX3V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/" & _
        "aeat/adsi/lico/ws/v1/existencias/completo/IESX3V1.wsdl")>  _
    Public Class IESX3V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for the async path. It is created on the first IESX3V1Async call and
        ''' reused by every later call, so each call does not allocate a new delegate.
        ''' </summary>
        Private IESX3V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller or the constructor has decided UseDefaultCredentials on purpose.
        ''' While it is False, the Url setter may switch default credentials off when the endpoint
        ''' moves away from localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from the application settings, then chooses the initial credential
        ''' mode from whether that endpoint counts as local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter below, not straight to MyBase.Url, so the same
            ' local-to-remote check runs here too.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ConsultaExistencias_IESX3V1Service
            ' A local endpoint turns on default credentials. The flag is then reset to False
            ' because the shadowed UseDefaultCredentials setter on the line before has just set it
            ' to True, and the reset keeps the credentials automatic so a later switch to a remote
            ' Url can undo them. Swapping these two lines would leave the flag True and the
            ' credentials stuck on.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the base default (credentials off) counts as a deliberate
                ' choice, so later Url changes never touch the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that changing the endpoint can also reset automatic credentials.
        ''' Example: the settings give a localhost URL on port 8080, so the constructor turns
        ''' credentials on with the flag False. Setting Url to a remote host then meets all three
        ''' conditions, and credentials go off before the new address is stored.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. The current address is local, credentials were
                ' never set by the caller, and the new address is not local. Local-to-local and
                ' remote-to-anything changes leave the credentials alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly rather than Me.UseDefaultCredentials, because the
                    ' shadowed setter would mark the flag as explicit and stop any further
                    ' automatic adjustment.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, even of the value already held, marks the choice as explicit. From
        ''' then on the Url setter never changes credentials.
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
        ''' Raised once per completed asynchronous call, on the context captured by the base class
        ''' when InvokeAsync started. It is not raised at all when no handler is attached.
        ''' </summary>
        Public Event IESX3V1Completed As IESX3V1CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with the Bare parameter style: the IESX3V1Ent argument becomes the SOAP
        ''' body element itself with no wrapper, and the SOAPAction header is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESX3V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/" & _
            "aeat/adsi/lico/ws/v1/existencias/completo/IESX3V1Ent.xsd")> ByVal IESX3V1Ent As IESX3V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESX3V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/" & _
            "aeat/adsi/lico/ws/v1/existencias/completo/IESX3V1.wsdl")> IESX3V1SalType
            ' Invoke serializes the request, blocks until the HTTP reply arrives and deserializes
            ' it. A SOAP fault or transport error surfaces as an exception from Invoke rather than
            ' as a result, so results(0) is only reached on a normal reply.
            Dim results() As Object = Me.Invoke("IESX3V1", New Object() {IESX3V1Ent})
            Return CType(results(0),IESX3V1SalType)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state. Its completion can only be told apart from
        ''' other calls by the handler's sender and timing.
        ''' </summary>
        Public Overloads Sub IESX3V1Async(ByVal IESX3V1Ent As IESX3V1Ent)
            Me.IESX3V1Async(IESX3V1Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in the completion event args and is the key that CancelAsync
        ''' uses to find this call.
        ''' </summary>
        Public Overloads Sub IESX3V1Async(ByVal IESX3V1Ent As IESX3V1Ent, ByVal userState As Object)
            ' Lazy creation of the shared callback, which the base class calls when the reply or
            ' an error arrives.
            If (Me.IESX3V1OperationCompleted Is Nothing) Then
                Me.IESX3V1OperationCompleted = AddressOf Me.OnIESX3V1OperationCompleted
            End If
            ' Returns at once. The request is sent in the background and
            ' OnIESX3V1OperationCompleted runs when it finishes, whether it succeeded, failed or
            ' was cancelled.
            Me.InvokeAsync("IESX3V1", New Object() {IESX3V1Ent}, Me.IESX3V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the untyped InvokeCompletedEventArgs from the base class into the typed
        ''' IESX3V1CompletedEventArgs, passing on results, error, cancellation and user state
        ''' unchanged.
        ''' </summary>
        Private Sub OnIESX3V1OperationCompleted(ByVal arg As Object)
            ' IESX3V1CompletedEvent is the hidden delegate field Visual Basic keeps for the
            ' IESX3V1Completed event. It is Nothing when nobody has subscribed, and in that case
            ' the outcome, including any error, is silently dropped.
            If (Not (Me.IESX3V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IESX3V1Completed(Me, New IESX3V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending call started with the same userState. Its completion then reports
        ''' Cancelled, and reading Result on those args throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts an address as local only when its host is localhost (compared without regard to
        ''' case) and its port is 1024 or higher. For example, localhost on port 8080 gives True,
        ''' and localhost on port 80 or any other host gives False. Nothing and the empty string
        ''' give False, while other text goes to the Uri constructor, which throws on a malformed or
        ''' relative address.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request root element passed to IESX3V1. Cabecera and Cuerpo are written as child elements,
    ''' and Id and Test as XML attributes on the root.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/existencias/completo/IESX3V1Ent.xsd")>  _
    Public Class IESX3V1Ent
        
        ''' <summary>
        ''' Message header (identifier and establishment data). Its type is shared with
        ''' MensajeError.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Query body carrying the page number and the product filter.
        ''' </summary>
        Private cuerpoField As CuerpoConsultaExistenciaTyPe
        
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
        
        Public Property Cuerpo() As CuerpoConsultaExistenciaTyPe
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an XML attribute rather than an element. Left as Nothing, the attribute is
        ''' left out.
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
        ''' Also an attribute. Its content is passed through as text with no checks on this side.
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
    ''' Header type used by the request and by the error reply. The success reply uses
    ''' CabeceraConsultaTypeResponse, which adds FechaConsulta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeType
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' IsNullable True means a Nothing identifier is still written, as an empty element marked
        ''' xsi:nil, instead of being left out.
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
    ''' Establishment identification. This one type is used in both request and response headers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosEstablecimientoType
        
        ''' <summary>
        ''' Holds NIFEs. Its property name and field name differ only in case.
        ''' </summary>
        Private nIFEsField As String
        
        ''' <summary>
        ''' Backing field for SYNOLOREs. The field and property names differ in spelling but are
        ''' joined only by the property code below.
        ''' </summary>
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
    ''' One functional error entry in an error reply: a code, a reason, a position and the original
    ''' value involved.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Error.xsd")>  _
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
        ''' DataType token makes the serializer treat the value as xsd:token. The same applies to
        ''' PosicionError and ValorOriginal.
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
    ''' Error reply, one of the two things IESX3V1SalType.Item can hold. It has the same header, Id
    ''' and Test layout as the request, but its body is a list of errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeError
        
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Body holding the array of functional errors.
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
    ''' AnonymousType means this body has no named type of its own in the schema. It exists only as
    ''' the Cuerpo element of MensajeError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeErrorCuerpo
        
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' Serialized as a ContenidoErrores wrapper element with one ErrorFuncional child per array
        ''' entry. With IsNullable False, entries are not written as xsi:nil elements.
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
    ''' Balance of one product in a success reply: the product's data with its quantity, plus
    ''' details of its last change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/existencias/completo/IESX3V1Sal.xsd")>  _
    Public Class ExistenciaSX3TyPe
        
        Private datosProductoExistenciaField As ExistenciaSX3TyPeDatosProductoExistencia
        
        Private ultimoCambioField As ExistenciaSX3TyPeUltimoCambio
        
        Public Property DatosProductoExistencia() As ExistenciaSX3TyPeDatosProductoExistencia
            Get
                Return Me.datosProductoExistenciaField
            End Get
            Set
                Me.datosProductoExistenciaField = value
            End Set
        End Property
        
        Public Property UltimoCambio() As ExistenciaSX3TyPeUltimoCambio
            Get
                Return Me.ultimoCambioField
            End Get
            Set
                Me.ultimoCambioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Product data of one balance. The first five fields match the fields of the request filter,
    ''' so the filter values can be compared with these.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/existencias/completo/IESX3V1Sal.xsd")>  _
    Public Class ExistenciaSX3TyPeDatosProductoExistencia
        
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        Private refProductoField As String
        
        Private descripcionProductoField As String
        
        ''' <summary>
        ''' A Decimal with no Specified companion, so it is always serialized. A reply that omits it
        ''' leaves 0.
        ''' </summary>
        Private cantidadField As Decimal
        
        Private cantidadAbsolutaField As Decimal
        
        ''' <summary>
        ''' Specified flag for CantidadAbsoluta. When reading, the serializer sets it True only if
        ''' the element was present. When writing, the element is emitted only while it is True. For
        ''' example, a reply without the element leaves CantidadAbsoluta at 0 and this flag False,
        ''' so a 0 is only a real quantity when the flag is True.
        ''' </summary>
        Private cantidadAbsolutaFieldSpecified As Boolean
        
        Private unidadMedidaField As String
        
        Private claveField As String
        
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
        
        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set
                Me.refProductoField = value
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
        
        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        Public Property CantidadAbsoluta() As Decimal
            Get
                Return Me.cantidadAbsolutaField
            End Get
            Set
                Me.cantidadAbsolutaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it only through the
        ''' naming pattern with CantidadAbsoluta.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadAbsolutaSpecified() As Boolean
            Get
                Return Me.cantidadAbsolutaFieldSpecified
            End Get
            Set
                Me.cantidadAbsolutaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read as free text. The code places no check on which units can appear.
        ''' </summary>
        Public Property UnidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property
        
        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/existencias/completo/IESX3V1Sal.xsd")>  _
    Public Class ExistenciaSX3TyPeUltimoCambio
        
        ''' <summary>
        ''' Read as text, not as a number, so leading zeros or other formatting survive unchanged.
        ''' </summary>
        Private numAsientoField As String
        
        ''' <summary>
        ''' A Date with no Specified companion. A missing element leaves the default Date value,
        ''' which is indistinguishable from a value that was actually sent.
        ''' </summary>
        Private fechaUltimoCambioField As Date
        
        Public Property NumAsiento() As String
            Get
                Return Me.numAsientoField
            End Get
            Set
                Me.numAsientoField = value
            End Set
        End Property
        
        Public Property FechaUltimoCambio() As Date
            Get
                Return Me.fechaUltimoCambioField
            End Get
            Set
                Me.fechaUltimoCambioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header of a success reply. It repeats the request header's fields and adds FechaConsulta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraConsultaTypeResponse
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' Always present after deserialization. A missing element yields the default Date value
        ''' rather than Nothing.
        ''' </summary>
        Private fechaConsultaField As Date
        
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
        
        Public Property FechaConsulta() As Date
            Get
                Return Me.fechaConsultaField
            End Get
            Set
                Me.fechaConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Success reply, the other thing IESX3V1SalType.Item can hold. It has a header, a body, and Id
    ''' and Test attributes as in the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/existencias/completo/IESX3V1Sal.xsd")>  _
    Public Class IESX3V1Sal
        
        ''' <summary>
        ''' Response header. Its type differs from the request's CabeceraMensajeType only by the
        ''' added FechaConsulta.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaTypeResponse
        
        Private cuerpoField As IESX3V1SalCuerpo
        
        Private idField As String
        
        Private testField As String
        
        Public Property Cabecera() As CabeceraConsultaTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As IESX3V1SalCuerpo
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
    ''' Body of a success reply: the product balances of this page together with the paging details.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/existencias/completo/IESX3V1Sal.xsd")>  _
    Public Class IESX3V1SalCuerpo
        
        ''' <summary>
        ''' Balances on this page, in the order the elements appear in the reply.
        ''' </summary>
        Private saldoExistenciaPorProductoField() As ExistenciaSX3TyPe
        
        Private paginacionField As IESX3V1SalCuerpoPaginacion
        
        ''' <summary>
        ''' An XmlElement attribute on an array flattens it: each entry is a repeated
        ''' SaldoExistenciaPorProducto element directly under Cuerpo, with no wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SaldoExistenciaPorProducto")>  _
        Public Property SaldoExistenciaPorProducto() As ExistenciaSX3TyPe()
            Get
                Return Me.saldoExistenciaPorProductoField
            End Get
            Set
                Me.saldoExistenciaPorProductoField = value
            End Set
        End Property
        
        Public Property Paginacion() As IESX3V1SalCuerpoPaginacion
            Get
                Return Me.paginacionField
            End Get
            Set
                Me.paginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Paging details of a success reply. Together with the request's ClavePaginacion.Pagina, they
    ''' let a caller fetch the results in pages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/existencias/completo/IESX3V1Sal.xsd")>  _
    Public Class IESX3V1SalCuerpoPaginacion
        
        ''' <summary>
        ''' Decimal, the same type as the request's Pagina, so the value can be copied across
        ''' without conversion.
        ''' </summary>
        Private paginaActualField As Decimal
        
        ''' <summary>
        ''' Kept as raw text. Its values are not checked or turned into a Boolean here, so callers
        ''' must compare the string themselves.
        ''' </summary>
        Private existenMasRegistrosField As String
        
        Public Property PaginaActual() As Decimal
            Get
                Return Me.paginaActualField
            End Get
            Set
                Me.paginaActualField = value
            End Set
        End Property
        
        Public Property ExistenMasRegistros() As String
            Get
                Return Me.existenMasRegistrosField
            End Get
            Set
                Me.existenMasRegistrosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Return type of IESX3V1. It wraps a choice between an error reply and a success reply in one
    ''' Object-typed Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/existencias/completo/IESX3V1.wsdl")>  _
    Public Class IESX3V1SalType
        
        ''' <summary>
        ''' Holds either a MensajeError or an IESX3V1Sal. Callers tell them apart with TypeOf before
        ''' casting.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The element name chooses the type when reading: ErrorSalida becomes MensajeError and
        ''' IESX3V1Sal becomes IESX3V1Sal. When writing, the runtime type picks the element name, so
        ''' only these two types can be serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
            "si/lico/ws/v1/comun/Error.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("IESX3V1Sal", GetType(IESX3V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
            "si/lico/ws/v1/existencias/completo/IESX3V1Sal.xsd")>  _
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
    ''' Request body: which page to fetch and which products to filter on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaExistenciaTyPe
        
        ''' <summary>
        ''' Page selector. Left as Nothing, the element is not written.
        ''' </summary>
        Private clavePaginacionField As CuerpoConsultaExistenciaTyPeClavePaginacion
        
        ''' <summary>
        ''' Product filter. Left as Nothing, the element is not written.
        ''' </summary>
        Private filtroField As CuerpoConsultaExistenciaTyPeFiltro
        
        Public Property ClavePaginacion() As CuerpoConsultaExistenciaTyPeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        Public Property Filtro() As CuerpoConsultaExistenciaTyPeFiltro
            Get
                Return Me.filtroField
            End Get
            Set
                Me.filtroField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Page selector of the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaExistenciaTyPeClavePaginacion
        
        ''' <summary>
        ''' A Decimal with no Specified companion, so it is always written. An untouched instance
        ''' sends page 0.
        ''' </summary>
        Private paginaField As Decimal
        
        Public Property Pagina() As Decimal
            Get
                Return Me.paginaField
            End Get
            Set
                Me.paginaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper for the product filter. It has one child, so the filter criteria sit one level
    ''' deeper in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaExistenciaTyPeFiltro
        
        Private datosProductoConsultaField As CuerpoConsultaExistenciaTyPeFiltroDatosProductoConsulta
        
        Public Property DatosProductoConsulta() As CuerpoConsultaExistenciaTyPeFiltroDatosProductoConsulta
            Get
                Return Me.datosProductoConsultaField
            End Get
            Set
                Me.datosProductoConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Filter criteria. Each string that is left as Nothing is omitted from the request, because
    ''' reference-typed elements without IsNullable are skipped when they have no value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad" & _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaExistenciaTyPeFiltroDatosProductoConsulta
        
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        Private refProductoField As String
        
        ''' <summary>
        ''' Last filter criterion. It shares its name with the Clave returned for each product
        ''' balance.
        ''' </summary>
        Private claveField As String
        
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
        
        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set
                Me.refProductoField = value
            End Set
        End Property
        
        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Typed completion data for IESX3V1Async. It adds a Result that is checked against errors and
    ''' cancellation on top of the base AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IESX3V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array from the base InvokeCompletedEventArgs. Index 0 holds the deserialized
        ''' reply when the call succeeded.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, namely OnIESX3V1OperationCompleted, builds these
        ''' args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As IESX3V1SalType
            Get
                ' Throws before any result is read. A cancelled call gives
                ' InvalidOperationException, and a failed call gives TargetInvocationException
                ' with the original error inside. Code that only reads the Error and Cancelled
                ' properties never triggers this.
                Me.RaiseExceptionIfNecessary
                ' Same cast as the synchronous IESX3V1, so both paths hand back an IESX3V1SalType
                ' whose Item must still be checked for an error reply.
                Return CType(Me.results(0),IESX3V1SalType)
            End Get
        End Property
    End Class
End Namespace
