Option Strict Off
Option Explicit On

' The araba agency's contract (CobrosEmitidos) that the SII screens (055) call: its proxy and the types
' it sends and receives, one copy each, taken from the web-reference copies of this contract
' (the araba sub-folder and the regional parts).
Namespace CobrosEmitidos.araba

    ' siiService: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/siiService.vb
    ''' <summary>
    ''' XmlInclude declares the derived types so the serializer can write and read them where their
    ''' base type is declared. Removing one breaks any message that carries that type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaCobrosPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionCobrosPagos)),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://sii.araba.eus/documentos/SuministroCobrosEmitidas.wsdl")>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Private SuministroLRCobrosEmitidasOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRCobrosEmitidasOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' This is true once the caller has chosen credentials, or when the endpoint was not local
        ''' at construction. While it is false, the Url setter may still turn default credentials
        ''' off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Expertis_Business_SII_CobrosEmitidos_araba_siiService
            ' Default credentials are switched on automatically only for a local development
            ' endpoint. Any other endpoint keeps the base class default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' This undoes only the automatic choice made in the constructor. It applies when
                ' moving from a local URL to a non-local one, and never overrides a value the
                ' caller set.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' This assignment must come after the check, because the check reads the previous
                ' URL.
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, even False, stops the Url setter from changing this
                ' value later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event SuministroLRCobrosEmitidasCompleted As SuministroLRCobrosEmitidasCompletedEventHandler

        Public Event ConsultaLRCobrosEmitidasCompleted As ConsultaLRCobrosEmitidasCompletedEventHandler

        ''' <summary>
        ''' With bare literal style, the argument itself becomes the whole SOAP body element. Its
        ''' element name and namespace must match the service schema exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRCobrosEmitidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosEmitidas", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosEmitidas", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRCobrosEmitidasType
            Dim results() As Object = Me.Invoke("SuministroLRCobrosEmitidas", New Object() {SuministroLRCobrosEmitidas1})
            ' The reply is always the first element returned by Invoke.
            Return CType(results(0),RespuestaLRCobrosEmitidasType)
        End Function

        Public Overloads Sub SuministroLRCobrosEmitidasAsync(ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas)
            Me.SuministroLRCobrosEmitidasAsync(SuministroLRCobrosEmitidas1, Nothing)
        End Sub

        Public Overloads Sub SuministroLRCobrosEmitidasAsync(ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas, ByVal userState As Object)
            ' The callback delegate is created once and reused for every later asynchronous call
            ' on this instance.
            If (Me.SuministroLRCobrosEmitidasOperationCompleted Is Nothing) Then
                Me.SuministroLRCobrosEmitidasOperationCompleted = AddressOf Me.OnSuministroLRCobrosEmitidasOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRCobrosEmitidas", New Object() {SuministroLRCobrosEmitidas1}, Me.SuministroLRCobrosEmitidasOperationCompleted, userState)
        End Sub

        Private Sub OnSuministroLRCobrosEmitidasOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the completion is dropped, and any error from the call
            ' goes unobserved.
            If (Not (Me.SuministroLRCobrosEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRCobrosEmitidasCompleted(Me, New SuministroLRCobrosEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRCobrosEmitidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaCobros As ConsultaCobrosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaCobros", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaCobrosType
            Dim results() As Object = Me.Invoke("ConsultaLRCobrosEmitidas", New Object() {ConsultaCobros})
            Return CType(results(0),RespuestaConsultaCobrosType)
        End Function

        Public Overloads Sub ConsultaLRCobrosEmitidasAsync(ByVal ConsultaCobros As ConsultaCobrosType)
            Me.ConsultaLRCobrosEmitidasAsync(ConsultaCobros, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRCobrosEmitidasAsync(ByVal ConsultaCobros As ConsultaCobrosType, ByVal userState As Object)
            If (Me.ConsultaLRCobrosEmitidasOperationCompleted Is Nothing) Then
                Me.ConsultaLRCobrosEmitidasOperationCompleted = AddressOf Me.OnConsultaLRCobrosEmitidasOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRCobrosEmitidas", New Object() {ConsultaCobros}, Me.ConsultaLRCobrosEmitidasOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRCobrosEmitidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRCobrosEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRCobrosEmitidasCompleted(Me, New ConsultaLRCobrosEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This cancels only the pending call that was started with this same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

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

    ' SuministroLRCobrosEmitidas: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    ''' <summary>
    ''' Root request element for submitting collections. AnonymousType means it is serialized under its
    ''' element name, with no type name of its own. It inherits the shared header from
    ''' SuministroInformacionCobrosPagos.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class SuministroLRCobrosEmitidas
        Inherits SuministroInformacionCobrosPagos

        Private registroLRCobrosField() As LRCobrosEmitidasType

        ''' <summary>
        ''' XmlElement on an array writes one repeated RegistroLRCobros element per entry, with no
        ''' wrapper. A null or empty array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRCobros")>  _
        Public Property RegistroLRCobros() As LRCobrosEmitidasType()
            Get
                Return Me.registroLRCobrosField
            End Get
            Set
                Me.registroLRCobrosField = value
            End Set
        End Property
    End Class

    ' ConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Likewise written as FiltroConsultaCobros, not FiltroConsulta.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        '''<remarks/>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    ' RespuestaLRCobrosEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRCobrosEmitidasType
        Inherits RespuestaCobrosPagosType

        ''' <summary>
        ''' Holds collection lines of type RespuestaExpedidaCobroType. It is Nothing until set or
        ''' read, and the getter returns the stored array, not a copy.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaCobroType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaCobroType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' Common part of an invoice returned by a query. The XmlInclude attributes let the serializer
    ''' read and write the four derived types through members declared as this base type, using
    ''' xsi:type. If one is removed, serializing that subtype through a base-typed member throws
    ''' InvalidOperationException. On reading, the object created is the type named by xsi:type, so
    ''' callers must cast. This class uses the RespuestaConsultaLR namespace, while its nested types
    ''' use the SuministroInformacion namespace; each must match its schema. Keep the property order
    ''' as declared, because the serializer writes elements in that order.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaType

        ''' <summary>
        ''' TipoFactura and ClaveRegimenEspecialOTrascendencia have no Specified flag, so they are
        ''' always written. An unassigned one goes out as its enum's first member instead of being
        ''' left out.
        ''' </summary>
        Private _tipoFactura As ClaveTipoFacturaType

        Private _tipoRectificativa As ClaveTipoRectificativaType

        Private _tipoRectificativaFieldSpecified As Boolean

        Private _facturasAgrupadas() As IDFacturaARType

        Private _facturasRectificadas() As IDFacturaARType

        Private _importeRectificacion As DesgloseRectificacionType

        Private _fechaOperacion As String

        Private _claveRegimenEspecialOTrascendencia As IdOperacionesTrascendenciaTributariaType

        Private _claveRegimenEspecialOTrascendenciaAdicional1 As IdOperacionesTrascendenciaTributariaType

        Private _claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private _claveRegimenEspecialOTrascendenciaAdicional2 As IdOperacionesTrascendenciaTributariaType

        Private _claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private _numRegistroAcuerdoFacturacion As String

        Private _importeTotal As String

        Private _baseImponibleACoste As String

        Private _descripcionOperacion As String

        Private _refExterna As String

        Private _facturaSimplificadaArticulos72_73 As SimplificadaCualificadaType

        Private _facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        Private _entidadSucedida As PersonaFisicaJuridicaUnicaESType

        Private _regPrevioGGEEoREDEMEoCompetencia As RegPrevioGGEEoREDEMEoCompetenciaType

        Private _regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Private _macrodato As MacrodatoType

        Private _macrodatoFieldSpecified As Boolean

        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me._tipoFactura
            End Get
            Set
                Me._tipoFactura = Value
            End Set
        End Property

        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me._tipoRectificativa
            End Get
            Set
                Me._tipoRectificativa = Value
            End Set
        End Property

        ''' <summary>
        ''' Several optional enum elements in this class are written only while their Specified flag
        ''' is True: TipoRectificativa, both additional keys, FacturaSimplificadaArticulos72_73,
        ''' RegPrevioGGEEoREDEMEoCompetencia and Macrodato. Assigning the value alone does nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me._tipoRectificativaFieldSpecified
            End Get
            Set
                Me._tipoRectificativaFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Written as a FacturasAgrupadas wrapper of IDFacturaAgrupada items. A Nothing array omits
        ''' the wrapper, and an empty array writes it empty.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me._facturasAgrupadas
            End Get
            Set
                Me._facturasAgrupadas = Value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper rules, with IDFacturaRectificada items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me._facturasRectificadas
            End Get
            Set
                Me._facturasRectificadas = Value
            End Set
        End Property

        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me._importeRectificacion
            End Get
            Set
                Me._importeRectificacion = Value
            End Set
        End Property

        Public Property FechaOperacion() As String
            Get
                Return Me._fechaOperacion
            End Get
            Set
                Me._fechaOperacion = Value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me._claveRegimenEspecialOTrascendencia
            End Get
            Set
                Me._claveRegimenEspecialOTrascendencia = Value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me._claveRegimenEspecialOTrascendenciaAdicional1
            End Get
            Set
                Me._claveRegimenEspecialOTrascendenciaAdicional1 = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me._claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                Me._claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = Value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me._claveRegimenEspecialOTrascendenciaAdicional2
            End Get
            Set
                Me._claveRegimenEspecialOTrascendenciaAdicional2 = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me._claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me._claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = Value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me._numRegistroAcuerdoFacturacion
            End Get
            Set
                Me._numRegistroAcuerdoFacturacion = Value
            End Set
        End Property

        ''' <summary>
        ''' Amounts here are text, like all amounts in these types, so the caller supplies the final
        ''' formatting.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me._importeTotal
            End Get
            Set
                Me._importeTotal = Value
            End Set
        End Property

        Public Property BaseImponibleACoste() As String
            Get
                Return Me._baseImponibleACoste
            End Get
            Set
                Me._baseImponibleACoste = Value
            End Set
        End Property

        Public Property DescripcionOperacion() As String
            Get
                Return Me._descripcionOperacion
            End Get
            Set
                Me._descripcionOperacion = Value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me._refExterna
            End Get
            Set
                Me._refExterna = Value
            End Set
        End Property

        ''' <summary>
        ''' The element name contains dots, which a property name cannot, so the attribute carries
        ''' the real name. Renaming the property leaves the XML unchanged, but editing the string
        ''' breaks the mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me._facturaSimplificadaArticulos72_73
            End Get
            Set
                Me._facturaSimplificadaArticulos72_73 = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me._facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                Me._facturaSimplificadaArticulos72_73FieldSpecified = Value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me._entidadSucedida
            End Get
            Set
                Me._entidadSucedida = Value
            End Set
        End Property

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me._regPrevioGGEEoREDEMEoCompetencia
            End Get
            Set
                Me._regPrevioGGEEoREDEMEoCompetencia = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me._regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me._regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = Value
            End Set
        End Property

        Public Property Macrodato() As MacrodatoType
            Get
                Return Me._macrodato
            End Get
            Set
                Me._macrodato = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me._macrodatoFieldSpecified
            End Get
            Set
                Me._macrodatoFieldSpecified = Value
            End Set
        End Property
    End Class

    ' RespuestaCobrosPagosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRPagosRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRCobrosEmitidasType))>  _
    Public Class RespuestaCobrosPagosType

        ''' <summary>
        ''' Common part of payment and collection submission answers. XmlInclude names both
        ''' line-bearing subclasses, and a new subclass must be added there too, or the serializer
        ''' throws InvalidOperationException when it meets one.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' The Cabecera element is in this class's namespace, RespuestaSuministro.xsd. The elements
        ''' inside it take CabeceraSiiCobrosPagos's namespace, SuministroInformacion.xsd.
        ''' </summary>
        Private cabeceraField As CabeceraSiiCobrosPagos

        ''' <summary>
        ''' XmlSerializer writes these members in declaration order, and a subclass's RespuestaLinea
        ''' after them. Reordering the properties changes the element order.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    ''' <summary>
    ''' Answer page for a collections query. It adds a record array and ClavePaginacion to the
    ''' inherited members. Because ClavePaginacion is a Double, the only way to tell a missing
    ''' element from a sent 0 is ClavePaginacionSpecified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' XmlElement on an array makes each item a repeated RegistroRespuestaConsultaCobros
        ''' sibling element, with no wrapping element. The field starts as Nothing and may still be
        ''' Nothing after reading an answer with no such elements, so check it before looping.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' A Double cannot be Nothing, so whether a value is present is tracked by
        ''' clavePaginacionFieldSpecified, not by the value itself.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' XmlSerializer finds this flag through the Specified naming pattern. When it is False,
        ''' ClavePaginacion is left out on write. On read, it is set to True when the element
        ''' appears.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                ' Returns the stored array itself, not a copy, so changing its items changes this
                ' answer object.
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                ' Meaningful only when ClavePaginacionSpecified is True. Otherwise this reads 0
                ' and says nothing about the answer.
                Return Me.clavePaginacionField
            End Get
            Set
                ' Setting the value does not set ClavePaginacionSpecified; a caller has to set
                ' both. For example, ClavePaginacion = 5 on its own is written with no
                ' ClavePaginacion element at all.
                Me.clavePaginacionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                ' XmlIgnore on this property keeps the flag itself out of the XML; it only steers
                ' whether ClavePaginacion is written.
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ' FacturaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Shared body of issued and received invoices. The XmlInclude attributes let a member typed
    ''' FacturaType hold a FacturaRecibidaType or FacturaExpedidaType. The serializer then writes an
    ''' xsi:type attribute naming the subclass. A subclass not listed here fails at serialization
    ''' with an InvalidOperationException. The serializer writes these members before the subclass
    ''' members, in declaration order, so reordering the declarations reorders the XML elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType))>  _
    Public Class FacturaType

        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' Each *Specified flag controls whether its paired element is written. If the flag is
        ''' False, the element is left out whatever the value holds. When a message is read, the
        ''' serializer sets the flag to True only if the element was present.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Both invoice lists are arrays, not lists, so adding an entry means building a new array.
        ''' Nothing leaves the wrapper element out. An empty array still writes an empty wrapper.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        Private facturasRectificadasField() As IDFacturaARType

        Private importeRectificacionField As DesgloseRectificacionType

        Private fechaOperacionField As String

        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Amounts and dates are kept as strings and written exactly as set, with no parsing or
        ''' checking. The caller owns the format. For example, Decimal 12.5 formatted under a
        ''' culture that uses a comma goes out as "12,50", not "12.50".
        ''' </summary>
        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean

        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set
                Me.tipoFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this value alone does not emit it; TipoRectificativaSpecified must also be True.
        ''' When reading, the property holds its default whenever the flag is False, so check the
        ''' flag before using the value.
        ''' </summary>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
                Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer still finds it by the name
        ''' pattern property name plus "Specified", so renaming either half breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Items go out as IDFacturaAgrupada elements inside a FacturasAgrupadas wrapper. With
        ''' IsNullable false, a Nothing entry is not written as xsi:nil. If the wrapper is absent
        ''' when reading, the property stays Nothing, so readers must check for Nothing before
        ''' iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper layout as FacturasAgrupadas, with IDFacturaRectificada as the item element
        ''' name.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set
                Me.facturasRectificadasField = value
            End Set
        End Property

        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set
                Me.importeRectificacionField = value
            End Set
        End Property

        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' The two additional regime keys each have their own Specified flag. Either can be sent
        ''' without the other, and neither depends on the primary key's flag.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property

        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set
                Me.baseImponibleACosteField = value
            End Set
        End Property

        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set
                Me.descripcionOperacionField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' A .NET identifier cannot contain dots, so the attribute carries the real element name.
        ''' Element matching is exact and case-sensitive, so keep this string as it stands. The
        ''' property itself can be renamed without changing the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set
                Me.macrodatoField = value
            End Set
        End Property

        ''' <summary>
        ''' The last of the base elements. Subclass elements such as DesgloseFactura or
        ''' DatosInmueble always come after it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    ' SuministroInformacionCobrosPagos: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/bizkaia/Reference.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Common base for submission messages; it holds only the Cabecera element, which subclasses
    ''' such as SuministroLRCobrosEmitidas inherit and write ahead of their own elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacionCobrosPagos

        Private cabeceraField As CabeceraSiiCobrosPagos

        '''<remarks/>
        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' RegistroSii: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Common base of both the register submission types and the query filter types listed below.
    ''' PeriodoLiquidacion is written first in every one of them. It stays in this type's namespace
    ''' even when a subclass declares a different one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType))>  _
    Public Class RegistroSii

        ''' <summary>
        ''' Only one member, so the settlement period is the whole of what submissions and filters
        ''' share.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    ' ConsultaInformacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/ConsultaInformacion.vb
        Public Class ConsultaInformacion

            ''' <summary>
            ''' Base of every query request and response. The XmlInclude list on the class lets
            ''' XmlSerializer write and read these subclasses through a ConsultaInformacion reference,
            ''' tagging them with xsi:type. A subclass not listed there throws when serialized through
            ''' this base type.
            ''' </summary>
            Private cabeceraField As CabeceraConsultaSii

    #Region " Constructores "
            ''' <summary>
            ''' Required by XmlSerializer, and every subclass reaches it through its own parameterless
            ''' constructor.
            ''' </summary>
            Public Sub New()
            End Sub
    #End Region

            ''' <remarks/>
            Public Property Cabecera() As CabeceraConsultaSii
                Get
                    ' Cabecera is declared here, so it is written in this type's namespace and before
                    ' any member a subclass adds, even when the subclass has another namespace.
                    Return Me.cabeceraField
                End Get
                Set(value As CabeceraConsultaSii)
                    Me.cabeceraField = value
                End Set
            End Property

        End Class

    ' LRCobrosEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    ''' <summary>
    ''' One record per issued invoice, pairing the invoice identifier with the collections made against
    ''' it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRCobrosEmitidasType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private cobrosField() As DatosPagoCobroType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' The collections are wrapped in a Cobros element, with each entry written as a Cobro element
        ''' in the SuministroInformacion namespace. Null entries are skipped, not sent as nil. A null
        ''' array omits Cobros entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Cobro", [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd", IsNullable:=false)>  _
        Public Property Cobros() As DatosPagoCobroType()
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ' LRFiltroCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property

    End Class

    ' RespuestaExpedidaCobroType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaExpedidaCobroType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Same rule as in RespuestaRecibidaPagoType: xs:integer held as a String.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Nothing when no error code element was read; check before parsing.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType

        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        Private contraparteField As PersonaFisicaJuridicaType

        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose

        Private cobrosField As FacturaARType

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property

    End Class

    ' ClaveTipoFacturaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Members without explicit values are numbered in declaration order, from F1 = 0 to LC = 11.
    ''' Inserting or reordering members changes the number behind each code, while the XML text,
    ''' which is the member name, stays the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveTipoFacturaType

        F1

        F2

        R1

        R2

        R3

        R4

        R5

        F3

        F4

        F5

        F6

        LC
    End Enum

    ' ClaveTipoRectificativaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveTipoRectificativaType

        S

        I

        ''' <summary>
        ''' The XML text of this member is a single space. The serializer matches enum text exactly,
        ''' so trimming the value on either side of the wire stops it matching, and reading the
        ''' document then fails.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute(" ")> _
        Item
    End Enum

    ' SimplificadaCualificadaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' FacturaRespuestaInformadaClienteType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' Customer's view of a reported invoice. It carries the received-invoice breakdown, the
    ''' accounting registration date as text, and Pagos.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        Private _desgloseFactura As DesgloseFacturaRecibidasType

        Private _fechaRegContable As String

        Private _pagos As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me._desgloseFactura
            End Get
            Set
                Me._desgloseFactura = Value
            End Set
        End Property

        Public Property FechaRegContable() As String
            Get
                Return Me._fechaRegContable
            End Get
            Set
                Me._fechaRegContable = Value
            End Set
        End Property

        Public Property Pagos() As FacturaARType
            Get
                Return Me._pagos
            End Get
            Set
                Me._pagos = Value
            End Set
        End Property
    End Class

    ' MacrodatoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' IDFacturaARType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Identifies one invoice by its issuer's serial number and its issue date. Both values are
    ''' plain text and are written exactly as assigned. The caller must apply any date format before
    ''' assigning the value. A Nothing value leaves its element out of the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaARType

        Private _numSerieFacturaEmisor As String

        Private _fechaExpedicionFacturaEmisor As String

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me._numSerieFacturaEmisor
            End Get
            Set
                Me._numSerieFacturaEmisor = Value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me._fechaExpedicionFacturaEmisor
            End Get
            Set
                Me._fechaExpedicionFacturaEmisor = Value
            End Set
        End Property
    End Class

    ' PersonaFisicaJuridicaUnicaESType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    ''' <summary>
    ''' Counterparty carrying only a name and a NIF, with no choice between identifier kinds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaUnicaESType

        Private nombreRazonField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' The serializer writes the members inherited from FacturaRespuestaType first, then these
        ''' fields in declaration order. Reordering these properties changes the element order of
        ''' any XML this class writes.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

        ''' <summary>
        ''' CuotaDeducible is a String like the other amounts. The caller must parse it before
        ''' adding or comparing it with the quotas in DesgloseFactura.
        ''' </summary>
        Private cuotaDeducibleField As String

        ''' <summary>
        ''' Pagos holds a single FacturaARType, not a collection.
        ''' </summary>
        Private pagosField As FacturaARType

        '''<remarks/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaInformadaProveedorType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' Supplier's view of a reported invoice. It adds property data, third-party and recipient
    ''' flags, the breakdown, and Cobros.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        Private _datosInmueble() As DatosInmuebleType

        Private _importeTransmisionInmueblesSujetoAIVA As String

        Private _emitidaPorTercerosODestinatario As EmitidaPorTercerosType

        Private _emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private _facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas As EmitidaPorTercerosType

        Private _facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private _variosDestinatarios As VariosDestinatariosType

        Private _variosDestinatariosFieldSpecified As Boolean

        Private _cupon As CuponType

        Private _cuponFieldSpecified As Boolean

        Private _facturaSinIdentifDestinatarioAritculo61d As CompletaSinDestinatarioType

        Private _facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        Private _tipoDesglose As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private _cobros As FacturaARType

        ''' <summary>
        ''' Written as a DatosInmueble wrapper of DetalleInmueble items, with the same Nothing and
        ''' empty-array rules.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me._datosInmueble
            End Get
            Set
                Me._datosInmueble = Value
            End Set
        End Property

        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me._importeTransmisionInmueblesSujetoAIVA
            End Get
            Set
                Me._importeTransmisionInmueblesSujetoAIVA = Value
            End Set
        End Property

        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me._emitidaPorTercerosODestinatario
            End Get
            Set
                Me._emitidaPorTercerosODestinatario = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me._emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me._emitidaPorTercerosODestinatarioFieldSpecified = Value
            End Set
        End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me._facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas
            End Get
            Set
                Me._facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me._facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me._facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = Value
            End Set
        End Property

        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me._variosDestinatarios
            End Get
            Set
                Me._variosDestinatarios = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me._variosDestinatariosFieldSpecified
            End Get
            Set
                Me._variosDestinatariosFieldSpecified = Value
            End Set
        End Property

        Public Property Cupon() As CuponType
            Get
                Return Me._cupon
            End Get
            Set
                Me._cupon = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me._cuponFieldSpecified
            End Get
            Set
                Me._cuponFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' The element name sits in the attribute because it contains dots. The string must match
        ''' the schema character for character, spelling included.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me._facturaSinIdentifDestinatarioAritculo61d
            End Get
            Set
                Me._facturaSinIdentifDestinatarioAritculo61d = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me._facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me._facturaSinIdentifDestinatarioAritculo61dFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Holds exactly one breakdown form, either for the whole invoice or per operation.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me._tipoDesglose
            End Get
            Set
                Me._tipoDesglose = Value
            End Set
        End Property

        Public Property Cobros() As FacturaARType
            Get
                Return Me._cobros
            End Get
            Set
                Me._cobros = Value
            End Set
        End Property
    End Class

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' DesgloseRectificacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Amounts of a corrective invoice, stored as strings so the serializer does no numeric
    ''' formatting. The decimal separator and the number of decimals come from the caller's text.
    ''' For example, 1234.5 must already read "1234.50" if two decimals are wanted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DesgloseRectificacionType

        Private _baseRectificada As String

        Private _cuotaRectificada As String

        Private _cuotaRecargoRectificado As String

        Public Property BaseRectificada() As String
            Get
                Return Me._baseRectificada
            End Get
            Set
                Me._baseRectificada = Value
            End Set
        End Property

        Public Property CuotaRectificada() As String
            Get
                Return Me._cuotaRectificada
            End Get
            Set
                Me._cuotaRectificada = Value
            End Set
        End Property

        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me._cuotaRecargoRectificado
            End Get
            Set
                Me._cuotaRecargoRectificado = Value
            End Set
        End Property
    End Class

    ' IdOperacionesTrascendenciaTributariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' The XML text runs from "01" to "16", while the numeric values run from 0 to 15: Item10
        ''' is 9.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("01")> _
        Item01

        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02

        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03

        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04

        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05

        <System.Xml.Serialization.XmlEnumAttribute("06")> _
        Item06

        <System.Xml.Serialization.XmlEnumAttribute("07")> _
        Item07

        <System.Xml.Serialization.XmlEnumAttribute("08")> _
        Item08

        <System.Xml.Serialization.XmlEnumAttribute("09")> _
        Item09

        <System.Xml.Serialization.XmlEnumAttribute("10")> _
        Item10

        <System.Xml.Serialization.XmlEnumAttribute("11")> _
        Item11

        <System.Xml.Serialization.XmlEnumAttribute("12")> _
        Item12

        <System.Xml.Serialization.XmlEnumAttribute("13")> _
        Item13

        <System.Xml.Serialization.XmlEnumAttribute("14")> _
        Item14

        <System.Xml.Serialization.XmlEnumAttribute("15")> _
        Item15

        <System.Xml.Serialization.XmlEnumAttribute("16")> _
        Item16
    End Enum

    ' RespuestaLRPagosRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRPagosRecibidasType
        Inherits RespuestaCobrosPagosType

        ''' <summary>
        ''' Same element name, RespuestaLinea, as in RespuestaLRCobrosEmitidasType, but with a
        ''' different item type. Which one is read depends on which answer class the serializer is
        ''' given.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' CabeceraSiiCobrosPagos: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraSiiCobrosPagos

        ''' <summary>
        ''' Both members start as Nothing and are left out of the XML until set.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaESType

        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class

    ' EstadoEnvioType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' DatosPresentacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacionType

        ''' <summary>
        ''' Both members are kept as text exactly as exchanged. TimestampPresentacion is not parsed
        ''' into a DateTime, so any date handling is left to the caller. Either member is omitted
        ''' from the XML when Nothing.
        ''' </summary>
        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        '''<remarks/>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaFacturaCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaFacturaCobrosType.vb
        Public Class RespuestaConsultaFacturaCobrosType
            Inherits ConsultaInformacion

            ''' <summary>
            ''' Cobros counterpart of RespuestaConsultaFacturaPagosType, with IDFactura typed as
            ''' IDFacturaExpedidaBCType instead of IDFacturaRecibidaNombreBCType. XmlInclude lets
            ''' RespuestaConsultaCobrosType be read or written through this type.
            ''' </summary>
            Private iDFacturaField As IDFacturaExpedidaBCType

            Private indicadorPaginacionField As IndicadorPaginacionType

            Private resultadoConsultaField As ResultadoConsultaType

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaExpedidaBCType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaExpedidaBCType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property IndicadorPaginacion() As IndicadorPaginacionType
                Get
                    ' Like every reference member here, stays Nothing when the response omits the
                    ' element.
                    Return Me.indicadorPaginacionField
                End Get
                Set(value As IndicadorPaginacionType)
                    Me.indicadorPaginacionField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ResultadoConsulta() As ResultadoConsultaType
                Get
                    Return Me.resultadoConsultaField
                End Get
                Set(value As ResultadoConsultaType)
                    Me.resultadoConsultaField = value
                End Set
            End Property

        End Class

    ' RegistroRespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    ''' <summary>
    ''' One collection record returned by a query; its layout matches the payment record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosType

        Private datosCobroField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set
                Me.datosCobroField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ' FacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Issued invoice. Its members follow every FacturaType element. Most optional structured parts
    ''' pair a value with a Specified flag; DatosInmueble, ImporteTransmisionInmueblesSujetoAIVA,
    ''' Contraparte and TipoDesglose have none.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
        Inherits FacturaType

        ''' <summary>
        ''' Written as a wrapper with DetalleInmueble items. A Nothing array omits the wrapper, an
        ''' empty array writes an empty one, and null entries are skipped.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        ''' <summary>
        ''' The third-party issuer indicator and the gas-market indicator share
        ''' EmitidaPorTercerosType but have separate flags. Each needs its own flag set to be sent.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' This element sits between FacturaSinIdentifDestinatarioAritculo6.1.d and TipoDesglose
        ''' because of its place in this declaration list. Moving it alters the order of the
        ''' issued-invoice XML.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = value
            End Set
        End Property

        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The element name must match character for character, including its spelling and dots.
        ''' Renaming only the property leaves the XML unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property
    End Class

    ' FacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Received invoice. Its four members follow every FacturaType element in the XML, in the order
    ''' declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaRecibidaType
        Inherits FacturaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Contraparte is declared here and in FacturaExpedidaType, not in FacturaType. Moving it
        ''' up to the base would move the element ahead of the subclass elements and change the
        ''' element order of both messages.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

        Private cuotaDeducibleField As String

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property
    End Class

    ' LRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRBajaBienesInversionType.vb
        Public Class LRBajaBienesInversionType
            Inherits RegistroSii

            ''' <summary>
            ''' Investment-goods cancellation. The inherited RegistroSii members come first, then
            ''' IDFactura, IdentificacionBien and RefExterna in that order.
            ''' </summary>
            Private iDFacturaField As IDFacturaComunitariaType

            Private identificacionBienField As String

            Private refExternaField As String

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaComunitariaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaComunitariaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property IdentificacionBien() As String
                Get
                    ' Nothing omits the element, but an empty string writes an empty element, which is
                    ' not the same as leaving it out.
                    Return Me.identificacionBienField
                End Get
                Set(value As String)
                    Me.identificacionBienField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property RefExterna() As String
                Get
                    ' Optional in the same way: only a value that is not Nothing is written.
                    Return Me.refExternaField
                End Get
                Set(value As String)
                    Me.refExternaField = value
                End Set
            End Property

        End Class

    ' LRFiltroRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRFiltroRecibidasType.vb
        Public Class LRFiltroRecibidasType
            Inherits RegistroSii

            ''' <summary>
            ''' Filter for received invoices, in the same namespace as the issued-invoice filter but
            ''' without a Contraparte criterion. Inherited RegistroSii members come first, and criteria
            ''' left Nothing are omitted.
            ''' </summary>
            Private iDFacturaField As IDFacturaConsulta1Type

            Private fechaPresentacionField As RangoFechaPresentacionType

            Private fechaCuadreField As RangoFechaPresentacionType

            Private facturaModificadaField As FacturaModificadaType

            Private facturaModificadaFieldSpecified As Boolean

            Private estadoCuadreField As EstadoCuadreType

            Private estadoCuadreFieldSpecified As Boolean

            Private clavePaginacionField As IDFacturaRecibidaNombreBCType

    #Region " Constructores "

            ''' <summary>
            ''' All criteria start unset, and both Specified flags start False, so FacturaModificada and
            ''' EstadoCuadre are not sent by default.
            ''' </summary>
            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaConsulta1Type
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaConsulta1Type)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property FechaPresentacion() As RangoFechaPresentacionType
                Get
                    Return Me.fechaPresentacionField
                End Get
                Set(value As RangoFechaPresentacionType)
                    Me.fechaPresentacionField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property FechaCuadre() As RangoFechaPresentacionType
                Get
                    Return Me.fechaCuadreField
                End Get
                Set(value As RangoFechaPresentacionType)
                    Me.fechaCuadreField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property FacturaModificada() As FacturaModificadaType
                Get
                    ' Ignored by the serializer unless FacturaModificadaSpecified is True.
                    Return Me.facturaModificadaField
                End Get
                Set(value As FacturaModificadaType)
                    Me.facturaModificadaField = value
                End Set
            End Property

            ''' <remarks/>
            <System.Xml.Serialization.XmlIgnore()>
            Public Property FacturaModificadaSpecified() As Boolean
                Get
                    ' The serializer sets this True on read when FacturaModificada was present. A
                    ' False after reading therefore means the element was absent.
                    Return Me.facturaModificadaFieldSpecified
                End Get
                Set(value As Boolean)
                    Me.facturaModificadaFieldSpecified = value
                End Set
            End Property

            ''' <remarks/>
            Public Property EstadoCuadre() As EstadoCuadreType
                Get
                    ' EstadoCuadreSpecified must be True for this to be included.
                    Return Me.estadoCuadreField
                End Get
                Set(value As EstadoCuadreType)
                    Me.estadoCuadreField = value
                End Set
            End Property

            ''' <remarks/>
            <System.Xml.Serialization.XmlIgnore()>
            Public Property EstadoCuadreSpecified() As Boolean
                Get
                    Return Me.estadoCuadreFieldSpecified
                End Get
                Set(value As Boolean)
                    Me.estadoCuadreFieldSpecified = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
                Get
                    ' Typed as IDFacturaRecibidaNombreBCType, not the IDFacturaConsulta1Type used by
                    ' IDFactura, so the key cannot be copied from this filter's IDFactura.
                    Return Me.clavePaginacionField
                End Get
                Set(value As IDFacturaRecibidaNombreBCType)
                    Me.clavePaginacionField = value
                End Set
            End Property

        End Class

    ' LRFiltroAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Query filter for travel agencies, with the same layout as the cash-receipts filter. The
    ''' modified-record flag is named RegistroModificado here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        Private registroModificadoFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                Me.registroModificadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRBajaAgenciasViajesType.vb
        Public Class LRBajaAgenciasViajesType
            Inherits RegistroSii

            ''' <summary>
            ''' Cancellation record in the SuministroLR namespace, identified only by Contraparte. With
            ''' Contraparte left Nothing, only the inherited RegistroSii members are written.
            ''' </summary>
            Private contraparteField As PersonaFisicaJuridicaType

    #Region " Constructores "

            ''' <summary>
            ''' Public parameterless constructor required by XmlSerializer.
            ''' </summary>
            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property Contraparte() As PersonaFisicaJuridicaType
                Get
                    Return Me.contraparteField
                End Get
                Set(value As PersonaFisicaJuridicaType)
                    Me.contraparteField = value
                End Set
            End Property

        End Class

    ' LRBajaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRBajaRecibidasType.vb
        Public Class LRBajaRecibidasType
            Inherits RegistroSii

            ''' <summary>
            ''' Identified by the same type as the received-invoice filter's ClavePaginacion and the
            ''' pagos response IDFactura, so those values fit here unchanged.
            ''' </summary>
            Private iDFacturaField As IDFacturaRecibidaNombreBCType

            Private refExternaField As String

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaRecibidaNombreBCType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaRecibidaNombreBCType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property RefExterna() As String
                Get
                    ' Left out of the XML when Nothing. Any string, including an empty one, is written
                    ' as an element.
                    Return Me.refExternaField
                End Get
                Set(value As String)
                    Me.refExternaField = value
                End Set
            End Property

        End Class

    ' LRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRBienesInversionType.vb
        Public Class LRBienesInversionType
            Inherits RegistroSii

            ''' <summary>
            ''' IDFactura is an IDFacturaComunitariaType, the same type used by
            ''' LRBajaBienesInversionType, so one value serves both records.
            ''' </summary>
            Private iDFacturaField As IDFacturaComunitariaType

            Private bienesInversionField As BienDeInversionType

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaComunitariaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaComunitariaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property BienesInversion() As BienDeInversionType
                Get
                    ' A single element, not an array, so one record carries one BienDeInversionType.
                    ' Nothing omits it.
                    Return Me.bienesInversionField
                End Get
                Set(value As BienDeInversionType)
                    Me.bienesInversionField = value
                End Set
            End Property
        End Class

    ' LROperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LROperacionIntracomunitariaType.vb
        Public Class LROperacionIntracomunitariaType
            Inherits RegistroSii

            ''' <summary>
            ''' Intra-community operation registration. Its elements follow the inherited RegistroSii
            ''' members as IDFactura, Contraparte, OperacionIntracomunitaria.
            ''' </summary>
            Private iDFacturaField As IDFacturaComunitariaType

            Private contraparteField As PersonaFisicaJuridicaType

            Private operacionIntracomunitariaField As OperacionIntracomunitariaType

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaComunitariaType
                Get
                    ' Same identifier type as LRBajaOperacionIntracomunitariaType.IDFactura, so the
                    ' value can be passed there unchanged.
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaComunitariaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property Contraparte() As PersonaFisicaJuridicaType
                Get
                    Return Me.contraparteField
                End Get
                Set(value As PersonaFisicaJuridicaType)
                    Me.contraparteField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
                Get
                    ' Each member is a single reference, and any left Nothing is omitted rather than
                    ' written empty.
                    Return Me.operacionIntracomunitariaField
                End Get
                Set(value As OperacionIntracomunitariaType)
                    Me.operacionIntracomunitariaField = value
                End Set
            End Property
        End Class

    ' LRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRFacturasRecibidasType.vb
        Public Class LRFacturasRecibidasType
            Inherits RegistroSii

            ''' <summary>
            ''' Received-invoice registration. IDFactura is an IDFacturaRecibidaType, not the type
            ''' LRBajaRecibidasType uses, so an identifier needs conversion between the two.
            ''' </summary>
            Private iDFacturaField As IDFacturaRecibidaType

            Private facturaRecibidaField As FacturaRecibidaType

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaRecibidaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaRecibidaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property FacturaRecibida() As FacturaRecibidaType
                Get
                    ' Omitted from the XML when Nothing.
                    Return Me.facturaRecibidaField
                End Get
                Set(value As FacturaRecibidaType)
                    Me.facturaRecibidaField = value
                End Set
            End Property

        End Class

    ' LRBajaRegistroLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRBajaRegistroLROperacionesSegurosType.vb
        Public Class LRBajaRegistroLROperacionesSegurosType
            Inherits RegistroSii

            ''' <summary>
            ''' Insurance-operations cancellation, identified by Contraparte together with
            ''' ClaveOperacion. They are written in that order after the inherited members.
            ''' </summary>
            Private contraparteField As PersonaFisicaJuridicaType

            Private claveOperacionField As ClaveOperacionType

    #Region " Constructores "

            ''' <summary>
            ''' Public parameterless constructor required by XmlSerializer.
            ''' </summary>
            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property Contraparte() As PersonaFisicaJuridicaType
                Get
                    Return Me.contraparteField
                End Get
                Set(value As PersonaFisicaJuridicaType)
                    Me.contraparteField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ClaveOperacion() As ClaveOperacionType
                Get
                    Return Me.claveOperacionField
                End Get
                Set(value As ClaveOperacionType)
                    Me.claveOperacionField = value
                End Set
            End Property

        End Class

    ' LRBajaOperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRBajaOperacionIntracomunitariaType.vb
        Public Class LRBajaOperacionIntracomunitariaType
            Inherits RegistroSii

            ''' <summary>
            ''' Identified by IDFacturaComunitariaType, the same identifier type the investment-goods
            ''' records use.
            ''' </summary>
            Private iDFacturaField As IDFacturaComunitariaType

            Private refExternaField As String

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaComunitariaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaComunitariaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property RefExterna() As String
                Get
                    ' Optional: Nothing leaves the element out, while an empty string writes it empty.
                    Return Me.refExternaField
                End Get
                Set(value As String)
                    Me.refExternaField = value
                End Set
            End Property

        End Class

    ' LRFiltroEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRFiltroEmitidasType.vb
        Public Class LRFiltroEmitidasType
            Inherits RegistroSii

            ''' <summary>
            ''' Filter for issued invoices in the ConsultaLR namespace. RegistroSii members are written
            ''' first, then these in declaration order. Criteria left Nothing are not sent.
            ''' </summary>
            Private iDFacturaField As IDFacturaConsulta2Type

            Private contraparteField As ContraparteConsultaType

            Private fechaPresentacionField As RangoFechaPresentacionType

            Private fechaCuadreField As RangoFechaPresentacionType

            Private facturaModificadaField As FacturaModificadaType

            Private facturaModificadaFieldSpecified As Boolean

            Private estadoCuadreField As EstadoCuadreType

            Private estadoCuadreFieldSpecified As Boolean

            Private clavePaginacionField As IDFacturaExpedidaBCType

    #Region " Constructores "

            ''' <summary>
            ''' Starts with every criterion unset and both Specified flags False.
            ''' </summary>
            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaConsulta2Type
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaConsulta2Type)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property Contraparte() As ContraparteConsultaType
                Get
                    Return Me.contraparteField
                End Get
                Set(value As ContraparteConsultaType)
                    Me.contraparteField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property FechaPresentacion() As RangoFechaPresentacionType
                Get
                    Return Me.fechaPresentacionField
                End Get
                Set(value As RangoFechaPresentacionType)
                    Me.fechaPresentacionField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property FechaCuadre() As RangoFechaPresentacionType
                Get
                    Return Me.fechaCuadreField
                End Get
                Set(value As RangoFechaPresentacionType)
                    Me.fechaCuadreField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property FacturaModificada() As FacturaModificadaType
                Get
                    ' Written only when FacturaModificadaSpecified is True, so assigning a value here
                    ' alone leaves it out of the request.
                    Return Me.facturaModificadaField
                End Get
                Set(value As FacturaModificadaType)
                    Me.facturaModificadaField = value
                End Set
            End Property

            ''' <remarks/>
            <System.Xml.Serialization.XmlIgnore()>
            Public Property FacturaModificadaSpecified() As Boolean
                Get
                    ' XmlIgnore keeps the flag from becoming an element. XmlSerializer reads it to
                    ' decide whether FacturaModificada is written, and sets it True when that element
                    ' is present in XML being read.
                    Return Me.facturaModificadaFieldSpecified
                End Get
                Set(value As Boolean)
                    Me.facturaModificadaFieldSpecified = value
                End Set
            End Property

            ''' <remarks/>
            Public Property EstadoCuadre() As EstadoCuadreType
                Get
                    ' Same rule as FacturaModificada: written only when EstadoCuadreSpecified is True.
                    Return Me.estadoCuadreField
                End Get
                Set(value As EstadoCuadreType)
                    Me.estadoCuadreField = value
                End Set
            End Property

            ''' <remarks/>
            <System.Xml.Serialization.XmlIgnore()>
            Public Property EstadoCuadreSpecified() As Boolean
                Get
                    Return Me.estadoCuadreFieldSpecified
                End Get
                Set(value As Boolean)
                    Me.estadoCuadreFieldSpecified = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ClavePaginacion() As IDFacturaExpedidaBCType
                Get
                    ' The paging key is an IDFacturaExpedidaBCType, unlike the received-invoice
                    ' filter, so a key from one filter cannot be passed to the other.
                    Return Me.clavePaginacionField
                End Get
                Set(value As IDFacturaExpedidaBCType)
                    Me.clavePaginacionField = value
                End Set
            End Property
        End Class

    ' RegistroSiiPeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Anonymous type for the period element, so no xsi:type is written. Ejercicio is a string and
    ''' goes out exactly as set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion

        Private ejercicioField As String

        ''' <summary>
        ''' Has no Specified flag, so it has no separate presence switch like the optional members
        ''' above.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' LRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRCobrosMetalicoType.vb
        Public Class LRCobrosMetalicoType
            Inherits RegistroSii

            ''' <summary>
            ''' Cash-collection registration with the same member layout as LRAgenciasViajesType,
            ''' written after the inherited members.
            ''' </summary>
            Private contraparteField As PersonaFisicaJuridicaType

            Private importeTotalField As String

            Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property Contraparte() As PersonaFisicaJuridicaType
                Get
                    Return Me.contraparteField
                End Get
                Set(value As PersonaFisicaJuridicaType)
                    Me.contraparteField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ImporteTotal() As String
                Get
                    ' Text, not a number: the serializer adds no formatting or validation, so
                    ' "1.500,75" and "1500.75" would both be sent unchanged.
                    Return Me.importeTotalField
                End Get
                Set(value As String)
                    Me.importeTotalField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
                Get
                    ' Omitted when Nothing.
                    Return Me.entidadSucedidaField
                End Get
                Set(value As PersonaFisicaJuridicaUnicaESType)
                    Me.entidadSucedidaField = value
                End Set
            End Property

        End Class

    ' LRfacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRfacturasEmitidasType.vb
        Public Class LRfacturasEmitidasType
            Inherits RegistroSii

            ''' <summary>
            ''' The class in this file is LRfacturasEmitidasType. Its IDFactura is an
            ''' IDFacturaExpedidaType, not the IDFacturaExpedidaBCType used by LRBajaExpedidasType.
            ''' </summary>
            Private iDFacturaField As IDFacturaExpedidaType

            Private facturaExpedidaField As FacturaExpedidaType

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaExpedidaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaExpedidaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property FacturaExpedida() As FacturaExpedidaType
                Get
                    ' Nothing leaves the element out.
                    Return Me.facturaExpedidaField
                End Get
                Set(value As FacturaExpedidaType)
                    Me.facturaExpedidaField = value
                End Set
            End Property

        End Class

    ' LROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LROperacionesSegurosType.vb
        Public Class LROperacionesSegurosType
            Inherits RegistroSii

            ''' <summary>
            ''' Insurance-operations registration. Contraparte and ClaveOperacion are the same fields
            ''' that LRBajaRegistroLROperacionesSegurosType carries, and come in the same order.
            ''' </summary>
            Private contraparteField As PersonaFisicaJuridicaType

            Private claveOperacionField As ClaveOperacionType

            Private importeTotalField As String

            Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    #Region " Constructores "

            ''' <summary>
            ''' Public parameterless constructor required by XmlSerializer.
            ''' </summary>
            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property Contraparte() As PersonaFisicaJuridicaType
                Get
                    Return Me.contraparteField
                End Get
                Set(value As PersonaFisicaJuridicaType)
                    Me.contraparteField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ClaveOperacion() As ClaveOperacionType
                Get
                    Return Me.claveOperacionField
                End Get
                Set(value As ClaveOperacionType)
                    Me.claveOperacionField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ImporteTotal() As String
                Get
                    ' The amount is written verbatim, so any conversion from a number must happen
                    ' before assignment. For example, 250.5 formatted with two decimals becomes
                    ' "250.50".
                    Return Me.importeTotalField
                End Get
                Set(value As String)
                    Me.importeTotalField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
                Get
                    ' A Nothing value is not written.
                    Return Me.entidadSucedidaField
                End Get
                Set(value As PersonaFisicaJuridicaUnicaESType)
                    Me.entidadSucedidaField = value
                End Set
            End Property

        End Class

    ' LRFiltroDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Query filter for intra-community operations. Its own elements use the ConsultaLR namespace,
    ''' while the inherited PeriodoLiquidacion stays in the SuministroInformacion namespace.
    ''' Changing either XmlType namespace moves only that type's own elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        ''' <summary>
        ''' The presentation date range is an object. Leaving it Nothing omits the element, so the
        ''' query is not narrowed by date.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' FacturaModificada is a filter option that is sent only if FacturaModificadaSpecified is
        ''' True. With the flag False the value is ignored.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' The pagination key's type differs from IDFactura's: it is IDFacturaComunitariaType here,
        ''' not IDFacturaConsulta1Type. A value cannot be copied across without mapping.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRAgenciasViajesType.vb
        Public Class LRAgenciasViajesType
            Inherits RegistroSii

            ''' <summary>
            ''' Travel-agency registration in the SuministroLR namespace. Its elements follow the
            ''' inherited RegistroSii members in declaration order.
            ''' </summary>
            Private contraparteField As PersonaFisicaJuridicaType

            Private importeTotalField As String

            Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    #Region " Constructores "

            Public Sub New()
            End Sub


    #End Region

            ''' <remarks/>
            Public Property Contraparte() As PersonaFisicaJuridicaType
                Get
                    Return Me.contraparteField
                End Get
                Set(value As PersonaFisicaJuridicaType)
                    Me.contraparteField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ImporteTotal() As String
                Get
                    ' Held as text, so the serializer writes it exactly as given, with no number
                    ' formatting. For example, a Decimal 1500.75 converted with a comma-decimal
                    ' culture becomes "1500,75" and is sent that way.
                    Return Me.importeTotalField
                End Get
                Set(value As String)
                    Me.importeTotalField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
                Get
                    ' Optional, and left out of the XML when Nothing.
                    Return Me.entidadSucedidaField
                End Get
                Set(value As PersonaFisicaJuridicaUnicaESType)
                    Me.entidadSucedidaField = value
                End Set
            End Property
        End Class

    ' LRFiltroBienInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Query filter for capital goods. The layout matches the intra-community filter, plus
    ''' IdentificacionBien and a pagination key of its own type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Plain string. Nothing omits the element; an empty string writes an empty element, which
        ''' is not the same thing.
        ''' </summary>
        Private identificacionBienField As String

        Private clavePaginacionField As ClavePaginacionBienType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRBajaCobrosMetalicoType.vb
        Public Class LRBajaCobrosMetalicoType
            Inherits RegistroSii

            ''' <summary>
            ''' Cash-collection cancellation, identified only by Contraparte. Leaving it Nothing sends
            ''' just the inherited members.
            ''' </summary>
            Private contraparteField As PersonaFisicaJuridicaType

    #Region " Constructores "

            ''' <summary>
            ''' XmlSerializer needs this to create the type when reading.
            ''' </summary>
            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property Contraparte() As PersonaFisicaJuridicaType
                Get
                    Return Me.contraparteField
                End Get
                Set(value As PersonaFisicaJuridicaType)
                    Me.contraparteField = value
                End Set
            End Property

        End Class

    ' LRFiltroCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Query filter for cash receipts. It filters by ContraparteConsultaType, but its pagination
    ''' key carries a PersonaFisicaJuridicaType, so the two counterparty values are not
    ''' interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Uses FacturaModificadaType under the element name CobroModificado. Only the property
        ''' name sets the element name, so renaming the property changes the XML.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType

        Private cobroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Nested anonymous type in the ConsultaLR namespace. Nothing omits the whole pagination
        ''' element.
        ''' </summary>
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set
                Me.cobroModificadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaExpedidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRBajaExpedidasType.vb
        Public Class LRBajaExpedidasType
            Inherits RegistroSii

            ''' <summary>
            ''' IDFactura uses the same type as the issued-invoice filter's ClavePaginacion and the
            ''' cobros response IDFactura, so those values fit here unchanged.
            ''' </summary>
            Private iDFacturaField As IDFacturaExpedidaBCType

            Private refExternaField As String

    #Region " Constructores "

            Public Sub New()
            End Sub

    #End Region

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaExpedidaBCType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(value As IDFacturaExpedidaBCType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property RefExterna() As String
                Get
                    ' Written only when not Nothing. An empty string still produces an empty element.
                    Return Me.refExternaField
                End Get
                Set(value As String)
                    Me.refExternaField = value
                End Set
            End Property

        End Class

    ' LRFiltroOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Query filter for insurance operations. It adds an optional operation key, sent only when
    ''' ClaveOperacionSpecified is True, placed between Contraparte and FechaPresentacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' In the filter this key is optional through its Specified flag. In the pagination key
        ''' below the same type has no flag.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        Private operacionModificadaFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set
                Me.operacionModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' CabeceraConsultaSii: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/CabeceraConsultaSii.vb
        Public Class CabeceraConsultaSii

            ''' <summary>
            ''' Query header in the SuministroInformacion namespace, so its child elements are qualified
            ''' there whichever message holds it. Both members are references, and one left Nothing is
            ''' left out of the XML rather than written empty.
            ''' </summary>
            Private iDVersionSiiField As VersionSiiType

            Private titularField As PersonaFisicaJuridicaUnicaESType

    #Region " Constructores "
            ''' <summary>
            ''' XmlSerializer needs this public parameterless constructor to rebuild the header when
            ''' reading.
            ''' </summary>
            Public Sub New()
            End Sub
    #End Region

            ''' <remarks/>
            Public Property IDVersionSii() As VersionSiiType
                Get
                    Return Me.iDVersionSiiField
                End Get
                Set(value As VersionSiiType)
                    Me.iDVersionSiiField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property Titular() As PersonaFisicaJuridicaUnicaESType
                Get
                    Return Me.titularField
                End Get
                Set(value As PersonaFisicaJuridicaUnicaESType)
                    Me.titularField = value
                End Set
            End Property
        End Class

    ' DatosPagoCobroType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType

        ''' <summary>
        ''' The date and amount are strings, so they are sent exactly as given. An amount formatted with
        ''' the current culture's decimal separator would reach the service unchanged.
        ''' </summary>
        Private fechaField As String

        Private importeField As String

        Private medioField As MedioPagoType

        Private cuenta_O_MedioField As String

        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property

        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set
                Me.medioField = value
            End Set
        End Property

        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class

    ' IDFacturaExpedidaBCType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    ''' <summary>
    ''' This identifies an issued invoice by issuer NIF, series and number, and issue date. The date is
    ''' plain text, so the serializer neither formats nor validates it, and the caller must supply the
    ''' form the schema expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCType

        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' EstadoRegistroType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Correcto and Incorrecto also occur in EstadoEnvioType, with matching numbers 0 and 2, but
    ''' the middle members differ by name. Converting by name fails for AceptadoConErrores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoRegistroType

        Correcto

        AceptadoConErrores

        Incorrecto

        <System.Xml.Serialization.XmlIgnore()> ParcialmenteCorrecto = AceptadoConErrores
        End Enum

    ' VariosDestinatariosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' S is 0 here and in the other S/N types in this file, so a variable left unset is written as
    ''' "S", not "N".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum VariosDestinatariosType

        S

        N
    End Enum

    ' DatosInmuebleType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosInmuebleType

        Private situacionInmuebleField As SituacionInmuebleType

        Private referenciaCatastralField As String

        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set
                Me.situacionInmuebleField = value
            End Set
        End Property

        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class

    ' FacturaARType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' CompletaSinDestinatarioType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' EmitidaPorTercerosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' CuponType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' PersonaFisicaJuridicaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaType

        ''' <summary>
        ''' NombreRazon and NIFRepresentante are plain text; the counterparty identifier itself is held
        ''' in Item below.
        ''' </summary>
        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property

        ''' <summary>
        ''' Item holds either a String or an IDOtroType, and its runtime type picks the element name. A
        ''' String is written as NIF, and an IDOtroType as IDOtro. Any other type makes serialization
        ''' throw, and Nothing writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        Private itemField As Object

        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class

    ' DesgloseFacturaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Both arrays write their items as DetalleIVA. Only the wrapper element,
        ''' InversionSujetoPasivo or DesgloseIVA, tells them apart, and each wrapper maps to a
        ''' different item type.
        ''' </summary>
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        Private desgloseIVAField() As DetalleIVARecibidaType

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                ' This is Nothing when the wrapper element is absent, so guard before looping.
                ' With IsNullable:=false, a Nothing entry is never written as an xsi:nil
                ' DetalleIVA element.
                Return Me.inversionSujetoPasivoField
            End Get
            Set
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                ' Lines here are DetalleIVARecibidaType, which adds the two REAGYP compensation
                ' fields that DetalleIVARecibida2Type lacks. Copying a line into the other type
                ' drops those values.
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaInformadaProveedorTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' Choice between two breakdown forms. The runtime type of Item picks the element name:
    ''' TipoSinDesgloseType is written as DesgloseFactura, and TipoConDesgloseType as
    ''' DesgloseTipoOperacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private _item As Object

        ''' <summary>
        ''' Item is Object, so assigning any other type compiles but makes serialization throw. A
        ''' Nothing value writes no breakdown element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me._item
            End Get
            Set
                Me._item = value
            End Set
        End Property
    End Class

    ' RespuestaRecibidaPagoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' Payment answer lines echo an IDFacturaRecibidaNombreBCType, while collection lines in
        ''' RespuestaExpedidaCobroType echo an IDFacturaExpedidaBCType. The two line classes are
        ''' otherwise alike but are not interchangeable.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' The element is xs:integer, which XmlSerializer maps only to String. Changing the
        ''' property to Integer while keeping this DataType makes serializer construction fail.
        ''' Keeping it as text also means no range limit applies when reading.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Nothing when the line carries no error code element. Test for that before
                ' parsing: for example, Integer.Parse(Nothing) throws ArgumentNullException.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    ' VersionSiiType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum VersionSiiType

        ''' <summary>
        ''' This is the only member, so every value of this type is written as "1.1".
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("1.1")> _
        Item11
    End Enum

    ' PersonaFisicaJuridicaESType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/_ModelSII_WebReference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaESType

        Private nombreRazonField As String

        ''' <summary>
        ''' NombreRazon, NIFRepresentante and NIF are each written only when not Nothing, so leaving
        ''' one unset drops its element instead of sending it empty.
        ''' </summary>
        Private nIFRepresentanteField As String

        Private nIFField As String

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class

    ' IndicadorPaginacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' This type is in the RespuestaConsultaLR namespace, so it is only read from query answers; S
    ''' is 0, so an unset variable reads as S.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum IndicadorPaginacionType

        S

        N
    End Enum

    ' ResultadoConsultaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
    End Enum

    ' DatosPresentacion2Type: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    ''' <summary>
    ''' Submission details returned by the service for a stored record. The timestamp and CSV are kept
    ''' as received text, with no parsing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacion2Type

        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        Private cSVField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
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
    End Class

    ' FacturaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Wrapper for a choice of exactly one of two elements. AnonymousType means the type has no
    ''' schema name of its own, so no xsi:type is written for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' The element name is picked from the runtime type of the value. TipoConDesgloseType is
        ''' written as DesgloseTipoOperacion and TipoSinDesgloseType as DesgloseFactura. On reading,
        ''' the element name decides which type is created. Any other type assigned here makes
        ''' serialization throw. Nothing writes neither element.
        ''' </summary>
        Private itemField As Object

        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaComunitariaType

        ''' <summary>
        ''' This identifier is used by intra-community and capital-goods records. Unlike
        ''' IDFacturaRecibidaType, it has no NumSerieFacturaEmisorResumenFin, and its issuer carries
        ''' NombreRazon.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The date is kept as a String, so format checks and conversion to Date are left to the
        ''' caller.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaNombreBCType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaNombreBCType

        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

    End Class

    ' RangoFechaPresentacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class RangoFechaPresentacionType

        Private desdeField As String

        Private hastaField As String

        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property

    End Class

    ' FacturaModificadaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' EstadoCuadreType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum EstadoCuadreType

        <System.Xml.Serialization.XmlEnumAttribute("1")> _
        Item1

        <System.Xml.Serialization.XmlEnumAttribute("2")> _
        Item2

        <System.Xml.Serialization.XmlEnumAttribute("3")> _
        Item3

        <System.Xml.Serialization.XmlEnumAttribute("4")> _
        Item4

        <System.Xml.Serialization.XmlEnumAttribute("5")> _
        Item5
    End Enum

    ' IDFacturaConsulta1Type: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1Type

        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

    End Class

    ' LRFiltroAgenciasViajesTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Same layout as the cash-receipts pagination key, but a separate type. Values of one cannot
    ''' be assigned to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ' ContraparteConsultaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class ContraparteConsultaType

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class

    ' BienDeInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class BienDeInversionType

        ''' <summary>
        ''' Capital-goods data is held entirely as Strings, including the annual prorata and the
        ''' regularisation figures. Nothing here validates or converts any of them.
        ''' </summary>
        Private identificacionBienField As String

        Private fechaInicioUtilizacionField As String

        Private prorrataAnualDefinitivaField As String

        Private regularizacionAnualDeduccionField As String

        Private identificacionEntregaField As String

        Private regularizacionDeduccionEfectuadaField As String

        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaInicioUtilizacion() As String
            Get
                Return Me.fechaInicioUtilizacionField
            End Get
            Set
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set
                Me.identificacionEntregaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set
                Me.regularizacionDeduccionEfectuadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ' OperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class OperacionIntracomunitariaType

        ''' <summary>
        ''' This type and the identifier types take their namespace from SuministroInformacion.xsd,
        ''' while the Registro and Respuesta types use RespuestaConsultaLR.xsd. Child elements are
        ''' matched in the declaring type's namespace. The serializer skips unknown elements, so a
        ''' namespace mismatch leaves properties Nothing without raising an error.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

        ''' <summary>
        ''' TipoOperacion, ClaveDeclarado and EstadoMiembro have no Specified companion, unlike
        ''' RegPrevioGGEEoREDEMEoCompetencia, so their presence is not tracked separately.
        ''' </summary>
        Private estadoMiembroField As CountryMiembroType

        ''' <summary>
        ''' These values are Strings with no length or format check, so the reply's text is kept as
        ''' received.
        ''' </summary>
        Private plazoOperacionField As String

        Private descripcionBienesField As String

        Private direccionOperadorField As String

        Private facturasODocumentacionField As String

        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' XmlSerializer links this flag to RegPrevioGGEEoREDEMEoCompetencia through the
        ''' "Specified" suffix. When reading, the flag becomes True only if that element is present.
        ''' When writing, the element is emitted only if the flag is True, so assigning the value
        ''' alone leaves it out of the XML.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        '''<remarks/>
        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                Return Me.tipoOperacionField
            End Get
            Set
                Me.tipoOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
            Get
                Return Me.claveDeclaradoField
            End Get
            Set
                Me.claveDeclaradoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoMiembro() As CountryMiembroType
            Get
                Return Me.estadoMiembroField
            End Get
            Set
                Me.estadoMiembroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PlazoOperacion() As String
            Get
                Return Me.plazoOperacionField
            End Get
            Set
                Me.plazoOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionBienes() As String
            Get
                Return Me.descripcionBienesField
            End Get
            Set
                Me.descripcionBienesField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DireccionOperador() As String
            Get
                Return Me.direccionOperadorField
            End Get
            Set
                Me.direccionOperadorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturasODocumentacion() As String
            Get
                Return Me.facturasODocumentacionField
            End Get
            Set
                Me.facturasODocumentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                ' Check this before reading RegPrevioGGEEoREDEMEoCompetencia. When it is False,
                ' that property holds only its default and says nothing about the reply. XmlIgnore
                ' keeps the flag itself out of the XML.
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                ' Set this to True along with any value that must be written. Renaming either
                ' member breaks the pairing, and the compiler gives no error.
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaType

        ''' <summary>
        ''' The received-invoice identifier adds NumSerieFacturaEmisorResumenFin next to
        ''' NumSerieFacturaEmisor. Either may be Nothing when its element is absent.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' ClaveOperacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' IDFacturaConsulta2Type: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta2Type

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

    End Class

    ' TipoPeriodoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' The XML text comes from the XmlEnum attribute, not the member name: Item0A is written as
    ''' "0A" and Item1T as "1T". A variable of this type that is never set holds 0, which is Item01,
    ''' and is written as "01".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum TipoPeriodoType

        <System.Xml.Serialization.XmlEnumAttribute("01")> _
        Item01

        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02

        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03

        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04

        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05

        <System.Xml.Serialization.XmlEnumAttribute("06")> _
        Item06

        <System.Xml.Serialization.XmlEnumAttribute("07")> _
        Item07

        <System.Xml.Serialization.XmlEnumAttribute("08")> _
        Item08

        <System.Xml.Serialization.XmlEnumAttribute("09")> _
        Item09

        <System.Xml.Serialization.XmlEnumAttribute("10")> _
        Item10

        <System.Xml.Serialization.XmlEnumAttribute("11")> _
        Item11

        <System.Xml.Serialization.XmlEnumAttribute("12")> _
        Item12

        <System.Xml.Serialization.XmlEnumAttribute("0A")> _
        Item0A

        <System.Xml.Serialization.XmlEnumAttribute("1T")> _
        Item1T

        <System.Xml.Serialization.XmlEnumAttribute("2T")> _
        Item2T

        <System.Xml.Serialization.XmlEnumAttribute("3T")> _
        Item3T

        <System.Xml.Serialization.XmlEnumAttribute("4T")> _
        Item4T
    End Enum

    ' IDFacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaType

        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

    End Class

    ' ClavePaginacionBienType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienType

        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Private identificacionBienField As String

        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

    End Class

    ' LRFiltroCobrosMetalicoTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' The pagination key holds only a counterparty. Its element is in the ConsultaLR namespace,
    ''' the namespace of this declaring type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ' LRFiltroOperacionesSegurosTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/RespuestaConsultaLRcobrosEmitidos.vb
    ''' <summary>
    ''' Pagination key for insurance operations: a counterparty plus an operation key, written in
    ''' that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' This member has no Specified flag, unlike the same key in the filter, so there is no
        ''' separate switch to leave it out.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ' MedioPagoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' The XML text is the two-digit code from the attribute; an unset variable is written as "01".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum MedioPagoType

        <System.Xml.Serialization.XmlEnumAttribute("01")> _
        Item01

        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02

        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03

        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04

        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05
    End Enum

    ' IDFacturaExpedidaBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    ''' <summary>
    ''' Nested anonymous type holding only the issuer NIF. It is serialized inside IDEmisorFactura, with
    ''' no type name of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

        Private nIFField As String

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class

    ' SituacionInmuebleType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum SituacionInmuebleType

        ''' <summary>
        ''' The XML text is the digit from the attribute, while the numbers start at 0: Item1 is 0
        ''' and Item4 is 3.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("1")> _
        Item1

        <System.Xml.Serialization.XmlEnumAttribute("2")> _
        Item2

        <System.Xml.Serialization.XmlEnumAttribute("3")> _
        Item3

        <System.Xml.Serialization.XmlEnumAttribute("4")> _
        Item4
    End Enum

    ' IDOtroType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Facturas.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDOtroType

        Private codigoPaisField As CountryType2

        ''' <summary>
        ''' Serializer companion flag for CodigoPais. Setting CodigoPais alone is not enough.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean

        Private iDTypeField As PersonaFisicaJuridicaIDTypeType

        Private idField As String

        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property

        ''' <summary>
        ''' CodigoPais is written only while this is True. On read, it is set True only when the element
        ''' was present, so a False value means the country code is absent, not its default value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property

        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set
                Me.iDTypeField = value
            End Set
        End Property

        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class

    ' TipoConDesgloseType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Breakdown by type of operation. Services and goods use different types because services
    ''' lines have no surcharge fields. Both may be set on one instance, and either may be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoConDesgloseType

        Private _prestacionServicios As TipoSinDesglosePrestacionType

        Private _entrega As TipoSinDesgloseType

        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me._prestacionServicios
            End Get
            Set
                Me._prestacionServicios = Value
            End Set
        End Property

        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me._entrega
            End Get
            Set
                Me._entrega = Value
            End Set
        End Property
    End Class

    ' TipoSinDesgloseType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Breakdown of a whole invoice, split into a subject part and a not-subject part. Either part
    ''' may be Nothing, in which case its element is omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesgloseType

        Private _sujeta As SujetaType

        Private _noSujeta As NoSujetaType

        Public Property Sujeta() As SujetaType
            Get
                Return Me._sujeta
            End Get
            Set
                Me._sujeta = Value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me._noSujeta
            End Get
            Set
                Me._noSujeta = Value
            End Set
        End Property
    End Class

    ' DetalleIVARecibidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibidaType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' The REAGYP fields occur only in DesgloseIVA lines, and each is Nothing when its element
        ''' is absent.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String

        Private importeCompensacionREAGYPField As String

        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property
    End Class

    ' DetalleIVARecibida2Type: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibida2Type

        ''' <summary>
        ''' Rate, base and quota are independent Strings. Nothing here checks the quota against base
        ''' times rate, so a mismatch in the reply passes through unchanged.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    ' IDFacturaComunitariaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaComunitariaTypeIDEmisorFactura

        ''' <summary>
        ''' AnonymousType:=true marks a type declared inline under IDEmisorFactura in the schema, so
        ''' it has no XML type name of its own.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds exactly one of the two choices declared on Item. It is a String when the reply
        ''' carried NIF and an IDOtroType when it carried IDOtro. Any other runtime type makes
        ''' serialization fail with an InvalidOperationException.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                ' The runtime type is the only way to tell which element arrived, so test it
                ' (TypeOf ... Is String) before casting. Nothing means neither element was
                ' present.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class

    ' IDFacturaConsulta1TypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class

    ' OperacionIntracomunitariaTypeTipoOperacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeTipoOperacion

        A = 0

        B = 1
    End Enum

    ' CountryMiembroType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' This uses the same codes as CountryType2 but numbers them differently: DE is 0 here and 2
    ''' there, so convert by name. A code that is absent from this list cannot be held in a field of
    ''' this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum CountryMiembroType

        DE

        AT

        BE

        BG

        CZ

        CY

        HR

        DK

        SK

        SI

        EE

        FI

        FR

        GR

        HU

        IE

        IT

        LV

        LT

        LU

        MT

        NL

        PL

        PT

        GB

        RO

        SE
    End Enum

    ' OperacionIntracomunitariaTypeClaveDeclarado: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' AnonymousType means the XML type is declared inline inside an element of
    ''' SuministroInformacion.xsd and has no name of its own in the schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeClaveDeclarado

        D = 0

        R = 1
    End Enum

    ' IDFacturaRecibidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaTypeIDEmisorFactura

        ''' <summary>
        ''' Offers the same NIF/IDOtro choice as IDFacturaComunitariaTypeIDEmisorFactura but has no
        ''' NombreRazon, so an issuer identified here carries no name.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                ' Apply the same runtime type test before casting: String for NIF, IDOtroType for
                ' IDOtro, Nothing when both are absent.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaExpedidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaTypeIDEmisorFactura

        Private nIFField As String

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property

    End Class

    ' ClavePaginacionBienTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/LRGeneradorXML_Consultas.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienTypeIDEmisorFactura

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class

    ' PersonaFisicaJuridicaIDTypeType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Codes start at "02", so Item02 is numerically 0 and is also the value of an unset variable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum PersonaFisicaJuridicaIDTypeType

        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02

        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03

        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04

        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05

        <System.Xml.Serialization.XmlEnumAttribute("06")> _
        Item06

        <System.Xml.Serialization.XmlEnumAttribute("07")> _
        Item07
    End Enum

    ' CountryType2: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Names in square brackets, such as [DO], [IN], [IS], [ME], [AS] and [TO], are VB keywords
    ''' escaped so they can be member names. The brackets are not part of the name, and the XML text
    ''' is the bare two letters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum CountryType2

        AF

        AL

        DE

        AD

        AO

        AI

        AQ

        AG

        SA

        DZ

        AR

        AM

        AW

        AU

        AT

        AZ

        BS

        BH

        BD

        BB

        BE

        BZ

        BJ

        BM

        BY

        BO

        BA

        BW

        BV

        BR

        BN

        BG

        BF

        BI

        BT

        CV

        KY

        KH

        CM

        CA

        CF

        CC

        CO

        KM

        CG

        CD

        CK

        KP

        KR

        CI

        CR

        HR

        CU

        TD

        CZ

        CL

        CN

        CY

        CW

        DK

        DM

        [DO]

        EC

        EG

        AE

        ER

        SK

        SI

        ES

        US

        EE

        ET

        FO

        PH

        FI

        FJ

        FR

        GA

        GM

        GE

        GS

        GH

        GI

        GD

        GR

        GL

        GU

        GT

        GG

        GN

        GQ

        GW

        GY

        HT

        HM

        HN

        HK

        HU

        [IN]

        ID

        IR

        IQ

        IE

        IM

        [IS]

        IL

        IT

        JM

        JP

        JE

        JO

        KZ

        KE

        KG

        KI

        KW

        LA

        LS

        LV

        LB

        LR

        LY

        LI

        LT

        LU

        XG

        MO

        MK

        MG

        MY

        MW

        MV

        ML

        MT

        FK

        MP

        MA

        MH

        MU

        MR

        YT

        UM

        MX

        FM

        MD

        MC

        MN

        [ME]

        MS

        MZ

        MM

        NA

        NR

        CX

        NP

        NI

        NE

        NG

        NU

        NF

        NO

        NC

        NZ

        IO

        OM

        NL

        BQ

        PK

        PW

        PA

        PG

        PY

        PE

        PN

        PF

        PL

        PT

        PR

        QA

        GB

        RW

        RO

        RU

        SB

        SV

        WS

        [AS]

        KN

        SM

        SX

        PM

        VC

        SH

        LC

        ST

        SN

        RS

        SC

        SL

        SG

        SY

        SO

        LK

        SZ

        ZA

        SD

        SS

        SE

        CH

        SR

        TH

        TW

        TZ

        TJ

        PS

        TF

        TL

        TG

        TK

        [TO]

        TT

        TN

        TC

        TM

        TR

        TV

        UA

        UG

        UY

        UZ

        VU

        VA

        VE

        VN

        VG

        VI

        WF

        YE

        DJ

        ZM

        ZW

        QU

        XB

        XU

        XN
    End Enum

    ' TipoSinDesglosePrestacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Services counterpart of TipoSinDesgloseType. Only Sujeta differs, and it takes
    ''' SujetaPrestacionType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesglosePrestacionType

        Private _sujeta As SujetaPrestacionType

        Private _noSujeta As NoSujetaType

        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me._sujeta
            End Get
            Set
                Me._sujeta = Value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me._noSujeta
            End Get
            Set
                Me._noSujeta = Value
            End Set
        End Property
    End Class

    ' NoSujetaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Not-subject amounts as text, shared by the invoice-level breakdown and the per-operation
    ''' breakdown.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class NoSujetaType

        Private _importePorArticulos7_14_Otros As String

        Private _importeTAIReglasLocalizacion As String

        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me._importePorArticulos7_14_Otros
            End Get
            Set
                Me._importePorArticulos7_14_Otros = Value
            End Set
        End Property

        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me._importeTAIReglasLocalizacion
            End Get
            Set
                Me._importeTAIReglasLocalizacion = Value
            End Set
        End Property
    End Class

    ' SujetaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Subject operations, divided into a list of exempt lines and one non-exempt block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaType

        Private _exenta() As DetalleExentaType

        Private _noExenta As SujetaTypeNoExenta

        ''' <summary>
        ''' Written as an Exenta wrapper holding one DetalleExenta element per array entry. A
        ''' Nothing array leaves out the wrapper, while an empty array writes an empty one. Because
        ''' IsNullable is False, Nothing entries are never written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me._exenta
            End Get
            Set
                Me._exenta = Value
            End Set
        End Property

        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me._noExenta
            End Get
            Set
                Me._noExenta = Value
            End Set
        End Property
    End Class

    ' SujetaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Services counterpart of SujetaType, with the same Exenta wrapper rules.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionType

        Private _exenta() As DetalleExentaType

        Private _noExenta As SujetaPrestacionTypeNoExenta

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me._exenta
            End Get
            Set
                Me._exenta = Value
            End Set
        End Property

        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me._noExenta
            End Get
            Set
                Me._noExenta = Value
            End Set
        End Property
    End Class

    ' SujetaTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Anonymous in the schema, so it has no type name of its own and lives only inside SujetaType.
    ''' TipoNoExenta has no Specified flag, so it is always written. If it is never assigned, it
    ''' goes out as the first member of its enum.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaTypeNoExenta

        Private _tipoNoExenta As TipoOperacionSujetaNoExentaType

        Private _desgloseIVA() As DetalleIVAEmitidaType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me._tipoNoExenta
            End Get
            Set
                Me._tipoNoExenta = Value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper rules as Exenta: DesgloseIVA wraps DetalleIVA items, and a Nothing array
        ''' omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me._desgloseIVA
            End Get
            Set
                Me._desgloseIVA = Value
            End Set
        End Property
    End Class

    ' DetalleExentaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' One exempt line, giving the cause of exemption and the taxable base as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleExentaType

        Private _causaExencion As CausaExencionType

        Private _causaExencionFieldSpecified As Boolean

        Private _baseImponible As String

        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me._causaExencion
            End Get
            Set
                Me._causaExencion = Value
            End Set
        End Property

        ''' <summary>
        ''' CausaExencion is an enum, so it can never be Nothing, and this flag alone decides
        ''' whether the element is written. If the flag stays False, CausaExencion is dropped even
        ''' after a value is assigned. When reading, the serializer sets the flag to True if the
        ''' element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me._causaExencionFieldSpecified
            End Get
            Set
                Me._causaExencionFieldSpecified = Value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me._baseImponible
            End Get
            Set
                Me._baseImponible = Value
            End Set
        End Property
    End Class

    ' SujetaPrestacionTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Services counterpart of SujetaTypeNoExenta. As there, TipoNoExenta is always written and
    ''' defaults to the first enum member when unassigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionTypeNoExenta

        Private _tipoNoExenta As TipoOperacionSujetaNoExentaType

        Private _desgloseIVA() As DetalleIVAEmitidaPrestacionType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me._tipoNoExenta
            End Get
            Set
                Me._tipoNoExenta = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me._desgloseIVA
            End Get
            Set
                Me._desgloseIVA = Value
            End Set
        End Property
    End Class

    ' TipoOperacionSujetaNoExentaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' The explicit values fix only the numbers; the XML text is still S1, S2 or S3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum TipoOperacionSujetaNoExentaType

        S1 = 0

        S2 = 1

        S3 = 2
    End Enum

    ' DetalleIVAEmitidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' One VAT rate line for goods. Unlike the services line, it also carries the equivalence
    ''' surcharge rate and amount. Nothing here computes or cross-checks the values; the caller
    ''' derives the amount, for example 100.00 at 21 % gives 21.00, and passes all five as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaType

        Private _tipoImpositivo As String

        Private _baseImponible As String

        Private _cuotaRepercutida As String

        Private _tipoRecargoEquivalencia As String

        Private _cuotaRecargoEquivalencia As String

        Public Property TipoImpositivo() As String
            Get
                Return Me._tipoImpositivo
            End Get
            Set
                Me._tipoImpositivo = Value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me._baseImponible
            End Get
            Set
                Me._baseImponible = Value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me._cuotaRepercutida
            End Get
            Set
                Me._cuotaRepercutida = Value
            End Set
        End Property

        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me._tipoRecargoEquivalencia
            End Get
            Set
                Me._tipoRecargoEquivalencia = Value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me._cuotaRecargoEquivalencia
            End Get
            Set
                Me._cuotaRecargoEquivalencia = Value
            End Set
        End Property
    End Class

    ' CausaExencionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum CausaExencionType

        E1

        E2

        E3

        E4

        E5

        E6
    End Enum

    ' DetalleIVAEmitidaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Services VAT line with only rate, base and amount. A surcharge cannot be carried on a
    ''' services line through this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaPrestacionType

        Private _tipoImpositivo As String

        Private _baseImponible As String

        Private _cuotaRepercutida As String

        Public Property TipoImpositivo() As String
            Get
                Return Me._tipoImpositivo
            End Get
            Set
                Me._tipoImpositivo = Value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me._baseImponible
            End Get
            Set
                Me._baseImponible = Value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me._cuotaRepercutida
            End Get
            Set
                Me._cuotaRepercutida = Value
            End Set
        End Property
    End Class

    ' SuministroLRCobrosEmitidasCompletedEventHandler (written: the completion handler and result of siiService.SuministroLRCobrosEmitidas)
    Public Delegate Sub SuministroLRCobrosEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRCobrosEmitidasCompletedEventArgs)

    Public Class SuministroLRCobrosEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRCobrosEmitidasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRCobrosEmitidasType)
            End Get
        End Property
    End Class

    ' ConsultaLRCobrosEmitidasCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRCobrosEmitidas)
    Public Delegate Sub ConsultaLRCobrosEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRCobrosEmitidasCompletedEventArgs)

    Public Class ConsultaLRCobrosEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaCobrosType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaCobrosType)
            End Get
        End Property
    End Class

End Namespace
