' Client proxy for one SOAP operation, IESX4V1, together with the classes that XmlSerializer maps
' to its request and reply documents. A caller fills an IESX4V1Ent and passes it to
' IESX4V1Service.IESX4V1 or IESX4V1Async. The request carries a header, an array of
' AsientoAnularType entries, and Id and Test attributes. The base SoapHttpClientProtocol
' serializes the request, posts it to Url and reads the reply into an IESX4V1SalType. The reply's
' Item holds either a MensajeError, whose body lists ErrorFuncionalTipo entries, or an IESX4V1Sal,
' whose body lists AsientoCompletoS04TyPe entries. The service class shares one flag between its
' constructor and its Url and UseDefaultCredentials setters, so moving from a local URL to a
' remote one drops default credentials only when the constructor, not a caller, turned them on.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AnulacionAsiento.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESX4V1SoapBinding", [Namespace]:="https://sie.araba.eus/documentos/v1/bajas/completo/IESX4V1.wsdl")>  _
    Partial Public Class IESX4V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate handed to InvokeAsync. It is created on the first asynchronous call
        ''' and reused for every later one, so each call comes back through
        ''' OnIESX4V1OperationCompleted.
        ''' </summary>
        Private IESX4V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or when the starting URL was not
        ''' local. While it stays False, the Url setter may switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url setter below, so the local/remote credential rule
            ' applies from the first URL onward. The value comes from the application settings.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_AnulacionAsiento_araba_IESX4V1Service
            ' A localhost URL on port 1024 or higher is given the process's default credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The UseDefaultCredentials setter just above marked the choice as explicit.
                ' Resetting the flag here records that the constructor made it, so a later move to
                ' a remote Url can undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL the flag is True from the start, so later Url
                ' changes never alter UseDefaultCredentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that leaving a local endpoint can also drop the default
        ''' credentials that came with it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the credentials were
                ' chosen by the constructor rather than a caller, and the new URL is not local.
                ' Example: a proxy built on localhost port 8080 and then pointed at a remote host
                ' loses its default credentials. If a caller had assigned UseDefaultCredentials
                ' first, the same change leaves them as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the value as explicitly chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above must read MyBase.Url before this assignment replaces it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that a caller chose the value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, the Url setter no longer changes credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when an IESX4V1Async call finishes, fails or is cancelled. It is delivered
        ''' through the SendOrPostCallback that InvokeAsync posts back.
        ''' </summary>
        Public Event IESX4V1Completed As IESX4V1CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with bare parameters: the IESX4V1Ent object becomes the whole SOAP body
        ''' element, with no operation wrapper element around it. The reply body is read as one
        ''' IESX4V1SalType element named IESX4V1Sal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESX4V1(<System.Xml.Serialization.XmlElementAttribute(Namespace:="https://sie.araba.eus/documentos/v1/bajas/completo/IESX4V1Ent.xsd")> ByVal IESX4V1Ent As IESX4V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESX4V1Sal", Namespace:="https://sie.araba.eus/documentos/v1/bajas/completo/IESX4V1.wsdl")> IESX4V1SalType
            ' Invoke blocks until the reply arrives. A SOAP fault or an HTTP failure comes out of
            ' this call as an exception, not as a return value.
            Dim results() As Object = Me.Invoke("IESX4V1", New Object() {IESX4V1Ent})
            ' Only one return value is declared, so it sits at index 0. The caller still has to
            ' test whether its Item is a MensajeError or an IESX4V1Sal.
            Return CType(results(0),IESX4V1SalType)
        End Function
        
        ''' <summary>
        ''' Same as the two-argument overload with Nothing as the userState.
        ''' </summary>
        Public Overloads Sub IESX4V1Async(ByVal IESX4V1Ent As IESX4V1Ent)
            Me.IESX4V1Async(IESX4V1Ent, Nothing)
        End Sub
        
        Public Overloads Sub IESX4V1Async(ByVal IESX4V1Ent As IESX4V1Ent, ByVal userState As Object)
            ' Lazy creation keeps a single delegate instance for the life of the proxy.
            If (Me.IESX4V1OperationCompleted Is Nothing) Then
                Me.IESX4V1OperationCompleted = AddressOf Me.OnIESX4V1OperationCompleted
            End If
            ' Returns at once; the request is sent in the background and the callback runs when
            ' the call ends. The userState comes back in the completed event args and is what
            ' CancelAsync uses to find this call, so concurrent calls need distinct states.
            Me.InvokeAsync("IESX4V1", New Object() {IESX4V1Ent}, Me.IESX4V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base InvokeCompletedEventArgs into the typed IESX4V1CompletedEventArgs before
        ''' raising the event.
        ''' </summary>
        Private Sub OnIESX4V1OperationCompleted(ByVal arg As Object)
            ' IESX4V1CompletedEvent is the hidden field behind the event. With no subscribers the
            ' outcome is dropped, including any error.
            If (Not (Me.IESX4V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. Reading Result
                ' later rethrows Error instead of returning.
                RaiseEvent IESX4V1Completed(Me, New IESX4V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight to the base class, which looks up the pending call by its userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts an endpoint as local only when its host is named localhost, in any letter case,
        ''' and its port is 1024 or higher. Example: localhost on port 8080 is local, while
        ''' localhost on port 80, or any other host on port 8080, is not. Only the host name is
        ''' compared, so a numeric loopback address is not treated as local.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing or an empty URL is never local.
                Return false
            End If
            ' The Uri constructor throws for a relative or malformed string, so such a URL fails
            ' here rather than returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/bajas/completo/IESX4V1Ent.xsd")>  _
    Partial Public Class IESX4V1Ent
        
        ''' <summary>
        ''' Request header. It is the same CabeceraMensajeType class that MensajeError carries.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' One AsientoAnularType per entry in the request body.
        ''' </summary>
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
        ''' Serialized as a Cuerpo wrapper element with one AsientoAnular child per array item. An
        ''' array of Nothing leaves Cuerpo out entirely, while an empty array writes an empty
        ''' wrapper.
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
        ''' Written as an attribute of the request root element rather than a child element, and
        ''' left out when Nothing.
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
        ''' Also an attribute of the root element. The string is sent exactly as set, with no
        ''' checking in this class.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class CabeceraMensajeType
        
        ''' <summary>
        ''' Sent as a nil-marked element when Nothing; see the attribute on IdentificadorMensaje.
        ''' </summary>
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' IsNullable True makes a Nothing value go out as an element marked xsi:nil instead of
        ''' being left out, so the element is always present.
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
        ''' The same DatosEstablecimientoType class is used in CabeceraMensajeTypeResponse, so
        ''' request and reply headers share one establishment shape.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class DatosEstablecimientoType
        
        Private nIFEsField As String
        
        Private synoLorEsField As String
        
        ''' <summary>
        ''' The XML element name is taken from the property name exactly as spelled, so renaming
        ''' this property would change the element sent.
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
        ''' Element name follows this spelling, letter case included; the XmlSerializer match is
        ''' case-sensitive.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Partial Public Class ErrorFuncionalTipo
        
        ''' <summary>
        ''' All four values of one functional error arrive as plain strings, with no enumeration or
        ''' numeric parsing done here.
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
        ''' DataType token maps the value to xsd:token; the string itself is written as given.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Partial Public Class MensajeError
        
        ''' <summary>
        ''' Header of an error reply. It uses the request header class, which has no
        ''' DatosPresentacion member.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Partial Public Class MensajeErrorCuerpo
        
        ''' <summary>
        ''' AnonymousType on this class means its schema type is declared inline inside MensajeError
        ''' rather than under its own name.
        ''' </summary>
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' Serialized as a ContenidoErrores wrapper with one ErrorFuncional child per error.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosFechaType
        
        ''' <summary>
        ''' A value type with no Specified flag, so it is always written; an unset field goes out as
        ''' Date's default value.
        ''' </summary>
        Private fechaMovimientoField As Date
        
        Private fechaRegistroContableField As Date
        
        ''' <summary>
        ''' Pairs with fechaRegistroContableField: XmlSerializer writes FechaRegistroContable only
        ''' while this is True, and sets it to True when the element appears on read.
        ''' </summary>
        Private fechaRegistroContableFieldSpecified As Boolean
        
        ''' <summary>
        ''' DataType date writes only the date part. The time of day is dropped, and the value reads
        ''' back at midnight.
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
        ''' XmlIgnore keeps the flag itself out of the XML. Setting a date without also setting this
        ''' to True means the date is not sent.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/bajas/completo/IESX4V1Sal.xsd")>  _
    Partial Public Class AsientoCompletoS04TyPe
        
        ''' <summary>
        ''' Identifying data of one reply entry, held in a nested anonymous type.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoCompletoS04TyPeDatosIdentificativosAsiento
        
        Private datosFechaField As DatosFechaType
        
        Private observacionesField As String
        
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
        ''' Nothing is sent as an xsi:nil element, so the element appears even with no observations.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/bajas/completo/IESX4V1Sal.xsd")>  _
    Partial Public Class AsientoCompletoS04TyPeDatosIdentificativosAsiento
        
        ''' <summary>
        ''' Declared inline in the reply schema, hence AnonymousType on the class.
        ''' </summary>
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
        ''' Nil-marked rather than omitted when Nothing, as with NumAsientoPrevio below.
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
        
        ''' <summary>
        ''' Plain string elements without IsNullable are omitted when Nothing.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class DatosPresentacionType
        
        Private fechaPresentacionField As Date
        
        Private cSVField As String
        
        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud
        
        ''' <summary>
        ''' No DataType is given, so this Date maps to xsd:dateTime and keeps the time of day,
        ''' unlike the date-only fields of DatosFechaType.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class DatosPresentacionTypeDatosPresentadorSolicitud
        
        ''' <summary>
        ''' NIFPr and RazonSocialPr are plain strings, omitted from the XML when Nothing.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class CabeceraMensajeTypeResponse
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' The only member this response header adds over CabeceraMensajeType.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/bajas/completo/IESX4V1Sal.xsd")>  _
    Partial Public Class IESX4V1Sal
        
        ''' <summary>
        ''' Reply header type, which differs from the request header by carrying DatosPresentacion.
        ''' </summary>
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
        ''' Reply body wraps one AsientoAnulado element per entry, mirroring how the request wraps
        ''' AsientoAnular items.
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
        
        ''' <summary>
        ''' Id and Test are attributes of the reply root, as in IESX4V1Ent.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/bajas/completo/IESX4V1.wsdl")>  _
    Partial Public Class IESX4V1SalType
        
        ''' <summary>
        ''' Holds exactly one of two classes; the field is typed Object so either fits.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' Two XmlElement attributes form a choice: on read, the element name (ErrorSalida or
        ''' IESX4V1Sal) decides which class is created. On write, the runtime type picks the element
        ''' name, and a value of any other type makes serialization fail. Callers test the value
        ''' with TypeOf before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("IESX4V1Sal", GetType(IESX4V1Sal), [Namespace]:="https://sie.araba.eus/documentos/v1/bajas/completo/IESX4V1Sal.xsd")>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class AsientoAnularType
        
        ''' <summary>
        ''' Part of a request entry that refers to the already existing entry by its number.
        ''' </summary>
        Private asientoContableAnuladoField As AsientoAnularTypeAsientoContableAnulado
        
        ''' <summary>
        ''' Part of a request entry that holds the internal reference and optional date of the new
        ''' entry.
        ''' </summary>
        Private asientoAnulacionField As AsientoAnularTypeAsientoAnulacion
        
        ''' <summary>
        ''' Required string element; left out when Nothing, unlike Observaciones below.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class AsientoAnularTypeAsientoContableAnulado
        
        Private numAsContableAnuladoField As String
        
        ''' <summary>
        ''' Nil-marked when Nothing, so the element is always written.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class AsientoAnularTypeAsientoAnulacion
        
        ''' <summary>
        ''' Nil-marked when Nothing; see the attribute on NumRefInterno.
        ''' </summary>
        Private numRefInternoField As String
        
        Private fechaRegistroContableField As Date
        
        ''' <summary>
        ''' Specified flag for fechaRegistroContableField; the date goes out only while this is
        ''' True.
        ''' </summary>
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
        ''' Date only; the time of day is dropped on write.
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
        ''' Kept out of the XML by XmlIgnore. XmlSerializer finds it by the Specified suffix on the
        ''' property name.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IESX4V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array from the base class; element 0 is the typed reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given; nothing is read from it until Result is called.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed access to the asynchronous reply.
        ''' </summary>
        Public ReadOnly Property Result() As IESX4V1SalType
            Get
                ' Throws if the call failed or was cancelled, before the array is touched. After a
                ' failure, results may not hold a reply.
                Me.RaiseExceptionIfNecessary
                ' Same single-return layout as the synchronous IESX4V1, so the reply is at index
                ' 0.
                Return CType(Me.results(0),IESX4V1SalType)
            End Get
        End Property
    End Class
End Namespace
