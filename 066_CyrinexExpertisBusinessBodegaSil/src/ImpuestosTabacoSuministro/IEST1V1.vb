' Client for a SOAP service with one operation, IEST1V1, plus the classes that the XML serializer
' maps to its request and error messages. A caller fills an IEST1V1Ent with a header and an array
' of entries, then passes it to IEST1V1Service. IEST1V1 blocks and returns the decoded reply as
' IEST1V1SalType, while IEST1V1Async returns at once and later raises IEST1V1Completed. The
' endpoint comes from application settings, and the credential rule depends on which property was
' set last, because the constructor, Url and UseDefaultCredentials share one flag. In the data
' classes, a Nothing reference or an unset XxxSpecified flag decides whether an element is written
' at all.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosTabacoSuministro
    
    ''' <summary>
    ''' Proxy over SoapHttpClientProtocol, which builds the SOAP envelope, posts it over HTTP and
    ''' reads the reply. The binding attribute gives the binding name and namespace that the
    ''' SoapDocumentMethod on IEST1V1 resolves against. The shadowed Url and UseDefaultCredentials
    ''' keep default Windows credentials switched on only while the endpoint is a local high port
    ''' that the caller has not overridden.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IEST1V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1.wsdl")>  _
    Public Class IEST1V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate handed to InvokeAsync. It is built on the first asynchronous call
        ''' and then reused, so every call posts to the same OnIEST1V1OperationCompleted.
        ''' </summary>
        Private IEST1V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself switched on default credentials for a local URL.
        ''' Any later assignment to UseDefaultCredentials sets it to True, and from then on the Url
        ''' setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint before choosing credentials, because the choice depends on whether
        ''' that endpoint is local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter below. That setter only changes credentials
            ' when the previous base Url was local, so here it simply stores the configured value.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service
            ' Example: a configured URL on localhost port 8080 turns default credentials on and
            ' leaves the flag False. A later switch to a remote host can then turn them off again
            ' automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set to True even though no caller chose
                ' credentials. This stops the Url setter from ever clearing UseDefaultCredentials
                ' for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides, so the credential logic runs only when the property is
        ''' reached through an IEST1V1Service reference. Assigning Url through a variable typed as
        ''' the base class skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only for the move from a local endpoint to a
                ' non-local one, and only when they were switched on by the constructor. Example:
                ' constructed on localhost:8080, then Url set to a remote host, gives
                ' UseDefaultCredentials False. Setting UseDefaultCredentials first, or starting
                ' remote, leaves them unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly. Going through Me.UseDefaultCredentials
                    ' would set the explicit flag and stop this reset from happening again after a
                    ' later switch back to a local URL.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the test, because the test reads the old value from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, True or False, counts as the caller's own choice. After that, changes to
        ''' Url no longer alter credentials.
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
        ''' Raised once for each IEST1V1Async call when the reply, an error or a cancellation
        ''' arrives. Handlers must check the event arguments for an error rather than expect an
        ''' exception.
        ''' </summary>
        Public Event IEST1V1Completed As IEST1V1CompletedEventHandler
        
        ''' <summary>
        ''' Bare parameter style with literal use means the IEST1V1Ent object itself becomes the
        ''' SOAP body element, with no wrapper element named after the operation. The empty first
        ''' argument sends an empty SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IEST1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
                "s/es/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1Ent.xsd")> ByVal IEST1V1Ent As IEST1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IEST1V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
            "as/es/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1.wsdl")> IEST1V1SalType
            ' Invoke finds this method's SOAP metadata by the name "IEST1V1", so the string must
            ' match the function name. It serializes the argument, posts it and deserializes the
            ' reply. A SOAP fault or a transport failure comes back as a thrown exception, not as
            ' a result.
            Dim results() As Object = Me.Invoke("IEST1V1", New Object() {IEST1V1Ent})
            ' The reply has a single return element, so index 0 holds the whole deserialized
            ' response.
            Return CType(results(0),IEST1V1SalType)
        End Function
        
        ''' <summary>
        ''' Calls the two-argument overload with no user state. Only one such stateless call can be
        ''' told apart for cancellation at a time.
        ''' </summary>
        Public Overloads Sub IEST1V1Async(ByVal IEST1V1Ent As IEST1V1Ent)
            Me.IEST1V1Async(IEST1V1Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. userState comes back unchanged in the completion
        ''' arguments and is the key that CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub IEST1V1Async(ByVal IEST1V1Ent As IEST1V1Ent, ByVal userState As Object)
            ' Built lazily so that instances used only synchronously never create the delegate.
            If (Me.IEST1V1OperationCompleted Is Nothing) Then
                Me.IEST1V1OperationCompleted = AddressOf Me.OnIEST1V1OperationCompleted
            End If
            Me.InvokeAsync("IEST1V1", New Object() {IEST1V1Ent}, Me.IEST1V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback from the base class once an asynchronous call finishes. It translates the base
        ''' arguments into the operation-specific event arguments.
        ''' </summary>
        Private Sub OnIEST1V1OperationCompleted(ByVal arg As Object)
            ' IEST1V1CompletedEvent is the hidden delegate field that Visual Basic creates for the
            ' event. When nobody has subscribed, the result, including any error, is dropped here.
            If (Not (Me.IEST1V1CompletedEvent) Is Nothing) Then
                ' The base class always passes its own InvokeCompletedEventArgs to this callback,
                ' so the cast holds for calls started by IEST1V1Async.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded as they are. A failed call
                ' therefore reaches handlers through Error and not as a thrown exception.
                RaiseEvent IEST1V1Completed(Me, New IEST1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call started with the same userState. Its completion
        ''' event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local service. It returns True only when the host is
        ''' "localhost" in any letter case and the port is 1024 or higher. Nothing or an empty
        ''' string returns False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A non-empty string that is not an absolute URI makes this constructor throw
            ' UriFormatException. That exception escapes to whoever set Url or built the proxy.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' When no port is written, Uri reports the scheme's default, 80 for http or 443 for
            ' https. Both are below 1024, so "localhost" without a port returns False. With an
            ' explicit port 8080 it returns True, and an IP loopback literal does not match the
            ' host test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Root element of the request: a header, a Cuerpo list of entries, and the Id and Test values
    ''' written as XML attributes on the root.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/altas/tab/IEST1V1Ent.xsd")>  _
    Public Class IEST1V1Ent
        
        ''' <summary>
        ''' Message header. When Nothing, the Cabecera element is left out of the request.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Entries sent in this message, one per array slot.
        ''' </summary>
        Private cuerpoField() As AsientoST1TyPe
        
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
        ''' Written as a Cuerpo wrapper holding one Asiento element per array item. Because items
        ''' are not nillable, a Nothing slot produces no element. A Nothing array omits the wrapper,
        ''' while an empty array writes an empty Cuerpo.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoST1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attribute of the root element rather than a child. A Nothing value leaves
        ''' the attribute out.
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
        ''' Also an attribute of the root element. Any string is passed through unchanged, and
        ''' Nothing omits it.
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
    ''' Header type shared by the request and by MensajeError, so both messages carry the same
    ''' message identifier and establishment data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeType
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' Nillable: a Nothing identifier is still written, as an empty element marked xsi:nil,
        ''' rather than being left out.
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
        ''' A Nothing value omits the DatosEstablecimiento element entirely.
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
    ''' Establishment identity sent in the header. A Nothing NIFEs or SYNOLOREs omits that element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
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
    ''' One functional error reported by the service. All four values are plain text copied from the
    ''' reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class ErrorFuncionalTipo
        
        Private codigoErrorField As String
        
        Private motivoErrorField As String
        
        Private posicionErrorField As String
        
        Private valorOriginalField As String
        
        ''' <summary>
        ''' Not marked nillable, so it is absent from the object, not empty, when the element is
        ''' missing from the XML.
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
        ''' Mapped to the XML Schema token type rather than plain string. This is the same for
        ''' PosicionError and ValorOriginal below.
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
    ''' Error reply that mirrors the request layout: the same header type and the same Id and Test
    ''' attributes. Its body, however, is a list of functional errors instead of entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/adsi/lico/ws/v1/comun/Error.xsd")>  _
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
        ''' Body of the error reply. When the element is absent it stays Nothing, so readers should
        ''' check it before reading ContenidoErrores.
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
    ''' Anonymous type: its fields appear directly inside the Cuerpo element of MensajeError, with
    ''' no named XML type of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeErrorCuerpo
        
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' Read from a ContenidoErrores wrapper with one ErrorFuncional child per error. An empty
        ''' wrapper gives an empty array, and a missing one leaves Nothing.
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
    ''' One entry as it appears in a reply. It groups identification, dates, movement,
    ''' transformation, supporting document, counterparty, repercussion and product data. Each group
    ''' is its own element and is left out when its property is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/adsi/lico/ws/v1/altas/tab/IEST1V1Sal.xsd")>  _
    Public Class AsientoRespuestaST1TyPe
        
        Private datosIdentificativosAsientoField As AsientoRespuestaST1TyPeDatosIdentificativosAsiento
        
        Private datosFechaField As DatosFechaType
        
        Private datosMovimientoField As DatosMovimientoType
        
        Private datosOpeTransformacionField As DatosOpeTransformacionType
        
        Private datosJustificanteField As DatosJustificanteType
        
        Private datosOrigenDestinoField As DatosOrigenDestinoType
        
        Private datosRepercusionField As DatosRepercusionType
        
        Private datosProductoField As DatosProductoTabacoType
        
        Private observacionesField As String
        
        ''' <summary>
        ''' Identification block of the entry. Its type is anonymous, so it exists only inside this
        ''' element.
        ''' </summary>
        Public Property DatosIdentificativosAsiento() As AsientoRespuestaST1TyPeDatosIdentificativosAsiento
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
        ''' Nillable: Nothing still writes an Observaciones element marked xsi:nil, unlike the other
        ''' groups of this class, which are left out when Nothing.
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
    ''' Identifying values of one reply entry. Two of them are nillable and two are left out when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1Sal.xsd")>  _
    Public Class AsientoRespuestaST1TyPeDatosIdentificativosAsiento
        
        Private numeroAsientoField As String
        
        Private tipoAsientoField As String
        
        Private numReferenciaInternoField As String
        
        Private numAsientoPrevioField As String
        
        ''' <summary>
        ''' Plain string. A Nothing value omits the element.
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
        ''' Nillable, so Nothing writes an empty element marked xsi:nil instead of omitting it.
        ''' NumAsientoPrevio below behaves the same way.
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
    ''' Both dates use the XML date type, so only the calendar date is written, as year-month-day,
    ''' and any time of day is dropped. FechaMovimiento has no Specified flag and is always written;
    ''' left unset it goes out as Date.MinValue, 0001-01-01.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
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
        ''' Written only when FechaRegistroContableSpecified is True. Setting a date without setting
        ''' the flag sends nothing.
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
        ''' Follows the serializer's XxxSpecified convention and is not an element itself. On
        ''' reading, it becomes True when FechaRegistroContable was present in the XML.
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
    ''' Movement details. TipoMovimiento and Regimen are nillable and always appear, nil when
    ''' Nothing, while DiferenciasDeMenos is left out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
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
    ''' Transformation operation details. All four properties are plain strings with no attribute,
    ''' so each is left out of the XML when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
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
    ''' Supporting document reference. Both properties are nillable, so both elements are always
    ''' written, with xsi:nil for Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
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
    ''' Identity of the other party of a movement: document type, document number, business name and
    ''' OD_SYNOLOR_Seed. Each is left out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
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
    ''' Identity data for repercussion: document type, document number and business name. Each is
    ''' left out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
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
    ''' Product block of an entry. Strings that are Nothing and a Nothing DatosTabaco are left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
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
        ''' Decimal with no Specified flag, so it is always written. An unset value goes out as 0,
        ''' not as a missing element.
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
        ''' Extra tobacco figures. Nothing omits the whole DatosTabaco element.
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
    ''' Tobacco figures in which each of the four decimals is paired with a Specified flag that
    ''' decides whether it is sent. Example: PesoBruto = 12.5 with PesoBrutoSpecified left False
    ''' writes no PesoBruto element. Setting the flag True writes 12.5. When reading, the flag shows
    ''' whether the element was present, which a value of 0 alone cannot show.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosTabacoType
        
        Private pesoBrutoField As Decimal
        
        ''' <summary>
        ''' Backing for PesoBrutoSpecified. It starts False, so a fresh object sends no PesoBruto.
        ''' </summary>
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
        ''' Excluded from the XML itself. The serializer reads it by name to decide whether to write
        ''' PesoBruto, and sets it when PesoBruto is read.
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
        
        ''' <summary>
        ''' Controls ValorGlobalTabaco the same way: False means the element is neither written nor
        ''' treated as present.
        ''' </summary>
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
        
        ''' <summary>
        ''' Controls PrecioVentaPublico. The price value alone cannot signal that the element was
        ''' absent, because an absent element also reads as 0.
        ''' </summary>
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
        
        ''' <summary>
        ''' Controls ContenidoUnidadVenta. It must be set True alongside the value for the value to
        ''' be sent.
        ''' </summary>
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
        ''' The only string in this block. It needs no flag because Nothing already leaves the
        ''' element out.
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
End Namespace
