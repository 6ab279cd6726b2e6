' Declares XML-serializable data classes for several SOAP message exchanges, and client proxies
' that send a request object and deserialize the reply into those classes. Each proxy inherits
' SoapHttpClientProtocol and reads its endpoint from application settings. The synchronous method
' calls Invoke and casts entries of the returned object array. The asynchronous method calls
' InvokeAsync with a cached callback, which raises a Completed event carrying an event-args object
' whose Result rethrows any failure. Reply trees start at a root holding Cabecera and Cuerpo, with
' Cuerpo nesting the business sections. Because namespaces are reopened, the CuerpoTipo in each
' namespace is a distinct type.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE101Rc_DAA_Inter
    
    ''' <summary>
    ''' Sender identification block. Each property becomes a child element named after the property,
    ''' in the schema namespace set by XmlTypeAttribute. DataType token maps the element to
    ''' xs:token. SerializableAttribute also allows binary serialization of the private fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class DatosExpedidorTipo
        
        ''' <summary>
        ''' Backing fields start as Nothing. XmlSerializer writes no element for a reference-type
        ''' member left at Nothing, so an unset property is omitted rather than written empty.
        ''' </summary>
        Private expedidorNifField As String
        
        Private expedidorNombreField As String
        
        Private expedidorSynolorField As String
        
        ''' <summary>
        ''' The element name is taken from the property name, because the attribute gives only a
        ''' DataType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ExpedidorNif() As String
            Get
                Return Me.expedidorNifField
            End Get
            Set
                Me.expedidorNifField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ExpedidorNombre() As String
            Get
                Return Me.expedidorNombreField
            End Get
            Set
                Me.expedidorNombreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ExpedidorSynolor() As String
            Get
                Return Me.expedidorSynolorField
            End Get
            Set
                Me.expedidorSynolorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Acceptance data for the document. The validation moment is split across two Date properties,
    ''' one serialized as date only and one as time only, so a full timestamp needs both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class DatosAceptacionTipo
        
        Private arcField As String
        
        Private arcSecuenciaField As String
        
        Private csvField As String
        
        ''' <summary>
        ''' Date is a value type and there is no companion Specified flag. When the element is
        ''' absent on deserialization the field keeps Date's default, which cannot be told apart
        ''' from a real minimum date.
        ''' </summary>
        Private fechaValidacionField As Date
        
        Private horaValidacionField As Date
        
        ''' <summary>
        ''' Reference string for the document. It travels with ArcSecuencia, and the same pair is
        ''' reused by DocumentoTipo in the change-of-destination reply.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Arc() As String
            Get
                Return Me.arcField
            End Get
            Set
                Me.arcField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ArcSecuencia() As String
            Get
                Return Me.arcSecuenciaField
            End Get
            Set
                Me.arcSecuenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Csv() As String
            Get
                Return Me.csvField
            End Get
            Set
                Me.csvField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With DataType date, only the calendar part is written and read as an xs:date value, and
        ''' any time component set here is dropped on serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaValidacion() As Date
            Get
                Return Me.fechaValidacionField
            End Get
            Set
                Me.fechaValidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With DataType time, only the time-of-day part is written; combine it with
        ''' FechaValidacion to rebuild the full moment of validation.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraValidacion() As Date
            Get
                Return Me.horaValidacionField
            End Get
            Set
                Me.horaValidacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Main document body. Single-valued sections are plain object properties, and repeating
    ''' sections are arrays. The XML attributes decide whether an array gets a wrapper element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
            "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class EadTipo
        
        Private datosAceptacionField As DatosAceptacionTipo
        
        Private datosExpedidorField As DatosExpedidorTipo
        
        Private datosExpedicionField As DatosExpedicionTipo
        
        ''' <summary>
        ''' String array filled from the NumeroDua items inside the DatosImportacion wrapper
        ''' element.
        ''' </summary>
        Private datosImportacionField() As String
        
        Private datosDestinatarioField As DatosDestinatarioTipo
        
        Private datosExportacionField As DatosExportacionTipo
        
        Private datosOrganismoExentoField As DatosOrganismoExentoTipo
        
        Private datosTransporteField As DatosTransporteTipo
        
        Private organizadorTransporteField As OrganizadorTransporteTipo
        
        Private detallesTransporteField() As DetallesTransporteTipo
        
        Private documentosCertificadosField() As DocumentosCertificadosTipo
        
        Private autoridadAgroalimentariaField As AutoridadAgroalimentariaTipo
        
        Private partidaField() As PartidaTipo
        
        Public Property DatosAceptacion() As DatosAceptacionTipo
            Get
                Return Me.datosAceptacionField
            End Get
            Set
                Me.datosAceptacionField = value
            End Set
        End Property
        
        Public Property DatosExpedidor() As DatosExpedidorTipo
            Get
                Return Me.datosExpedidorField
            End Get
            Set
                Me.datosExpedidorField = value
            End Set
        End Property
        
        Public Property DatosExpedicion() As DatosExpedicionTipo
            Get
                Return Me.datosExpedicionField
            End Get
            Set
                Me.datosExpedicionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the other arrays in this class, this one has a wrapper: one DatosImportacion
        ''' element holds one NumeroDua token element per entry. For example, an array of two
        ''' strings becomes one DatosImportacion element containing two NumeroDua elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("NumeroDua", DataType:="token", IsNullable:=false)>  _
        Public Property DatosImportacion() As String()
            Get
                Return Me.datosImportacionField
            End Get
            Set
                Me.datosImportacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No attribute, so the element name is DatosDestinatario and its contents follow the XML
        ''' mapping of DatosDestinatarioTipo.
        ''' </summary>
        Public Property DatosDestinatario() As DatosDestinatarioTipo
            Get
                Return Me.datosDestinatarioField
            End Get
            Set
                Me.datosDestinatarioField = value
            End Set
        End Property
        
        Public Property DatosExportacion() As DatosExportacionTipo
            Get
                Return Me.datosExportacionField
            End Get
            Set
                Me.datosExportacionField = value
            End Set
        End Property
        
        Public Property DatosOrganismoExento() As DatosOrganismoExentoTipo
            Get
                Return Me.datosOrganismoExentoField
            End Get
            Set
                Me.datosOrganismoExentoField = value
            End Set
        End Property
        
        Public Property DatosTransporte() As DatosTransporteTipo
            Get
                Return Me.datosTransporteField
            End Get
            Set
                Me.datosTransporteField = value
            End Set
        End Property
        
        Public Property OrganizadorTransporte() As OrganizadorTransporteTipo
            Get
                Return Me.organizadorTransporteField
            End Get
            Set
                Me.organizadorTransporteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElementAttribute on an array removes the wrapper: each entry is written as a sibling
        ''' DetallesTransporte element directly under the parent. Callers iterating this array
        ''' should allow for Nothing, since nothing here initializes it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DetallesTransporte")>  _
        Public Property DetallesTransporte() As DetallesTransporteTipo()
            Get
                Return Me.detallesTransporteField
            End Get
            Set
                Me.detallesTransporteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same unwrapped layout as DetallesTransporte: one DocumentosCertificados element per
        ''' array entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DocumentosCertificados")>  _
        Public Property DocumentosCertificados() As DocumentosCertificadosTipo()
            Get
                Return Me.documentosCertificadosField
            End Get
            Set
                Me.documentosCertificadosField = value
            End Set
        End Property
        
        Public Property AutoridadAgroalimentaria() As AutoridadAgroalimentariaTipo
            Get
                Return Me.autoridadAgroalimentariaField
            End Get
            Set
                Me.autoridadAgroalimentariaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Line items of the document, written as repeated sibling Partida elements with no
        ''' enclosing list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Partida")>  _
        Public Property Partida() As PartidaTipo()
            Get
                Return Me.partidaField
            End Get
            Set
                Me.partidaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Body wrapper whose only content is the Ead element. IE101Tipo reaches the document sections
    ''' through it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
            "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class CuerpoTipo
        
        ''' <summary>
        ''' Holds the whole document. A Nothing value leaves the body element empty when serialized.
        ''' </summary>
        Private eadField As EadTipo
        
        Public Property Ead() As EadTipo
            Get
                Return Me.eadField
            End Get
            Set
                Me.eadField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Message header. Its XmlTypeAttribute names a separate header schema namespace rather than
    ''' the body schema used by the other classes in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
            "t/dit/adu/adi0/emcs/sw/cab.xsd")>  _
    Public Class CabeceraTipo
        
        ''' <summary>
        ''' Backing fields for the header. The two Date fields follow the same date/time split as
        ''' DatosAceptacionTipo.
        ''' </summary>
        Private emisorMensajeField As String
        
        Private nombreEmisorField As String
        
        Private receptorMensajeField As String
        
        Private fechaPreparacionField As Date
        
        Private horaPreparacionField As Date
        
        Private identificadorMensajeField As String
        
        Private identificadorRelacionadoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EmisorMensaje() As String
            Get
                Return Me.emisorMensajeField
            End Get
            Set
                Me.emisorMensajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NombreEmisor() As String
            Get
                Return Me.nombreEmisorField
            End Get
            Set
                Me.nombreEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ReceptorMensaje() As String
            Get
                Return Me.receptorMensajeField
            End Get
            Set
                Me.receptorMensajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as xs:date, so only the day of preparation is kept.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaPreparacion() As Date
            Get
                Return Me.fechaPreparacionField
            End Get
            Set
                Me.fechaPreparacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as xs:time. Pair it with FechaPreparacion to obtain when the message was
        ''' prepared.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraPreparacion() As Date
            Get
                Return Me.horaPreparacionField
            End Get
            Set
                Me.horaPreparacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Identifier of this message. IdentificadorRelacionado below carries the identifier of
        ''' another message it refers to.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentificadorRelacionado() As String
            Get
                Return Me.identificadorRelacionadoField
            End Get
            Set
                Me.identificadorRelacionadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of the reply message, holding the header and the body.
    ''' Ie101RcV1CompletedEventArgs.Result casts the first reply entry to this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
            "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class IE101Tipo
        
        Private cabeceraField As CabeceraTipo
        
        Private cuerpoField As CuerpoTipo
        
        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As CuerpoTipo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
    End Class
    
End Namespace

Namespace IE103Rc_CambioDest_Inter
    
    ''' <summary>
    ''' SOAP client for the change-of-destination query. It sends a DetalleV4Ent and returns an
    ''' IE103Tipo. Url and UseDefaultCredentials are shadowed so that default Windows credentials
    ''' follow the endpoint automatically unless the caller has chosen them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie103RcV1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _
        "anas/es/aeat/dit/adu/adi0/emcs/sw/Ie103RcV1.wsdl")>  _
    Public Class Ie103RcV1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created lazily on the first asynchronous call and reused afterwards, so every call
        ''' shares one delegate pointing at OnIe103RcV1OperationCompleted.
        ''' </summary>
        Private Ie103RcV1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or whenever the initial endpoint is
        ''' not local. While true, the Url setter never changes the credentials setting.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Assigning Url here goes through the shadowed setter. At that point the base Url is still
        ''' unset, so IsLocalFileSystemWebService returns false and the setter does not touch
        ''' credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Endpoint address comes from the application settings entry, so the target can change
            ' without recompiling.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE103Rc_CambioDest_Inter_Ie103RcV1Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowed UseDefaultCredentials setter also marks the flag true, which is why
                ' the next line must run after it to reset the flag to false.
                Me.UseDefaultCredentials = true
                ' False marks the credentials as chosen automatically, so a later move to a
                ' non-local Url may switch them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting endpoint, credentials are treated as caller-owned, so
                ' later Url changes leave them alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that changing the endpoint can undo automatic credentials.
        ''' For example, starting at localhost on port 8080 with automatic credentials, then
        ''' assigning a remote host, turns UseDefaultCredentials off. If the caller had set it
        ''' explicitly, it stays as set.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase so that the explicit flag remains false and the choice
                    ' is still recorded as automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any caller assignment is recorded in
        ''' useDefaultCredentialsSetExplicitly.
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
        ''' Raised from OnIe103RcV1OperationCompleted when an asynchronous call finishes, fails or
        ''' is cancelled.
        ''' </summary>
        Public Event Ie103RcV1Completed As Ie103RcV1CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with Bare parameters, so the DetalleV4Ent element itself is the SOAP
        ''' body content, in the namespace given on the parameter. The empty string sends an empty
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie103RcV1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banen"& _
                    "t/DetalleV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("IE103", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
            "/es/aeat/dit/adu/adi0/emcs/sw/Ie103RcV1Sal.xsd")> IE103Tipo
            ' Invoke serializes the argument, posts it, waits for the reply and returns the
            ' deserialized body parts as an object array. A SOAP fault or a transport failure
            ' surfaces as an exception here.
            Dim results() As Object = Me.Invoke("Ie103RcV1", New Object() {DetalleV4Ent})
            ' Entry 0 is the return value and is cast to IE103Tipo.
            Return CType(results(0),IE103Tipo)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub Ie103RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent)
            Me.Ie103RcV1Async(DetalleV4Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately. The userState value comes back in the event args and is the key
        ''' CancelAsync uses, so concurrent calls need distinct states.
        ''' </summary>
        Public Overloads Sub Ie103RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            If (Me.Ie103RcV1OperationCompleted Is Nothing) Then
                Me.Ie103RcV1OperationCompleted = AddressOf Me.OnIe103RcV1OperationCompleted
            End If
            Me.InvokeAsync("Ie103RcV1", New Object() {DetalleV4Ent}, Me.Ie103RcV1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked through the SendOrPostCallback when the call ends. Ie103RcV1CompletedEvent is
        ''' the hidden backing field that Visual Basic creates for the event, so with no handlers
        ''' attached nothing is built or raised.
        ''' </summary>
        Private Sub OnIe103RcV1OperationCompleted(ByVal arg As Object)
            If (Not (Me.Ie103RcV1CompletedEvent) Is Nothing) Then
                ' The protocol passes an InvokeCompletedEventArgs as Object. Its results, error,
                ' cancel flag and user state are copied into the typed args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ie103RcV1Completed(Me, New Ie103RcV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call started with the same userState by delegating to
        ''' the base class.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local. For example, a URL with host localhost and
        ''' port 8080 returns true. The same host on port 80 returns false, and any other host
        ''' returns false. The host test ignores case.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns false without parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws on a relative or malformed string, so a bad settings
            ' value fails here.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for the change-of-destination query. It carries a single clave string,
    ''' serialized in its own request schema namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV4E"& _
        "nt.xsd")>  _
    Public Class DetalleV4Ent
        
        Private claveField As String
        
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Document reference in the change-of-destination reply. Without a DataType these strings map
    ''' to plain xs:string rather than token.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _
        "/adu/adi0/emcs/sw/Ie103RcV1Sal.xsd")>  _
    Public Class DocumentoTipo
        
        Private arcField As String
        
        Private arcSecuenciaField As String
        
        Public Property Arc() As String
            Get
                Return Me.arcField
            End Get
            Set
                Me.arcField = value
            End Set
        End Property
        
        Public Property ArcSecuencia() As String
            Get
                Return Me.arcSecuenciaField
            End Get
            Set
                Me.arcSecuenciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Communication timestamp, using the same date/time split as the other classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _
        "/adu/adi0/emcs/sw/Ie103RcV1Sal.xsd")>  _
    Public Class AtributosTipo
        
        Private fechaComunicacionField As Date
        
        Private horaComunicacionField As Date
        
        ''' <summary>
        ''' Only the day is serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaComunicacion() As Date
            Get
                Return Me.fechaComunicacionField
            End Get
            Set
                Me.fechaComunicacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only the time of day is serialized; read it together with FechaComunicacion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraComunicacion() As Date
            Get
                Return Me.horaComunicacionField
            End Get
            Set
                Me.horaComunicacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups the communication timestamp with the affected document reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _
        "/adu/adi0/emcs/sw/Ie103RcV1Sal.xsd")>  _
    Public Class ComunicacionCambioDestinoTipo
        
        Private atributosField As AtributosTipo
        
        Private documentoField As DocumentoTipo
        
        Public Property Atributos() As AtributosTipo
            Get
                Return Me.atributosField
            End Get
            Set
                Me.atributosField = value
            End Set
        End Property
        
        Public Property Documento() As DocumentoTipo
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Body wrapper of the change-of-destination reply. It is separate from the CuerpoTipo in the
    ''' IE101Rc_DAA_Inter namespace even though the names match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _
        "/adu/adi0/emcs/sw/Ie103RcV1Sal.xsd")>  _
    Public Class CuerpoTipo
        
        Private comunicacionCambioDestinoField As ComunicacionCambioDestinoTipo
        
        Public Property ComunicacionCambioDestino() As ComunicacionCambioDestinoTipo
            Get
                Return Me.comunicacionCambioDestinoField
            End Get
            Set
                Me.comunicacionCambioDestinoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of the change-of-destination reply returned by Ie103RcV1 and by
    ''' Ie103RcV1CompletedEventArgs.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _
        "/adu/adi0/emcs/sw/Ie103RcV1Sal.xsd")>  _
    Public Class IE103Tipo
        
        Private cabeceraField As CabeceraTipo
        
        Private cuerpoField As CuerpoTipo
        
        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As CuerpoTipo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
    End Class
    
