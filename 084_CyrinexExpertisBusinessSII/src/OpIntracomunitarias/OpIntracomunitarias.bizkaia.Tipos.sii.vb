Option Strict Off
Option Explicit On

' The bizkaia agency's contract (OpIntracomunitarias) that the SII screens (055) call: its proxy and the types
' it sends and receives, one copy each, taken from the web-reference copies of this contract
' (the bizkaia sub-folder and the regional parts).
Namespace OpIntracomunitarias.bizkaia

    ' siiService: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    ''' <summary>
    ''' SOAP client for the three intra-community operation calls: send, cancel and query. Each
    ''' XmlInclude lists a type the serializer must know before the first call so it can write or
    ''' read those types in a message. The binding name and namespace must match the service
    ''' description, or the messages will not match what the endpoint expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroOpIntracomunitarias.wsdl")>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callbacks are created on the first asynchronous call of each operation and
        ''' reused afterwards.
        ''' </summary>
        Private SuministroLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback

        Private AnulacionLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by a caller, rather than set by the
        ''' constructor for a local endpoint. Only the Url setter reads it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' The endpoint URL comes from application settings. For a local endpoint, default
        ''' credentials are switched on and the flag stays false, so a later move to a remote URL
        ''' switches them off again. For any other endpoint the flag is true, so changing Url never
        ''' touches credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter. MyBase.Url is not yet local at
            ' this point, so the setter leaves credentials as they are.
            Me.Url = Global.Cyrinex.Expertis.Business.SII.My.MySettings.Default.Expertis_Business_SII_OpIntracomunitarias_bizkaia_siiService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows, not Overrides. Setting Url through a SoapHttpClientProtocol-typed reference
        ''' skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are turned off only when all three hold: the current URL is
                ' local, the caller never set UseDefaultCredentials, and the new URL is not local.
                ' Credentials switched on only for a local endpoint are then not carried over to a
                ' remote one.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows, so the explicit-choice flag is recorded only when this property is set through
        ''' a siiService-typed reference.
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

        Public Event SuministroLRDetOperacionIntracomunitariaCompleted As SuministroLRDetOperacionIntracomunitariaCompletedEventHandler

        Public Event AnulacionLRDetOperacionIntracomunitariaCompleted As AnulacionLRDetOperacionIntracomunitariaCompletedEventHandler

        Public Event ConsultaLRDetOperacionIntracomunitariaCompleted As ConsultaLRDetOperacionIntracomunitariaCompletedEventHandler

        ''' <summary>
        ''' Synchronous send of a batch of records. With Bare parameter style the argument itself is
        ''' the body element, and the response element is read back as the return value. The name
        ''' passed to Invoke must stay equal to this method's name, because the attributes are found
        ''' through it. A SOAP fault surfaces as an exception, not as a return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute("SuministroLRDetOperacionIntracomunitaria", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRDetOperacionesIntracomunitarias", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLROComunitariasType
            Dim results() As Object = Me.Invoke("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1})
            ' Invoke returns the deserialized response as the only element of the results array.
            Return CType(results(0),RespuestaLROComunitariasType)
        End Function

        Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria)
            Me.SuministroLRDetOperacionIntracomunitariaAsync(SuministroLRDetOperacionIntracomunitaria1, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the same call without blocking. userState tells concurrent calls apart and is the
        ''' key CancelAsync uses. Because the callback is a SendOrPostCallback, completion is posted
        ''' back to the synchronization context captured when the call started.
        ''' </summary>
        Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria, ByVal userState As Object)
            If (Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnSuministroLRDetOperacionIntracomunitariaOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1}, Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Reads the event's implicit backing field, so no event arguments are built when no
        ''' handler is attached. InvokeAsync hands this callback an InvokeCompletedEventArgs, which
        ''' is why the cast holds. Faults and cancellation arrive through Error and Cancelled, not
        ''' as exceptions.
        ''' </summary>
        Private Sub OnSuministroLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuministroLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRDetOperacionIntracomunitariaCompleted(Me, New SuministroLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The cancellation call. The attribute gives no element name, so the XML element takes the
        ''' parameter name, BajaLRDetOperacionIntracomunitaria. Renaming the parameter changes the
        ''' message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaDetOperacionesIntracomunitarias", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaOComunitariasType
            Dim results() As Object = Me.Invoke("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria})
            Return CType(results(0),RespuestaLRBajaOComunitariasType)
        End Function

        Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria)
            Me.AnulacionLRDetOperacionIntracomunitariaAsync(BajaLRDetOperacionIntracomunitaria, Nothing)
        End Sub

        Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria, ByVal userState As Object)
            If (Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria}, Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub

        Private Sub OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRDetOperacionIntracomunitariaCompleted(Me, New AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The query call. Here too the element name comes from the parameter name,
        ''' ConsultaLRDetOperIntracomunitarias, so the parameter must not be renamed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRDetOperIntracomunitarias", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRDetOperIntracomunitariasType
            Dim results() As Object = Me.Invoke("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias})
            Return CType(results(0),RespuestaConsultaLRDetOperIntracomunitariasType)
        End Function

        Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType)
            Me.ConsultaLRDetOperacionIntracomunitariaAsync(ConsultaLRDetOperIntracomunitarias, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType, ByVal userState As Object)
            If (Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnConsultaLRDetOperacionIntracomunitariaOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias}, Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRDetOperacionIntracomunitariaCompleted(Me, New ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels a pending asynchronous call started with the same userState. Its Completed event
        ''' is then raised with Cancelled set.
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

    ' SuministroLRDetOperacionIntracomunitaria: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    ''' <summary>
    ''' Body of the send request. As an anonymous type, its element name comes from the attribute on
    ''' the service method's parameter. The inherited SuministroInformacion members are written
    ''' before the records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Public Class SuministroLRDetOperacionIntracomunitaria
        Inherits SuministroInformacion

        Private registroLRDetOperacionIntracomunitariaField() As LROperacionIntracomunitariaType

        ''' <summary>
        ''' Written as repeated RegistroLRDetOperacionIntracomunitaria elements with no wrapper
        ''' element. A Nothing array writes no record elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRDetOperacionIntracomunitaria")>  _
        Public Property RegistroLRDetOperacionIntracomunitaria() As LROperacionIntracomunitariaType()
            Get
                Return Me.registroLRDetOperacionIntracomunitariaField
            End Get
            Set
                Me.registroLRDetOperacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ' BajaLRDetOperacionIntracomunitaria: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BajaLRDetOperacionIntracomunitaria.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class BajaLRDetOperacionIntracomunitaria
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' Each record to cancel becomes its own RegistroLRBajaDetOperacionIntracomunitaria
        ''' element, with no wrapping element. An array left Nothing writes no record elements at
        ''' all.
        ''' </summary>
        Private registroLRBajaDetOperacionIntracomunitariaField() As LRBajaOperacionIntracomunitariaType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaDetOperacionIntracomunitaria")> _
        Public Property RegistroLRBajaDetOperacionIntracomunitaria() As LRBajaOperacionIntracomunitariaType()
            Get
                Return Me.registroLRBajaDetOperacionIntracomunitariaField
            End Get
            Set(ByVal value As LRBajaOperacionIntracomunitariaType())
                Me.registroLRBajaDetOperacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ' LRConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoConsultaLR.vb
    ''' <summary>
    ''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroDetOperIntracomunitariasType as filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
    			Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType))>  _
    Public Class FacturaRespuestaType

        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        Private tipoRectificativaFieldSpecified As Boolean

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

        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
                Me.tipoRectificativaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set
                Me.facturasAgrupadasField = value
            End Set
        End Property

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

    ' FacturaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoSuministro.vb
    ''' <summary>
    ''' Base shape of an invoice record. The XmlInclude entries let the serializer accept a
    ''' FacturaExpedidaType or FacturaRecibidaType wherever a FacturaType is declared, and write it with
    ''' an xsi:type attribute. A new subclass must be listed here, or serialization throws because the
    ''' type was not expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlInclude(GetType(FacturaExpedidaType)),  _
     System.Xml.Serialization.XmlInclude(GetType(FacturaRecibidaType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaType

        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' Each ...FieldSpecified flag pairs with the field just above it. The serializer writes that
        ''' element only when the flag is True. Reading sets the flag to True when the element is found,
        ''' so assigning a value alone still leaves it out of the XML.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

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

        ''' <summary>
        ''' The serializer writes these properties as elements in declaration order, and the schema
        ''' fixes that sequence. Reordering or inserting properties changes the XML the authority
        ''' validates. TipoFactura has no Specified switch, so only its own value decides whether it is
        ''' written.
        ''' </summary>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set
    			Me.tipoFacturaField = value
            End Set
        End Property

        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
    			Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this switch out of the XML; it only controls TipoRectificativa. When
        ''' reading, a missing element leaves the switch False and TipoRectificativa at its initial
        ''' value, so check the switch before using the value.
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
        ''' Written as a FacturasAgrupadas wrapper with one IDFacturaAgrupada element per entry. Nothing
        ''' omits the wrapper, and an empty array writes it with no children. IsNullable False means
        ''' Nothing entries are left out instead of written as nil.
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
        ''' Same wrapper rules as FacturasAgrupadas, with IDFacturaRectificada items.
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

        ''' <summary>
        ''' Written verbatim, so the caller must already format the date as the schema expects; Nothing
        ''' omits it.
        ''' </summary>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set
    			Me.fechaOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' The main key has no Specified switch, unlike the two additional keys below, so no flag ever
        ''' suppresses it.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
    			Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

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

        ''' <summary>
        ''' Amounts are strings and go into the XML exactly as set, so decimal separator and precision
        ''' are the caller's job. Nothing omits the element.
        ''' </summary>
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
        ''' The XML name contains dots, which a VB identifier cannot, so the mapping lives here.
        ''' Renaming the property leaves the element name unchanged.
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

    ' RespuestaComunAltaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntracoName.vb
    ''' <remarks/>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunAltaType

        ''' <summary>
        ''' Shared header of every submission reply. Each subclass adds its own RespuestaLinea
        ''' array. The XmlInclude list above names every subclass so that XmlSerializer can resolve
        ''' an xsi:type of that subclass where this base type is declared. A derived reply left off
        ''' that list fails to deserialize in such a position, so add any new subclass to it.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' CabeceraSii is declared in the SuministroInformacion namespace, so the header's child
        ''' elements are read in that namespace rather than in the reply namespace used here.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        Private estadoEnvioField As EstadoEnvioType

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSii)
                Me.cabeceraField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class

    ' RegistroSii: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroSiiPeriodoLiquidacion.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType))> _
    Public Class RegistroSii

        ''' <summary>
        ''' Base of the register submissions and query filters. Each XmlInclude above lets the
        ''' serializer read and write that subclass through a RegistroSii reference using xsi:type.
        ''' A subclass missing from the list fails at serialization with InvalidOperationException.
        ''' PeriodoLiquidacion is written before any subclass member.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroSiiPeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRFacturasType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Repeated RegistroRespuestaConsultaLRDetOperIntracomunitarias elements with no wrapper.
        ''' Check for Nothing before iterating.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    ' SuministroInformacionBaja: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' The withdrawal request header only. It holds the same CabeceraSiiBaja as the answers, so the two
    ''' stay in step.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class SuministroInformacionBaja

        Private cabeceraField As CabeceraSiiBaja

        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' RespuestaLROComunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntracoName.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' This is the object returned by
        ''' SuministroLRDetOperacionIntracomunitariaCompletedEventArgs.Result. The array is Nothing,
        ''' not empty, when the reply has no lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaComunBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' This is the common part of every withdrawal answer. Each subclass that may be serialized through
    ''' a reference of this base type must be listed in an XmlInclude. If one is missing, serializing it
    ''' as the base throws InvalidOperationException, and an xsi:type naming it is not resolved on read.
    ''' A new answer type needs a new entry here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType))> _
    Public Class RespuestaComunBajaType

        ''' <summary>
        ''' This is the verification code for the submission as a whole. Each line also carries its own
        ''' CSV.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSiiBaja

        ''' <summary>
        ''' This is the state of the whole submission. It does not replace checking EstadoRegistro on
        ''' each RespuestaLinea, because each line reports its own state, code and description.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                Me.cabeceraField = value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class

    ' ConsultaInformacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaPagosType)), _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaPagosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaCobrosType)), _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaCobrosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesType))> _
    Partial Public Class ConsultaInformacion

        ''' <summary>
        ''' Shared base of the query requests and replies. Its Cabecera is written before any member
        ''' of a derived type. The XmlInclude list on this class tells the serializer about each
        ''' derived type ahead of time, so an instance held in a ConsultaInformacion-typed member
        ''' can be written and read back with its xsi:type. A new derived type that is missing from
        ''' the list makes serialization through a base-typed reference throw
        ''' InvalidOperationException.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        '''<remarks/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                Me.cabeceraField = Value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaOComunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaComunitariaBajaType

        ''' <summary>
        ''' Same flat RespuestaLinea layout. The items are intra-community withdrawal results of type
        ''' RespuestaComunitariaBajaType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' SuministroInformacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroInformacion.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class SuministroInformacion

        ''' <summary>
        ''' This class carries only the header. Its namespace governs how the Cabecera element is
        ''' qualified.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        ''' <remarks/>
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSii)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' LROperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private contraparteField As PersonaFisicaJuridicaType

        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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

        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ' LRBajaOperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Cancellation of an intra-community operation. The record is identified by the same
    ''' IDFacturaComunitariaType used as the key in the intra-community query.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class

    ' LRFiltroDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Query filter for intra-community operations. Each criterion is optional. A reference
    ''' property left as Nothing writes no element, so only the criteria that are set reach the
    ''' request.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    Global.System.SerializableAttribute(), _
    Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
    Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
    Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        ''' <summary>
        ''' The class is marked System.SerializableAttribute, so these private field names are part of its
        ''' binary-serialized form. Renaming one breaks round trips with data stored under the old
        ''' name.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Holds no data of its own. It only tells XmlSerializer whether to write
        ''' FacturaModificada.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Uses IDFacturaComunitariaType, the same identity type that
        ''' LRBajaOperacionIntracomunitariaType uses for IDFactura. A key and a cancellation
        ''' identity therefore share one shape.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

        ''' <summary>
        ''' Properties follow the schema's sequence. The serializer writes them in declaration
        ''' order, so moving a property changes the element order in the output.
        ''' </summary>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. The serializer reads it by the Specified
        ''' naming rule to decide whether FacturaModificada is written. Setting FacturaModificada
        ''' while this stays False drops the element without error. On reading, the flag becomes
        ''' True when the element was present.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Issued-invoice data as it comes back in a query reply. Members inherited from
        ''' FacturaRespuestaType are written before these. Within this class the serializer follows
        ''' property order, which has to match the schema sequence, so keep the properties in order.
        ''' Optional members come as a value plus a Specified flag. Members without a flag are left
        ''' out only when they are Nothing.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        ''' <summary>
        ''' Kept as String, so the amount goes out exactly as set. These classes check neither the
        ''' decimal separator nor the number of digits.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        Private variosDestinatariosField As VariosDestinatariosType
        Private variosDestinatariosFieldSpecified As Boolean
        Private cuponField As CuponType
        Private cuponFieldSpecified As Boolean
        ''' <summary>
        ''' The XML element name is the string in the XmlElementAttribute on the property,
        ''' "FacturaSinIdentifDestinatarioAritculo6.1.d", including its dots and spelling. Renaming
        ''' the property leaves the XML unchanged. Editing the string stops the element from
        ''' matching.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        ''' <summary>
        ''' Has no Specified flag, so it is left out only when Nothing.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        ''' <summary>
        ''' The wrapper holds one of two breakdown forms, and its Item decides which child element
        ''' appears.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
        Private cobrosField As FacturaARType

        ''' <summary>
        ''' With no XmlArray attribute, the whole list sits in one wrapper element named
        ''' DatosInmueble, and each entry is a DetalleInmueble child. Nothing writes no wrapper,
        ''' while an empty array writes an empty wrapper. Because IsNullable is False, a Nothing
        ''' entry is not written as an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. The serializer writes
        ''' EmitidaPorTercerosODestinatario only when the flag is True, and sets it to True on
        ''' reading when the element is present. Setting the value alone is not enough: with the
        ''' value set and the flag False, the element is missing from the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = Value
            End Set
        End Property

        ''' <summary>
        ''' Same rule as EmitidaPorTercerosODestinatarioSpecified.
        ''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas is written only while
        ''' this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = Value
            End Set
        End Property

        ''' <summary>
        ''' VariosDestinatarios is written only while this is True, and the flag is set to True when
        ''' the element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = Value
            End Set
        End Property

        ''' <summary>
        ''' Cupon is written only while this is True, and the flag is set to True when the element
        ''' is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = Value
            End Set
        End Property

        ''' <summary>
        ''' FacturaSinIdentifDestinatarioAritculo61d is written only while this is True. Without it
        ''' the element is dropped even when the value is set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
                Me.tipoDesgloseField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = Value
            End Set
        End Property
    End Class

    ' ClaveTipoFacturaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Members without explicit values are numbered in declaration order, from F1 = 0 to LC = 11.
    ''' Inserting or reordering members changes the number behind each code, while the XML text,
    ''' which is the member name, stays the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' ClaveTipoRectificativaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' SimplificadaCualificadaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' FacturaRespuestaInformadaClienteType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private fechaRegContableField As String

        Private pagosField As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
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

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class

    ' MacrodatoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' IDFacturaARType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaARType

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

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

    ' PersonaFisicaJuridicaUnicaESType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    ''' <summary>
    ''' Types in this file belong to two schema namespaces: SuministroInformacion for shared data and
    ''' RespuestaConsultaLR for reply records. For XmlSerializer the XmlType namespace also qualifies
    ''' each type's child elements. If a class is given the wrong namespace, its elements are skipped
    ''' on reading and its properties stay Nothing, with no exception raised. Unlike IDEmisorFactura,
    ''' the identity here is a single NIF element with no IDOtro alternative.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaUnicaESType

      ''' <summary>
      ''' Private field names form part of the binary serialized form that SerializableAttribute
      ''' enables. XmlSerializer uses only the public property names.
      ''' </summary>
      Private nombreRazonField As String

      Private nIFField As String

      ''' <summary>
      ''' Each public property name is also its XML element name. Renaming a property stops the
      ''' matching element from being read.
      ''' </summary>
      Public Property NombreRazon() As String
        Get
          Return Me.nombreRazonField
        End Get
        Set(ByVal value As String)
          Me.nombreRazonField = value
        End Set
      End Property

      Public Property NIF() As String
        Get
          Return Me.nIFField
        End Get
        Set(ByVal value As String)
          Me.nIFField = value
        End Set
      End Property
    End Class

    ' FacturaRespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class FacturaRespuestaRecibidaType
      Inherits FacturaRespuestaType

      Private desgloseFacturaField As DesgloseFacturaRecibidasType

      Private contraparteField As PersonaFisicaJuridicaType

      Private fechaRegContableField As String

      Private cuotaDeducibleField As String

      Private pagosField As FacturaARType

      Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
          Return Me.desgloseFacturaField
        End Get
        Set(ByVal value As DesgloseFacturaRecibidasType)
          Me.desgloseFacturaField = value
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

      Public Property FechaRegContable() As String
        Get
          Return Me.fechaRegContableField
        End Get
        Set(ByVal value As String)
          Me.fechaRegContableField = value
        End Set
      End Property

      Public Property CuotaDeducible() As String
        Get
          Return Me.cuotaDeducibleField
        End Get
        Set(ByVal value As String)
          Me.cuotaDeducibleField = value
        End Set
      End Property

      Public Property Pagos() As FacturaARType
        Get
          Return Me.pagosField
        End Get
        Set(ByVal value As FacturaARType)
          Me.pagosField = value
        End Set
      End Property
    End Class

    ' FacturaRespuestaInformadaProveedorType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorType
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

        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private cobrosField As FacturaARType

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

        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property

        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' DesgloseRectificacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DesgloseRectificacionType

        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        Private cuotaRecargoRectificadoField As String

        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set
                Me.baseRectificadaField = value
            End Set
        End Property

        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set
                Me.cuotaRectificadaField = value
            End Set
        End Property

        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class

    ' IdOperacionesTrascendenciaTributariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' FacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoSuministro.vb
    ''' <summary>
    ''' Issued invoice. Elements inherited from FacturaType are written before the ones declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
        Inherits FacturaType

        ''' <summary>
        ''' Same wrapper rules as FacturasAgrupadas, with DetalleInmueble items.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' Uses the same type as EmitidaPorTercerosODestinatario but has its own Specified switch;
        ''' setting one never sets the other.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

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
        ''' The element name contains dots and is fixed here; the property name is not what appears in
        ''' the XML.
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

    ' FacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Body of a received invoice, in the SuministroInformacion namespace. XmlSerializer writes the
    ''' members inherited from FacturaType before the four declared here.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class FacturaRecibidaType
        Inherits FacturaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' String, written verbatim with no date formatting.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' String amount written verbatim, with no numeric formatting or culture conversion.
        ''' </summary>
        Private cuotaDeducibleField As String

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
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

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property
    End Class

    ' CabeceraSii: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroInformacion.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraSii

        ''' <summary>
        ''' The header that replies echo back through RespuestaComunAltaType.Cabecera. Its XmlType
        ''' namespace is SuministroInformacion.xsd, not the reply namespace. If that namespace
        ''' changes, the header's child elements stop matching and are left Nothing.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaESType

        Private tipoComunicacionField As ClaveTipoComunicacionType

        ''' <remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set(ByVal value As ClaveTipoComunicacionType)
                Me.tipoComunicacionField = value
            End Set
        End Property
    End Class

    ' RespuestaLRIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntraco.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' This class is listed in the XmlInclude attribute of RespuestaComunAltaType even though
        ''' it is defined in this file. Its array follows the same flat, Nothing-when-empty mapping.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRFEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntracoName.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Lines are RespuestaExpedidaType, keyed by IDFacturaExpedidaType. The array is Nothing
        ''' when no line comes back.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' EstadoEnvioType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' RespuestaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntracoName.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Each line arrives as its own RespuestaLinea element with no wrapping element. When the
        ''' reply carries no lines, XmlSerializer leaves this array Nothing rather than empty, so
        ''' check for Nothing before looping.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntracoName.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' This uses the same flat, Nothing-when-empty RespuestaLinea mapping. Each element also
        ''' carries a settlement period and an IdentificacionBien.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaBienType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaBienType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntracoName.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' This uses the same flat RespuestaLinea mapping as the other reply types, and the array
        ''' stays Nothing when no line comes back.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' DatosPresentacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' This class and the header classes below use the SuministroInformacion.xsd namespace, while the
    ''' answer classes use RespuestaSuministro.xsd. The XmlType namespace also qualifies the member
    ''' elements. If it does not match the XML exactly, XmlSerializer skips those elements without an
    ''' error, and the properties stay Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DatosPresentacionType

        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        ''' <summary>
        ''' The timestamp is kept as the text received. Parse it explicitly with the expected format
        ''' before comparing or storing it as a date.
        ''' </summary>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class

    ' RespuestaLRFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntracoName.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Lines are RespuestaRecibidaType, keyed by IDFacturaRecibidaType. The array is Nothing
        ''' when no line comes back.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' LRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Cancellation of an investment goods record. IdentificacionBien is needed in addition to the
    ''' invoice identity, and the two elements are written in that order.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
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

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class

    ' LRFiltroRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Query filter for received invoices. It has two optional value members, FacturaModificada and
    ''' EstadoCuadre, and each has its own Specified flag. Setting one flag does not cover the
    ''' other.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Reuses the presentation date range type for the FechaCuadre range. Both ranges are built
        ''' the same way.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' EstadoCuadre is written only while this is True. A value left with this flag False is
        ''' silently dropped.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Same type as LRBajaRecibidasType.IDFactura, so a cancellation identity and a query key
        ''' share one shape.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/LRFiltroAgenciasViajesType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Filter for travel agency records. PeriodoLiquidacion, inherited from RegistroSii, is
        ''' written first, and the remaining elements follow in declaration order.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' RegistroModificado is written only while this is True, and the serializer sets this when
        ''' the element is read. Assigning RegistroModificado without setting this sends no filter
        ''' on that field.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' The paging key is a separate anonymous type. Its counterparty is a
        ''' PersonaFisicaJuridicaType, not the ContraparteConsultaType used by the filter above, so
        ''' the filter's Contraparte cannot be assigned to it directly.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Cancellation of a travel agency record, identified by counterparty alone.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ' LRBajaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Cancellation of a received invoice. Its IDFactura is IDFacturaRecibidaNombreBCType, while
    ''' LRFacturasRecibidasType uses IDFacturaRecibidaType, so the identity must be rebuilt rather
    ''' than assigned.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class

    ' LRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Investment goods submission. BienesInversion holds a single BienDeInversionType, not a list,
    ''' so this class carries one goods entry per record.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private bienesInversionField As BienDeInversionType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set(ByVal value As BienDeInversionType)
                Me.bienesInversionField = value
            End Set
        End Property
    End Class

    ' LRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Received invoice submission. The identity comes first, then the invoice body.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaRecibidaType

        Private facturaRecibidaField As FacturaRecibidaType

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(ByVal value As FacturaRecibidaType)
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class

    ' LRBajaRegistroLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Cancellation of an insurance operation record. It carries only the two members that lead
    ''' LROperacionesSegurosType, Contraparte and ClaveOperacion, and no amount.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Query filter for issued invoices. IDFactura uses IDFacturaConsulta2Type, which has no issuer
    ''' block. The counterparty goes in Contraparte instead.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Controls whether FacturaModificada is written.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Controls whether EstadoCuadre is written.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' The key for issued invoices is IDFacturaExpedidaBCType, which differs from the
        ''' received-invoice key IDFacturaRecibidaNombreBCType.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta2Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' RegistroSiiPeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroSiiPeriodoLiquidacion.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Anonymous type in the SuministroInformacion namespace. The response side has its own
        ''' RespuestaConsultaLRFacturasTypePeriodoLiquidacion with the same members, and neither
        ''' type can be assigned to the other. Ejercicio is a String written exactly as set, with no
        ''' check on its content.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Written after Ejercicio, because declaration order is the element order.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' LRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Cash receipt submission. It has the same three members as LRAgenciasViajesType, but the
    ''' types are separate and cannot be assigned to each other.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' String amount written verbatim, as in LROperacionesSegurosType.ImporteTotal.
        ''' </summary>
        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ' LRfacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoSuministroLR.vb
    ''' <summary>
    ''' One issued-invoice record. The RegistroSii base elements come first, then IDFactura and
    ''' FacturaExpedida in that order. These elements are qualified with SuministroLR.xsd, while
    ''' FacturaExpedida's own children use the SuministroInformacion.xsd namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaExpedidaType

        Private facturaExpedidaField As FacturaExpedidaType

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
    			Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                Return Me.facturaExpedidaField
            End Get
            Set
    			Me.facturaExpedidaField = value
            End Set
        End Property
    End Class

    ' LROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Insurance operation submission. Contraparte and ClaveOperacion come first, matching the
    ''' cancellation type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' The amount is a String, so no numeric formatting or culture conversion happens here. The
        ''' decimal text must already be in the form the schema accepts.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Typed PersonaFisicaJuridicaUnicaESType, not PersonaFisicaJuridicaType like Contraparte.
        ''' A counterparty object cannot be reused here.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ' LRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Travel agency submission, with the same shape as LRCobrosMetalicoType.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' String amount written verbatim.
        ''' </summary>
        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ' LRFiltroBienInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Query filter for investment goods. It has the same criteria as the intra-community filter
    ''' plus IdentificacionBien, and a key that also includes the goods identification.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Same Specified rule as in the other filters: FacturaModificada is written only while
        ''' this is True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private identificacionBienField As String

        ''' <summary>
        ''' This key type also carries IdentificacionBien, so it is not interchangeable with the
        ''' IDFacturaComunitariaType key of the intra-community filter.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionBienType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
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

        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionBienType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Cancellation of a cash receipt record, identified by counterparty alone.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ' LRFiltroCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Query filter for cash receipts. These records are selected by counterparty, not by invoice,
    ''' so there is no IDFactura here.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Named CobroModificado but typed FacturaModificadaType. It follows the same Specified
        ''' rule through CobroModificadoSpecified.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType

        Private cobroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' The key holds only a counterparty, typed PersonaFisicaJuridicaType. The filter's own
        ''' Contraparte is ContraparteConsultaType, and the two are not assignable to each other.
        ''' </summary>
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.cobroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' CobroModificado is written only while this is True.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaExpedidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoSuministroLR.vb
    ''' <summary>
    ''' Cancellation of an issued invoice carrying only the identifier and RefExterna, after the
    ''' RegistroSii base elements. A Nothing RefExterna is omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
    			Me.iDFacturaField = value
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
    End Class

    ' LRFiltroOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/LRFiltroOperacionesSegurosType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Filter for insurance operations. Members after the inherited PeriodoLiquidacion are
        ''' written in declaration order, so inserting or moving a property moves its element.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' ClaveOperacion is written only while this is True, and the serializer sets this to True
        ''' when the element is read. Leaving it False drops the operation key from the filter even
        ''' if ClaveOperacion was assigned.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        ''' <summary>
        ''' The same switch applies to OperacionModificada: unless this is set, the element is not
        ''' written.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' The paging key has its own anonymous type. Its Contraparte is a
        ''' PersonaFisicaJuridicaType, unlike the filter's ContraparteConsultaType.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRFacturasType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType))> _
    Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Shared base of the register query responses. Each XmlInclude above names a subclass the
        ''' serializer must know to read and write it through xsi:type. A new subclass missing from
        ''' that list fails with InvalidOperationException when serialized through this base type.
        ''' PeriodoLiquidacion, IndicadorPaginacion and ResultadoConsulta are written in this order,
        ''' before any subclass's record array, so keep the declaration order.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' IndicadorPaginacion and ResultadoConsulta repeat members of
        ''' RespuestaConsultaFacturaCobrosType. The two classes share only ConsultaInformacion as a
        ''' base, so code that handles both needs separate paths.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

      ''' <summary>
      ''' Both the intra-community and the investment goods records identify the invoice with
      ''' IDFacturaComunitariaType. Received invoices use IDFacturaRecibidaType instead.
      ''' </summary>
      Private iDFacturaField As IDFacturaComunitariaType

      Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoFacturaField As EstadoFactura2Type

      Public Property IDFactura() As IDFacturaComunitariaType
        Get
          Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
          Me.iDFacturaField = value
        End Set
      End Property

      Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
        Get
          Return Me.datosDetOperIntracomunitariasField
        End Get
        Set(ByVal value As RespuestaDetOperIntracomunitariaType)
          Me.datosDetOperIntracomunitariasField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoFactura() As EstadoFactura2Type
        Get
          Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFactura2Type)
          Me.estadoFacturaField = value
        End Set
      End Property
    End Class

    ' CabeceraSiiBaja: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' This header is used by both RespuestaComunBajaType and SuministroInformacionBaja. A change to
    ''' its members changes both the answer classes and the request classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraSiiBaja

        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

    ' RespuestaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntraco.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunitariaType

        ''' <summary>
        ''' One line of the intra-community reply and the element type of
        ''' RespuestaLROComunitariasType.RespuestaLinea. The key type IDFacturaComunitariaType is
        ''' the same one RespuestaBienType uses, so code reading the invoice key can serve both.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' This is text for the same reason as in RespuestaMetalicoType: xs:integer is unbounded.
        ''' It is Nothing when the element is absent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' The answer for withdrawn insurance operations. Besides the common header data, it holds one
    ''' RespuestaLinea per submitted record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' System.Xml.Serialization.XmlElementAttribute("RespuestaLinea") makes each array item a direct sibling element named
        ''' RespuestaLinea, with no wrapping element. Without the attribute, the serializer expects a
        ''' wrapper and reads none of these lines. Do not assume the array contains lines; check it
        ''' before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaMetalicoBajaType

        ''' <summary>
        ''' Same flat RespuestaLinea layout. The items are cash receipt withdrawal results.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaExpedidaBajaType

        ''' <summary>
        ''' Same flat RespuestaLinea layout. The items are issued invoice withdrawal results.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' Same flat RespuestaLinea layout as the other answer containers. The items are travel agency
        ''' withdrawal results.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaBienBajaType

        ''' <summary>
        ''' Same flat RespuestaLinea layout. The items are capital goods results, which carry their own
        ''' period and asset identification.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaBienBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaRecibidaBajaType

        ''' <summary>
        ''' Same flat RespuestaLinea layout. The items are received invoice withdrawal results.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFRecibidasPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaRecibidaPagoType

        ''' <summary>
        ''' Same flat RespuestaLinea layout. The items are payment results, which carry no RefExterna or
        ''' CSV.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaPagoType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRFacturasType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Repeated RegistroRespuestaConsultaLRAgenciasViajes elements. The field is Nothing when
        ''' nothing was assigned or read, so check it before looping.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    ' ConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaInmueblesAdicionalesType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Query request in the ConsultaLR namespace, unlike the responses, which use
        ''' RespuestaConsultaLR. The filter is written as a FiltroConsultaInmueblesAdicionales
        ''' element. Leaving it Nothing omits the element, so the request then carries no filter.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        '''<remarks/>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ' LRConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoConsultaLR.vb
    ''' <summary>
    ''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroCobrosMetalicoType as filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
    			Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRFacturasType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The element name says BienesInversion, but the item type is
        ''' RegistroRespuestaConsultaBienesType. The XmlElement name, not the type name, decides
        ''' what is read and written.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRFacturasType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Repeated RegistroRespuestaConsultaLRCobrosMetalico elements, written after the inherited
        ''' members. Treat Nothing the same as an empty list.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    ' ConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaCobrosType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Collections request. Only the ConsultaInformacion members and this filter are written,
        ''' and a Nothing filter produces no FiltroConsultaCobros element.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        '''<remarks/>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    ' LRConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/LRConsultaLROperacionesSegurosType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The element name comes from the property name, FiltroConsulta, unlike the longer filter
        ''' names of the sibling requests. Renaming the property renames the element.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRFacturasType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Repeated RegistroRespuestaConsultaLRFacturasEmitidas elements with no wrapper element.
        ''' Check for Nothing before iterating.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaFacturaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaFacturaCobrosType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Base for the collections response. The XmlInclude above lets the serializer accept
        ''' RespuestaConsultaCobrosType wherever this type is declared, written with xsi:type.
        ''' Elements are written in property order, base-class members first.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaFacturaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType))> _
    Partial Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Payments reply for one invoice. Cabecera from ConsultaInformacion comes first, then
        ''' IDFactura, IndicadorPaginacion and ResultadoConsulta. RespuestaConsultaPagosType builds
        ''' on this class, which is why it is listed in XmlInclude.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        Private indicadorPaginacionField As IndicadorPaginacionType
        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = Value
            End Set
        End Property
    End Class

    ' RespuestaConsultaInmueblesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
    Partial Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Property reply for one issued invoice. It is also the base of
        ''' RespuestaConsultaInmueblesAdicionalesType, so a member change here changes both replies.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = Value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRFacturasType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Repeated RegistroRespuestaConsultaLRFacturasRecibidas elements with no wrapper. Nothing
        ''' writes no elements.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class

    ' LRConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoConsultaLR.vb
    ''' <summary>
    ''' Each query class here only adds FiltroConsulta after the ConsultaInformacion base elements. That
    ''' element is qualified with this class's ConsultaLR.xsd namespace, so changing the namespace
    ''' breaks the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Nothing omits the FiltroConsulta element entirely.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType

        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
    			Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRFacturasType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Each subclass adds one array of records, written after the inherited members as repeated
        ''' elements named by the XmlElement attribute, with no wrapper. Here the element name is
        ''' RegistroRespuestaConsultaLROperacionesSeguros while the item type is
        ''' RegistroRespuestaConsultaOperacionesSegurosType. Renaming one side alone changes either
        ''' the XML or the typing.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' Because of XmlElementAttribute on an array, there is no wrapper element: each entry is a
        ''' sibling RegistroRespuestaConsultaPagos element. Nothing or an empty array writes none.
        ''' Readers should check for both Nothing and a zero-length array.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType
        ''' <summary>
        ''' Written after the records, since members of this derived class follow those of
        ''' RespuestaConsultaFacturaPagosType.
        ''' </summary>
        Private clavePaginacionField As Double
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaPagosType())
                Me.registroRespuestaConsultaPagosField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' ClavePaginacion is written only while this is True. On reading, a False flag means the
        ''' reply carried no pagination key, and the value 0 then means nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = Value
            End Set
        End Property
    End Class

    ' ConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaPagosType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Payments request. The filter is written as a FiltroConsultaPagos element in the
        ''' ConsultaLR namespace, and a Nothing filter is simply left out of the XML.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        '''<remarks/>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaInmueblesAdicionalesType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' Serialized as repeated RegistroRespuestaConsultaInmueblesAdicionales elements directly
        ''' under this response, with no wrapper element. The field stays Nothing until it is
        ''' assigned, so readers should handle Nothing as well as an empty array.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ' LRConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoConsultaLR.vb
    ''' <summary>
    ''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroEmitidasType as filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroEmitidasType

        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
    			Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaFacturaCobrosType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' Written as repeated RegistroRespuestaConsultaCobros elements with no wrapper. Nothing
        ''' writes no elements.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' Held as a Double, so not every integer above 2^53 (9,007,199,254,740,992) can be
        ''' represented exactly. Without the flag below, the default 0 cannot be told apart from an
        ''' explicit 0.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' XmlSerializer writes ClavePaginacion only while this is True, and sets it to True when
        ''' the element is read. Setting ClavePaginacion alone writes nothing.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        '''<remarks/>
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

    ' CabeceraConsultaSii: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class CabeceraConsultaSii

        ''' <summary>
        ''' Query header, placed first in every ConsultaInformacion because base-class members are
        ''' written before derived ones.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        Private titularField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularField = Value
            End Set
        End Property
    End Class

    ' LRConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoConsultaLR.vb
    ''' <summary>
    ''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroRecibidasType as filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroRecibidasType

        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
    			Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' LRConsultaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoConsultaLR.vb
    ''' <summary>
    ''' Same shape as LRConsultaAgenciasViajesType, with LRFiltroBienInversionType as filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroBienInversionType

        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
    			Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaComunitariaBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' One result line in the answer to an intra-community withdrawal. XmlSerializer creates instances
    ''' of this class, so it needs a public parameterless constructor. If a constructor with parameters
    ''' is added without an empty one as well, reading the answer fails. Because of System.Diagnostics.DebuggerStepThroughAttribute,
    ''' stepping in the debugger skips these property bodies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunitariaBajaType

        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' XmlSerializer writes the child elements in the order the properties are declared. Keep
        ''' IDFactura, RefExterna, EstadoRegistro, CodigoErrorRegistro, DescripcionErrorRegistro and CSV
        ''' in this order so the output follows the schema sequence.
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The schema type is xs:integer, which has no size limit, so the code is held as a String
        ''' rather than an Integer. Nothing here parses it. Convert it with a range check before
        ''' treating it as a number, and keep DataType and the property type consistent if either is
        ''' changed. The value is Nothing when the answer has no error element for this line.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the verification code for this single line. The whole submission has its own CSV on
        ''' RespuestaComunBajaType.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ' IDFacturaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaType

        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The date is kept as text and written exactly as given. No date format is checked or
        ''' converted here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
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

    ' PersonaFisicaJuridicaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    ''' <summary>
    ''' Identifies a party either by NIF or by another identifier, with an optional representative
    ''' NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaType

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
        ''' Same choice as in the issuer identity: a String is written as NIF and an IDOtroType as
        ''' IDOtro. No other type can be serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' OperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class OperacionIntracomunitariaType

      ''' <summary>
      ''' TipoOperacion and ClaveDeclarado are not paired with Specified flags, so they are always
      ''' written. When they are absent on reading they keep their default value.
      ''' </summary>
      Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

      Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

      Private estadoMiembroField As CountryMiembroType

      Private plazoOperacionField As String

      Private descripcionBienesField As String

      Private direccionOperadorField As String

      Private facturasODocumentacionField As String

      Private refExternaField As String

      Private numRegistroAcuerdoFacturacionField As String

      ''' <summary>
      ''' EntidadSucedida is optional. It stays Nothing unless the reply includes it, and the same
      ''' holds in the investment goods and cash collection types.
      ''' </summary>
      Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

      Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

      Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

      Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
        Get
          Return Me.tipoOperacionField
        End Get
        Set(ByVal value As OperacionIntracomunitariaTypeTipoOperacion)
          Me.tipoOperacionField = value
        End Set
      End Property

      Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
        Get
          Return Me.claveDeclaradoField
        End Get
        Set(ByVal value As OperacionIntracomunitariaTypeClaveDeclarado)
          Me.claveDeclaradoField = value
        End Set
      End Property

      Public Property EstadoMiembro() As CountryMiembroType
        Get
          Return Me.estadoMiembroField
        End Get
        Set(ByVal value As CountryMiembroType)
          Me.estadoMiembroField = value
        End Set
      End Property

      Public Property PlazoOperacion() As String
        Get
          Return Me.plazoOperacionField
        End Get
        Set(ByVal value As String)
          Me.plazoOperacionField = value
        End Set
      End Property

      Public Property DescripcionBienes() As String
        Get
          Return Me.descripcionBienesField
        End Get
        Set(ByVal value As String)
          Me.descripcionBienesField = value
        End Set
      End Property

      Public Property DireccionOperador() As String
        Get
          Return Me.direccionOperadorField
        End Get
        Set(ByVal value As String)
          Me.direccionOperadorField = value
        End Set
      End Property

      Public Property FacturasODocumentacion() As String
        Get
          Return Me.facturasODocumentacionField
        End Get
        Set(ByVal value As String)
          Me.facturasODocumentacionField = value
        End Set
      End Property

      Public Property RefExterna() As String
        Get
          Return Me.refExternaField
        End Get
        Set(ByVal value As String)
          Me.refExternaField = value
        End Set
      End Property

      Public Property NumRegistroAcuerdoFacturacion() As String
        Get
          Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set(ByVal value As String)
          Me.numRegistroAcuerdoFacturacionField = value
        End Set
      End Property

      Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
          Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
          Me.entidadSucedidaField = value
        End Set
      End Property

      ''' <summary>
      ''' Read this value only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is True. Otherwise the
      ''' reply held no such element, and the value is only the field's default.
      ''' </summary>
      Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
        Get
          Return Me.regPrevioGGEEoREDEMEoCompetenciaField
        End Get
        Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
          Me.regPrevioGGEEoREDEMEoCompetenciaField = value
        End Set
      End Property

      ''' <summary>
      ''' XmlSerializer pairs this flag with RegPrevioGGEEoREDEMEoCompetencia by name. On writing, the
      ''' element is emitted only while the flag is True. On reading, the flag is set True when the
      ''' element is present. XmlIgnore keeps the flag out of the XML. A value set without also
      ''' setting the flag is dropped on output.
      ''' </summary>
      <System.Xml.Serialization.XmlIgnoreAttribute()>
      Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
        Get
          Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
          Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
        End Set
      End Property
    End Class

    ' RangoFechaPresentacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ContraparteConsultaType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Desde and Hasta are plain Strings written exactly as set. Nothing here formats dates or
        ''' checks that Desde comes before Hasta.
        ''' </summary>
        Private desdeField As String

        Private hastaField As String

        '''<remarks/>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property
    End Class

    ' FacturaModificadaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' IDFacturaConsulta1Type: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Invoice identity for the filters, declared in the SuministroInformacion namespace rather
    ''' than ConsultaLR. Its child elements are qualified with that namespace even when nested
    ''' inside a ConsultaLR filter, so changing the namespace here changes what the schema matches.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1Type

        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Kept as String, so the text is written exactly as given. No DateTime formatting is
        ''' applied, and the caller must supply the form the schema expects.
        ''' </summary>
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

    ' VariosDestinatariosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' S is 0 here and in the other S/N types in this file, so a variable left unset is written as
    ''' "S", not "N".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum VariosDestinatariosType

        S

        N
    End Enum

    ' DatosInmuebleType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' FacturaARType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' CompletaSinDestinatarioType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' EmitidaPorTercerosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' CuponType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' FacturaRespuestaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Holds exactly one choice. The serializer picks the element name from the runtime type: a
        ''' TipoConDesgloseType goes out as DesgloseTipoOperacion and a TipoSinDesgloseType as
        ''' DesgloseFactura. Any other type makes serialization throw InvalidOperationException.
        ''' Nothing writes neither element. After reading, test the type with TypeOf before casting.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = Value
            End Set
        End Property
    End Class

    ' DesgloseFacturaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class DesgloseFacturaRecibidasType

      ''' <summary>
      ''' This uses the narrower DetalleIVARecibida2Type, which has no REAGYP compensation fields. Any
      ''' such elements inside InversionSujetoPasivo are not mapped and are ignored when reading.
      ''' </summary>
      Private inversionSujetoPasivoField As DetalleIVARecibida2Type()

      Private desgloseIVAField As DetalleIVARecibidaType()

      ''' <summary>
      ''' Items are read and written as DetalleIVA elements inside an InversionSujetoPasivo wrapper.
      ''' Nothing omits the wrapper, and an empty array writes an empty wrapper. IsNullable False
      ''' means Nothing entries are left out rather than written as xsi:nil.
      ''' </summary>
      <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>
      Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
        Get
          Return Me.inversionSujetoPasivoField
        End Get
        Set(ByVal value As DetalleIVARecibida2Type())
          Me.inversionSujetoPasivoField = value
        End Set
      End Property

      ''' <summary>
      ''' The same wrapper rule applies here, with DesgloseIVA as the wrapper. These items use
      ''' DetalleIVARecibidaType, the only one of the two detail types that carries the REAGYP
      ''' compensation fields.
      ''' </summary>
      <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>
      Public Property DesgloseIVA() As DetalleIVARecibidaType()
        Get
          Return Me.desgloseIVAField
        End Get
        Set(ByVal value As DetalleIVARecibidaType())
          Me.desgloseIVAField = value
        End Set
      End Property
    End Class

    ' FacturaRespuestaInformadaProveedorTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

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

    ' FacturaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoSuministro.vb
    ''' <summary>
    ''' Generated from an anonymous schema type, so no type name of its own appears in the XML, only the
    ''' chosen child element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' The element name follows the runtime type of Item: TipoSinDesgloseType is written as
        ''' DesgloseFactura, TipoConDesgloseType as DesgloseTipoOperacion. Any other type makes
        ''' serialization throw, and Nothing writes no child. After reading, test Item's type to know
        ''' which breakdown arrived.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
    			Me.itemField = value
            End Set
        End Property
    End Class

    ' VersionSiiType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum VersionSiiType

        ''' <summary>
        ''' This is the only member, so every value of this type is written as "1.1".
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("1.1")> _
        Item11
    End Enum

    ' ClaveTipoComunicacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' An unset variable of this type holds 0, which is A0, and is written as "A0". Once
    ''' serialized, it cannot be told apart from a deliberate A0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveTipoComunicacionType

        A0

        A1

        A4

        A5

        A6
    End Enum

    ' PersonaFisicaJuridicaESType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' The holder identified in the header. This type has no setting that makes NIFRepresentante
    ''' optional. Whether it is present depends only on the XML being read or on what the caller sets.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaESType

        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(ByVal value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    ' RespuestaMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntraco.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoType

        ''' <summary>
        ''' One line of a cash-receipts reply. This line is identified by settlement period and
        ''' counterparty rather than by an IDFactura, and it has no RefExterna. The outcome members
        ''' have the same names and types as in the other per-line reply types, but the classes
        ''' share no base type, so code that handles all of them must treat each class separately.
        ''' No member sets an explicit element name, so the property name is the element name.
        ''' Renaming a property makes XmlSerializer skip the incoming element and leave the value
        ''' Nothing.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' xs:integer has no fixed bound, so the code is held as text. Parse it before any numeric
        ''' comparison, and expect Nothing when the element is absent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntraco.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaExpedidaType

        ''' <summary>
        ''' One line of an issued-invoices reply, keyed by IDFacturaExpedidaType. Its outcome
        ''' members match those of the other line types.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' This is text because xs:integer is unbounded. It is Nothing when the element is absent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' An insurance operation result with a counterparty and an operation key. Unlike the invoice
    ''' lines, it can also report a duplicate record through RegistroDuplicado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaOperacionesSegurosType

        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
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

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The error code is text because the schema type is xs:integer, which has no fixed range.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' This is Nothing unless the answer includes a RegistroDuplicado element. Check it for Nothing
        ''' before reading its state.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaBienType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntraco.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienType

        ''' <summary>
        ''' One line of an investment-goods reply. It is the only line type that carries both a
        ''' settlement period and an invoice key. IdentificacionBien is plain text with no format
        ''' applied here.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' The same unbounded-integer rule applies here, so parse before comparing numerically.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' A travel agency operation result. It has the same layout as the insurance result but without
    ''' ClaveOperacion, and it can also report a duplicate through RegistroDuplicado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaAgenciasViajesType

        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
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

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The error code is text because the schema type is xs:integer, which has no fixed range.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' This is Nothing unless the answer includes a RegistroDuplicado element.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntraco.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaType

        ''' <summary>
        ''' One line of a received-invoices reply. Its key type IDFacturaRecibidaType differs from
        ''' the issued and intra-community keys, so the key type alone tells the three reply kinds
        ''' apart.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' This is text because xs:integer is unbounded. It is Nothing when the element is absent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaNombreBCType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaRecibidaNombreBCType

        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = Value
            End Set
        End Property
    End Class

    ' EstadoCuadreType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' LRFiltroAgenciasViajesTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/LRFiltroAgenciasViajesType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' Anonymous type nested in ClavePaginacion. Leaving this Nothing omits the key's
        ''' Contraparte element.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ' ContraparteConsultaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ContraparteConsultaType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class ContraparteConsultaType

        ''' <summary>
        ''' NombreRazon is written before the IDOtro or NIF element.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Schema choice between IDOtro and NIF. The serializer picks the element name from the
        ''' runtime type, so a String becomes NIF and an IDOtroType becomes IDOtro. Any other type
        ''' makes serialization throw InvalidOperationException, and Nothing omits both.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        '''<remarks/>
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

    ' BienDeInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class BienDeInversionType

      Private identificacionBienField As String

      Private fechaInicioUtilizacionField As String

      Private prorrataAnualDefinitivaField As String

      Private regularizacionAnualDeduccionField As String

      Private identificacionEntregaField As String

      Private regularizacionDeduccionEfectuadaField As String

      Private refExternaField As String

      Private numRegistroAcuerdoFacturacionField As String

      Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

      Public Property IdentificacionBien() As String
        Get
          Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
          Me.identificacionBienField = value
        End Set
      End Property

      ''' <summary>
      ''' The date is held as a string, like the other dates and amounts in these types. Its format is
      ''' whatever the reply carries.
      ''' </summary>
      Public Property FechaInicioUtilizacion() As String
        Get
          Return Me.fechaInicioUtilizacionField
        End Get
        Set(ByVal value As String)
          Me.fechaInicioUtilizacionField = value
        End Set
      End Property

      Public Property ProrrataAnualDefinitiva() As String
        Get
          Return Me.prorrataAnualDefinitivaField
        End Get
        Set(ByVal value As String)
          Me.prorrataAnualDefinitivaField = value
        End Set
      End Property

      Public Property RegularizacionAnualDeduccion() As String
        Get
          Return Me.regularizacionAnualDeduccionField
        End Get
        Set(ByVal value As String)
          Me.regularizacionAnualDeduccionField = value
        End Set
      End Property

      Public Property IdentificacionEntrega() As String
        Get
          Return Me.identificacionEntregaField
        End Get
        Set(ByVal value As String)
          Me.identificacionEntregaField = value
        End Set
      End Property

      Public Property RegularizacionDeduccionEfectuada() As String
        Get
          Return Me.regularizacionDeduccionEfectuadaField
        End Get
        Set(ByVal value As String)
          Me.regularizacionDeduccionEfectuadaField = value
        End Set
      End Property

      Public Property RefExterna() As String
        Get
          Return Me.refExternaField
        End Get
        Set(ByVal value As String)
          Me.refExternaField = value
        End Set
      End Property

      Public Property NumRegistroAcuerdoFacturacion() As String
        Get
          Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set(ByVal value As String)
          Me.numRegistroAcuerdoFacturacionField = value
        End Set
      End Property

      Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
          Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
          Me.entidadSucedidaField = value
        End Set
      End Property
    End Class

    ' IDFacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class IDFacturaRecibidaType

      Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

      Private numSerieFacturaEmisorField As String

      Private numSerieFacturaEmisorResumenFinField As String

      Private fechaExpedicionFacturaEmisorField As String

      Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
        Get
          Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaTypeIDEmisorFactura)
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

    ' ClaveOperacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' IDFacturaConsulta2Type: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Invoice identity with only the series number and the issue date. It has no IDEmisorFactura
    ''' element, unlike IDFacturaConsulta1Type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta2Type

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' String, written verbatim with no date formatting.
        ''' </summary>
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

    ' IDFacturaExpedidaBCType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaBCType

        ''' <summary>
        ''' Issuer NIF, series and number, and issue date. All are strings with no format checking
        ''' here.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = Value
            End Set
        End Property
    End Class

    ' TipoPeriodoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' The XML text comes from the XmlEnum attribute, not the member name: Item0A is written as
    ''' "0A" and Item1T as "1T". A variable of this type that is never set holds 0, which is Item01,
    ''' and is written as "01".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' IDFacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaType

        ''' <summary>
        ''' Invoice key used in replies. Unlike IDFacturaExpedidaBCType it also carries
        ''' NumSerieFacturaEmisorResumenFin, so the two types cannot be swapped for one another.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        ''' <summary>
        ''' A String that is Nothing is left out of the XML, so this element appears only when set.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        ''' <summary>
        ''' The date is kept as text, and these classes do not check its format.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorResumenFinField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = Value
            End Set
        End Property
    End Class

    ' ClavePaginacionBienType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Key for the investment goods query. Its invoice identity fields come first and
    ''' IdentificacionBien comes last, matching the schema's sequence.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienType

        ''' <summary>
        ''' Uses its own anonymous issuer type, not IDFacturaConsulta1TypeIDEmisorFactura. An issuer
        ''' block copied from a filter's IDFactura must be rebuilt, not assigned.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' String, written verbatim with no date formatting.
        ''' </summary>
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

    ' LRFiltroCobrosMetalicoTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Inline key type for the cash receipts filter. Its only content is the counterparty.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ' LRFiltroOperacionesSegurosTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/LRFiltroOperacionesSegurosType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' Anonymous type nested in the ClavePaginacion element of the insurance filter.
        ''' Contraparte is written before ClaveOperacion.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Unlike in the filter, there is no Specified switch for ClaveOperacion here, so no flag
        ''' governs whether it is written.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRFacturasType.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Anonymous schema type nested in the response's PeriodoLiquidacion element, in the
        ''' RespuestaConsultaLR namespace. It has the same members as RegistroSiiPeriodoLiquidacion
        ''' but a different namespace, so the two are not interchangeable. Ejercicio is free text,
        ''' and nothing here checks its format or length.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Periodo follows Ejercicio in the output, so swapping the declarations swaps the
        ''' elements.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' IndicadorPaginacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' This type is in the RespuestaConsultaLR namespace, so it is only read from query answers; S
    ''' is 0, so an unset variable reads as S.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum IndicadorPaginacionType

        S

        N
    End Enum

    ' ResultadoConsultaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
    End Enum

    ' EstadoFactura2Type: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class EstadoFactura2Type

      Private timestampUltimaModificacionField As String

      Private estadoRegistroField As EstadoRegistroSIIType1

      Private codigoErrorRegistroField As String

      Private descripcionErrorRegistroField As String

      ''' <summary>
      ''' The timestamp is kept as text, and no DateTime parsing happens here. The format sent in the
      ''' reply reaches callers unchanged.
      ''' </summary>
      Public Property TimestampUltimaModificacion() As String
        Get
          Return Me.timestampUltimaModificacionField
        End Get
        Set(ByVal value As String)
          Me.timestampUltimaModificacionField = value
        End Set
      End Property

      Public Property EstadoRegistro() As EstadoRegistroSIIType1
        Get
          Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroSIIType1)
          Me.estadoRegistroField = value
        End Set
      End Property

      ''' <summary>
      ''' The schema type is xs:integer, which XmlSerializer maps only to String. Changing this
      ''' property to Integer or Long while keeping DataType "integer" makes the serializer
      ''' constructor throw InvalidOperationException. As text, the property also holds codes of any
      ''' length without overflow.
      ''' </summary>
      <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>
      Public Property CodigoErrorRegistro() As String
        Get
          Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
          Me.codigoErrorRegistroField = value
        End Set
      End Property

      Public Property DescripcionErrorRegistro() As String
        Get
          Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
          Me.descripcionErrorRegistroField = value
        End Set
      End Property
    End Class

    ' DatosPresentacion2Type: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacion2Type

        ''' <summary>
        ''' Response data only. All three values are kept as text exactly as received.
        ''' </summary>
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

    ' RespuestaDetOperIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class RespuestaDetOperIntracomunitariaType

      Private contraparteField As PersonaFisicaJuridicaType

      Private detOperIntracomunitariasField As OperacionIntracomunitariaType

      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
          Me.contraparteField = value
        End Set
      End Property

      Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
        Get
          Return Me.detOperIntracomunitariasField
        End Get
        Set(ByVal value As OperacionIntracomunitariaType)
          Me.detOperIntracomunitariasField = value
        End Set
      End Property
    End Class

    ' EstadoRegistroType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Correcto and Incorrecto also occur in EstadoEnvioType, with matching numbers 0 and 2, but
    ''' the middle members differ by name. Converting by name fails for AceptadoConErrores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoRegistroType

        Correcto

        AceptadoConErrores

        Incorrecto

        <System.Xml.Serialization.XmlIgnore()> CorrectoConErrores = AceptadoConErrores
        End Enum

    ' RegistroDuplicadoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' Describes the stored record that a submitted line collided with. Its EstadoRegistro is an
    ''' EstadoRegistroSIIType, not the EstadoRegistroType used by the line results. The two are separate
    ''' types and cannot be swapped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class RegistroDuplicadoType

        Private estadoRegistroField As EstadoRegistroSIIType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The error code is text because the schema type is xs:integer, which has no fixed range.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoRespuestaSuministro.vb
    ''' <summary>
    ''' Reply record for a cancellation. Reading fills only the properties whose elements are present;
    ''' the rest keep their initial value, so check for Nothing before use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' Each reply class has its own PeriodoLiquidacion class because the schema defines the period
        ''' anonymously inside each one. They are not interchangeable, even though their members match.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' There is no Specified switch, so a reply without EstadoRegistro leaves this field at its
        ''' initial value.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
    			Me.periodoLiquidacionField = value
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

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
    			Me.claveOperacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
    			Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The schema declares xs:integer here, but the value is kept as a string, so a code of any
        ''' length is read without numeric conversion. It is Nothing when the element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
    			Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
    			Me.descripcionErrorRegistroField = value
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

    ' RespuestaMetalicoBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoRespuestaSuministroMetalico.vb
    ''' <summary>
    ''' Reply record with the same members and order as RespuestaAgenciasViajesBajaType, in the same
    ''' RespuestaSuministro.xsd namespace. It is still a separate type, so code cannot use one reply in
    ''' place of the other. Missing elements leave fields at their initial value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaType

        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
    			Me.periodoLiquidacionField = value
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

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
    			Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' xs:integer is held as a string, so reading does no numeric conversion. It is Nothing when
        ''' the element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
    			Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
    			Me.descripcionErrorRegistroField = value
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

    ' RespuestaExpedidaBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' One result line for a withdrawn issued invoice. IDFactura uses IDFacturaExpedidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaExpedidaBajaType

        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ' RespuestaAgenciasViajesBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoRespuestaSuministro.vb
    ''' <summary>
    ''' Same reply shape as RespuestaOperacionesSegurosBajaType, minus ClaveOperacion. The schema's
    ''' element order still applies, so the properties stay in this order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaType

        Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
    			Me.periodoLiquidacionField = value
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

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
    			Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same xs:integer-as-string rule as in RespuestaOperacionesSegurosBajaType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
    			Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
    			Me.descripcionErrorRegistroField = value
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

    ' RespuestaBienBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' One result line for a withdrawn capital goods record. Apart from the invoice, it is identified
    ''' by PeriodoLiquidacion and IdentificacionBien.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaType

        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' The type is a nested class that belongs to this result type only. The other
        ''' PeriodoLiquidacion classes have the same shape but are separate types and cannot be assigned
        ''' to each other.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienBajaTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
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

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Held as a String for the same reason as on the other line types: xs:integer has no fixed
        ''' range.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ' RespuestaRecibidaBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' One result line for a withdrawn received invoice. IDFactura uses IDFacturaRecibidaNombreBCType,
    ''' not the intra-community invoice type, so lines from different books cannot share the same
    ''' invoice-handling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaBajaType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ' RespuestaRecibidaPagoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' One result line for a withdrawn payment on a received invoice. Unlike the other line types, it
    ''' has no RefExterna and no CSV, so code that reads lines of every kind the same way cannot rely on
    ''' those two values being present here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaPagoType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' This code is text for the same reason as on the other line types: xs:integer has no fixed
        ''' range.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

    End Class

    ' RegistroRespuestaConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class RegistroRespuestaConsultaAgenciasViajesType

      Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoAgenciasViajesField As EstadoFactura2Type

      Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
        Get
          Return Me.datosAgenciasViajesField
        End Get
        Set(ByVal value As RespuestaCobrosMetalicoType)
          Me.datosAgenciasViajesField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoAgenciasViajes() As EstadoFactura2Type
        Get
          Return Me.estadoAgenciasViajesField
        End Get
        Set(ByVal value As EstadoFactura2Type)
          Me.estadoAgenciasViajesField = value
        End Set
      End Property
    End Class

    ' LRFiltroInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' Filter for the additional-properties query. It identifies the invoice with the shorter
        ''' IDFacturaExpedidaBCType, which has no NumSerieFacturaEmisorResumenFin.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = Value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaBienesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class RegistroRespuestaConsultaBienesType

      Private iDFacturaField As IDFacturaComunitariaType

      Private datosBienInversionField As BienDeInversionType

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoFacturaField As EstadoFactura2Type

      Public Property IDFactura() As IDFacturaComunitariaType
        Get
          Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
          Me.iDFacturaField = value
        End Set
      End Property

      Public Property DatosBienInversion() As BienDeInversionType
        Get
          Return Me.datosBienInversionField
        End Get
        Set(ByVal value As BienDeInversionType)
          Me.datosBienInversionField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoFactura() As EstadoFactura2Type
        Get
          Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFactura2Type)
          Me.estadoFacturaField = value
        End Set
      End Property
    End Class

    ' RegistroRespuestaConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class RegistroRespuestaConsultaCobrosMetalicoType

      Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoCobroMetalicoField As EstadoFactura2Type

      Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
        Get
          Return Me.datosCobroMetalicoField
        End Get
        Set(ByVal value As RespuestaCobrosMetalicoType)
          Me.datosCobroMetalicoField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoCobroMetalico() As EstadoFactura2Type
        Get
          Return Me.estadoCobroMetalicoField
        End Get
        Set(ByVal value As EstadoFactura2Type)
          Me.estadoCobroMetalicoField = value
        End Set
      End Property
    End Class

    ' LRFiltroCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroCobrosType

        ''' <summary>
        ''' Collections filter keyed by the issued-invoice identifier, with the same optional
        ''' pagination key as the payments filter.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        ''' <summary>
        ''' Same as the payments filter: the value 0 is written if the flag is True and no value was
        ''' set.
        ''' </summary>
        Private clavePaginacionField As Double
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' ClavePaginacion is written only while this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = Value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RegistroRespuestaConsultaEmitidasType

        ''' <summary>
        ''' One record of an issued-invoices query reply. IDFacturaExpedidaType belongs to the
        ''' SuministroInformacion namespace, so the children of IDFactura are qualified with that
        ''' namespace, while this record's own elements use RespuestaConsultaLR. Both namespace
        ''' strings must stay as they are for the elements to match.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        Private datosPresentacionField As DatosPresentacion2Type
        Private estadoFacturaField As EstadoFacturaType
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaType)
                Me.datosFacturaEmitidaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFacturaType)
                Me.estadoFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set(ByVal value As DatosDescuadreContraparteType)
                Me.datosDescuadreContraparteField = Value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class RegistroRespuestaConsultaRecibidasType

      Private iDFacturaField As IDFacturaRecibidaType

      Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

      Private datosPresentacionField As DatosPresentacion2Type

      ''' <summary>
      ''' Received invoices use EstadoFacturaType here, not the EstadoFactura2Type used by the other
      ''' record kinds in this file. Code that handles status across record kinds must deal with both
      ''' types.
      ''' </summary>
      Private estadoFacturaField As EstadoFacturaType

      ''' <summary>
      ''' Only the received-invoice record in this file carries this element. It stays Nothing when
      ''' the reply does not include it.
      ''' </summary>
      Private datosDescuadreContraparteField As DatosDescuadreContraparteType

      Public Property IDFactura() As IDFacturaRecibidaType
        Get
          Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaType)
          Me.iDFacturaField = value
        End Set
      End Property

      Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
        Get
          Return Me.datosFacturaRecibidaField
        End Get
        Set(ByVal value As FacturaRespuestaRecibidaType)
          Me.datosFacturaRecibidaField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoFactura() As EstadoFacturaType
        Get
          Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFacturaType)
          Me.estadoFacturaField = value
        End Set
      End Property

      Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
        Get
          Return Me.datosDescuadreContraparteField
        End Get
        Set(ByVal value As DatosDescuadreContraparteType)
          Me.datosDescuadreContraparteField = value
        End Set
      End Property
    End Class

    ' RegistroRespuestaConsultaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class RegistroRespuestaConsultaOperacionesSegurosType

      ''' <summary>
      ''' Each reply record has three parts: the operation data, the presentation data and the
      ''' record's status, written in that order. An element missing from the reply leaves its
      ''' property as Nothing.
      ''' </summary>
      Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoOperacionesSegurosField As EstadoFactura2Type

      Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
        Get
          Return Me.datosOperacionesSegurosField
        End Get
        Set(ByVal value As RespuestaOperacionesSegurosType1)
          Me.datosOperacionesSegurosField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
        Get
          Return Me.estadoOperacionesSegurosField
        End Get
        Set(ByVal value As EstadoFactura2Type)
          Me.estadoOperacionesSegurosField = value
        End Set
      End Property
    End Class

    ' RegistroRespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    ''' <summary>
    ''' One payment entry from a query response, paired with the data of the submission that
    ''' reported it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaPagosType

        Private datosPagoField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set
                Me.datosPagoField = value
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

    ' LRFiltroPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroPagosType

        ''' <summary>
        ''' Payments filter. It identifies the invoice with the received-invoice key that carries a
        ''' name (IDFacturaRecibidaNombreBCType). The collections filter uses the issued-invoice key
        ''' instead.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        ''' <summary>
        ''' Double defaults to 0. With ClavePaginacionSpecified True and no value set, the output is
        ''' &lt;ClavePaginacion&gt;0&lt;/ClavePaginacion&gt;. The serializer writes doubles in
        ''' invariant form, so the decimal point does not depend on the thread culture.
        ''' </summary>
        Private clavePaginacionField As Double
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' ClavePaginacion is written only while this is True. A filter without it carries no
        ''' pagination key at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = Value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    ''' <summary>
    ''' An additional property entry from a query response, paired with its submission data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

        Private datosInmueblesAdicionalesField As DatosInmuebleType

        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set
                Me.datosInmueblesAdicionalesField = value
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

    ' RegistroRespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    ''' <summary>
    ''' One collection entry from a query response, paired with its submission data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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

    ' IDFacturaComunitariaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' Only one of NIF or IDOtro is sent, and the runtime type of the value picks which. A
        ''' String is written as NIF and an IDOtroType as IDOtro. Any other type makes serialization
        ''' fail. Reading a response sets Item to whichever element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDOtroType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDOtroType

        Private codigoPaisField As CountryType2

        ''' <summary>
        ''' CodigoPais is an enum and cannot be Nothing, so this flag decides whether the element is
        ''' written at all. Deserialization sets it to True only when the element was present.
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
        ''' Must be set to True for CodigoPais to be sent. Otherwise the country is silently left
        ''' out, even if a value was assigned.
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

    ' OperacionIntracomunitariaTypeTipoOperacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeTipoOperacion

        A = 0

        B = 1
    End Enum

    ' CountryMiembroType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' This uses the same codes as CountryType2 but numbers them differently: DE is 0 here and 2
    ''' there, so convert by name. A code that is absent from this list cannot be held in a field of
    ''' this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' OperacionIntracomunitariaTypeClaveDeclarado: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' AnonymousType means the XML type is declared inline inside an element of
    ''' SuministroInformacion.xsd and has no name of its own in the schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeClaveDeclarado

        D = 0

        R = 1
    End Enum

    ' IDFacturaConsulta1TypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' AnonymousType maps this to the inline type of the IDEmisorFactura element, with no schema
    ''' type name of its own. It has the same shape as ClavePaginacionBienTypeIDEmisorFactura, but
    ''' the two CLR types cannot be assigned to each other.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura

        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either the NIF text or an IDOtroType. The declared type is Object because the
        ''' schema offers a choice between the two.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' The runtime type of the value selects the element. A String is written as NIF, an
        ''' IDOtroType as IDOtro, and Nothing writes neither. Any other type makes serialization
        ''' throw InvalidOperationException. On reading, whichever element appears fills Item, so
        ''' callers must test the type before casting.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         Global.System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ' SituacionInmuebleType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' TipoConDesgloseType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoConDesgloseType

        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        Private entregaField As TipoSinDesgloseType

        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set
                Me.prestacionServiciosField = value
            End Set
        End Property

        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set
                Me.entregaField = value
            End Set
        End Property
    End Class

    ' TipoSinDesgloseType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesgloseType

        Private sujetaField As SujetaType

        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    ' DetalleIVARecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class DetalleIVARecibidaType

      Private tipoImpositivoField As String

      Private baseImponibleField As String

      Private cuotaSoportadaField As String

      Private tipoRecargoEquivalenciaField As String

      Private cuotaRecargoEquivalenciaField As String

      Private porcentCompensacionREAGYPField As String

      Private importeCompensacionREAGYPField As String

      Public Property TipoImpositivo() As String
        Get
          Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
          Me.tipoImpositivoField = value
        End Set
      End Property

      Public Property BaseImponible() As String
        Get
          Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
          Me.baseImponibleField = value
        End Set
      End Property

      Public Property CuotaSoportada() As String
        Get
          Return Me.cuotaSoportadaField
        End Get
        Set(ByVal value As String)
          Me.cuotaSoportadaField = value
        End Set
      End Property

      Public Property TipoRecargoEquivalencia() As String
        Get
          Return Me.tipoRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
          Me.tipoRecargoEquivalenciaField = value
        End Set
      End Property

      Public Property CuotaRecargoEquivalencia() As String
        Get
          Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
          Me.cuotaRecargoEquivalenciaField = value
        End Set
      End Property

      Public Property PorcentCompensacionREAGYP() As String
        Get
          Return Me.porcentCompensacionREAGYPField
        End Get
        Set(ByVal value As String)
          Me.porcentCompensacionREAGYPField = value
        End Set
      End Property

      Public Property ImporteCompensacionREAGYP() As String
        Get
          Return Me.importeCompensacionREAGYPField
        End Get
        Set(ByVal value As String)
          Me.importeCompensacionREAGYPField = value
        End Set
      End Property
    End Class

    ' DetalleIVARecibida2Type: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class DetalleIVARecibida2Type

      ''' <summary>
      ''' The rate, base and quota values are strings holding the reply text. A missing element leaves
      ''' the property as Nothing, not zero, so sums over these lines must handle Nothing.
      ''' </summary>
      Private tipoImpositivoField As String

      Private baseImponibleField As String

      Private cuotaSoportadaField As String

      Private tipoRecargoEquivalenciaField As String

      Private cuotaRecargoEquivalenciaField As String

      Public Property TipoImpositivo() As String
        Get
          Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
          Me.tipoImpositivoField = value
        End Set
      End Property

      Public Property BaseImponible() As String
        Get
          Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
          Me.baseImponibleField = value
        End Set
      End Property

      Public Property CuotaSoportada() As String
        Get
          Return Me.cuotaSoportadaField
        End Get
        Set(ByVal value As String)
          Me.cuotaSoportadaField = value
        End Set
      End Property

      Public Property TipoRecargoEquivalencia() As String
        Get
          Return Me.tipoRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
          Me.tipoRecargoEquivalenciaField = value
        End Set
      End Property

      Public Property CuotaRecargoEquivalencia() As String
        Get
          Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
          Me.cuotaRecargoEquivalenciaField = value
        End Set
      End Property
    End Class

    ' RespuestaMetalicoTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntraco.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' This class maps the inline, anonymous type of the PeriodoLiquidacion element, so it
        ''' cannot be named as an xsi:type. RespuestaBienTypePeriodoLiquidacion has the same two
        ''' members but is a distinct class, and a value of one cannot be assigned to the other
        ''' without copying each member.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <remarks/>
        Public Property Ejercicio() As String
            Get
                ' Ejercicio is kept exactly as the text received, not converted to a number.
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' RespuestaBienTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaSuministroLRDetOperIntraco.vb
    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' This has the same shape as RespuestaMetalicoTypePeriodoLiquidacion but is a separate
        ''' anonymous-type class. If the schema's period changes, both classes must be changed by
        ''' hand.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' RespuestaAgenciasViajesTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' Defined inline in the schema, so this class name never appears in the XML. It cannot be assigned
    ''' to or from the other PeriodoLiquidacion classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ''' <summary>
        ''' Issuer of a received invoice: NombreRazon first, then either an NIF or an IDOtro, held
        ''' in Item.
        ''' </summary>
        Private nombreRazonField As String
        ''' <summary>
        ''' The runtime type decides the element: a String goes out as NIF and an IDOtroType as
        ''' IDOtro. Any other type makes serialization throw InvalidOperationException, and Nothing
        ''' writes neither element.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = Value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class IDFacturaRecibidaTypeIDEmisorFactura

      Private itemField As Object

      ''' <summary>
      ''' This is a schema choice, so the element name picks the runtime type. A NIF element arrives
      ''' as a String and an IDOtro element as an IDOtroType, so test the type of Item before casting
      ''' it. On writing, any other type in Item makes serialization fail with
      ''' InvalidOperationException, and Nothing writes neither element.
      ''' </summary>
      <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),
       System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>
      Public Property Item() As Object
        Get
          Return Me.itemField
        End Get
        Set(ByVal value As Object)
          Me.itemField = value
        End Set
      End Property
    End Class

    ' IDFacturaExpedidaBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

        Private nIFField As String

        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = Value
            End Set
        End Property
    End Class

    ' IDFacturaExpedidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaTypeIDEmisorFactura

        ''' <summary>
        ''' The nested class name comes from AnonymousType: the issuer element has no named schema
        ''' type of its own.
        ''' </summary>
        Private nIFField As String

        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = Value
            End Set
        End Property
    End Class

    ' ClavePaginacionBienTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/ConsultaLR.vb
    ''' <summary>
    ''' Issuer block of the investment goods key. The NIF or IDOtro choice on Item behaves as in
    ''' IDFacturaConsulta1TypeIDEmisorFactura.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

        ''' <summary>
        ''' A String is written as NIF and an IDOtroType as IDOtro. Any other type fails
        ''' serialization.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         Global.System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ' EstadoRegistroSIIType1: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' The suffix 1 only separates this from EstadoRegistroSIIType. On the wire the type is still
    ''' named EstadoRegistroSIIType, but in the RespuestaConsultaLR namespace, so the two are
    ''' distinct XML types. A value read from a query answer has to be converted before it is used
    ''' where the other type is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EstadoRegistroSIIType", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum EstadoRegistroSIIType1

        Correcta

        AceptadaConErrores

        Anulada
    End Enum

    ' EstadoRegistroSIIType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' This has the same three members in the same order as EstadoRegistroSIIType1. A numeric cast
    ''' between them maps Correcta to Correcta only while both orders stay as they are; converting
    ''' by name does not depend on order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum EstadoRegistroSIIType

        Correcta

        AceptadaConErrores

        Anulada
    End Enum

    ' RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoRespuestaSuministro.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Kept as text and read exactly as sent; no year check happens here.
        ''' </summary>
        Private ejercicioField As String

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

    ' RespuestaMetalicoBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoRespuestaSuministroMetalico.vb
    ''' <summary>
    ''' Anonymous period type that belongs only to RespuestaMetalicoBajaType; the XML never carries a
    ''' type name for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion

        Private ejercicioField As String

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

    ' RespuestaAgenciasViajesBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/BizkaiaAnexoRespuestaSuministro.vb
    ''' <summary>
    ''' Anonymous period type that belongs only to RespuestaAgenciasViajesBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        Private ejercicioField As String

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

    ' RespuestaBienBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaBaja.vb
    ''' <summary>
    ''' AnonymousType:=True means the schema declares this structure inline. The class name never
    ''' appears in the XML and cannot be used as an xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaTypePeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' The year is kept as text. Nothing here checks that it is numeric or has a particular length.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' RespuestaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RegistroRespuestaConsultaOperacionesSegurosType.vb
    Public Class RespuestaCobrosMetalicoType

      Private contraparteField As PersonaFisicaJuridicaType

      Private importeTotalField As String

      Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
          Me.contraparteField = value
        End Set
      End Property

      ''' <summary>
      ''' The amount is kept as the text received, so "1500.00" stays exactly that. Nothing here
      ''' parses or rounds it. A malformed amount does not make deserialization fail, and converting
      ''' it is left to callers.
      ''' </summary>
      Public Property ImporteTotal() As String
        Get
          Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
          Me.importeTotalField = value
        End Set
      End Property

      Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
          Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
          Me.entidadSucedidaField = value
        End Set
      End Property
    End Class

    ' EstadoFacturaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class EstadoFacturaType

        ''' <summary>
        ''' Status block of a queried invoice. AnonymousType is not set here, so this is a named
        ''' schema type in the RespuestaConsultaLR namespace.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType
        ''' <summary>
        ''' EstadoCuadre is written only while this is True, and the flag is set to True on reading
        ''' when the element is present.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        ''' <summary>
        ''' Both timestamps stay as the reply's text. Nothing here converts them to DateTime, so no
        ''' culture parsing or time zone shift happens until the caller parses them.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        Private timestampUltimaModificacionField As String
        Private estadoRegistroField As EstadoRegistroSIIType1
        ''' <summary>
        ''' The property carries DataType "integer", so the schema type is xs:integer, but the value
        ''' stays a String. This means any number of digits is kept as text, and callers parse it
        ''' themselves when they need a number.
        ''' </summary>
        Private codigoErrorRegistroField As String
        Private descripcionErrorRegistroField As String


        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = Value
            End Set
        End Property

        ''' <summary>
        ''' Written only while True. On reading, False means the reply had no EstadoCuadre, and the
        ''' EstadoCuadre value is then just the type's default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set(ByVal value As String)
                Me.timestampEstadoCuadreField = Value
            End Set
        End Property

        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set(ByVal value As String)
                Me.timestampUltimaModificacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType1)
                Me.estadoRegistroField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property
    End Class

    ' DatosDescuadreContraparteType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/XmlConsultaLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class DatosDescuadreContraparteType

        ''' <summary>
        ''' Totals of a mismatch with the counterparty, all kept as String. Neither these classes
        ''' nor the serializer convert them or do any arithmetic on them. To compare them with local
        ''' figures they must be parsed, and the text uses the XML decimal point.
        ''' </summary>
        Private sumBaseImponibleISPField As String
        Private sumBaseImponibleField As String
        Private sumCuotaField As String
        Private sumCuotaRecargoEquivalenciaField As String
        Private importeTotalField As String

        '''<remarks/>
        Public Property SumBaseImponibleISP() As String
            Get
                Return Me.sumBaseImponibleISPField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleISPField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaRecargoEquivalenciaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = Value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosType1: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    ''' <summary>
    ''' The class name carries a suffix while the XML type keeps the schema name
    ''' RespuestaOperacionesSegurosType. Renaming the class does not change the wire format, but
    ''' changing TypeName does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType1

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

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

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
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
    End Class

    ' DatosPagoCobroType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType

        Private fechaField As String

        ''' <summary>
        ''' The amount is plain text and sent unchanged. Decimal separator and precision are not
        ''' handled here.
        ''' </summary>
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

    ' PersonaFisicaJuridicaIDTypeType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Codes start at "02", so Item02 is numerically 0 and is also the value of an unset variable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' CountryType2: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Names in square brackets, such as [DO], [IN], [IS], [ME], [AS] and [TO], are VB keywords
    ''' escaped so they can be member names. The brackets are not part of the name, and the XML text
    ''' is the bare two letters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' TipoSinDesglosePrestacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesglosePrestacionType

        Private sujetaField As SujetaPrestacionType

        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    ' NoSujetaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class NoSujetaType

        Private importePorArticulos7_14_OtrosField As String

        Private importeTAIReglasLocalizacionField As String

        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class

    ' SujetaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class

    ' MedioPagoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' The XML text is the two-digit code from the attribute; an unset variable is written as "01".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' SujetaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaPrestacionTypeNoExenta

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class

    ' SujetaTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' DetalleExentaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleExentaType

        Private causaExencionField As CausaExencionType

        Private causaExencionFieldSpecified As Boolean

        Private baseImponibleField As String

        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set
                Me.causaExencionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    ' SujetaPrestacionTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' TipoOperacionSujetaNoExentaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' The explicit values fix only the numbers; the XML text is still S1, S2 or S3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum TipoOperacionSujetaNoExentaType

        S1 = 0

        S2 = 1

        S3 = 2
    End Enum

    ' DetalleIVAEmitidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property

        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    ' CausaExencionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CausaExencionType

        E1

        E2

        E3

        E4

        E5

        E6
    End Enum

    ' DetalleIVAEmitidaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/bizkaia/RespuestaConsultaLRPartidasIntracomunitarias_v1_0.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaPrestacionType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class

    ' SuministroLRDetOperacionIntracomunitariaCompletedEventHandler (written: the completion handler and result of siiService.SuministroLRDetOperacionIntracomunitaria)
    Public Delegate Sub SuministroLRDetOperacionIntracomunitariaCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRDetOperacionIntracomunitariaCompletedEventArgs)

    Public Class SuministroLRDetOperacionIntracomunitariaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLROComunitariasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLROComunitariasType)
            End Get
        End Property
    End Class

    ' AnulacionLRDetOperacionIntracomunitariaCompletedEventHandler (written: the completion handler and result of siiService.AnulacionLRDetOperacionIntracomunitaria)
    Public Delegate Sub AnulacionLRDetOperacionIntracomunitariaCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs)

    Public Class AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRBajaOComunitariasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRBajaOComunitariasType)
            End Get
        End Property
    End Class

    ' ConsultaLRDetOperacionIntracomunitariaCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRDetOperacionIntracomunitaria)
    Public Delegate Sub ConsultaLRDetOperacionIntracomunitariaCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs)

    Public Class ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRDetOperIntracomunitariasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRDetOperIntracomunitariasType)
            End Get
        End Property
    End Class

End Namespace
