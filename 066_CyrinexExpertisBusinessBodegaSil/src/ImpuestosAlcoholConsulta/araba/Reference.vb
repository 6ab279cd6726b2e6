' Client for one SOAP operation, IESA2V1, plus the XML-serializable classes that make up its
' messages. A caller fills an IESA2V1Ent (a header holding establishment data, a body, and two
' attributes) and passes it to IESA2V1. The base protocol class serializes it as the SOAP body,
' posts it to the configured Url and deserializes the IESA2V1Sal reply. IESA2V1Async does the same
' without blocking and reports through the IESA2V1Completed event. The constructor, the Url setter
' and the UseDefaultCredentials setter share one flag that decides whether switching away from a
' localhost endpoint also turns off default credentials.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosAlcoholConsulta.araba
    
    ''' <summary>
    ''' Proxy class: the base SoapHttpClientProtocol does the HTTP transport and XML serialization,
    ''' and this class adds the typed operation, its async variant and the localhost credential
    ''' rule. The binding attribute names the SOAP binding these methods belong to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESA2V1SoapBinding", [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alc/IESA2V1.wsdl")>  _
    Public Class IESA2V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for async calls. It is created on the first IESA2V1Async call and
        ''' reused by every later one, so repeated calls do not allocate a new delegate.
        ''' </summary>
        Private IESA2V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials are treated as the caller's choice: either the endpoint was not
        ''' local at construction, or UseDefaultCredentials was assigned. While it is False, the Url
        ''' setter may still undo the default credentials the constructor switched on.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings and decides the initial credential policy
        ''' from it. The instance is ready to call without further setup.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter, so the localhost check there runs during
            ' construction too. At this point the explicit flag still holds its default False.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlcoholConsulta_araba_IESA2V1Service
            ' A configured endpoint on localhost with a port of 1024 or more gets the current
            ' Windows credentials automatically. Any other endpoint is left with the base default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment passes through the shadowing setter, which sets the explicit
                ' flag to True, so the next line must follow it to put the flag back to False.
                ' Swapping the two lines would make the credentials look caller-chosen and the Url
                ' setter would never turn them off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint at construction locks the policy, so later Url changes
                ' never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that changing the endpoint can also undo automatically enabled
        ''' credentials. The getter returns the base value unchanged.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, the caller never set
                ' credentials, and the new URL is not local. Example: settings give localhost on
                ' port 8080, so the constructor enables credentials; assigning a remote host later
                ' turns them off, but assigning another localhost:9000 URL keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. A later
                    ' move back to localhost therefore does not switch credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned only after the check, because the check has to compare against the old
                ' URL still held by the base.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment, True or False, is recorded as the
        ''' caller's explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter no longer changes credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for calls started with IESA2V1Async. The synchronous IESA2V1 returns its
        ''' result directly and never raises it.
        ''' </summary>
        Public Event IESA2V1Completed As IESA2V1CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with Bare parameters: the IESA2V1Ent object is written directly as the
        ''' single body element rather than inside an operation wrapper, and the reply is read from
        ''' an IESA2V1Sal element. The SOAP action header is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESA2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alc/IESA2V1Ent.xsd")> ByVal IESA2V1Ent As IESA2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESA2V1Sal", [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alc/IESA2V1.wsdl")> IESA2V1SalType
            ' Invoke serializes the argument, sends the request and blocks until the reply is
            ' parsed. A SOAP fault or transport failure comes back as an exception from the base
            ' class and not as a return value.
            Dim results() As Object = Me.Invoke("IESA2V1", New Object() {IESA2V1Ent})
            ' With one return value, the reply array holds exactly one element. The cast yields
            ' Nothing if the reply carried no result element.
            Return CType(results(0),IESA2V1SalType)
        End Function
        
        ''' <summary>
        ''' Same as the two-argument form with no user state. Because of that, it cannot be told
        ''' apart from other stateless calls in the event or when cancelling.
        ''' </summary>
        Public Overloads Sub IESA2V1Async(ByVal IESA2V1Ent As IESA2V1Ent)
            Me.IESA2V1Async(IESA2V1Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request and returns at once. userState is handed back in the completion event
        ''' and is the key that CancelAsync uses to pick this call.
        ''' </summary>
        Public Overloads Sub IESA2V1Async(ByVal IESA2V1Ent As IESA2V1Ent, ByVal userState As Object)
            ' Creates the delegate once and caches it in the field.
            If (Me.IESA2V1OperationCompleted Is Nothing) Then
                Me.IESA2V1OperationCompleted = AddressOf Me.OnIESA2V1OperationCompleted
            End If
            ' The base class captures the caller's synchronization context here and posts the
            ' completion callback through it, so a UI caller gets the event back on its own
            ' thread.
            Me.InvokeAsync("IESA2V1", New Object() {IESA2V1Ent}, Me.IESA2V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback: arg is the InvokeCompletedEventArgs built by the base class. If no
        ''' handler is attached, the result or error is dropped silently.
        ''' </summary>
        Private Sub OnIESA2V1OperationCompleted(ByVal arg As Object)
            ' IESA2V1CompletedEvent is the backing delegate field that Visual Basic creates for
            ' the IESA2V1Completed event. It is Nothing while no handler is subscribed.
            If (Not (Me.IESA2V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the raw results, any error, the cancelled flag and the user state into
                ' the typed event arguments, so handlers see failures as well as successes.
                RaiseEvent IESA2V1Completed(Me, New IESA2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending async call started with the same userState. Calls started with Nothing
        ''' as state share that key.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Classifies an endpoint as a local development service. Nothing returns False. A
        ''' non-empty string that is not an absolute URI makes the Uri constructor throw instead of
        ''' returning False.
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
    ''' Root request object for IESA2V1. Cabecera and Cuerpo become child elements in that order, Id
    ''' and Test become attributes of the root, and members left as Nothing are omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alc/IESA2V1Ent.xsd")>  _
    Public Class IESA2V1Ent
        
        ''' <summary>
        ''' Message header: establishment data and message identifier, in the same type that
        ''' MensajeError uses.
        ''' </summary>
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
        
        ''' <summary>
        ''' Serialized as an XML attribute of the request element, not as a child element. Left as
        ''' Nothing, the attribute is not written.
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
        ''' Also an attribute of the root element, next to Id, and omitted when Nothing.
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
    ''' Message header shared by the request and by MensajeError. Its elements belong to the common
    ''' headers namespace and not to the request's namespace.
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
        ''' IsNullable makes a Nothing value appear as an empty element marked xsi:nil="true"
        ''' instead of being left out. The element is therefore always present in the header.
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
        ''' Nested establishment block. It is omitted entirely when left as Nothing.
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
    ''' Establishment identification carried in every header, as two plain string elements written
    ''' in declared order. Either one is left out when Nothing.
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
    ''' One functional error entry, carried as an item of MensajeErrorCuerpo.ContenidoErrores. All
    ''' four values are strings, so even positions and codes arrive as text.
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
        
        ''' <summary>
        ''' Not marked as a token, unlike the next three members, so it maps to a plain schema
        ''' string.
        ''' </summary>
        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to the XML Schema token type. In .NET the value is still an ordinary String.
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
    ''' Error message: the same header type as the request, plus a body that lists functional
    ''' errors.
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
    ''' AnonymousType means the schema defines this body inline inside its parent element, so it has
    ''' no named schema type of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Public Class MensajeErrorCuerpo
        
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' Serialized as a ContenidoErrores wrapper element holding one ErrorFuncional child per
        ''' array entry, in array order.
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
    ''' Container description. Both decimal members are optional in the schema, and each has a
    ''' companion Specified flag because a Decimal cannot be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosEnvaseType
        
        Private tipoEnvaseField As String
        
        Private capacidadEnvaseField As Decimal
        
        Private capacidadEnvaseFieldSpecified As Boolean
        
        Private numeroEnvasesField As Decimal
        
        Private numeroEnvasesFieldSpecified As Boolean
        
        Public Property TipoEnvase() As String
            Get
                Return Me.tipoEnvaseField
            End Get
            Set
                Me.tipoEnvaseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when CapacidadEnvaseSpecified is True. Setting 0.75 without setting the
        ''' flag sends no element at all. On read, the serializer sets the flag to True when the
        ''' element is present.
        ''' </summary>
        Public Property CapacidadEnvase() As Decimal
            Get
                Return Me.capacidadEnvaseField
            End Get
            Set
                Me.capacidadEnvaseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, while the serializer still consults it
        ''' to decide whether CapacidadEnvase is emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CapacidadEnvaseSpecified() As Boolean
            Get
                Return Me.capacidadEnvaseFieldSpecified
            End Get
            Set
                Me.capacidadEnvaseFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Specified rule as CapacidadEnvase: a value is sent only when NumeroEnvasesSpecified
        ''' is True.
        ''' </summary>
        Public Property NumeroEnvases() As Decimal
            Get
                Return Me.numeroEnvasesField
            End Get
            Set
                Me.numeroEnvasesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumeroEnvasesSpecified() As Boolean
            Get
                Return Me.numeroEnvasesFieldSpecified
            End Get
            Set
                Me.numeroEnvasesFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Product line for alcohol manufacture. Cantidad has no Specified flag, so it is always
    ''' written, as 0 if never assigned. Densidad is optional through its flag, and the string
    ''' members are omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoFabricacionAlcoholType
        
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        Private claveField As String
        
        Private cantidadField As Decimal
        
        Private unidadMedidaField As String
        
        Private descripcionProductoField As String
        
        Private refProductoField As String
        
        ''' <summary>
        ''' Optional density. It is emitted only while DensidadSpecified is True.
        ''' </summary>
        Private densidadField As Decimal
        
        Private densidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested alcohol-specific block, omitted when Nothing, which holds the grade, the absolute
        ''' quantity and the beer, vinegar and container sub-blocks.
        ''' </summary>
        Private datosAlcoholField As DatosProductoFabricacionAlcoholTypeDatosAlcohol
        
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
        
        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DensidadSpecified() As Boolean
            Get
                Return Me.densidadFieldSpecified
            End Get
            Set
                Me.densidadFieldSpecified = value
            End Set
        End Property
        
        Public Property DatosAlcohol() As DatosProductoFabricacionAlcoholTypeDatosAlcohol
            Get
                Return Me.datosAlcoholField
            End Get
            Set
                Me.datosAlcoholField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline schema type nested under the product line. The two decimals are optional through
    ''' Specified flags, and each of the three object members is written only when it is not
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoFabricacionAlcoholTypeDatosAlcohol
        
        Private gradoAlcoholicoField As Decimal
        
        Private gradoAlcoholicoFieldSpecified As Boolean
        
        Private cantidadAbsolutaField As Decimal
        
        Private cantidadAbsolutaFieldSpecified As Boolean
        
        Private datosCervezaField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
        
        Private datosVinagreField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
        
        Private datosEnvaseField As DatosEnvaseType
        
        ''' <summary>
        ''' Emitted only with GradoAlcoholicoSpecified set to True. Otherwise the element is absent
        ''' even if a value was assigned.
        ''' </summary>
        Public Property GradoAlcoholico() As Decimal
            Get
                Return Me.gradoAlcoholicoField
            End Get
            Set
                Me.gradoAlcoholicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GradoAlcoholicoSpecified() As Boolean
            Get
                Return Me.gradoAlcoholicoFieldSpecified
            End Get
            Set
                Me.gradoAlcoholicoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same flag rule, through CantidadAbsolutaSpecified.
        ''' </summary>
        Public Property CantidadAbsoluta() As Decimal
            Get
                Return Me.cantidadAbsolutaField
            End Get
            Set
                Me.cantidadAbsolutaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadAbsolutaSpecified() As Boolean
            Get
                Return Me.cantidadAbsolutaFieldSpecified
            End Get
            Set
                Me.cantidadAbsolutaFieldSpecified = value
            End Set
        End Property
        
        Public Property DatosCerveza() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
            Get
                Return Me.datosCervezaField
            End Get
            Set
                Me.datosCervezaField = value
            End Set
        End Property
        
        Public Property DatosVinagre() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
            Get
                Return Me.datosVinagreField
            End Get
            Set
                Me.datosVinagreField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reuses the named container type, so an envase block here has the same shape as anywhere
        ''' else DatosEnvaseType appears.
        ''' </summary>
        Public Property DatosEnvase() As DatosEnvaseType
            Get
                Return Me.datosEnvaseField
            End Get
            Set
                Me.datosEnvaseField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Beer figures. All three decimals are optional, and each is written only when its own
    ''' Specified flag is True, so any subset can be sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
        
        Private extractoPorcentajeField As Decimal
        
        Private extractoPorcentajeFieldSpecified As Boolean
        
        Private extractoKGField As Decimal
        
        Private extractoKGFieldSpecified As Boolean
        
        Private gradoPlatoMedioField As Decimal
        
        Private gradoPlatoMedioFieldSpecified As Boolean
        
        Public Property ExtractoPorcentaje() As Decimal
            Get
                Return Me.extractoPorcentajeField
            End Get
            Set
                Me.extractoPorcentajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExtractoPorcentajeSpecified() As Boolean
            Get
                Return Me.extractoPorcentajeFieldSpecified
            End Get
            Set
                Me.extractoPorcentajeFieldSpecified = value
            End Set
        End Property
        
        Public Property ExtractoKG() As Decimal
            Get
                Return Me.extractoKGField
            End Get
            Set
                Me.extractoKGField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExtractoKGSpecified() As Boolean
            Get
                Return Me.extractoKGFieldSpecified
            End Get
            Set
                Me.extractoKGFieldSpecified = value
            End Set
        End Property
        
        Public Property GradoPlatoMedio() As Decimal
            Get
                Return Me.gradoPlatoMedioField
            End Get
            Set
                Me.gradoPlatoMedioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GradoPlatoMedioSpecified() As Boolean
            Get
                Return Me.gradoPlatoMedioFieldSpecified
            End Get
            Set
                Me.gradoPlatoMedioFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Vinegar figure. GradoAcetico has no Specified flag, so whenever this block is present the
    ''' element is written, as 0 if never assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
        
        Private gradoAceticoField As Decimal
        
        Public Property GradoAcetico() As Decimal
            Get
                Return Me.gradoAceticoField
            End Get
            Set
                Me.gradoAceticoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identification of a party as three string elements: document type, document number and
    ''' business name. Each is omitted when Nothing.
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
    ''' Origin or destination party. Same fields as DatosRepercusionType, plus OD_SYNOLOR_Seed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosOrigenDestinoType
        
        ''' <summary>
        ''' The first three fields mirror DatosRepercusionType member for member, with an OD_ prefix
        ''' in place of REP_.
        ''' </summary>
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
    ''' Supporting document reference. Both elements are nillable, so a Nothing value is still
    ''' written, as an element marked xsi:nil="true".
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
    ''' Transformation operation data as four optional string elements, written in declared order
    ''' and left out when Nothing.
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
    
    ''' <summary>
    ''' Movement classification. TipoMovimiento and Regimen are nillable and always appear, while
    ''' DiferenciasDeMenos is simply omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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
    ''' Movement dates. The date DataType writes only the calendar date and drops the time of day.
    ''' FechaMovimiento is always written, using the default Date value if it was never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosFechaType
        
        Private fechaMovimientoField As Date
        
        Private fechaRegistroContableField As Date
        
        Private fechaRegistroContableFieldSpecified As Boolean
        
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
        ''' Optional. It is written only when FechaRegistroContableSpecified is True, again with the
        ''' time portion dropped.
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
        
        ''' <summary>
        ''' Companion flag that XmlIgnore keeps out of the XML. It must be set to True for the
        ''' accounting date to be sent.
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
    
End Namespace
