' Defines a SOAP client for the single document/literal operation IESA1V1, along with the
' XML-serializable classes for its request, its message header, its error message and its response
' entries. A caller fills an IESA1V1Ent with a header in Cabecera and entries in Cuerpo, then
' passes it to IESA1V1 or IESA1V1Async. The inherited SoapHttpClientProtocol serializes that
' object as the SOAP body and turns the reply into IESA1V1SalType. The async path sends completion
' through one cached callback, which raises IESA1V1Completed. In the service class, the
' constructor, Url and UseDefaultCredentials share one flag; it records whether the credential
' choice is fixed and so decides whether moving the endpoint off a local host turns default
' credentials off. The data classes hold no logic, and each optional value-typed element has a
' paired ...Specified flag that must be True for the element to be sent.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosAlcoholSuministro.araba
    
    ''' <summary>
    ''' Client proxy for the IESA1V1 endpoint. SoapHttpClientProtocol supplies transport,
    ''' serialization and fault handling, so this class adds only the endpoint setup, the credential
    ''' rule tied to local addresses, and typed sync and async wrappers around the one operation of
    ''' the named binding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESA1V1SoapBinding", [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1.wsdl")>  _
    Public Class IESA1V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate handed to InvokeAsync. It is created on the first async call and
        ''' reused by every later one, so all async calls of one instance report through the same
        ''' OnIESA1V1OperationCompleted method.
        ''' </summary>
        Private IESA1V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice counts as fixed, either set by a caller through
        ''' UseDefaultCredentials or set by the constructor for a non-local endpoint. While it is
        ''' False, the Url setter may switch default credentials off when the endpoint moves from a
        ''' local host to a remote one.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings, then applies the credential rule. A local
        ''' endpoint gets default credentials with the flag left False, so a later remote Url can
        ''' undo them. Any other endpoint marks the choice as fixed and leaves UseDefaultCredentials
        ''' as the base class set it.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, so the local-to-remote
            ' check runs here as well, against whatever the base Url held before.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlcoholSuministro_araba_IESA1V1Service
            ' Example: a setting whose host is localhost on port 8080 passes the check, so default
            ' credentials are turned on. The same host on port 80, or with no port at all, fails
            ' the check and takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which sets the flag to True. The next
                ' line must come after it and reset the flag to False; otherwise this automatic
                ' choice could never be reversed by a later Url change.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marks a non-local endpoint as explicitly configured, so no later Url change
                ' alters its credentials automatically.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every endpoint change can first revisit the automatic
        ''' credential choice made in the constructor.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, nobody has fixed
                ' the credentials, and the new endpoint is not local. Example: moving from
                ' localhost on port 8080 to a remote host clears default credentials. Moving
                ' between two local ports, or from a remote host anywhere, leaves them unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through the
                    ' shadowed setter would record this as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check reads the
                ' previous address from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that a caller has decided on credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter never changes credentials automatically, whatever
                ' endpoints are assigned later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnIESA1V1OperationCompleted once an IESA1V1Async call ends. The outcome is
        ''' read from the event arguments, which carry the results, any error, the cancelled flag
        ''' and the caller's user state, not from a return value.
        ''' </summary>
        Public Event IESA1V1Completed As IESA1V1CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with bare parameters: the IESA1V1Ent object itself becomes the SOAP
        ''' body element in its own schema namespace, with no wrapper named after the operation. The
        ''' reply element IESA1V1Sal is read back as IESA1V1SalType, and the SOAPAction sent is the
        ''' empty string given here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESA1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1Ent.xsd")> ByVal IESA1V1Ent As IESA1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESA1V1Sal", [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1.wsdl")> IESA1V1SalType
            ' Blocks until the reply arrives. A SOAP fault or a transport failure comes out of
            ' Invoke as an exception, not as a return value. The first array element holds the
            ' deserialized response body.
            Dim results() As Object = Me.Invoke("IESA1V1", New Object() {IESA1V1Ent})
            ' With Option Strict Off, this CType is checked only at run time, so a reply of
            ' another type fails here with a cast error.
            Return CType(results(0),IESA1V1SalType)
        End Function
        
        ''' <summary>
        ''' Overload that passes Nothing as the user state, so its completion event arguments carry
        ''' Nothing as UserState.
        ''' </summary>
        Public Overloads Sub IESA1V1Async(ByVal IESA1V1Ent As IESA1V1Ent)
            Me.IESA1V1Async(IESA1V1Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once; the result arrives only through IESA1V1Completed.
        ''' userState is handed back unchanged in the event arguments, and it is the value
        ''' CancelAsync takes to pick out this call.
        ''' </summary>
        Public Overloads Sub IESA1V1Async(ByVal IESA1V1Ent As IESA1V1Ent, ByVal userState As Object)
            ' Creates the shared callback on first use. Later calls find it set and pass the same
            ' delegate to InvokeAsync.
            If (Me.IESA1V1OperationCompleted Is Nothing) Then
                Me.IESA1V1OperationCompleted = AddressOf Me.OnIESA1V1OperationCompleted
            End If
            ' The operation name and the single-element argument array mirror the synchronous
            ' Invoke call, so both paths send the same SOAP body.
            Me.InvokeAsync("IESA1V1", New Object() {IESA1V1Ent}, Me.IESA1V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback the base class runs when an async call ends. arg is the
        ''' InvokeCompletedEventArgs built by InvokeAsync, and its four parts are repackaged into
        ''' IESA1V1CompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnIESA1V1OperationCompleted(ByVal arg As Object)
            ' IESA1V1CompletedEvent is the hidden delegate field Visual Basic creates for the
            ' event. When no handler is attached, the outcome, including any error, is dropped
            ' without notice.
            If (Not (Me.IESA1V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IESA1V1Completed(Me, New IESA1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base cancellation. The userState must be the same object passed to
        ''' IESA1V1Async for the call to be matched.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or String.Empty returns False before any parsing, so an unset Url is treated
            ' as non-local instead of reaching the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed address, so such a
            ' setting makes the constructor or the Url setter fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' An address with no explicit port gets the scheme default, 80 for http or 443 for
            ' https; both are below 1024, so plain localhost without a port is not local here.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request document for IESA1V1, sent as the whole SOAP body. It holds a header, a list of
    ''' entries, and two attributes written on the root element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1Ent.xsd")>  _
    Public Class IESA1V1Ent
        
        ''' <summary>
        ''' Header object, written as the Cabecera child element; left out when Nothing.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Entries written under Cuerpo; the element names come from the attribute on the property.
        ''' </summary>
        Private cuerpoField() As AsientoSA1TyPe
        
        Private idField As String
        
        Private testField As String
        
        ''' <summary>
        ''' The same CabeceraMensajeType shape also appears in MensajeError, so header-building code
        ''' can serve both.
        ''' </summary>
        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Cuerpo is written as a wrapper element whose children are each named Asiento. IsNullable
        ''' False means null items are skipped, not written as nil elements. When the whole array is
        ''' Nothing, the wrapper itself is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoSA1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an attribute of the root element instead of a child element. When the
        ''' value is Nothing, the attribute is not written at all.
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
        ''' Second root attribute, written and omitted the same way as Id; its value is passed
        ''' through as an uninterpreted string.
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
    ''' Message header shared by the request and by MensajeError, declared in a common schema
    ''' namespace, not the operation's own.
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
        ''' IsNullable True: a Nothing value is still sent, as an empty element marked xsi:nil,
        ''' instead of being dropped.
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
        ''' Has no nillable setting, so when Nothing the DatosEstablecimiento element is simply
        ''' omitted.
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
    ''' Establishment identification carried inside the header. Both values are plain strings, with
    ''' no format check in this code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosEstablecimientoType
        
        Private nIFEsField As String
        
        Private synoLorEsField As String
        
        ''' <summary>
        ''' Sent as the NIFEs element; left out when Nothing.
        ''' </summary>
        Public Property NIFEs() As String
            Get
                Return Me.nIFEsField
            End Get
            Set
                Me.nIFEsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property name and its backing field are spelled differently, but the serializer
        ''' names the element after the property, SYNOLOREs.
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
    ''' One functional error from the service's error schema: a code plus a reason, a position and
    ''' the original value. All four are strings, so any parsing of codes or positions is left to
    ''' callers.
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
        ''' No DataType is given, so the code is a plain string element, unlike the three
        ''' token-typed members below.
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
        ''' DataType token maps this element to the schema's token type while it stays a String in
        ''' code.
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
    ''' Error message shape: a header like the request's plus a body listing functional errors.
    ''' Neither part is required by the class, so readers must check both for Nothing.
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
    ''' Body type of MensajeError, declared inline in the schema; AnonymousType True means it has no
    ''' named schema type of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Public Class MensajeErrorCuerpo
        
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' Errors are wrapped in ContenidoErrores, one ErrorFuncional element each. An empty list
        ''' and a missing list are distinct: one gives a zero-length array, the other Nothing.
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
    ''' Response entry type from the IESA1V1Sal schema. Each property is a separate data block.
    ''' Blocks left as Nothing are omitted on output and stay Nothing when absent on input, so
    ''' callers must check each block before reading it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1Sal.xsd")>  _
    Public Class AsientoRespuestaSA1TyPe
        
        ''' <summary>
        ''' Identification block, typed by the inline class declared after this one.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoRespuestaSA1TyPeDatosIdentificativosAsiento
        
        Private datosFechaField As DatosFechaType
        
        Private datosMovimientoField As DatosMovimientoType
        
        Private datosOpeTransformacionField As DatosOpeTransformacionType
        
        Private datosJustificanteField As DatosJustificanteType
        
        Private datosOrigenDestinoField As DatosOrigenDestinoType
        
        Private datosRepercusionField As DatosRepercusionType
        
        ''' <summary>
        ''' Product block; its type also carries the nested alcohol details and their Specified
        ''' flags.
        ''' </summary>
        Private datosProductoField As DatosProductoFabricacionAlcoholType
        
        Private observacionesField As String
        
        Public Property DatosIdentificativosAsiento() As AsientoRespuestaSA1TyPeDatosIdentificativosAsiento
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
        
        Public Property DatosProducto() As DatosProductoFabricacionAlcoholType
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nillable, so on output an explicit Nothing is sent as an xsi:nil element instead of
        ''' being omitted.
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
    ''' Identification data of a response entry, declared inline in the schema. NumReferenciaInterno
    ''' and NumAsientoPrevio are nillable, while NumeroAsiento and TipoAsiento are omitted when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1Sal.xsd")>  _
    Public Class AsientoRespuestaSA1TyPeDatosIdentificativosAsiento
        
        Private numeroAsientoField As String
        
        Private tipoAsientoField As String
        
        Private numReferenciaInternoField As String
        
        Private numAsientoPrevioField As String
        
        ''' <summary>
        ''' Held as a string, so any numeric meaning is up to the caller; no conversion happens
        ''' here.
        ''' </summary>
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
        
        ''' <summary>
        ''' Sent as xsi:nil when Nothing, so the element is present even without a value.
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
    End Class
    
    ''' <summary>
    ''' Date block shared through the common types namespace. Both dates are value types and can
    ''' never be Nothing; only the second has a Specified flag that controls whether it is sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosFechaType
        
        Private fechaMovimientoField As Date
        
        Private fechaRegistroContableField As Date
        
        ''' <summary>
        ''' Backing field of the presence flag for FechaRegistroContable; starts False, so that date
        ''' is not sent until a caller sets the flag.
        ''' </summary>
        Private fechaRegistroContableFieldSpecified As Boolean
        
        ''' <summary>
        ''' DataType date writes only the calendar date, so any time part is dropped. This element
        ''' has no Specified flag and is always written; if it was never set, it goes out as
        ''' 0001-01-01, the default Date value.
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
        ''' Sent only while FechaRegistroContableSpecified is True; assigning a date alone sends
        ''' nothing.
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with
        ''' FechaRegistroContable by the Specified suffix, reads it on output, and sets it to True
        ''' on input when the element is present.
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
    ''' Movement block. TipoMovimiento and Regimen are sent as nil when Nothing, while
    ''' DiferenciasDeMenos is omitted.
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
        
        ''' <summary>
        ''' No nillable setting, unlike its two neighbours, so a Nothing here removes the element
        ''' instead of sending nil.
        ''' </summary>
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
    ''' Transformation-operation block of four strings, each omitted when Nothing. No member checks
    ''' that the code and the description agree.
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
    ''' Block with two nillable strings; both elements appear, possibly as xsi:nil, whenever the
    ''' block itself is present.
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
    ''' Block of the four OD_ strings. Each is omitted individually when Nothing, and they are not
    ''' checked against each other.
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
    ''' Block of the three REP_ strings, omitted individually when Nothing, with the same per-field
    ''' layout as the OD_ block.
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
    ''' Product block. Cantidad is a Decimal with no Specified flag, so it is always written, as 0
    ''' when never set. Densidad is sent only while DensidadSpecified is True.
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
        
        ''' <summary>
        ''' Always serialized; a zero here is sent as 0, not omitted, so an unset quantity cannot be
        ''' told apart from a real zero.
        ''' </summary>
        Private cantidadField As Decimal
        
        Private unidadMedidaField As String
        
        Private descripcionProductoField As String
        
        Private refProductoField As String
        
        ''' <summary>
        ''' Value for Densidad; ignored on output unless the flag below is True.
        ''' </summary>
        Private densidadField As Decimal
        
        Private densidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested alcohol details; omitted when Nothing.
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
        
        ''' <summary>
        ''' Decimal keeps the exact value given, such as 12.5, with no rounding in this code; the
        ''' element's text is that decimal in invariant form.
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
        ''' Example: setting Densidad to 0.998 while DensidadSpecified stays False sends no Densidad
        ''' element.
        ''' </summary>
        Public Property Densidad() As Decimal
            Get
                Return Me.densidadField
            End Get
            Set
                Me.densidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for Densidad, kept out of the XML by XmlIgnore. On reading, a response
        ''' that contains Densidad sets it to True.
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
    ''' Alcohol details declared inline in the schema. GradoAlcoholico and CantidadAbsoluta are
    ''' optional through Specified flags, and DatosCerveza, DatosVinagre and DatosEnvase are omitted
    ''' when Nothing.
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
        ''' Example: GradoAlcoholico = 40 with GradoAlcoholicoSpecified left False sends nothing;
        ''' setting the flag to True sends 40.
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
        ''' Not computed from GradoAlcoholico or Cantidad here; the caller supplies it and must
        ''' enable its own flag.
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
        
        ''' <summary>
        ''' Sub-block typed by the inline class that follows; omitted when Nothing.
        ''' </summary>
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
        ''' Container data from the common types schema; omitted when Nothing.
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
    ''' Three optional decimals, each sent only while its own Specified flag is True. A block with
    ''' all flags False is written as an empty element if it is attached.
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
        
        ''' <summary>
        ''' Example: ExtractoPorcentaje = 5.2 with ExtractoPorcentajeSpecified True sends 5.2; with
        ''' the flag False the element is missing even though the value is set.
        ''' </summary>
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
        
        ''' <summary>
        ''' Independent of ExtractoPorcentaje; no member derives one from the other, so both must be
        ''' filled and flagged separately.
        ''' </summary>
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
        
        ''' <summary>
        ''' Sent only while GradoPlatoMedioSpecified is True; on reading, absence leaves the value
        ''' at 0 and the flag False.
        ''' </summary>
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
End Namespace