End Namespace

Namespace IE110_DAA_Cancel_Inter
    
    ''' <summary>
    ''' SOAP client for the cancellation operation. Its credential handling and its async pattern
    ''' match Ie103RcV1Service, but the call yields two reply parts instead of one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie110V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _
        "anas/es/aeat/dit/adu/adi0/emcs/sw/Ie110V1.wsdl")>  _
    Public Class Ie110V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private Ie110V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same role as in Ie103RcV1Service: it stops Url changes from overriding credentials that
        ''' the caller or a non-local start chose.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' As in the other proxy, the flag reset on the last local-branch line must follow the
        ''' UseDefaultCredentials assignment, because that setter marks the flag true.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE110_DAA_Cancel_Inter_Ie110V1Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Moving from a local endpoint with automatic credentials to a non-local one switches
        ''' default credentials off. Explicit choices are kept.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event Ie110V1Completed As Ie110V1CompletedEventHandler
        
        ''' <summary>
        ''' Bare document/literal call that sends one IE110 element. The reply holds two body
        ''' elements, returned as the function result and through the ByRef IE104 parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie110V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
                    "/es/aeat/dit/adu/adi0/emcs/sw/Ie110V1Ent.xsd")> ByVal IE110 As IE110Tipo, <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
                    "/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")> ByRef IE104 As IE104Tipo) As <System.Xml.Serialization.XmlElementAttribute("IE110", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _
            "anas/es/aeat/dit/adu/adi0/emcs/sw/Ie110V1Sal.xsd")> IE110Tipo1
            ' Only the request is sent. The ByRef parameter's incoming value is ignored and is
            ' overwritten from the reply.
            Dim results() As Object = Me.Invoke("Ie110V1", New Object() {IE110})
            ' Entry 1 of the reply array is the second body element. It is cast to IE104Tipo and
            ' stored in the caller's variable.
            IE104 = CType(results(1),IE104Tipo)
            ' Entry 0 is the IE110 reply element, typed as IE110Tipo1, which is distinct from the
            ' IE110Tipo request type.
            Return CType(results(0),IE110Tipo1)
        End Function
        
        Public Overloads Sub Ie110V1Async(ByVal IE110 As IE110Tipo)
            Me.Ie110V1Async(IE110, Nothing)
        End Sub
        
        ''' <summary>
        ''' The IE104 output has no parameter on this path. Handlers receive every reply entry
        ''' through the completed event args.
        ''' </summary>
        Public Overloads Sub Ie110V1Async(ByVal IE110 As IE110Tipo, ByVal userState As Object)
            If (Me.Ie110V1OperationCompleted Is Nothing) Then
                Me.Ie110V1OperationCompleted = AddressOf Me.OnIe110V1OperationCompleted
            End If
            Me.InvokeAsync("Ie110V1", New Object() {IE110}, Me.Ie110V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises nothing when no handler is attached. Otherwise it copies the completion data into
        ''' typed args.
        ''' </summary>
        Private Sub OnIe110V1OperationCompleted(ByVal arg As Object)
            If (Not (Me.Ie110V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ie110V1Completed(Me, New Ie110V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Same local-endpoint test as in Ie103RcV1Service: host localhost compared ignoring case,
        ''' and a port of at least 1024.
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
    
End Namespace

Namespace IE101Rc_DAA_Inter
    
    ''' <summary>
    ''' Event args for the asynchronous form of the IE101 call. The Friend constructor means only
    ''' code in this assembly creates them, from the completion data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Ie101RcV1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Deserialized reply entries. Entry 0 is read as the IE101Tipo root.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws before the cast if the call failed or was cancelled.
        ''' Handlers should check Error and Cancelled first, or expect an exception here.
        ''' </summary>
        Public ReadOnly Property Result() As IE101Tipo
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IE101Tipo)
            End Get
        End Property
    End Class
    
End Namespace

Namespace IE103Rc_CambioDest_Inter
    
    ''' <summary>
    ''' Typed completion args for Ie103RcV1Async, filled in by OnIe103RcV1OperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Ie103RcV1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws when the call failed or was cancelled. Otherwise it returns reply entry 0 as
        ''' IE103Tipo, the same value the synchronous Ie103RcV1 returns.
        ''' </summary>
        Public ReadOnly Property Result() As IE103Tipo
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IE103Tipo)
            End Get
        End Property
    End Class
    
End Namespace
