' Sends one SOAP query, IESM2V1, to a remote service, and maps its request and reply to plain
' classes that the XML serializer can read and write. IESM2V1Service extends
' SoapHttpClientProtocol. A caller builds an IESM2V1Ent holding a header, a query body and the Id
' and Test attributes. The caller then either calls IESM2V1, which blocks until it returns an
' IESM2V1SalType, or calls IESM2V1Async and gets the outcome through the IESM2V1Completed event.
' The endpoint is read from application settings at construction, and the Url and
' UseDefaultCredentials properties share one flag: default credentials switched on for a local
' endpoint are switched off again when the URL moves elsewhere, unless the caller chose them. The
' other classes are nested message parts, and their optional numeric and date values are sent only
' when the paired Specified flag is set.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosAlmacenesConsulta.araba
    
    ''' <summary>
    ''' Each instance keeps its own endpoint, credential settings and pending asynchronous calls.
    ''' The binding name declared here is the one the IESM2V1 method's SOAP attribute refers to when
    ''' the base class builds each message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESM2V1SoapBinding", [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alm/IESM2V1.wsdl")>  _
    Public Class IESM2V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first IESM2V1Async call and reused after that, so every asynchronous call
        ''' on this instance completes through the same OnIESM2V1OperationCompleted delegate.
        ''' </summary>
        Private IESM2V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice is fixed, either because the caller assigned
        ''' UseDefaultCredentials or because the constructor's endpoint was not local. While it is
        ''' False, the Url setter may switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Every new instance reads its endpoint from application settings. A Nothing or empty
            ' value counts as non-local. A value that is not an absolute URI makes New Uri inside
            ' IsLocalFileSystemWebService throw, so the constructor fails.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlmacenesConsulta_araba_IESM2V1Service
            ' A localhost endpoint on port 1024 or above gets default credentials at once, and the
            ' flag stays False so that a later move to a non-local URL undoes this. Any other
            ' endpoint keeps the base class's credential setting, and the choice is marked as
            ' fixed.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This property shadows the base member rather than overriding it, so the credential check
        ''' runs only when Url is set through a reference typed as IESM2V1Service. Setting it
        ''' through a SoapHttpClientProtocol reference goes straight to the base property and skips
        ''' the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The test reads MyBase.Url before it is replaced, so it compares the old endpoint
                ' with the new one. Example: an instance built with localhost on port 8080 has
                ' default credentials on and the flag False. Assigning a URL whose host is another
                ' machine switches them off. If the caller had set UseDefaultCredentials first,
                ' the flag is True and nothing changes. A new localhost URL on port 80 also counts
                ' as non-local here.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Only the base property is changed, so the flag stays False. Moving back to a
                    ' local URL later does not switch credentials on again, because only the
                    ' constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the check, because the check needs the previous value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the value already held, marks the choice as explicit, and later
        ''' Url changes then leave credentials alone. As with Url, this runs only through a
        ''' reference typed as this class.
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
        ''' Raised once for each asynchronous call that completes while a handler is attached. The
        ''' event args carry the results, any error, the cancelled flag and the userState passed to
        ''' IESM2V1Async.
        ''' </summary>
        Public Event IESM2V1Completed As IESM2V1CompletedEventHandler
        
        ''' <summary>
        ''' With an empty SOAP action, literal use and Bare parameters, the IESM2V1Ent object itself
        ''' becomes the body element in its schema namespace and is not wrapped in an operation
        ''' element. The reply's IESM2V1Sal element is read back as IESM2V1SalType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESM2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alm/IESM2V1Ent.xsd")> ByVal IESM2V1Ent As IESM2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESM2V1Sal", [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alm/IESM2V1.wsdl")> IESM2V1SalType
            ' Invoke serializes the request, posts it to Url and blocks until the reply is parsed.
            ' The single return value sits at index 0. A SOAP fault from the service surfaces as a
            ' SoapException thrown from this call, not as a returned object.
            Dim results() As Object = Me.Invoke("IESM2V1", New Object() {IESM2V1Ent})
            Return CType(results(0),IESM2V1SalType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion event carries no state that tells this
        ''' call apart from other calls.
        ''' </summary>
        Public Overloads Sub IESM2V1Async(ByVal IESM2V1Ent As IESM2V1Ent)
            Me.IESM2V1Async(IESM2V1Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the completion event and is the key CancelAsync uses to find
        ''' this call. Giving concurrent calls distinct state objects keeps their completions and
        ''' cancellations apart.
        ''' </summary>
        Public Overloads Sub IESM2V1Async(ByVal IESM2V1Ent As IESM2V1Ent, ByVal userState As Object)
            If (Me.IESM2V1OperationCompleted Is Nothing) Then
                Me.IESM2V1OperationCompleted = AddressOf Me.OnIESM2V1OperationCompleted
            End If
            ' Returns at once while the request runs in the background. When it finishes, the base
            ' class posts the cached delegate with an InvokeCompletedEventArgs describing the
            ' outcome.
            Me.InvokeAsync("IESM2V1", New Object() {IESM2V1Ent}, Me.IESM2V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion callback into the typed IESM2V1Completed event. When
        ''' no handler is attached, the outcome, including any error, is dropped without notice.
        ''' </summary>
        Private Sub OnIESM2V1OperationCompleted(ByVal arg As Object)
            ' IESM2V1CompletedEvent is the backing delegate field that Visual Basic declares for
            ' the IESM2V1Completed event. Testing it skips building event args when nobody
            ' listens.
            If (Not (Me.IESM2V1CompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here, so the cast only
                ' makes its Results, Error, Cancelled and UserState reachable for copying into the
                ' typed args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IESM2V1Completed(Me, New IESM2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. Passing the userState given to IESM2V1Async cancels that
        ''' pending call, and its completion event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes this constructor throw UriFormatException, and
            ' the exception reaches whichever of the constructor or the Url setter made the call.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Root of the request, written as the method's body element. Cabecera and Cuerpo become child
    ''' elements, while Id and Test are written as attributes on the root element and left out when
    ''' Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alm/IESM2V1Ent.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IESM2V1Ent
        
        ''' <summary>
        ''' Uses the same header type as MensajeError, so one header object can be built the same
        ''' way for both.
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
        ''' Stored as a plain string attribute; the serializer passes any value through without
        ''' checking it.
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
    ''' Message header carried by both the request and MensajeError. It identifies the message and
    ''' the establishment the query is made for.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CabeceraMensajeType
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' Because IsNullable is True, Nothing is written as an empty element marked xsi:nil
        ''' instead of being left out, so the element is always present. The nullable properties
        ''' further down follow the same rule.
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
        ''' Has no IsNullable setting, so the whole establishment element is left out when this is
        ''' Nothing.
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
    ''' Holds two string identifiers of the establishment. Each element is left out when its value
    ''' is Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    ''' One functional error reported by the service: a code, the reason, where the error occurred
    ''' and the value that was rejected.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
        ''' Mapped to the XML Schema token type; the property still holds whatever plain string the
        ''' message carried.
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
    ''' Error message that pairs the common header with a body holding the list of functional
    ''' errors.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    ''' An anonymous type has no named schema type of its own; it describes the inline content of
    ''' MensajeError's Cuerpo element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MensajeErrorCuerpo
        
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' The array is written inside a ContenidoErrores wrapper element, with one ErrorFuncional
        ''' element per entry. Because IsNullable is False, entries that are Nothing are skipped
        ''' instead of being written as nil.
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
    ''' Optional tobacco figures. A Decimal cannot hold Nothing, so each value has a companion
    ''' Specified flag. The serializer writes PesoBruto only when PesoBrutoSpecified is True, and
    ''' sets the flag to True when it reads the element. Example: PesoBruto set to 0 with the flag
    ''' False sends no element, and sending a real 0 needs the flag set to True. Assigning a value
    ''' but forgetting the flag drops the value without any error.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DatosTabacoType
        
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
        ''' XmlIgnore keeps the flag itself out of the XML; the serializer finds the flag by its
        ''' name, the property name followed by Specified.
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
        ''' A string can be Nothing, so it needs no flag; the element is left out when the value is
        ''' Nothing.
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
    ''' Container details for a product. TipoEnvase is a string left out when Nothing, while the
    ''' capacity and the count are decimals that are sent only when their Specified flags are True.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
        
        Public Property CapacidadEnvase() As Decimal
            Get
                Return Me.capacidadEnvaseField
            End Get
            Set
                Me.capacidadEnvaseField = value
            End Set
        End Property
        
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
        ''' Held as a Decimal, so nothing in this type rejects a fractional count.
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
    ''' Product part of an entry, with codes, quantity, unit, description and reference, plus
    ''' separate optional alcohol and tobacco groups that are left out when Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DatosProductoAlmDepType
        
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        Private cantidadField As Decimal
        
        Private unidadMedidaField As String
        
        Private descripcionProductoField As String
        
        Private refProductoField As String
        
        Private datosAlcoholField As DatosProductoAlmDepTypeDatosAlcohol
        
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
        ''' Unlike the other decimals in these types, Cantidad has no Specified flag. It is
        ''' therefore always written, and goes out as 0 when it was never assigned.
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
        
        Public Property DatosAlcohol() As DatosProductoAlmDepTypeDatosAlcohol
            Get
                Return Me.datosAlcoholField
            End Get
            Set
                Me.datosAlcoholField = value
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
    ''' Alcohol details, nested inline in DatosProductoAlmDepType as an anonymous type.
    ''' GradoAlcoholico and CantidadAbsoluta use the Specified pattern, and DatosEnvase is left out
    ''' when Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DatosProductoAlmDepTypeDatosAlcohol
        
        Private gradoAlcoholicoField As Decimal
        
        Private gradoAlcoholicoFieldSpecified As Boolean
        
        Private cantidadAbsolutaField As Decimal
        
        Private cantidadAbsolutaFieldSpecified As Boolean
        
        Private datosEnvaseField As DatosEnvaseType
        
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
    ''' Three strings with the REP_ prefix. Each element is left out when its value is Nothing,
    ''' because none of them is nullable.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    ''' Four strings with the OD_ prefix, serialized like DatosRepercusionType: each element is left
    ''' out when Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    ''' Both elements are nullable, so each is always written, as xsi:nil when it holds Nothing, and
    ''' a reply can show the element as present but empty.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    ''' TipoMovimiento and Regimen are nullable and always present in the XML. DiferenciasDeMenos is
    ''' left out entirely when Nothing. On reading, a missing element and a nil one both give
    ''' Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    ''' The date data type makes the serializer write only the calendar date, so any time of day is
    ''' dropped. FechaMovimiento has no flag and is always written; if never assigned, it goes out
    ''' as 0001-01-01. FechaRegistroContable is written only when FechaRegistroContableSpecified is
    ''' True.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    ''' One complete entry from the reply, in the reply's schema namespace. It groups identifying
    ''' data, dates, movement, supporting document, origin or destination, repercussion, product,
    ''' free-text remarks and presentation data. Each group is a reference that stays Nothing when
    ''' its element is absent from the reply, so readers should check it before use.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alm/IESM2V1Sal.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AsientoCompletoSM2TyPe
        
        Private datosIdentificativosAsientoField As AsientoCompletoSM2TyPeDatosIdentificativosAsiento
        
        Private datosFechaField As DatosFechaType
        
        Private datosMovimientoField As DatosMovimientoType
        
        Private datosJustificanteField As DatosJustificanteType
        
        Private datosOrigenDestinoField As DatosOrigenDestinoType
        
        Private datosRepercusionField As DatosRepercusionType
        
        Private datosProductoField As DatosProductoAlmDepType
        
        Private observacionesField As String
        
        Private datosPresentacionField As AsientoCompletoSM2TyPeDatosPresentacion
        
        Public Property DatosIdentificativosAsiento() As AsientoCompletoSM2TyPeDatosIdentificativosAsiento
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
        
        Public Property DatosProducto() As DatosProductoAlmDepType
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable, so an entry without remarks is written as an xsi:nil element, not left out.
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
        
        Public Property DatosPresentacion() As AsientoCompletoSM2TyPeDatosPresentacion
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifying data of an entry, nested inline in AsientoCompletoSM2TyPe. NumReferenciaInterno
    ''' and NumAsientoPrevio are nullable and always written. NumeroAsiento, TipoAsiento and
    ''' MotivoAnulacion are left out when Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/alm/IESM2V1Sal.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AsientoCompletoSM2TyPeDatosIdentificativosAsiento
        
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
        
        ''' <summary>
        ''' Stored as an independent string; nothing in this class ties its presence to the value of
        ''' TipoAsiento.
        ''' </summary>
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
