' Sends one SOAP operation, IESX4V1, and defines the XML-serializable types it sends and receives.
' A caller fills an IESX4V1Ent, which holds a header and an array of AsientoAnularType items, and
' passes it to IESX4V1Service.IESX4V1 or IESX4V1Async. The inherited SoapHttpClientProtocol
' machinery serializes the object, posts it to Url and deserializes the reply into IESX4V1SalType.
' Its Item holds either an IESX4V1Sal with AsientoCompletoS04TyPe entries or a MensajeError with
' ErrorFuncionalTipo entries, so callers must check its runtime type. The only state the service
' adds to its base is whether UseDefaultCredentials was chosen explicitly, which decides how a
' later Url change affects credentials.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AnulacionAsiento

    ''' <summary>
    ''' Client proxy for the IESX4V1 operation. The binding attribute ties the SOAP method below to
    ''' the named binding, and the base class does the HTTP transport, XML serialization and
    ''' asynchronous dispatch.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESX4V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1.wsdl")>  _
    Public Class IESX4V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Callback passed to InvokeAsync. It is created on the first asynchronous call and reused
        ''' afterwards, so every completion goes through OnIESX4V1OperationCompleted.
        ''' </summary>
        Private IESX4V1OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' While False, the Url setter may switch default credentials off when the endpoint moves
        ''' from a local address to a remote one. It becomes True as soon as the
        ''' UseDefaultCredentials property is assigned, and the constructor sets it True for
        ''' non-local endpoints.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' The starting endpoint comes from application settings, so changing the target needs no
        ''' code change. Url can still be reassigned before any call.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_SrvAnulacionAsiento_IESX4V1Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base property so that changing the endpoint can also adjust credentials.
        ''' Reads pass straight through to the base value.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Example: built with a localhost URL on port
                ' 8080, the flag is False and default credentials are on. Assigning a remote URL
                ' makes the condition True, so default credentials are switched off. If the caller
                ' had set UseDefaultCredentials itself, the flag is True and the setting is kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit-choice flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base property only to record that the caller chose a credential mode. After
        ''' that, Url changes never override the choice.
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
        ''' Raised once for each asynchronous call that completes, is cancelled or fails, with the
        ''' outcome in IESX4V1CompletedEventArgs.
        ''' </summary>
        Public Event IESX4V1Completed As IESX4V1CompletedEventHandler

        ''' <summary>
        ''' Bare parameter style makes the IESX4V1Ent object itself the SOAP body element, with no
        ''' wrapper element named after the operation. The reply's IESX4V1Sal element is read into
        ''' IESX4V1SalType. The empty first argument sends an empty SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESX4V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Ent.xsd")> ByVal IESX4V1Ent As IESX4V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESX4V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1.wsdl")> IESX4V1SalType
            ' Invoke blocks until the reply arrives and throws on a SOAP fault or a transport
            ' error. When it returns, results holds the deserialized return value.
            Dim results() As Object = Me.Invoke("IESX4V1", New Object() {IESX4V1Ent})
            ' Element 0 is the single return value declared for this operation. With Bare style
            ' there are no out parameters, so the array has no further entries.
            Return CType(results(0),IESX4V1SalType)
        End Function

        ''' <summary>
        ''' Convenience overload with no user state. The completion event then reports Nothing as
        ''' UserState, and this call cannot be singled out in CancelAsync.
        ''' </summary>
        Public Overloads Sub IESX4V1Async(ByVal IESX4V1Ent As IESX4V1Ent)
            Me.IESX4V1Async(IESX4V1Ent, Nothing)
        End Sub

        ''' <summary>
        ''' userState is returned unchanged in the event arguments and is the key CancelAsync uses
        ''' to pick which pending call to cancel.
        ''' </summary>
        Public Overloads Sub IESX4V1Async(ByVal IESX4V1Ent As IESX4V1Ent, ByVal userState As Object)
            If (Me.IESX4V1OperationCompleted Is Nothing) Then
                Me.IESX4V1OperationCompleted = AddressOf Me.OnIESX4V1OperationCompleted
            End If
            Me.InvokeAsync("IESX4V1", New Object() {IESX4V1Ent}, Me.IESX4V1OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the base class finishes an asynchronous call. It repackages the generic
        ''' completion arguments into the operation-specific type so handlers can read a typed
        ''' Result.
        ''' </summary>
        Private Sub OnIESX4V1OperationCompleted(ByVal arg As Object)
            ' IESX4V1CompletedEvent is the delegate field Visual Basic keeps behind the event. It
            ' is Nothing when no handler is attached, and then the completion is dropped without
            ' notice.
            If (Not (Me.IESX4V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed through unchanged. Whether Results may
                ' be read is decided later by the Result getter.
                RaiseEvent IESX4V1Completed(Me, New IESX4V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base class. A call cancelled this way still raises IESX4V1Completed,
        ''' with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether an endpoint counts as a local test service: host named localhost on a
        ''' port of 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local, so the constructor and the setter can pass an
            ' unset value without failing here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw, and the exception
            ' reaches the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Root element of the request: a header, a list of items, and two attributes on the root.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Ent.xsd")>  _
    Public Class IESX4V1Ent

        Private cabeceraField As CabeceraMensajeType

        Private cuerpoField() As AsientoAnularType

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

        ''' <summary>
        ''' Serialized as a Cuerpo element that wraps one AsientoAnular child per array entry. With
        ''' IsNullable False, Nothing entries are not written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("AsientoAnular", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoAnularType()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' Becomes an attribute of the root element, not a child element. It is left out of the XML
        ''' when Nothing.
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
        ''' Also an attribute of the root. Its value is sent as given, with no check of its content
        ''' here.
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
    ''' Request header shape, which MensajeError also uses. The response uses the separate
    ''' CabeceraMensajeTypeResponse class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeType

        Private identificadorMensajeField As String

        Private datosEstablecimientoField As DatosEstablecimientoType

        ''' <summary>
        ''' IsNullable True means Nothing is written as an element marked xsi:nil instead of being
        ''' omitted, so the element is always present.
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
        ''' Nested DatosEstablecimientoType. The element is omitted when Nothing.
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
    ''' Two string values carried in both request and response headers. Each is written as a child
    ''' element only when it is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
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
    ''' One entry in a server error list. All four values arrive as strings, including the code and
    ''' the position.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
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
        ''' The token data type is declared in the schema mapping, but the property is a plain
        ''' String and the value is read as received.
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
    ''' Error reply. IESX4V1SalType.Item holds this instead of IESX4V1Sal when the reply's element
    ''' is ErrorSalida.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeError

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

        ''' <summary>
        ''' Holds the error list. It is Nothing if the reply had no Cuerpo element.
        ''' </summary>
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
    ''' Anonymous type: its XML has no type name of its own and appears only as MensajeError's
    ''' Cuerpo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeErrorCuerpo

        Private contenidoErroresField() As ErrorFuncionalTipo

        ''' <summary>
        ''' Each ErrorFuncional child becomes one array element, in document order. An empty wrapper
        ''' gives an empty array.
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
    ''' Date pair used in response entries. Only the second date is optional on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosFechaType

        Private fechaMovimientoField As Date

        Private fechaRegistroContableField As Date

        Private fechaRegistroContableFieldSpecified As Boolean

        ''' <summary>
        ''' DataType date means only the calendar date is written. Any time-of-day part of the value
        ''' is dropped when serializing.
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
        ''' Written only when FechaRegistroContableSpecified is True. Otherwise the element is
        ''' omitted whatever this value holds.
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
        ''' Companion flag the serializer checks by naming convention. On reading, it is set True
        ''' only when the element was present, which tells an absent date apart from Date's default
        ''' value.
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
    ''' One entry of the successful response: identifiers, dates and an optional free-text note.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Sal.xsd")>  _
    Public Class AsientoCompletoS04TyPe

        Private datosIdentificativosAsientoField As AsientoCompletoS04TyPeDatosIdentificativosAsiento

        Private datosFechaField As DatosFechaType

        Private observacionesField As String

        ''' <summary>
        ''' Nested anonymous type holding the identifying strings for this entry.
        ''' </summary>
        Public Property DatosIdentificativosAsiento() As AsientoCompletoS04TyPeDatosIdentificativosAsiento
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

        ''' <summary>
        ''' Sent as a nil element when Nothing, so the element is always present in the XML.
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
    End Class

    ''' <summary>
    ''' Anonymous type used only inside AsientoCompletoS04TyPe. Every value is a string, including
    ''' the numeric-looking ones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Sal.xsd")>  _
    Public Class AsientoCompletoS04TyPeDatosIdentificativosAsiento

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

        ''' <summary>
        ''' Nullable elements arrive as Nothing when the reply marks them nil.
        ''' </summary>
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
    ''' Submission details returned only in the response header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosPresentacionType

        Private fechaPresentacionField As Date

        Private cSVField As String

        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud

        ''' <summary>
        ''' No date DataType is given, so unlike the date-only fields elsewhere this value is
        ''' serialized with its time of day.
        ''' </summary>
        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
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

        Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
            Get
                Return Me.datosPresentadorSolicitudField
            End Get
            Set
                Me.datosPresentadorSolicitudField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous type holding the NIFPr and RazonSocialPr strings, used only inside
    ''' DatosPresentacionType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosPresentacionTypeDatosPresentadorSolicitud

        Private nIFPrField As String

        Private razonSocialPrField As String

        Public Property NIFPr() As String
            Get
                Return Me.nIFPrField
            End Get
            Set
                Me.nIFPrField = value
            End Set
        End Property

        Public Property RazonSocialPr() As String
            Get
                Return Me.razonSocialPrField
            End Get
            Set
                Me.razonSocialPrField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response header: the same first two members as CabeceraMensajeType plus DatosPresentacion.
    ''' It is a separate class with no inheritance, so values must be copied member by member
    ''' between the two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeTypeResponse

        Private identificadorMensajeField As String

        Private datosEstablecimientoField As DatosEstablecimientoType

        Private datosPresentacionField As DatosPresentacionType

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

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Successful reply body, reached through IESX4V1SalType.Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Sal.xsd")>  _
    Public Class IESX4V1Sal

        Private cabeceraField As CabeceraMensajeTypeResponse

        Private cuerpoField() As AsientoCompletoS04TyPe

        Private idField As String

        Private testField As String

        Public Property Cabecera() As CabeceraMensajeTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' Each AsientoAnulado child becomes one array element. The array is Nothing when the
        ''' Cuerpo element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("AsientoAnulado", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoCompletoS04TyPe()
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
    ''' Return type of IESX4V1. It wraps a choice between two possible reply elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1.wsdl")>  _
    Public Class IESX4V1SalType

        Private itemField As Object

        ''' <summary>
        ''' The element name picks the runtime type. IESX4V1Sal gives an IESX4V1Sal object and
        ''' ErrorSalida gives a MensajeError, so callers test with TypeOf before casting. When
        ''' serializing, the object's type picks the element name, and any other type cannot be
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IESX4V1Sal", GetType(IESX4V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1Sal.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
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
    ''' One requested item in IESX4V1Ent.Cuerpo. It pairs a reference to the existing record with
    ''' the details of the new one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class AsientoAnularType

        ''' <summary>
        ''' Nested type carrying the single NumAsContableAnulado value.
        ''' </summary>
        Private asientoContableAnuladoField As AsientoAnularTypeAsientoContableAnulado

        ''' <summary>
        ''' Nested type carrying an internal reference and an optional date.
        ''' </summary>
        Private asientoAnulacionField As AsientoAnularTypeAsientoAnulacion

        Private motivoAnulacionField As String

        Private observacionesField As String

        Public Property AsientoContableAnulado() As AsientoAnularTypeAsientoContableAnulado
            Get
                Return Me.asientoContableAnuladoField
            End Get
            Set
                Me.asientoContableAnuladoField = value
            End Set
        End Property

        Public Property AsientoAnulacion() As AsientoAnularTypeAsientoAnulacion
            Get
                Return Me.asientoAnulacionField
            End Get
            Set
                Me.asientoAnulacionField = value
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

        ''' <summary>
        ''' Nothing is sent as an explicit nil element, not left out.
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
    End Class

    ''' <summary>
    ''' Anonymous type used only as AsientoContableAnulado. Its one value is sent as nil when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class AsientoAnularTypeAsientoContableAnulado

        Private numAsContableAnuladoField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumAsContableAnulado() As String
            Get
                Return Me.numAsContableAnuladoField
            End Get
            Set
                Me.numAsContableAnuladoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous type used only as AsientoAnulacion. Its date is optional and uses the same
    ''' Specified-flag rule as DatosFechaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class AsientoAnularTypeAsientoAnulacion

        Private numRefInternoField As String

        Private fechaRegistroContableField As Date

        Private fechaRegistroContableFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumRefInterno() As String
            Get
                Return Me.numRefInternoField
            End Get
            Set
                Me.numRefInternoField = value
            End Set
        End Property

        ''' <summary>
        ''' Date-only on the wire, and written only if FechaRegistroContableSpecified is True.
        ''' Setting this property alone does not set the flag.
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
        ''' Must be set True by the caller for the date above to be sent.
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
    ''' Completion arguments for IESX4V1Async. They carry the raw results array alongside the error,
    ''' cancellation and user-state values kept by the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IESX4V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Results array from the base class. When the call failed or was cancelled it may hold no
        ''' usable value.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly, here the completion handler, creates instances.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Typed access to the reply. Read it only inside an IESX4V1Completed handler, after
        ''' checking Error or Cancelled if no exception is wanted.
        ''' </summary>
        Public ReadOnly Property Result() As IESX4V1SalType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IESX4V1SalType)
            End Get
        End Property
    End Class

End Namespace
