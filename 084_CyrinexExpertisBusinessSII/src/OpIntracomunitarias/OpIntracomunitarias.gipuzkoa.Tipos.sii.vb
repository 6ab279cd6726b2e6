Option Strict Off
Option Explicit On

' The gipuzkoa agency's contract (OpIntracomunitarias) that the SII screens (055) call: its proxy and the types
' it sends and receives, one copy each, taken from the web-reference copies of this contract
' (the gipuzkoa sub-folder and the regional parts).
Namespace OpIntracomunitarias.gipuzkoa

    ' siiService: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    ''' <summary>
    ''' This is the proxy for the three SOAP operations: submit, cancel and query. The XmlInclude
    ''' list lets XmlSerializer write these derived types wherever their base type is declared. A
    ''' derived type placed in such a spot needs its own entry here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroOpIntracomunita"& _ 
        "rias.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Private SuministroLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback

        Private AnulacionLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Records whether the caller chose the credentials. The Url setter reads this before
        ''' resetting them.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowing Url setter, so the flag is decided after
            ' the URL is in place.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService
            ' A localhost URL on port 1024 or above gets the current Windows logon credentials.
            ' The flag stays false there, so a later switch to a remote URL can take them away
            ' again. Any other URL sets the flag to true, which turns off that later reset.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' This is Shadows, not Overrides, so the credential bookkeeping runs only when Url is set
        ''' through a siiService reference. Setting it through a variable typed as
        ''' SoapHttpClientProtocol reaches the base property directly and skips the check.
        ''' UseDefaultCredentials below behaves the same way.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old URL must be tested before MyBase.Url is overwritten. If the assignment
                ' moved above this check, the new URL would be compared with itself. Default
                ' credentials are dropped only when leaving a localhost URL and
                ' UseDefaultCredentials was never set by the caller.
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
                ' Any assignment, even of False, counts as an explicit choice. After it, the Url
                ' setter never changes credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event SuministroLRDetOperacionIntracomunitariaCompleted As SuministroLRDetOperacionIntracomunitariaCompletedEventHandler

        Public Event AnulacionLRDetOperacionIntracomunitariaCompleted As AnulacionLRDetOperacionIntracomunitariaCompletedEventHandler

        Public Event ConsultaLRDetOperacionIntracomunitariaCompleted As ConsultaLRDetOperacionIntracomunitariaCompletedEventHandler

        ''' <summary>
        ''' With the Bare parameter style, the single argument is the whole SOAP body element. Its
        ''' element name and namespace come from the XmlElementAttribute on the parameter, and the
        ''' response element's come from the attribute on the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute("SuministroLRDetOperacionIntracomunitaria", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRDetOperacionesIntracomunitarias", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLROComunitariasType
            ' The first argument must equal this method's name, because Invoke finds the SOAP
            ' metadata through the method of that name. Renaming the method without changing the
            ' string breaks the call.
            Dim results() As Object = Me.Invoke("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1})
            ' results(0) holds the deserialized response element. A SOAP fault does not get here;
            ' it comes out of Invoke as a SoapException.
            Return CType(results(0),RespuestaLROComunitariasType)
        End Function

        Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria)
            Me.SuministroLRDetOperacionIntracomunitariaAsync(SuministroLRDetOperacionIntracomunitaria1, Nothing)
        End Sub

        Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria, ByVal userState As Object)
            ' The completion delegate is created on first use and then reused by every later call
            ' on this instance.
            If (Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnSuministroLRDetOperacionIntracomunitariaOperationCompleted
            End If
            ' InvokeAsync returns at once. Completion is posted to the synchronization context
            ' captured at this call, so in Windows Forms the event is raised on the thread that
            ' started the request.
            Me.InvokeAsync("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1}, Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub

        Private Sub OnSuministroLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result, including any Error, is thrown away without
            ' notice.
            If (Not (Me.SuministroLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRDetOperacionIntracomunitariaCompleted(Me, New SuministroLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaDetOperacionesIntracomunitarias", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaOComunitariasType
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
            ' Same rule as for submission: with no handler attached, the outcome of the
            ' cancellation request is lost.
            If (Not (Me.AnulacionLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRDetOperacionIntracomunitariaCompleted(Me, New AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRDetOperIntracomunitarias", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRDetOperIntracomunitariasType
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
            ' Same rule: with no handler attached, the query result and any error are dropped.
            If (Not (Me.ConsultaLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRDetOperacionIntracomunitariaCompleted(Me, New ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This cancels the pending call that was started with the same userState. The overloads
        ''' without a userState pass Nothing.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False. A string that is not an absolute URI reaches New Uri below,
            ' which throws UriFormatException.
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

    ' SuministroLRDetOperacionIntracomunitaria: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    ''' <summary>
    ''' This is an anonymous type. It has no XML type name of its own and appears only as the
    ''' request element named on the submit method's parameter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class SuministroLRDetOperacionIntracomunitaria
        Inherits SuministroInformacion

        Private registroLRDetOperacionIntracomunitariaField() As LROperacionIntracomunitariaType

        ''' <summary>
        ''' Without System.Xml.Serialization.XmlArrayAttribute, the records are written as repeated sibling elements with no wrapper
        ''' element. A Nothing array writes none.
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

    ' BajaLRDetOperacionIntracomunitaria: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Partial Public Class BajaLRDetOperacionIntracomunitaria
        Inherits Gipuzkoa.SuministroInformacionBaja

        ''' <summary>
        ''' Cancellation request body in the SuministroLR.xsd namespace. XmlSerializer writes the
        ''' members of SuministroInformacionBaja before these entries. The entries go out as
        ''' repeated RegistroLRBajaDetOperacionIntracomunitaria elements with no wrapper.
        ''' </summary>
        Private registroLRBajaDetOperacionIntracomunitariaField() As LRBajaOperacionIntracomunitariaType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaDetOperacionIntracomunitaria")>  _
        Public Property RegistroLRBajaDetOperacionIntracomunitaria() As LRBajaOperacionIntracomunitariaType()
            Get
                Return Me.registroLRBajaDetOperacionIntracomunitariaField
            End Get
            Set
                Me.registroLRBajaDetOperacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ' LRConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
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

    ' FacturaRespuestaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Base of the queried invoice records. The XmlInclude list lets XmlSerializer write and read
    ''' the listed derived classes through a member typed as FacturaRespuestaType. Such an instance
    ''' is written with an xsi:type naming the derived class, and a subclass missing from the list
    ''' makes serialization throw. Members are written in declaration order, base members before
    ''' those of a derived class, so reordering properties here reorders the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaType

        ''' <summary>
        ''' Only the public properties below are serialized. The private fields carry no XML name,
        ''' so each element name is the property name. Renaming a property that has no
        ''' XmlElementAttribute renames its element, and existing XML stops matching it.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' XmlSerializer reads this flag through TipoRectificativaSpecified. While it is False the
        ''' TipoRectificativa element is left out, even if the field holds a value. After reading,
        ''' it is True only when the element was present, so check it before trusting
        ''' TipoRectificativa.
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
        ''' There is no TipoFacturaSpecified, so this element is always written, whatever the field
        ''' holds. TipoRectificativa, by contrast, can be suppressed by its flag.
        ''' </summary>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this alone does not put it in the XML. TipoRectificativaSpecified must also be
        ''' set to True.
        ''' </summary>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by name,
        ''' the member name plus Specified. If either name changes, the link is lost without any
        ''' error and the element is always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArrayItem makes this a wrapper element named FacturasAgrupadas holding one
        ''' IDFacturaAgrupada per entry. A Nothing array omits the wrapper, and an empty array
        ''' writes an empty wrapper. IsNullable False means a Nothing entry is skipped rather than
        ''' written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Same shape and item type as FacturasAgrupadas, under a different item name. The item
        ''' class alone does not tell a grouped invoice from a rectified one; only the property it
        ''' sits in does.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing value leaves the element out.
        ''' </summary>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Held and written as text. No date parsing or formatting happens here, so the exact
        ''' string that is set is what the XML carries.
        ''' </summary>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the two additional keys, this one has no Specified flag and is always written.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' The additional keys 1 and 2 follow the Specified pattern, so set the matching flag
        ''' together with the value.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Amounts are strings, so nothing converts them to a culture-independent form on the way
        ''' out. A Decimal 121.5 turned into text with ToString() under a Spanish culture gives
        ''' "121,5", and that comma is written unchanged. With CultureInfo.InvariantCulture the same
        ''' value gives "121.5".
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(value As String)
                Me.descripcionOperacionField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' The XML name contains dots, which a VB identifier cannot, so the element name is fixed
        ''' here. Renaming the property leaves the XML unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    ' FacturaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' Shared part of issued and received invoices. The XmlInclude attributes let a member declared as
    ''' FacturaType hold either subclass, which is then written with an xsi:type attribute. Without the
    ''' matching System.Xml.Serialization.XmlIncludeAttribute, serializing a subclass instance through a FacturaType declaration throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType))>  _
    Public Class FacturaType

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

    	''' <summary>
    	''' This enum has no Specified flag, so it is always written. If it was never set, it goes out
    	''' as the enum's zero value.
    	''' </summary>
    	Public Property TipoFactura() As ClaveTipoFacturaType
    		Get
    			Return Me.tipoFacturaField
    		End Get
    		Set
    			Me.tipoFacturaField = value
    		End Set
    	End Property

    	''' <summary>
    	''' This element is written only when TipoRectificativaSpecified is True, so setting this
    	''' property alone leaves it out. On reading, the serializer sets the flag when the element is
    	''' present.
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
    	''' This property is not serialized itself; it is the presence switch for TipoRectificativa.
    	''' Every other *Specified property in these classes works the same way for the member above it.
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
    	''' A null array leaves out the FacturasAgrupadas wrapper, while an empty array writes an empty
    	''' wrapper. Each entry becomes an IDFacturaAgrupada child, and null entries are not written.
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
    	''' Same array rules as FacturasAgrupadas, with IDFacturaRectificada children.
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

    	''' <summary>
    	''' The main key is always written because it has no Specified flag. The two additional keys
    	''' below go out only when their own flags are True.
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
    	''' Like CuotaDeducible in the received invoice, this text is written verbatim.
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
    	''' The XML name is set here because it contains dots, which a VB identifier cannot. Renaming
    	''' the property leaves the element name unchanged.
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

    ' RespuestaComunAltaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType))>  _
    Partial Public Class RespuestaComunAltaType

        ''' <summary>
        ''' Common base for every batch reply. The XmlInclude list above lets XmlSerializer handle a
        ''' derived reply wherever this base type is declared. A new derived reply type needs its
        ''' own XmlInclude there, or a reply whose xsi:type names it will fail to deserialize.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSii

        ''' <summary>
        ''' EstadoEnvio is the status of the whole batch. Each record's own outcome is in the
        ''' EstadoRegistro of its RespuestaLinea entry, so one record can fail inside a batch whose
        ''' status differs.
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
        Public Property Cabecera() As CabeceraSii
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

    ' RegistroSii: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Common.vb
    ''' <summary>
    ''' Base of submission, removal and filter records. The XmlInclude list must name every subtype
    ''' serialized through a RegistroSii reference, because the serializer rejects unlisted ones.
    ''' Both filters declared in the other files are listed here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))>  _
    Public Class RegistroSii

        ''' <summary>
        ''' Every subtype inherits this period. It is written first and in this class's namespace,
        ''' ahead of the subtype's own members.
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

    ' RespuestaConsultaLRDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Intra-community operations response. Its records are matched by the element name below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")>  _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    ' SuministroInformacionBaja: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class SuministroInformacionBaja

        Private cabeceraField As CabeceraSiiBaja

        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' RespuestaLROComunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLROComunitariasType
        Inherits Gipuzkoa.RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea elements with no wrapper. This is Nothing, not an empty array,
        ''' when none arrive. Each entry is matched to its invoice by IDFactura.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaComunBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType))>  _
    Partial Public Class RespuestaComunBajaType

        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSiiBaja

        Private estadoEnvioField As EstadoEnvioType

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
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

        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class

    ' ConsultaInformacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
    Public Class ConsultaInformacion

        Private cabeceraField As CabeceraConsultaSii

        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaOComunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaComunitariaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' SuministroInformacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SuministroInformacion

        ''' <summary>
        ''' Carries only the header, in the same SuministroInformacion.xsd namespace as CabeceraSii.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        '''<remarks/>
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' LROperacionIntracomunitariaType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    ''' <summary>
    ''' XmlSerializer writes the members of the base RegistroSii first, then these three properties
    ''' in declaration order. Reordering the properties changes the element order in the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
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

    ' LRBajaOperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Deletion record for an intra-community operation. The invoice is named by
    ''' IDFacturaComunitariaType, the same type as the ClavePaginacion of
    ''' LRFiltroDetOperIntracomunitariasType. RefExterna is free text, sent as assigned, and omitted
    ''' when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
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

    ' LRFiltroDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Query filter for intra-community operation records. IDFactura uses IDFacturaConsulta1Type,
    ''' which carries the issuer, number and date. ClavePaginacion uses IDFacturaComunitariaType,
    ''' the type LRBajaOperacionIntracomunitariaType and the capital-goods records use for
    ''' IDFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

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

        ''' <summary>
        ''' FacturaModificada is written only while this is True. Leaving it False drops the element
        ''' even when FacturaModificada holds a value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' This key has the same type as LRBajaOperacionIntracomunitariaType.IDFactura, so a value
        ''' of one can be assigned to the other without conversion.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.Xml.Serialization.XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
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

        <System.Xml.Serialization.XmlArrayItem("DetalleInmueble", IsNullable:=False)> _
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

        <System.Xml.Serialization.XmlElement("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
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

    ' ClaveTipoFacturaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Members without explicit values are numbered in declaration order, from F1 = 0 to LC = 11.
    ''' Inserting or reordering members changes the number behind each code, while the XML text,
    ''' which is the member name, stays the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' FacturaRespuestaInformadaClienteType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Customer-side record. Its three members are written after those inherited from
    ''' FacturaRespuestaType, in the order declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private fechaRegContableField As String

        Private pagosField As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as text like the other dates, so no date conversion or validation happens on read
        ''' or write.
        ''' </summary>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property
    End Class

    ' MacrodatoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' IDFacturaARType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Identifies one invoice by its issuer series/number and issue date, both kept as text. Its
    ''' XmlTypeAttribute places it in a different namespace from FacturaRespuestaType, so its child
    ''' elements are qualified differently from the record that contains it. Changing either
    ''' namespace changes the names a reader matches on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaARType

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' PersonaFisicaJuridicaUnicaESType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    ''' <summary>
    ''' Unlike PersonaFisicaJuridicaType, this type identifies the party only by NIF and has no
    ''' IDOtro alternative.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

    ' FacturaRespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class FacturaRespuestaRecibidaType
            Inherits FacturaRespuestaType

    #Region "Attributes"

            ''' <summary>
            ''' The elements inherited from FacturaRespuestaType are written before these ones. This
            ''' class uses the RespuestaConsultaLR.xsd namespace, while DesgloseFacturaRecibidasType,
            ''' which it contains, uses SuministroInformacion.xsd. Each type keeps its own namespace, so
            ''' moving a field between them changes the namespace its element is matched in.
            ''' </summary>
            Private desgloseFacturaField As DesgloseFacturaRecibidasType

            Private contraparteField As PersonaFisicaJuridicaType

            ''' <summary>
            ''' The accounting registration date is kept as text, like the other dates in these classes.
            ''' </summary>
            Private fechaRegContableField As String

            ''' <summary>
            ''' The deductible amount is kept as the exact reply text. The rules for converting
            ''' ImporteTotal apply here too.
            ''' </summary>
            Private cuotaDeducibleField As String

            Private pagosField As FacturaARType

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
                Get
                    Return Me.desgloseFacturaField
                End Get
                Set(ByVal value As DesgloseFacturaRecibidasType)
                    Me.desgloseFacturaField = value
                End Set
            End Property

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
            Public Property FechaRegContable() As String
                Get
                    Return Me.fechaRegContableField
                End Get
                Set(ByVal value As String)
                    Me.fechaRegContableField = value
                End Set
            End Property

            '''<remarks/>
            Public Property CuotaDeducible() As String
                Get
                    Return Me.cuotaDeducibleField
                End Get
                Set(ByVal value As String)
                    Me.cuotaDeducibleField = value
                End Set
            End Property

            '''<remarks/>
            Public Property Pagos() As FacturaARType
                Get
                    Return Me.pagosField
                End Get
                Set(ByVal value As FacturaARType)
                    Me.pagosField = value
                End Set
            End Property

    #End Region

        End Class

    ' FacturaRespuestaInformadaProveedorType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Supplier-side record. Its members are written after those inherited from
    ''' FacturaRespuestaType. It appears in the base class's XmlInclude list, so it can travel
    ''' through a base-typed member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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

        ''' <summary>
        ''' A DatosInmueble wrapper holding one DetalleInmueble per entry. A Nothing array writes no
        ''' wrapper at all.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The element name is fixed here because it contains dots. Renaming the property does not
        ''' change the XML, but editing this string does.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' No Specified flag here. A Nothing value omits the element; otherwise the wrapper is
        ''' written around whichever choice Item holds.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' DesgloseRectificacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Base, quota and surcharge quota of a correction, all as text. This class does not relate
    ''' them to each other, so it never checks that a quota agrees with its base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DesgloseRectificacionType

        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        Private cuotaRecargoRectificadoField As String

        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set(value As String)
                Me.baseRectificadaField = value
            End Set
        End Property

        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set(value As String)
                Me.cuotaRectificadaField = value
            End Set
        End Property

        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set(value As String)
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class

    ' IdOperacionesTrascendenciaTributariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' FacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' Issued invoice. Its own elements are written after all FacturaType elements, ending with
    ''' Contraparte and then TipoDesglose.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
    	Inherits FacturaType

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

    	Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

    	''' <summary>
    	''' Same array rules as FacturasAgrupadas, with DetalleInmueble children.
    	''' </summary>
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
    	''' The name is explicit because of the dots and must match the schema exactly; the property
    	''' name does not affect the element name.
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

    	''' <summary>
    	''' A null value leaves the whole TipoDesglose element out.
    	''' </summary>
    	Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
    		Get
    			Return Me.tipoDesgloseField
    		End Get
    		Set
    			Me.tipoDesgloseField = value
    		End Set
    	End Property
    End Class

    ' FacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' Received invoice. These elements come after everything inherited from FacturaType. With no Order
    ''' attributes, the serializer writes base-class members first and then each class's members in
    ''' declaration order, so reordering declarations reorders the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class FacturaRecibidaType
    	Inherits FacturaType

    	Private desgloseFacturaField As DesgloseFacturaRecibidasType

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

    	''' <summary>
    	''' Amounts are strings and are written exactly as set, with no culture conversion here. A value
    	''' built with a comma decimal separator, such as "1210,50", is sent with the comma.
    	''' </summary>
    	Public Property CuotaDeducible() As String
    		Get
    			Return Me.cuotaDeducibleField
    		End Get
    		Set
    			Me.cuotaDeducibleField = value
    		End Set
    	End Property
    End Class

    ' CabeceraSii: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
    System.SerializableAttribute(),  _
    System.Diagnostics.DebuggerStepThroughAttribute(),  _
    System.ComponentModel.DesignerCategoryAttribute("code"),  _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraSii
        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                ' Properties are declared ahead of their backing fields here. Only property order
                ' matters to XmlSerializer, so the header children are written as IDVersionSii,
                ' Titular, TipoComunicacion. Keep that order when editing.
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property

        ''' <summary>
        ''' This class sits in the SuministroInformacion.xsd namespace, not the reply namespace.
        ''' When it appears as Cabecera inside a reply, its child elements are read and written in
        ''' that namespace.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property

        Private titularField As PersonaFisicaJuridicaESType

        '''<remarks/>
        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set
                Me.tipoComunicacionField = value
            End Set
        End Property

        Private tipoComunicacionField As ClaveTipoComunicacionType
    End Class

    ' RespuestaLRIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRIMetalicoType
        Inherits Gipuzkoa.RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea elements with no wrapper. This is Nothing, not an empty array,
        ''' when none arrive.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRFEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRFEmitidasType
        Inherits Gipuzkoa.RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea elements with no wrapper. This is Nothing, not an empty array,
        ''' when none arrive.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' EstadoEnvioType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' RespuestaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLROperacionesSegurosType
        Inherits Gipuzkoa.RespuestaComunAltaType

        ''' <summary>
        ''' System.Xml.Serialization.XmlElementAttribute("RespuestaLinea") on an array writes each line as a repeated sibling element
        ''' with no wrapper. When the reply has no such element, the array stays Nothing rather than
        ''' empty, so check it before looping. VB names are case-insensitive, so the Gipuzkoa
        ''' qualifier resolves to the enclosing gipuzkoa namespace.
        ''' </summary>
        Private respuestaLineaField() As Gipuzkoa.RespuestaOperacionesSegurosType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As Gipuzkoa.RespuestaOperacionesSegurosType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBienesInversionType
        Inherits Gipuzkoa.RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea elements with no wrapper. This is Nothing, not an empty array,
        ''' when none arrive.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRAgenciasViajesType
        Inherits Gipuzkoa.RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea elements with no wrapper. This is Nothing, not an empty array,
        ''' when none arrive.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' DatosPresentacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacionType

        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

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
    End Class

    ' RespuestaLRFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRFRecibidasType
        Inherits Gipuzkoa.RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea elements with no wrapper. This is Nothing, not an empty array,
        ''' when none arrive.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' LRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Deletion record for a capital good. It names the invoice by IDFacturaComunitariaType and the
    ''' good by IdentificacionBien.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
    End Class

    ' LRFiltroRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Query filter for received invoices. FechaPresentacion and FechaCuadre share
    ''' RangoFechaPresentacionType. EstadoCuadre and FacturaModificada are written only when their
    ''' Specified flags are True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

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

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set
                Me.fechaCuadreField = value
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

        ''' <summary>
        ''' FacturaModificada is written only while this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' EstadoCuadre is written only while this is True. If it is left False, the element is
        ''' absent from the request whatever EstadoCuadre holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The key has the same type as LRBajaRecibidasType.IDFactura.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LRFiltroAgenciasViajesType.vb
    ''' <summary>
    ''' Filter for travel-agency queries. It matches the insurance filter without ClaveOperacion,
    ''' and calls its modified-record field RegistroModificado rather than OperacionModificada. Its
    ''' paging key class is also separate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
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

        ''' <summary>
        ''' RegistroModificado is written only while this is True. Setting the value alone leaves it
        ''' out of the filter.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' While this is Nothing, the filter is sent without a paging key.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Deletion record for travel-agency operations. Its only element is Contraparte.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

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

    ' LRBajaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Deletion record for a received invoice. IDFactura uses IDFacturaRecibidaNombreBCType, the
    ''' same type as the ClavePaginacion of LRFiltroRecibidasType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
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

    ' LRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Capital-goods record. IDFactura has the same type as in LRBajaBienesInversionType, and
    ''' BienesInversion holds a single BienDeInversionType, not a list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private bienesInversionField As BienDeInversionType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set
                Me.bienesInversionField = value
            End Set
        End Property
    End Class

    ' LRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Received-invoice record. IDFactura is IDFacturaRecibidaType, a different type from the
    ''' IDFacturaRecibidaNombreBCType used by LRBajaRecibidasType. Copy the fields when building a
    ''' deletion from this record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaRecibidaType

        Private facturaRecibidaField As FacturaRecibidaType

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class

    ' LRBajaRegistroLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Deletion record for an insurance operation. It carries only Contraparte and ClaveOperacion,
    ''' the pair it shares with LROperacionesSegurosType, and no amount or successor entity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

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

    ' LRFiltroEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Query filter for issued invoices. IDFactura uses IDFacturaConsulta2Type, which has no issuer
    ''' element, so the counterparty is filtered only through Contraparte. The pagination key is
    ''' IDFacturaExpedidaBCType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        Private clavePaginacionField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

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

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set
                Me.fechaCuadreField = value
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

        ''' <summary>
        ''' FacturaModificada is written only while this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' EstadoCuadre is written only while this is True. If it is left False, the element is
        ''' absent whatever EstadoCuadre holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' RegistroSiiPeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Common.vb
    ''' <summary>
    ''' Inline type of the PeriodoLiquidacion element. Ejercicio is plain text and Periodo is a
    ''' TipoPeriodoType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion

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

    ' LRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Cash-receipt record. Its members match LRAgenciasViajesType, but the XML namespace and the
    ''' element the caller places it under tell the two apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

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

        ''' <summary>
        ''' The amount is text and is sent unchanged. The decimal separator is whatever the caller's
        ''' formatting produced, as in LROperacionesSegurosType.ImporteTotal.
        ''' </summary>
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

    ' LRfacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' Its own child elements are in the SuministroLR namespace, while the members of FacturaExpedida
    ''' stay in SuministroInformacion. Each class's XmlType sets the namespace of its own children, so
    ''' moving a class to another namespace renames its elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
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

    ' LROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Insurance operation record. ImporteTotal is text, and EntidadSucedida is omitted from the
    ''' XML when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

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

        ''' <summary>
        ''' The amount is carried as text, so no rounding or number formatting happens here. For
        ''' example, 1234.5D.ToString() gives "1234,5" under the es-ES culture and "1234.5" under
        ''' the invariant culture. Whichever string is assigned is sent as is.
        ''' </summary>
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

    ' LRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Travel-agency record with the same member layout as LRCobrosMetalicoType. The two classes
    ''' are separate types and cannot be used in place of each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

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

        ''' <summary>
        ''' The amount is text and is sent unchanged. The caller's formatting decides the decimal
        ''' separator.
        ''' </summary>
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

    ' LRFiltroBienInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Query filter for capital-goods records. IdentificacionBien appears here as a filter and
    ''' again inside ClavePaginacionBienType. Null members and an unset FacturaModificadaSpecified
    ''' leave their elements out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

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

        ''' <summary>
        ''' FacturaModificada is written only while this is True. A value assigned without this flag
        ''' never reaches the request.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

    ' LRBajaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Deletion record for cash receipts. Its only element is Contraparte, and it has the same type
    ''' as in LRCobrosMetalicoType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii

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

    ' LRFiltroCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Query filter for cash-receipt records. A reference member left as Nothing is not written,
    ''' and CobroModificado also depends on CobroModificadoSpecified. XmlSerializer writes elements
    ''' in member order, so moving a property changes the element order of the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private cobroModificadoField As FacturaModificadaType

        Private cobroModificadoFieldSpecified As Boolean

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

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer pairs it with CobroModificado by
        ''' the name pattern &lt;member&gt;Specified and writes that element only while the flag is
        ''' True. Assigning CobroModificado alone therefore sends nothing, so set both. When
        ''' reading, the serializer sets the flag to True if the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The pagination key is a nested anonymous type holding only a PersonaFisicaJuridicaType.
        ''' It differs from the Contraparte filter above, which is a ContraparteConsultaType, so one
        ''' cannot be assigned to the other.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaExpedidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' Cancellation of an issued invoice. RegistroSii's members are written before IDFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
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

    ' LRFiltroOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Filter for insurance-operation queries. PeriodoLiquidacion comes from RegistroSii, so it is
    ''' written before the members declared here and in the SuministroInformacion.xsd namespace. The
    ''' members below use ConsultaLR.xsd.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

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

        ''' <summary>
        ''' The serializer writes ClaveOperacion only while this flag is True, so assigning
        ''' ClaveOperacion alone leaves it out of the request. When reading, the flag becomes True
        ''' only if the element was present. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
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

        ''' <summary>
        ''' OperacionModificada follows the same rule: it reaches the request only when this is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing omits the paging key, so the query is sent without one.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Common base of ledger query responses. Each XmlInclude registers a subtype the serializer
    ''' may meet behind a reference of this type. A subtype missing from the list fails at
    ''' serialization. The period, paging indicator and result declared here are written before each
    ''' subtype's record elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))>  _
    Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' This period uses the response namespace's own anonymous type. It is a different class
        ''' from RegistroSiiPeriodoLiquidacion in SuministroInformacion.xsd, even though both carry
        ''' Ejercicio and Periodo. Values must be copied field by field between them.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

    #Region "Attributes"

            ''' <summary>
            ''' Intra-community records identify the invoice with IDFacturaComunitariaType, the same
            ''' type the capital goods record uses. Received invoices use IDFacturaRecibidaType instead,
            ''' so the two IDFactura properties cannot be handled through one type.
            ''' </summary>
            Private iDFacturaField As IDFacturaComunitariaType

            Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

            Private datosPresentacionField As DatosPresentacion2Type

            ''' <summary>
            ''' The status of an intra-community record uses EstadoFactura2Type. Its CodigoErrorRegistro
            ''' follows the text-integer rule noted on that class.
            ''' </summary>
            Private estadoFacturaField As EstadoFactura2Type

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property IDFactura() As IDFacturaComunitariaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaComunitariaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
                Get
                    Return Me.datosDetOperIntracomunitariasField
                End Get
                Set(ByVal value As RespuestaDetOperIntracomunitariaType)
                    Me.datosDetOperIntracomunitariasField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EstadoFactura() As EstadoFactura2Type
                Get
                    Return Me.estadoFacturaField
                End Get
                Set(ByVal value As EstadoFactura2Type)
                    Me.estadoFacturaField = value
                End Set
            End Property

    #End Region

        End Class

    ' CabeceraSiiBaja: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraSiiBaja

        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class

    ' RespuestaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunitariaType

        ''' <summary>
        ''' Result for one intra-community operation. The record is identified by IDFactura and
        ''' RefExterna instead of a settlement period and counterparty.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' xs:integer held as String. Parse before numeric use; it is Nothing when no code is sent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaMetalicoBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaExpedidaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaBienBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaRecibidaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFRecibidasPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaRecibidaPagoType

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

    ' RespuestaConsultaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Travel-agency response. It is registered in the base's XmlInclude list like the other ledger
    ''' responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Records arrive as repeated RegistroRespuestaConsultaLRAgenciasViajes elements with no
        ''' wrapper. The property stays Nothing until filled.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")>  _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    ' ConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Query request for additional properties. It adds only the filter to ConsultaInformacion.
    ''' Members declared here are written in the ConsultaLR.xsd namespace set on this class.
    ''' Inherited members keep the namespace of the class that declares them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' While this is Nothing, the serializer leaves the filter element out of the request.
        ''' </summary>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ' LRConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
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

    ' RespuestaConsultaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Capital goods response. The element name says BienesInversion, while the record type is
    ''' RegistroRespuestaConsultaBienesType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")>  _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

    ' LRConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Query request for insurance operations. Unlike the requests above, the filter property is
    ''' called FiltroConsulta, so that is the element name written and expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' ConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Query request for collections. The element written is FiltroConsultaCobros, named after this
    ''' property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        Private filtroConsultaCobrosField As LRFiltroCobrosType

        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Issued-invoices response. Its records are read from repeated
    ''' RegistroRespuestaConsultaLRFacturasEmitidas elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaFacturaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Base for collection responses. The XmlInclude lets the serializer write and read
    ''' RespuestaConsultaCobrosType wherever this type is declared, tagging it with xsi:type.
    ''' Without it, serializing that subtype through a reference of this type fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' IndicadorPaginacion and ResultadoConsulta have no Specified companions, so nothing here
        ''' controls whether they are written.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaFacturaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaInmueblesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Received-invoices response. Its records are read from repeated
    ''' RegistroRespuestaConsultaLRFacturasRecibidas elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class

    ' LRConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' The ConsultaLR query classes differ only in the type of FiltroConsulta. A null filter leaves the
    ''' element out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaAgenciasViajesType
    	Inherits ConsultaInformacion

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

    ' RespuestaConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Insurance-operations response. It is listed in the base's XmlInclude set, so that list must
    ''' be updated if this class is renamed or removed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' The element name carries "LR" although the record type name does not. The element name,
        ''' not the type name, has to match the response.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaPagosType())
                Me.registroRespuestaConsultaPagosField = value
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

    ' ConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Query request for payments. It has the same shape as the additional-properties request, with
    ''' its own filter type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        Private filtroConsultaPagosField As LRFiltroPagosType

        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Response to an additional-properties query. It inherits everything from
    ''' RespuestaConsultaInmueblesType and adds only the repeated records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' Stays Nothing until assigned or filled by deserialization, so check it before iterating.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        ''' <summary>
        ''' XmlElement on an array writes each record as a sibling element of this name, with no
        ''' wrapping element. When reading, elements with any other name are skipped, so the name
        ''' must match the response exactly or records are silently lost.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ' LRConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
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

    ' RespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Collections response. It adds the record list and a numeric paging key to the invoice,
    ''' paging indicator and result it inherits.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' The paging key here is a Double, unlike the structured ClavePaginacion classes used by
        ''' the request filters.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        ''' <summary>
        ''' When the element is absent, ClavePaginacionSpecified stays False and this reads as 0.
        ''' Check the flag before treating 0 as a real key.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' When building this object to serialize, the key is written only if this is True. When
        ''' reading, it is True only if the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ' CabeceraConsultaSii: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class CabeceraConsultaSii

        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaUnicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

    ' LRConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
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

    ' RespuestaConsultaLRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Cash-collection response. It is distinct from RespuestaConsultaCobrosType, which derives
    ''' from RespuestaConsultaFacturaCobrosType instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")>  _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    ' LRConsultaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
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

    ' RespuestaComunitariaBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunitariaBajaType

        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property IDFactura() As IDFacturaComunitariaType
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

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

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

    ' IDFacturaComunitariaType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaType

        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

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

        ''' <summary>
        ''' This date is a plain string, so the text is sent exactly as assigned. No date formatting
        ''' happens in this class.
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' PersonaFisicaJuridicaType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

        ''' <summary>
        ''' Nothing leaves the NIFRepresentante element out.
        ''' </summary>
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the same choice as IDEmisorFactura.Item. A String becomes NIF and an IDOtroType
        ''' becomes IDOtro; any other type throws when serialized.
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

    ' OperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
        Partial Public Class OperacionIntracomunitariaType

    #Region "Attributes"

            ''' <summary>
            ''' This class is defined in the SuministroInformacion.xsd namespace but arrives nested
            ''' inside RespuestaConsultaLR.xsd replies. Its child elements must keep that namespace to
            ''' bind.
            ''' </summary>
            Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

            Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

            Private estadoMiembroField As CountryMiembroType

            ''' <summary>
            ''' PlazoOperacion and the other descriptive fields are kept as the text received, with no
            ''' conversion or length check here.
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
            ''' Set this to True whenever RegPrevioGGEEoREDEMEoCompetencia must be sent, because
            ''' assigning the value alone does not put it in the output. Check it before trusting the
            ''' value read back. When the element is absent, the field keeps its default, and that
            ''' default cannot be told apart from a real value.
            ''' </summary>
            Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
                Get
                    Return Me.tipoOperacionField
                End Get
                Set(ByVal value As OperacionIntracomunitariaTypeTipoOperacion)
                    Me.tipoOperacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
                Get
                    Return Me.claveDeclaradoField
                End Get
                Set(ByVal value As OperacionIntracomunitariaTypeClaveDeclarado)
                    Me.claveDeclaradoField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EstadoMiembro() As CountryMiembroType
                Get
                    Return Me.estadoMiembroField
                End Get
                Set(ByVal value As CountryMiembroType)
                    Me.estadoMiembroField = value
                End Set
            End Property

            '''<remarks/>
            Public Property PlazoOperacion() As String
                Get
                    Return Me.plazoOperacionField
                End Get
                Set(ByVal value As String)
                    Me.plazoOperacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DescripcionBienes() As String
                Get
                    Return Me.descripcionBienesField
                End Get
                Set(ByVal value As String)
                    Me.descripcionBienesField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DireccionOperador() As String
                Get
                    Return Me.direccionOperadorField
                End Get
                Set(ByVal value As String)
                    Me.direccionOperadorField = value
                End Set
            End Property

            '''<remarks/>
            Public Property FacturasODocumentacion() As String
                Get
                    Return Me.facturasODocumentacionField
                End Get
                Set(ByVal value As String)
                    Me.facturasODocumentacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property RefExterna() As String
                Get
                    Return Me.refExternaField
                End Get
                Set(ByVal value As String)
                    Me.refExternaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property NumRegistroAcuerdoFacturacion() As String
                Get
                    Return Me.numRegistroAcuerdoFacturacionField
                End Get
                Set(ByVal value As String)
                    Me.numRegistroAcuerdoFacturacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
                Get
                    Return Me.entidadSucedidaField
                End Get
                Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                    Me.entidadSucedidaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
                Get
                    Return Me.regPrevioGGEEoREDEMEoCompetenciaField
                End Get
                Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                    Me.regPrevioGGEEoREDEMEoCompetenciaField = value
                End Set
            End Property

            ''' <summary>
            ''' The serializer treats this Boolean as a presence flag for
            ''' RegPrevioGGEEoREDEMEoCompetencia, matched by its name, not as data. When it is False,
            ''' that element is left out of the output however the value field is set. After a reply is
            ''' read, it is True only if the element was present. XmlIgnore keeps the flag from being
            ''' written as an element of its own.
            ''' </summary>
            <System.Xml.Serialization.XmlIgnoreAttribute()> _
            Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
                Get
                    Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
                End Get
                Set(ByVal value As Boolean)
                    Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
                End Set
            End Property

    #End Region

        End Class

    ' RangoFechaPresentacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Common.vb
    ''' <summary>
    ''' Submission-date range for filters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class RangoFechaPresentacionType

        Private desdeField As String

        Private hastaField As String

        ''' <summary>
        ''' Desde and Hasta are plain strings written verbatim. This class neither formats them nor
        ''' checks that Desde is not after Hasta.
        ''' </summary>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property

        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
    End Class

    ' FacturaModificadaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' IDFacturaConsulta1Type: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Invoice identifier with issuer, used by the intra-community, capital-goods and received
    ''' filters. Its type lives in the SuministroInformacion namespace, so its child elements are
    ''' qualified with that namespace rather than with ConsultaLR like the filter around it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1Type

        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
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

        ''' <summary>
        ''' The date is kept as text, so the serializer applies no date formatting and sends the
        ''' value exactly as assigned. The caller must produce the layout the schema expects. A bare
        ''' DateTime.ToString() result depends on the current culture and is not a fixed layout.
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum VariosDestinatariosType

        S

        N
    End Enum

    ' DatosInmuebleType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' CompletaSinDestinatarioType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' CuponType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' FacturaRespuestaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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

    ' EmitidaPorTercerosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' DesgloseFacturaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
        Partial Public Class DesgloseFacturaRecibidasType

    #Region "Attributes"

            ''' <summary>
            ''' This is written as an InversionSujetoPasivo wrapper holding one DetalleIVA element per
            ''' entry. Nothing leaves the wrapper out, while an empty array writes it with no children.
            ''' When the wrapper is absent from a reply, reading gives Nothing, so check before looping.
            ''' IsNullable False means a Nothing entry is skipped instead of being written as a nil
            ''' element.
            ''' </summary>
            Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

            ''' <summary>
            ''' The wrapper and DetalleIVA rules of InversionSujetoPasivo apply here too. The entries
            ''' are DetalleIVARecibidaType, which has the two REAGYP fields, so these two arrays hold
            ''' different element types under the same item name.
            ''' </summary>
            Private desgloseIVAField() As DetalleIVARecibidaType

    #End Region

    #Region "Properties"

            '''<remarks/>
            <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
            Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
                Get
                    Return Me.inversionSujetoPasivoField
                End Get
                Set(ByVal value As DetalleIVARecibida2Type())
                    Me.inversionSujetoPasivoField = value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
            Public Property DesgloseIVA() As DetalleIVARecibidaType()
                Get
                    Return Me.desgloseIVAField
                End Get
                Set(ByVal value As DetalleIVARecibidaType())
                    Me.desgloseIVAField = value
                End Set
            End Property

    #End Region

        End Class

    ' FacturaRespuestaInformadaProveedorTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' AnonymousType True maps a type declared inline in the schema, so this class has no schema
    ''' type name of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' The runtime class of Item picks the element name: a TipoSinDesgloseType is written as
        ''' DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion. Any other class
        ''' makes serialization throw InvalidOperationException, and Nothing writes neither. When
        ''' reading, the element name decides which class Item receives, so test it with TypeOf
        ''' before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ' FacturaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' Holder for a schema choice between the two breakdown forms. Exactly one of them fills Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose

    	Private itemField As Object

    	''' <summary>
    	''' The element name is picked from the runtime type of Item: a TipoSinDesgloseType goes out as
    	''' DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion. Any other type makes
    	''' serialization throw. On reading, Item holds an instance of whichever type matches the
    	''' element found.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum ClaveTipoComunicacionType

        A0

        A1

        A4

        A5

        A6
    End Enum

    ' PersonaFisicaJuridicaESType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaESType

        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        Private nIFField As String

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

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class

    ' RespuestaMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoType

        ''' <summary>
        ''' Result for one cash-payment record. It has the same members and element order as
        ''' RespuestaAgenciasViajesType, but a different period class.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' xs:integer held as String. Parse before numeric use; it is Nothing when no code is sent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaExpedidaType

        ''' <summary>
        ''' Result for one issued invoice. IDFactura is IDFacturaExpedidaType, distinct from the
        ''' received and intra-community identity types.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' xs:integer held as String. Parse before numeric use; it is Nothing when no code is sent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType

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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaBienType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienType

        ''' <summary>
        ''' Result for one investment-goods record. It is the only line type here that carries a
        ''' settlement period, an invoice identity and IdentificacionBien together. The element
        ''' order follows this declaration order.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' xs:integer held as String. Parse before numeric use; it is Nothing when no code is sent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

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
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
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
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' Result for one travel-agency record in a batch reply. Each property maps to the element
        ''' of the same name in the RespuestaSuministro.xsd namespace. An element missing from the
        ''' reply leaves its property at Nothing. XmlSerializer writes the elements in declaration
        ''' order, so reordering the properties changes the XML produced.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Kept as String because the element is typed xs:integer, which has no fixed size. Parse
        ''' it before comparing numerically, and expect Nothing when the reply carries no error
        ''' code.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Set only when the reply includes a RegistroDuplicado element; otherwise Nothing.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaType

        ''' <summary>
        ''' Result for one received invoice. IDFactura is IDFacturaRecibidaType, so it cannot take
        ''' the issued-invoice or intra-community identity types.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' xs:integer held as String. Parse before numeric use; it is Nothing when no code is sent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaNombreBCType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' EstadoCuadreType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' LRFiltroAgenciasViajesTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Anonymous type. In the XML it has no type name of its own and appears only as the content of
    ''' a ClavePaginacion element in the ConsultaLR namespace. It holds just a
    ''' PersonaFisicaJuridicaType counterpart. DebuggerStepThrough on these classes makes the
    ''' debugger step over their accessors. Serializable matters only to the runtime serializers,
    ''' because XmlSerializer ignores it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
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

    ' ContraparteConsultaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Common.vb
    ''' <summary>
    ''' Counterparty used in query filters. It lives in the SuministroInformacion.xsd namespace, so
    ''' its elements are written there whichever filter holds it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class ContraparteConsultaType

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
        ''' This is a choice between NIF and IDOtro. The serializer picks the element name from
        ''' Item's runtime type: a String writes NIF and an IDOtroType writes IDOtro. Any other type
        ''' makes serialization throw, and Nothing writes neither. When reading, Item's type shows
        ''' which one was sent.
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

    ' BienDeInversionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
        Partial Public Class BienDeInversionType

    #Region "Attributes"

            ''' <summary>
            ''' Every value in BienDeInversionType is kept as text, including the usage start date, the
            ''' annual pro-rata and the regularisation amounts. Parsing and range checks are left to the
            ''' caller, and an absent element leaves Nothing.
            ''' </summary>
            Private identificacionBienField As String

            Private fechaInicioUtilizacionField As String

            Private prorrataAnualDefinitivaField As String

            Private regularizacionAnualDeduccionField As String

            Private identificacionEntregaField As String

            Private regularizacionDeduccionEfectuadaField As String

            Private refExternaField As String

            Private numRegistroAcuerdoFacturacionField As String

            ''' <summary>
            ''' EntidadSucedida uses the single-name, single-NIF person type, which is not the
            ''' PersonaFisicaJuridicaType used for counterparties.
            ''' </summary>
            Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property IdentificacionBien() As String
                Get
                    Return Me.identificacionBienField
                End Get
                Set(ByVal value As String)
                    Me.identificacionBienField = value
                End Set
            End Property

            '''<remarks/>
            Public Property FechaInicioUtilizacion() As String
                Get
                    Return Me.fechaInicioUtilizacionField
                End Get
                Set(ByVal value As String)
                    Me.fechaInicioUtilizacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property ProrrataAnualDefinitiva() As String
                Get
                    Return Me.prorrataAnualDefinitivaField
                End Get
                Set(ByVal value As String)
                    Me.prorrataAnualDefinitivaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property RegularizacionAnualDeduccion() As String
                Get
                    Return Me.regularizacionAnualDeduccionField
                End Get
                Set(ByVal value As String)
                    Me.regularizacionAnualDeduccionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property IdentificacionEntrega() As String
                Get
                    Return Me.identificacionEntregaField
                End Get
                Set(ByVal value As String)
                    Me.identificacionEntregaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property RegularizacionDeduccionEfectuada() As String
                Get
                    Return Me.regularizacionDeduccionEfectuadaField
                End Get
                Set(ByVal value As String)
                    Me.regularizacionDeduccionEfectuadaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property RefExterna() As String
                Get
                    Return Me.refExternaField
                End Get
                Set(ByVal value As String)
                    Me.refExternaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property NumRegistroAcuerdoFacturacion() As String
                Get
                    Return Me.numRegistroAcuerdoFacturacionField
                End Get
                Set(ByVal value As String)
                    Me.numRegistroAcuerdoFacturacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
                Get
                    Return Me.entidadSucedidaField
                End Get
                Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                    Me.entidadSucedidaField = value
                End Set
            End Property

    #End Region

        End Class

    ' IDFacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
        Partial Public Class IDFacturaRecibidaType

    #Region "Attributes"

            ''' <summary>
            ''' The issuer is a choice between NIF and IDOtro, held in IDEmisorFactura.Item. Read its
            ''' type before using it.
            ''' </summary>
            Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

            Private numSerieFacturaEmisorField As String

            ''' <summary>
            ''' This stays Nothing when the reply has no NumSerieFacturaEmisorResumenFin element. It is
            ''' independent of NumSerieFacturaEmisor.
            ''' </summary>
            Private numSerieFacturaEmisorResumenFinField As String

            ''' <summary>
            ''' The issue date is kept as the text received, with no DateTime conversion.
            ''' </summary>
            Private fechaExpedicionFacturaEmisorField As String

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
                Get
                    Return Me.iDEmisorFacturaField
                End Get
                Set(ByVal value As IDFacturaRecibidaTypeIDEmisorFactura)
                    Me.iDEmisorFacturaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property NumSerieFacturaEmisor() As String
                Get
                    Return Me.numSerieFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.numSerieFacturaEmisorField = value
                End Set
            End Property

            '''<remarks/>
            Public Property NumSerieFacturaEmisorResumenFin() As String
                Get
                    Return Me.numSerieFacturaEmisorResumenFinField
                End Get
                Set(ByVal value As String)
                    Me.numSerieFacturaEmisorResumenFinField = value
                End Set
            End Property

            '''<remarks/>
            Public Property FechaExpedicionFacturaEmisor() As String
                Get
                    Return Me.fechaExpedicionFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.fechaExpedicionFacturaEmisorField = value
                End Set
            End Property

    #End Region

        End Class

    ' ClaveOperacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' IDFacturaConsulta2Type: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Invoice identifier without an issuer, holding only number and date. It is used by
    ''' LRFiltroEmitidasType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta2Type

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

        ''' <summary>
        ''' Plain text, sent unchanged. Any date layout is the caller's responsibility, as with
        ''' IDFacturaConsulta1Type.FechaExpedicionFacturaEmisor.
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' IDFacturaExpedidaBCType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaBCType

        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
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

    ' TipoPeriodoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' The XML text comes from the XmlEnum attribute, not the member name: Item0A is written as
    ''' "0A" and Item1T as "1T". A variable of this type that is never set holds 0, which is Item01,
    ''' and is written as "01".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' IDFacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' ClavePaginacionBienType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Pagination key for capital goods. It carries the issuer, number and date of the invoice plus
    ''' IdentificacionBien, so two keys for the same invoice differ only by IdentificacionBien. All
    ''' four values are plain strings and are sent unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienType

        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Private identificacionBienField As String

        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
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

        ''' <summary>
        ''' Plain text, sent unchanged. The serializer does no date conversion or check.
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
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
    End Class

    ' LRFiltroCobrosMetalicoTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Anonymous content of the ClavePaginacion element of LRFiltroCobrosMetalicoType. It is the
    ''' same shape as LRFiltroAgenciasViajesTypeClavePaginacion but a distinct .NET type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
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

    ' LRFiltroOperacionesSegurosTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' AnonymousType maps this class to an inline type inside the ClavePaginacion element. No
    ''' xsi:type name is written for it, and it cannot be referenced by name elsewhere.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' This Contraparte is PersonaFisicaJuridicaType, not the ContraparteConsultaType used by
        ''' the filter, so one cannot be assigned to the other.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' No Specified flag accompanies this ClaveOperacion, so its inclusion is not switched the
        ''' way the filter's own ClaveOperacion is.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Consultaresp.vb
    ''' <summary>
    ''' Inline type of the response's PeriodoLiquidacion element. It has no name of its own in the
    ''' schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Ejercicio is text. It is written and read verbatim, with no parsing or range check.
        ''' </summary>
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

    ' IndicadorPaginacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' This type is in the RespuestaConsultaLR namespace, so it is only read from query answers; S
    ''' is 0, so an unset variable reads as S.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Enum IndicadorPaginacionType

        S

        N
    End Enum

    ' ResultadoConsultaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
    End Enum

    ' EstadoFactura2Type: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class EstadoFactura2Type

    #Region "Attributes"

            ''' <summary>
            ''' This status block is shared by the capital goods, cash payment, travel agency, insurance
            ''' and intra-community records in this file. A change here affects every one of them. The
            ''' timestamp stays as the text received, with no DateTime conversion, so parsing, culture
            ''' and time zone are left to the caller.
            ''' </summary>
            Private timestampUltimaModificacionField As String

            Private estadoRegistroField As EstadoRegistroSIIType1

            ''' <summary>
            ''' The property declares this as xsd:integer. It is held as a String so any number of
            ''' digits round-trips without Int32 or Int64 overflow. Nothing means the reply carried no
            ''' CodigoErrorRegistro element. Convert it yourself, and do not assume it fits in an Int32.
            ''' </summary>
            Private codigoErrorRegistroField As String

            Private descripcionErrorRegistroField As String

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property TimestampUltimaModificacion() As String
                Get
                    Return Me.timestampUltimaModificacionField
                End Get
                Set(ByVal value As String)
                    Me.timestampUltimaModificacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EstadoRegistro() As EstadoRegistroSIIType1
                Get
                    Return Me.estadoRegistroField
                End Get
                Set(ByVal value As EstadoRegistroSIIType1)
                    Me.estadoRegistroField = value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
            Public Property CodigoErrorRegistro() As String
                Get
                    Return Me.codigoErrorRegistroField
                End Get
                Set(ByVal value As String)
                    Me.codigoErrorRegistroField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DescripcionErrorRegistro() As String
                Get
                    Return Me.descripcionErrorRegistroField
                End Get
                Set(ByVal value As String)
                    Me.descripcionErrorRegistroField = value
                End Set
            End Property

    #End Region

        End Class

    ' DatosPresentacion2Type: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

    ' RespuestaDetOperIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class RespuestaDetOperIntracomunitariaType

    #Region "Attributes"

            Private contraparteField As PersonaFisicaJuridicaType

            ''' <summary>
            ''' The intra-community detail is Nothing when the reply has no DetOperIntracomunitarias
            ''' element, even if Contraparte is present.
            ''' </summary>
            Private detOperIntracomunitariasField As OperacionIntracomunitariaType

    #End Region

    #Region "Properties"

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
            Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
                Get
                    Return Me.detOperIntracomunitariasField
                End Get
                Set(ByVal value As OperacionIntracomunitariaType)
                    Me.detOperIntracomunitariasField = value
                End Set
            End Property

    #End Region

        End Class

    ' EstadoRegistroType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Correcto and Incorrecto also occur in EstadoEnvioType, with matching numbers 0 and 2, but
    ''' the middle members differ by name. Converting by name fails for AceptadoConErrores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Enum EstadoRegistroType

        Correcto

        AceptadoConErrores

        Incorrecto

        <System.Xml.Serialization.XmlIgnore()> CorrectoConErrores = AceptadoConErrores
        End Enum

    ' RegistroDuplicadoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class RegistroDuplicadoType

        Private estadoRegistroField As EstadoRegistroSIIType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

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
    End Class

    ' RespuestaOperacionesSegurosBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' Reply to a cancellation. This is the only reply class here that carries ClaveOperacion; the
    ''' travel agency and cash replies have the same members without it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaType

    	Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

    	Private contraparteField As PersonaFisicaJuridicaType

    	Private claveOperacionField As ClaveOperacionType

    	''' <summary>
    	''' This enum is not nullable. If a reply lacks the element, the property keeps the enum's zero
    	''' value, so an absent element cannot be told apart from that value.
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
    	''' Kept as a String marked as xs:integer, so no .NET numeric range applies to the code. The
    	''' property stays Nothing when the reply has no such element.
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

    	''' <summary>
    	''' Nothing when the reply carries no CSV element.
    	''' </summary>
    	Public Property CSV() As String
    		Get
    			Return Me.cSVField
    		End Get
    		Set
    			Me.cSVField = value
    		End Set
    	End Property
    End Class

    ' RespuestaMetalicoBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' Same layout as RespuestaOperacionesSegurosBajaType, minus ClaveOperacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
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
    	''' Same rules as CodigoErrorRegistro in RespuestaOperacionesSegurosBajaType: text marked as
    	''' xs:integer, and Nothing when absent.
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

    ' RespuestaExpedidaBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaExpedidaBajaType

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

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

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

    ' RespuestaAgenciasViajesBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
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
    	''' Same rules as CodigoErrorRegistro in RespuestaOperacionesSegurosBajaType: text marked as
    	''' xs:integer, and Nothing when absent.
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

    ' RespuestaBienBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaType

        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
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

    ' RespuestaRecibidaBajaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaBajaType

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

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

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

    ' RespuestaRecibidaPagoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaPagoType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
    End Class

    ' RegistroRespuestaConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class RegistroRespuestaConsultaAgenciasViajesType

    #Region "Attributes"

            ''' <summary>
            ''' Travel agency data reuses RespuestaCobrosMetalicoType, the same class used for cash
            ''' payments. Any change to that class changes both kinds of record.
            ''' </summary>
            Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

            Private datosPresentacionField As DatosPresentacion2Type

            Private estadoAgenciasViajesField As EstadoFactura2Type

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
                Get
                    Return Me.datosAgenciasViajesField
                End Get
                Set(ByVal value As RespuestaCobrosMetalicoType)
                    Me.datosAgenciasViajesField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EstadoAgenciasViajes() As EstadoFactura2Type
                Get
                    Return Me.estadoAgenciasViajesField
                End Get
                Set(ByVal value As EstadoFactura2Type)
                    Me.estadoAgenciasViajesField = value
                End Set
            End Property

    #End Region

        End Class

    ' LRFiltroInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroInmueblesAdicionalesType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaBienesType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class RegistroRespuestaConsultaBienesType

    #Region "Attributes"

            ''' <summary>
            ''' The capital goods record carries the same invoice identifier, presentation data and
            ''' status as the intra-community record. Only the data part differs.
            ''' </summary>
            Private iDFacturaField As IDFacturaComunitariaType

            Private datosBienInversionField As BienDeInversionType

            Private datosPresentacionField As DatosPresentacion2Type

            Private estadoFacturaField As EstadoFactura2Type

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property IDFactura() As IDFacturaComunitariaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaComunitariaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosBienInversion() As BienDeInversionType
                Get
                    Return Me.datosBienInversionField
                End Get
                Set(ByVal value As BienDeInversionType)
                    Me.datosBienInversionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EstadoFactura() As EstadoFactura2Type
                Get
                    Return Me.estadoFacturaField
                End Get
                Set(ByVal value As EstadoFactura2Type)
                    Me.estadoFacturaField = value
                End Set
            End Property

    #End Region

        End Class

    ' LRFiltroCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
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

    ' RegistroRespuestaConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaEmitidasType

        Private iDFacturaField As IDFacturaExpedidaType

        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFacturaType

        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaType)
                Me.datosFacturaEmitidaField = value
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

    ' RegistroRespuestaConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class RegistroRespuestaConsultaRecibidasType

    #Region "Attributes"

            ''' <summary>
            ''' Received invoices use EstadoFacturaType, not the EstadoFactura2Type of the other records
            ''' here, so status handling cannot be shared through one type. This is also the only record
            ''' here with DatosDescuadreContraparte.
            ''' </summary>
            Private iDFacturaField As IDFacturaRecibidaType

            Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

            Private datosPresentacionField As DatosPresentacion2Type

            ''' <summary>
            ''' Any of these five parts can be Nothing when its element is missing from the reply, so
            ''' check each before reading deeper.
            ''' </summary>
            Private estadoFacturaField As EstadoFacturaType

            Private datosDescuadreContraparteField As DatosDescuadreContraparteType

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property IDFactura() As IDFacturaRecibidaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaRecibidaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
                Get
                    Return Me.datosFacturaRecibidaField
                End Get
                Set(ByVal value As FacturaRespuestaRecibidaType)
                    Me.datosFacturaRecibidaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EstadoFactura() As EstadoFacturaType
                Get
                    Return Me.estadoFacturaField
                End Get
                Set(ByVal value As EstadoFacturaType)
                    Me.estadoFacturaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
                Get
                    Return Me.datosDescuadreContraparteField
                End Get
                Set(ByVal value As DatosDescuadreContraparteType)
                    Me.datosDescuadreContraparteField = value
                End Set
            End Property

    #End Region

        End Class

    ' RegistroRespuestaConsultaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class RegistroRespuestaConsultaOperacionesSegurosType

    #Region "Attributes"

            ''' <summary>
            ''' Every field here is Nothing until the matching element is read. DatosPresentacion and
            ''' the status use the same types as the other record classes, so code that reads them can
            ''' be shared.
            ''' </summary>
            Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

            Private datosPresentacionField As DatosPresentacion2Type

            Private estadoOperacionesSegurosField As EstadoFactura2Type

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
                Get
                    Return Me.datosOperacionesSegurosField
                End Get
                Set(ByVal value As RespuestaOperacionesSegurosType1)
                    Me.datosOperacionesSegurosField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
                Get
                    Return Me.estadoOperacionesSegurosField
                End Get
                Set(ByVal value As EstadoFactura2Type)
                    Me.estadoOperacionesSegurosField = value
                End Set
            End Property

    #End Region

        End Class

    ' RegistroRespuestaConsultaPagosType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    ''' <summary>
    ''' This type is declared in the query-response namespace and holds one payment together with
    ''' the details of when it was filed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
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

    ' LRFiltroPagosType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroPagosType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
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

    ' RegistroRespuestaConsultaInmueblesAdicionalesType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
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

    ' RegistroRespuestaConsultaCobrosType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    ''' <summary>
    ''' This type mirrors the payments type, but its data element is named DatosCobro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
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

    ' RegistroRespuestaConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class RegistroRespuestaConsultaCobrosMetalicoType

    #Region "Attributes"

            ''' <summary>
            ''' This has the same shape as the travel agency record, but under the element names
            ''' DatosCobroMetalico and EstadoCobroMetalico. Sharing a type does not make the XML element
            ''' names interchangeable.
            ''' </summary>
            Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

            Private datosPresentacionField As DatosPresentacion2Type

            Private estadoCobroMetalicoField As EstadoFactura2Type

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
                Get
                    Return Me.datosCobroMetalicoField
                End Get
                Set(ByVal value As RespuestaCobrosMetalicoType)
                    Me.datosCobroMetalicoField = value
                End Set
            End Property

            '''<remarks/>
            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EstadoCobroMetalico() As EstadoFactura2Type
                Get
                    Return Me.estadoCobroMetalicoField
                End Get
                Set(ByVal value As EstadoFactura2Type)
                    Me.estadoCobroMetalicoField = value
                End Set
            End Property

    #End Region

        End Class

    ' IDFacturaComunitariaTypeIDEmisorFactura: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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
        ''' The runtime type of Item picks the element. A String is written as NIF, an IDOtroType as
        ''' IDOtro, and Nothing as neither. Any other type makes serialization throw
        ''' InvalidOperationException.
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

    ' IDOtroType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDOtroType

        Private codigoPaisField As CountryType2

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
        ''' When False, CodigoPais is left out of the XML even if it was assigned. After reading a
        ''' message, it tells whether the element was present.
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

        ''' <summary>
        ''' An enum without a Specified companion is always written. If it was never assigned, the
        ''' enum's zero value is sent.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeClaveDeclarado

        D = 0

        R = 1
    End Enum

    ' IDFacturaConsulta1TypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Anonymous content of IDEmisorFactura inside IDFacturaConsulta1Type. It has the same shape as
    ''' ClavePaginacionBienTypeIDEmisorFactura but is a separate .NET type. To move an issuer
    ''' between them, copy NombreRazon and Item field by field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura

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
        ''' The runtime type of the value picks the element name. A String is written as NIF and an
        ''' IDOtroType as IDOtro. Any other type makes XmlSerializer throw InvalidOperationException
        ''' when the object is written. Nothing writes neither element, leaving only NombreRazon to
        ''' identify the issuer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' SituacionInmuebleType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' TipoConDesgloseType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' PrestacionServicios uses the TipoSinDesglosePrestacionType branch, while Entrega reuses
    ''' TipoSinDesgloseType. The two branches are not interchangeable. The PrestacionServicios
    ''' branch ends in DetalleIVAEmitidaPrestacionType, so moving a breakdown across drops
    ''' TipoRecargoEquivalencia and CuotaRecargoEquivalencia.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class TipoConDesgloseType

        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        Private entregaField As TipoSinDesgloseType

        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set(value As TipoSinDesglosePrestacionType)
                Me.prestacionServiciosField = value
            End Set
        End Property

        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set(value As TipoSinDesgloseType)
                Me.entregaField = value
            End Set
        End Property
    End Class

    ' TipoSinDesgloseType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Splits an amount into subject and not-subject parts. Either part may be Nothing, and its
    ''' element is then left out. The same class is also used as Entrega inside TipoConDesgloseType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class TipoSinDesgloseType

        Private sujetaField As SujetaType

        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set(value As SujetaType)
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    ' DetalleIVARecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
        Partial Public Class DetalleIVARecibidaType

    #Region "Attributes"

            Private tipoImpositivoField As String

            Private baseImponibleField As String

            Private cuotaSoportadaField As String

            Private tipoRecargoEquivalenciaField As String

            Private cuotaRecargoEquivalenciaField As String

            ''' <summary>
            ''' The REAGYP percentage and amount exist only on DesgloseIVA entries. Both are Nothing
            ''' when the reply leaves them out.
            ''' </summary>
            Private porcentCompensacionREAGYPField As String

            Private importeCompensacionREAGYPField As String

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property TipoImpositivo() As String
                Get
                    Return Me.tipoImpositivoField
                End Get
                Set(ByVal value As String)
                    Me.tipoImpositivoField = value
                End Set
            End Property

            '''<remarks/>
            Public Property BaseImponible() As String
                Get
                    Return Me.baseImponibleField
                End Get
                Set(ByVal value As String)
                    Me.baseImponibleField = value
                End Set
            End Property

            '''<remarks/>
            Public Property CuotaSoportada() As String
                Get
                    Return Me.cuotaSoportadaField
                End Get
                Set(ByVal value As String)
                    Me.cuotaSoportadaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property TipoRecargoEquivalencia() As String
                Get
                    Return Me.tipoRecargoEquivalenciaField
                End Get
                Set(ByVal value As String)
                    Me.tipoRecargoEquivalenciaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property CuotaRecargoEquivalencia() As String
                Get
                    Return Me.cuotaRecargoEquivalenciaField
                End Get
                Set(ByVal value As String)
                    Me.cuotaRecargoEquivalenciaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property PorcentCompensacionREAGYP() As String
                Get
                    Return Me.porcentCompensacionREAGYPField
                End Get
                Set(ByVal value As String)
                    Me.porcentCompensacionREAGYPField = value
                End Set
            End Property

            '''<remarks/>
            Public Property ImporteCompensacionREAGYP() As String
                Get
                    Return Me.importeCompensacionREAGYPField
                End Get
                Set(ByVal value As String)
                    Me.importeCompensacionREAGYPField = value
                End Set
            End Property

    #End Region

        End Class

    ' DetalleIVARecibida2Type: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
        Partial Public Class DetalleIVARecibida2Type

    #Region "Attributes"

            ''' <summary>
            ''' This class has the same first five fields as DetalleIVARecibidaType but lacks the REAGYP
            ''' fields. No inheritance links the two, so code written for one type does not accept the
            ''' other.
            ''' </summary>
            Private tipoImpositivoField As String

            Private baseImponibleField As String

            Private cuotaSoportadaField As String

            Private tipoRecargoEquivalenciaField As String

            Private cuotaRecargoEquivalenciaField As String

    #End Region

    #Region "Properties"

            '''<remarks/>
            Public Property TipoImpositivo() As String
                Get
                    Return Me.tipoImpositivoField
                End Get
                Set(ByVal value As String)
                    Me.tipoImpositivoField = value
                End Set
            End Property

            '''<remarks/>
            Public Property BaseImponible() As String
                Get
                    Return Me.baseImponibleField
                End Get
                Set(ByVal value As String)
                    Me.baseImponibleField = value
                End Set
            End Property

            '''<remarks/>
            Public Property CuotaSoportada() As String
                Get
                    Return Me.cuotaSoportadaField
                End Get
                Set(ByVal value As String)
                    Me.cuotaSoportadaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property TipoRecargoEquivalencia() As String
                Get
                    Return Me.tipoRecargoEquivalenciaField
                End Get
                Set(ByVal value As String)
                    Me.tipoRecargoEquivalenciaField = value
                End Set
            End Property

            '''<remarks/>
            Public Property CuotaRecargoEquivalencia() As String
                Get
                    Return Me.cuotaRecargoEquivalenciaField
                End Get
                Set(ByVal value As String)
                    Me.cuotaRecargoEquivalenciaField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaMetalicoTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Anonymous schema type tied to RespuestaMetalicoType. Ejercicio is text, and Periodo uses
        ''' the shared TipoPeriodoType.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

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

    ' RespuestaBienTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Anonymous schema type tied to RespuestaBienType, and not interchangeable with the other
        ''' period classes.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' RespuestaAgenciasViajesTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Gipuzkoa.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' The schema declares this period type anonymously, so it binds only as the
        ''' PeriodoLiquidacion of RespuestaAgenciasViajesType. The same-shaped period classes of the
        ''' other reply lines are distinct types and cannot be assigned to one another. Ejercicio
        ''' arrives as text and must be converted before any arithmetic.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
        Partial Public Class IDFacturaRecibidaTypeIDEmisorFactura

    #Region "Attributes"

            ''' <summary>
            ''' The XML element name picks the runtime type. An IDOtro child arrives as an IDOtroType
            ''' and a NIF child as a String, so test with TypeOf before casting. Assigning any other
            ''' type makes serialization fail, since only these two element names are mapped. Nothing
            ''' means neither child was present.
            ''' </summary>
            Private itemField As Object

    #End Region

    #Region "Properties"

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

    #End Region

        End Class

    ' IDFacturaExpedidaBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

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

    ' IDFacturaExpedidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' ClavePaginacionBienTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/LR_gipuzkoa.vb
    ''' <summary>
    ''' Anonymous issuer content of ClavePaginacionBienType. It is not interchangeable with
    ''' IDFacturaConsulta1TypeIDEmisorFactura despite the identical members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienTypeIDEmisorFactura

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
        ''' Same choice rule as the Item of IDFacturaConsulta1TypeIDEmisorFactura. String becomes
        ''' NIF, IDOtroType becomes IDOtro, any other type fails at serialization, and Nothing omits
        ''' both.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EstadoRegistroSIIType", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum EstadoRegistroSIIType

        Correcta

        AceptadaConErrores

        Anulada
    End Enum

    ' RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    ''' <summary>
    ''' Inline type of PeriodoLiquidacion in this reply. The classes for the travel agency and cash
    ''' replies have the same members but are separate types, so an instance of one cannot be assigned
    ''' to the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

    	''' <summary>
    	''' Ejercicio is plain text, written as given and not checked here.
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

    ' RespuestaMetalicoBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion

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

    ' RespuestaAgenciasViajesBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/Servicios_Web_SII_Gipuzkoa_V06_0_Lote.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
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

    ' RespuestaBienBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/RespuestaSuministro.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaTypePeriodoLiquidacion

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

    ' RespuestaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/cSii_OpIntracomunitarias_Gipuzkoa_data.vb
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
         System.SerializableAttribute(),  _
         System.Diagnostics.DebuggerStepThroughAttribute(),  _
         System.ComponentModel.DesignerCategoryAttribute("code"),  _
         System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
        Partial Public Class RespuestaCobrosMetalicoType

    #Region "Attributes"

            ''' <summary>
            ''' The counterparty, the total and EntidadSucedida are each optional from this class's
            ''' point of view. An element missing from the reply leaves its field Nothing.
            ''' </summary>
            Private contraparteField As PersonaFisicaJuridicaType

            ''' <summary>
            ''' The amount is kept as the exact text of the reply, so trailing zeros such as the two
            ''' decimals in "1500.00" survive. If the text uses a dot separator, as that example does,
            ''' convert it with the invariant culture. A culture whose decimal separator is a comma
            ''' would misread the value.
            ''' </summary>
            Private importeTotalField As String

            Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    #End Region

    #Region "Properties"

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
            Public Property ImporteTotal() As String
                Get
                    Return Me.importeTotalField
                End Get
                Set(ByVal value As String)
                    Me.importeTotalField = value
                End Set
            End Property

            '''<remarks/>
            Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
                Get
                    Return Me.entidadSucedidaField
                End Get
                Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                    Me.entidadSucedidaField = value
                End Set
            End Property

    #End Region

        End Class

    ' EstadoFacturaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class EstadoFacturaType

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        Private timestampEstadoCuadreField As String

        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType1

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set(ByVal value As String)
                Me.timestampEstadoCuadreField = value
            End Set
        End Property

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

    ' DatosDescuadreContraparteType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/ConsultaGipuzkoa.Designer.vb
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class DatosDescuadreContraparteType

        Private sumBaseImponibleISPField As String

        Private sumBaseImponibleField As String

        Private sumCuotaField As String

        Private sumCuotaRecargoEquivalenciaField As String

        Private importeTotalField As String

        Public Property SumBaseImponibleISP() As String
            Get
                Return Me.sumBaseImponibleISPField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleISPField = value
            End Set
        End Property

        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleField = value
            End Set
        End Property

        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaField = value
            End Set
        End Property

        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaRecargoEquivalenciaField = value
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
    End Class

    ' RespuestaOperacionesSegurosType1: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    ''' <summary>
    ''' The XML type name is RespuestaOperacionesSegurosType; the trailing 1 exists only in .NET.
    ''' The class can be renamed without changing the wire format, as long as TypeName stays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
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

        ''' <summary>
        ''' ClaveOperacion is always written, because it is an enum with no Specified companion.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' ImporteTotal is text and is sent exactly as formatted by the caller.
        ''' </summary>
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

    ' DatosPagoCobroType: from 098_CyrinexExpertisBusinessSIIOpIntr/src/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType

        ''' <summary>
        ''' Fecha is a plain string, sent unchanged.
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

        ''' <summary>
        ''' The amount is text and goes out exactly as the caller formatted it, so the decimal
        ''' separator and the number of decimals are decided before assignment. For example, 1234.5
        ''' formatted under a culture with a decimal comma becomes "1234,5".
        ''' </summary>
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

        ''' <summary>
        ''' This is a value type with no Specified companion, so Medio is always written. When
        ''' unset, it sends the enum's zero value.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' TipoSinDesglosePrestacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Same layout as TipoSinDesgloseType, except that Sujeta is a SujetaPrestacionType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class TipoSinDesglosePrestacionType

        Private sujetaField As SujetaPrestacionType

        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set(value As SujetaPrestacionType)
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    ' NoSujetaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Two not-subject amounts as text. A Nothing string omits its element rather than writing an
    ''' empty one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class NoSujetaType

        Private importePorArticulos7_14_OtrosField As String

        Private importeTAIReglasLocalizacionField As String

        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set(value As String)
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set(value As String)
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class

    ' SujetaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Exempt lines go in an Exenta wrapper with one DetalleExenta each, while the non-exempt part
    ''' is a single object. This class accepts both at once and does not require either one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class SujetaType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(value As SujetaTypeNoExenta)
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' SujetaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Mirrors SujetaType, with its own NoExenta class so the VAT lines can use the type without
    ''' surcharge fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class SujetaPrestacionType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaPrestacionTypeNoExenta

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(value As SujetaPrestacionTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    ' SujetaTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Inline schema type. DesgloseIVA is written as a wrapper with one DetalleIVA element per
    ''' entry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class SujetaTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(value As DetalleIVAEmitidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' DetalleExentaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DetalleExentaType

        ''' <summary>
        ''' CausaExencion is optional through its Specified flag, while BaseImponible is written
        ''' whenever it is not Nothing. A line read without a CausaExencion element keeps the type's
        ''' default with CausaExencionSpecified False.
        ''' </summary>
        Private causaExencionField As CausaExencionType

        Private causaExencionFieldSpecified As Boolean

        Private baseImponibleField As String

        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set(value As CausaExencionType)
                Me.causaExencionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set(value As Boolean)
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(value As String)
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    ' SujetaPrestacionTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' Inline schema type. Each DesgloseIVA entry is written as a DetalleIVA element inside a
    ''' DesgloseIVA wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class SujetaPrestacionTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(value As DetalleIVAEmitidaPrestacionType())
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum TipoOperacionSujetaNoExentaType

        S1 = 0

        S2 = 1

        S3 = 2
    End Enum

    ' DetalleIVAEmitidaType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' One VAT line, every value as text. Nothing here computes CuotaRepercutida from the rate and
    ''' base. If TipoImpositivo holds a percentage such as "21" and BaseImponible "100.00", the
    ''' caller must compute and set the quota of 21.00. Only this type carries the two equivalence
    ''' surcharge fields; DetalleIVAEmitidaPrestacionType has neither.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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
            Set(value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property

        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    ' CausaExencionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/OpIntracomunitarias.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum CausaExencionType

        E1

        E2

        E3

        E4

        E5

        E6
    End Enum

    ' DetalleIVAEmitidaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/OpIntracomunitarias/gipuzkoa/OperacionesIntracomunitarias.vb
    ''' <summary>
    ''' VAT line without the equivalence surcharge pair. Values are text and are not checked against
    ''' each other here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DetalleIVAEmitidaPrestacionType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(value As String)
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
