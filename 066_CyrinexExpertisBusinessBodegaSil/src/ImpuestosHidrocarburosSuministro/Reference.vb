' Wraps a SOAP web service that accepts an IESH1V1Ent request message and returns an
' IESH1V1SalType reply, together with the XML-serializable classes that make up those messages and
' their error replies. IESH1V1Service reads its endpoint from application settings and sends calls
' through SoapHttpClientProtocol, either as a blocking IESH1V1 call or as IESH1V1Async, whose
' completion callback raises IESH1V1Completed. The Url and UseDefaultCredentials shadows share a
' flag that decides whether default Windows credentials stay on when the endpoint moves from a
' localhost address to a remote one. The remaining classes only hold values: a request is a
' Cabecera header plus a Cuerpo array of Asiento entries, and the response and error types nest
' date, movement, product and party sections. Set Url before calling, and subscribe to
' IESH1V1Completed before starting an asynchronous call, or its result is dropped.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosSuministro
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESH1V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/altas/hid/IESH1V1.wsdl")>  _
    Partial Public Class IESH1V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate passed to InvokeAsync. It is created on the first IESH1V1Async call
        ''' and reused for every later one, so all asynchronous calls on this instance share the
        ''' same callback.
        ''' </summary>
        Private IESH1V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on by the constructor for a localhost
        ''' endpoint. Once a caller assigns UseDefaultCredentials, or the starting endpoint is
        ''' remote, it becomes True and the Url setter stops touching credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter, which reads the previous base URL before
            ' replacing it. Its credential reset needs a local previous URL, so this first
            ' assignment only stores the value.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_IESH1V1Service
            ' The check builds a System.Uri, so a settings value that is not an absolute URI
            ' throws UriFormatException here and the proxy is never constructed.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote starting endpoint leaves the base default for UseDefaultCredentials in
                ' place and marks it as settled, so later Url changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property instead of overriding it. Code that reaches this object
        ''' through a SoapHttpClientProtocol-typed reference calls the base Url directly and skips
        ''' the credential handling below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that useDefaultCredentialsSetExplicitly
                    ' stays False. Going through the shadowed setter would mark the value as
                    ' explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned only after the check, because the check must see the previous
                ' MyBase.Url rather than the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even one that repeats the current value, marks the credentials as
        ''' explicit. From then on the Url setter leaves them as they are.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Records the explicit choice after applying it. This disables the automatic reset
                ' in the Url setter.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised on completion of an IESH1V1Async call through OnIESH1V1OperationCompleted.
        ''' Handlers attached after the call has finished never see its result.
        ''' </summary>
        Public Event IESH1V1Completed As IESH1V1CompletedEventHandler
        
        ''' <summary>
        ''' With Bare parameter style and literal use, the IESH1V1Ent object is serialized as the
        ''' SOAP body element itself, with no operation wrapper element. The reply body is read the
        ''' same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESH1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
            "s/es/aeat/adsi/lico/ws/v1/altas/hid/IESH1V1Ent.xsd")> ByVal IESH1V1Ent As IESH1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESH1V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
            "s/es/aeat/adsi/lico/ws/v1/altas/hid/IESH1V1.wsdl")> IESH1V1SalType
            ' Invoke serializes the request, posts it and blocks until the reply arrives. A SOAP
            ' fault from the service is thrown as an exception here rather than returned. results
            ' holds one entry per return element, here only the IESH1V1Sal element.
            Dim results() As Object = Me.Invoke("IESH1V1", New Object() {IESH1V1Ent})
            ' The single deserialized reply element is cast to the declared reply type.
            Return CType(results(0),IESH1V1SalType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state, so the completion arguments
        ''' carry no caller token.
        ''' </summary>
        Public Overloads Sub IESH1V1Async(ByVal IESH1V1Ent As IESH1V1Ent)
            Me.IESH1V1Async(IESH1V1Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged in the completion arguments, and it is the key that
        ''' CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub IESH1V1Async(ByVal IESH1V1Ent As IESH1V1Ent, ByVal userState As Object)
            ' Lazy creation of the shared callback. The check keeps a new delegate from being
            ' allocated on every call.
            If (Me.IESH1V1OperationCompleted Is Nothing) Then
                Me.IESH1V1OperationCompleted = AddressOf Me.OnIESH1V1OperationCompleted
            End If
            ' Returns at once. The base class runs the request and later posts the callback
            ' through the SendOrPostCallback, passing an InvokeCompletedEventArgs.
            Me.InvokeAsync("IESH1V1", New Object() {IESH1V1Ent}, Me.IESH1V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's generic completion arguments into IESH1V1CompletedEventArgs,
        ''' forwarding Results, Error, Cancelled and UserState unchanged. With no subscriber the
        ''' outcome, including any error, is discarded without notice.
        ''' </summary>
        Private Sub OnIESH1V1OperationCompleted(ByVal arg As Object)
            ' IESH1V1CompletedEvent is the backing delegate field Visual Basic generates for the
            ' IESH1V1Completed event. It is Nothing while no handler is attached.
            If (Not (Me.IESH1V1CompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs to this callback, so the
                ' cast matches what InvokeAsync delivers.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IESH1V1Completed(Me, New IESH1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delegates to the base cancellation for the pending call started with the same userState.
        ''' A cancelled call still completes, with Cancelled set in the event arguments.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' An absent URL counts as not local and returns before a Uri is built, so the
            ' constructor and setter can pass an unset base URL.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for relative or malformed text, so a
            ' bad URL fails here rather than returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port here is the effective port, so a URL with no port reports the scheme default,
            ' 80 or 443, and is never classed as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
        "si/lico/ws/v1/altas/hid/IESH1V1Ent.xsd")>  _
    Partial Public Class IESH1V1Ent
        
        ''' <summary>
        ''' Message header, serialized as the Cabecera child element. When Nothing, the element is
        ''' left out.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Entries of the message. They are serialized inside a Cuerpo wrapper with one Asiento
        ''' element per item, and IsNullable False means no nil item elements are written. An array
        ''' of Nothing leaves out the whole Cuerpo element.
        ''' </summary>
        Private cuerpoField() As AsientoSH1TyPe
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoSH1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an XML attribute of the request root element, not as a child element.
        ''' Nothing leaves out the attribute.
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
        ''' Also written as an attribute of the root element; it is passed through as plain text.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class CabeceraMensajeType
        
        ''' <summary>
        ''' IsNullable True on the property means Nothing is still written as an empty element
        ''' marked xsi:nil rather than left out.
        ''' </summary>
        Private identificadorMensajeField As String
        
        ''' <summary>
        ''' Nested establishment section. Nothing leaves out the element entirely because it has no
        ''' IsNullable setting.
        ''' </summary>
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        <System.Xml.Serialization.XmlElementAttribute([IsNullable]:=true)>  _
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class DatosEstablecimientoType
        
        ''' <summary>
        ''' Plain string element. Nothing leaves out the element.
        ''' </summary>
        Private nIFEsField As String
        
        ''' <summary>
        ''' Backs SYNOLOREs. The element name comes from the property name, not from this field's
        ''' name.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Error.xsd")>  _
    Partial Public Class ErrorFuncionalTipo
        
        ''' <summary>
        ''' Error code element within one functional error, serialized as ordinary text.
        ''' </summary>
        Private codigoErrorField As String
        
        ''' <summary>
        ''' The property maps to the XML Schema token type, so the text travels as xs:token.
        ''' </summary>
        Private motivoErrorField As String
        
        ''' <summary>
        ''' Also mapped to xs:token. The serializer stores it as a string without interpreting it as
        ''' a position number.
        ''' </summary>
        Private posicionErrorField As String
        
        ''' <summary>
        ''' Also mapped to xs:token, holding the value as sent back in the error element.
        ''' </summary>
        Private valorOriginalField As String
        
        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Error.xsd")>  _
    Partial Public Class MensajeError
        
        ''' <summary>
        ''' Error messages reuse the same header type as the request, so header fields read the same
        ''' way on both.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Body of an error message. Unlike IESH1V1Ent, it is a single object that holds the error
        ''' list rather than an array of entries.
        ''' </summary>
        Private cuerpoField As MensajeErrorCuerpo
        
        ''' <summary>
        ''' Serialized as an attribute of the error message root, matching the Id attribute on the
        ''' request.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' Attribute counterpart of IESH1V1Ent.Test.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Error.xsd")>  _
    Partial Public Class MensajeErrorCuerpo
        
        ''' <summary>
        ''' Serialized inside a ContenidoErrores wrapper with one ErrorFuncional element per item.
        ''' An empty array gives an empty wrapper, and Nothing leaves out the wrapper.
        ''' </summary>
        Private contenidoErroresField() As ErrorFuncionalTipo
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/altas/hid/IESH1V1Sal.xsd")>  _
    Partial Public Class AsientoRespuestaSH1TyPe
        
        ''' <summary>
        ''' Each reply entry is split into nested sections. Every section set to Nothing is left out
        ''' of the XML, and when one is missing from a reply, its property is Nothing after
        ''' deserialization, so readers must check before drilling down.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoRespuestaSH1TyPeDatosIdentificativosAsiento
        
        ''' <summary>
        ''' Dates of the entry. See DatosFechaType for when the accounting date is present.
        ''' </summary>
        Private datosFechaField As DatosFechaType
        
        Private datosMovimientoField As DatosMovimientoType
        
        Private datosOpeTransformacionField As DatosOpeTransformacionType
        
        Private datosJustificanteField As DatosJustificanteType
        
        Private datosOrigenDestinoField As DatosOrigenDestinoType
        
        Private datosRepercusionField As DatosRepercusionType
        
        ''' <summary>
        ''' Product section, including quantity, optional density and the nested calorific value.
        ''' </summary>
        Private datosProductoField As DatosProductoTypeHidrocarburos
        
        ''' <summary>
        ''' Nullable element: Nothing is written as xsi:nil rather than left out.
        ''' </summary>
        Private observacionesField As String
        
        Public Property DatosIdentificativosAsiento() As AsientoRespuestaSH1TyPeDatosIdentificativosAsiento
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
        
        <System.Xml.Serialization.XmlElementAttribute([IsNullable]:=true)>  _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/altas/hid/IESH1V1Sal.xsd")>  _
    Partial Public Class AsientoRespuestaSH1TyPeDatosIdentificativosAsiento
        
        ''' <summary>
        ''' Plain string elements in this section are left out when Nothing, while the two nullable
        ''' ones below are written as nil.
        ''' </summary>
        Private numeroAsientoField As String
        
        Private tipoAsientoField As String
        
        Private numReferenciaInternoField As String
        
        ''' <summary>
        ''' IsNullable True on the property: a missing previous entry number is sent as an explicit
        ''' nil element.
        ''' </summary>
        Private numAsientoPrevioField As String
        
        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set
                Me.numeroAsientoField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute([IsNullable]:=true)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set
                Me.numReferenciaInternoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([IsNullable]:=true)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set
                Me.numAsientoPrevioField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosFechaType
        
        ''' <summary>
        ''' Value-type field with no Specified companion, so this element is always serialized; an
        ''' unset value goes out as 0001-01-01.
        ''' </summary>
        Private fechaMovimientoField As Date
        
        ''' <summary>
        ''' Written only when FechaRegistroContableSpecified is True. When deserializing, the
        ''' serializer sets that flag True only if the element was present.
        ''' </summary>
        Private fechaRegistroContableField As Date
        
        ''' <summary>
        ''' Companion flag picked up by XmlSerializer by the Specified naming pattern. The XmlIgnore
        ''' on its property keeps the flag itself out of the XML.
        ''' </summary>
        Private fechaRegistroContableFieldSpecified As Boolean
        
        ''' <summary>
        ''' DataType date writes only the calendar date, so any time-of-day part of the Date is
        ''' dropped on the wire.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosMovimientoType
        
        ''' <summary>
        ''' Nullable element, sent as xsi:nil when Nothing.
        ''' </summary>
        Private tipoMovimientoField As String
        
        ''' <summary>
        ''' Plain element. Unlike the two nullable fields around it, Nothing leaves it out of the
        ''' XML.
        ''' </summary>
        Private diferenciasDeMenosField As String
        
        ''' <summary>
        ''' Nullable element, sent as xsi:nil when Nothing.
        ''' </summary>
        Private regimenField As String
        
        <System.Xml.Serialization.XmlElementAttribute([IsNullable]:=true)>  _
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

        <System.Xml.Serialization.XmlElementAttribute([IsNullable]:=true)>  _
        Public Property Regimen() As String
            Get
                Return Me.regimenField
            End Get
            Set
                Me.regimenField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosOpeTransformacionType
        
        ''' <summary>
        ''' Every member of this section is a plain string, so each one set to Nothing is left out
        ''' independently of the others.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosJustificanteType
        
        ''' <summary>
        ''' Both members are nullable, so an empty justification section still carries two nil
        ''' elements rather than none.
        ''' </summary>
        Private tipoJustificanteField As String
        
        Private numJustificanteField As String
        
        <System.Xml.Serialization.XmlElementAttribute([IsNullable]:=true)>  _
        Public Property TipoJustificante() As String
            Get
                Return Me.tipoJustificanteField
            End Get
            Set
                Me.tipoJustificanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute([IsNullable]:=true)>  _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set
                Me.numJustificanteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosOrigenDestinoType
        
        ''' <summary>
        ''' Identification of the other party. Plain strings, each left out when Nothing.
        ''' </summary>
        Private oD_TipDocumentoIdentField As String
        
        Private oD_NUMDocumentoIdentField As String
        
        Private oD_RazonSocialField As String
        
        ''' <summary>
        ''' Backs OD_SYNOLOR_Seed. The XML element takes the property name as written.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosRepercusionType
        
        ''' <summary>
        ''' Same shape as the origin and destination party, without the last code, and likewise left
        ''' out when Nothing.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosProductoTypeHidrocarburos
        
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        ''' <summary>
        ''' Decimal value with no Specified flag, so it is always serialized; an unset quantity goes
        ''' out as 0.
        ''' </summary>
        Private cantidadField As Decimal
        
        Private unidadMedidaField As String
        
        Private descripcionProductoField As String
        
        Private refProductoField As String
        
        ''' <summary>
        ''' Written only when DensidadSpecified is True. Setting Densidad alone leaves the element
        ''' out, and deserialization sets the flag only if the element arrived.
        ''' </summary>
        Private densidadField As Decimal
        
        ''' <summary>
        ''' Companion flag for Densidad that follows the serializer's Specified naming pattern. Its
        ''' property is marked XmlIgnore, so the flag is never written as an element.
        ''' </summary>
        Private densidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested section holding the calorific value. When this object is present, PoderCalorifico
        ''' is always written, as 0 if unset.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DensidadSpecified() As Boolean
            Get
                Return Me.densidadFieldSpecified
            End Get
            Set
                Me.densidadFieldSpecified = value
            End Set
        End Property
        
        Public Property DatosHidrocarburos() As DatosProductoTypeHidrocarburosDatosHidrocarburos
            Get
                Return Me.datosHidrocarburosField
            End Get
            Set
                Me.datosHidrocarburosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosProductoTypeHidrocarburosDatosHidrocarburos
        
        ''' <summary>
        ''' Decimal with no Specified flag, so it is serialized whenever its parent section exists.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class DatosPresentacionType
        
        ''' <summary>
        ''' Unlike DatosFechaType, there is no date DataType here, so the value is serialized as a
        ''' full date and time. An unset value goes out as the minimum Date.
        ''' </summary>
        Private fechaPresentacionField As Date
        
        ''' <summary>
        ''' Plain string element, left out when Nothing.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Nested presenter section, left out when Nothing.
        ''' </summary>
        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
        "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class DatosPresentacionTypeDatosPresentadorSolicitud
        
        ''' <summary>
        ''' Presenter identification. Plain string element, left out when Nothing.
        ''' </summary>
        Private nIFPrField As String
        
        ''' <summary>
        ''' Presenter name. Plain string element, left out when Nothing.
        ''' </summary>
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
    
End Namespace
