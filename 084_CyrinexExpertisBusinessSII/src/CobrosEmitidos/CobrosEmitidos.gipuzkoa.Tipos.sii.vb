Option Strict Off
Option Explicit On

' The gipuzkoa agency's contract (CobrosEmitidos) that the SII screens (055) call: its proxy and the types
' it sends and receives, one copy each, taken from the web-reference copies of this contract
' (the gipuzkoa sub-folder and the regional parts).
Namespace CobrosEmitidos.gipuzkoa

    ' siiService: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' SOAP client for submitting and querying collections. The XmlInclude list tells the
    ''' serializer about these types so they are known when serializing and parsing messages. Both
    ''' operations use the Bare parameter style, so the argument object itself becomes the SOAP body
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroCobrosEmitidas.wsd"& _ 
        "l"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionCobrosPagos)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaCobrosPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Created on the first async call and reused for later ones.
        ''' </summary>
        Private SuministroLRCobrosEmitidasOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRCobrosEmitidasOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Tracks whether the caller chose UseDefaultCredentials themselves. When it is False, the
        ''' Url setter may switch off credentials that were enabled automatically.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so changing the settings file
            ' redirects every new instance.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_CobrosEmitidos_gipuzkoa_siiService
            ' A localhost endpoint gets the current Windows credentials by default. That choice is
            ' marked as not explicit so that moving to a remote Url can undo it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the default credential setting counts as explicit, so the
                ' Url setter never changes it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' This test reads MyBase.Url before the assignment below, so it compares the old
                ' endpoint with the new one. Credentials are dropped only when moving from an
                ' automatically trusted localhost endpoint to a non-local one. A caller's own
                ' choice is never overridden.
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
                ' Any explicit assignment, even False, stops the Url setter from changing
                ' credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        '''<remarks/>
        Public Event SuministroLRCobrosEmitidasCompleted As SuministroLRCobrosEmitidasCompletedEventHandler

        '''<remarks/>
        Public Event ConsultaLRCobrosEmitidasCompleted As ConsultaLRCobrosEmitidasCompletedEventHandler

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRCobrosEmitidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosEmitidas", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosEmitidas", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRCobrosEmitidasType
            ' Blocking call. A SOAP fault returned by the service surfaces as an exception, not as
            ' a response object. The operation name must match the method name that Invoke
            ' resolves.
            Dim results() As Object = Me.Invoke("SuministroLRCobrosEmitidas", New Object() {SuministroLRCobrosEmitidas1})
            Return CType(results(0),RespuestaLRCobrosEmitidasType)
        End Function

        '''<remarks/>
        Public Overloads Sub SuministroLRCobrosEmitidasAsync(ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas)
            ' Passes Nothing as userState, so the call cannot be told apart from others in the
            ' completed event or cancelled individually.
            Me.SuministroLRCobrosEmitidasAsync(SuministroLRCobrosEmitidas1, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SuministroLRCobrosEmitidasAsync(ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas, ByVal userState As Object)
            ' The delegate is created once and shared by all pending submission calls.
            If (Me.SuministroLRCobrosEmitidasOperationCompleted Is Nothing) Then
                Me.SuministroLRCobrosEmitidasOperationCompleted = AddressOf Me.OnSuministroLRCobrosEmitidasOperationCompleted
            End If
            ' The completed event returns userState as UserState, and CancelAsync uses it to find
            ' this call.
            Me.InvokeAsync("SuministroLRCobrosEmitidas", New Object() {SuministroLRCobrosEmitidas1}, Me.SuministroLRCobrosEmitidasOperationCompleted, userState)
        End Sub

        Private Sub OnSuministroLRCobrosEmitidasOperationCompleted(ByVal arg As Object)
            ' With no subscriber the outcome is dropped, including any error. VB generates the
            ' SuministroLRCobrosEmitidasCompletedEvent backing field for the event.
            If (Not (Me.SuministroLRCobrosEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results may be Nothing when Error is set. The event args only index into it when
                ' Result is read, after the exception check.
                RaiseEvent SuministroLRCobrosEmitidasCompleted(Me, New SuministroLRCobrosEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRCobrosEmitidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaCobros As ConsultaCobrosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaCobros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaCobrosType
            ' Blocking query call. The parameter's element name comes from the ConsultaCobros
            ' parameter name, because the attribute sets only the namespace.
            Dim results() As Object = Me.Invoke("ConsultaLRCobrosEmitidas", New Object() {ConsultaCobros})
            Return CType(results(0),RespuestaConsultaCobrosType)
        End Function

        '''<remarks/>
        Public Overloads Sub ConsultaLRCobrosEmitidasAsync(ByVal ConsultaCobros As ConsultaCobrosType)
            ' As with the submission overload, a Nothing userState leaves the call anonymous.
            Me.ConsultaLRCobrosEmitidasAsync(ConsultaCobros, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub ConsultaLRCobrosEmitidasAsync(ByVal ConsultaCobros As ConsultaCobrosType, ByVal userState As Object)
            ' Kept separate from the submission delegate so each operation raises its own
            ' completed event.
            If (Me.ConsultaLRCobrosEmitidasOperationCompleted Is Nothing) Then
                Me.ConsultaLRCobrosEmitidasOperationCompleted = AddressOf Me.OnConsultaLRCobrosEmitidasOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRCobrosEmitidas", New Object() {ConsultaCobros}, Me.ConsultaLRCobrosEmitidasOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRCobrosEmitidasOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, query results and errors are discarded.
            If (Not (Me.ConsultaLRCobrosEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRCobrosEmitidasCompleted(Me, New ConsultaLRCobrosEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels only the pending call started with an equal userState.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether an endpoint counts as local for credential defaulting. Nothing or an
        ''' empty URL returns False before any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A value that is not an absolute URI makes this constructor throw, so the constructor
            ' and Url setter fail on a malformed endpoint.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ' SuministroLRCobrosEmitidas: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' Root request element for a collection submission: the inherited Cabecera, then one
    ''' RegistroLRCobros element per array item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class SuministroLRCobrosEmitidas
        Inherits SuministroInformacionCobrosPagos

        ''' <summary>
        ''' The XmlElement attribute on the array writes each item as a repeated RegistroLRCobros
        ''' element with no wrapper. A Nothing array writes no records.
        ''' </summary>
        Private registroLRCobrosField() As LRCobrosEmitidasType

        '''<remarks/>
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

    ' ConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class ConsultaCobrosType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        Private filtroConsultaCobrosField As LRFiltroCobrosType

        ''' <summary>
        ''' The element name FiltroConsultaCobros comes from this property. The filter travels
        ''' inside the ConsultaCobrosType content after the inherited elements.
        ''' </summary>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    ' RespuestaLRCobrosEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/bizkaia/RespuestaSuministro.Designer.vb (its XML namespaces those of this agency)
       <System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
       ComponentModel.DesignerCategory("code")> _
       Partial Public Class RespuestaLRCobrosEmitidasType
           Inherits RespuestaCobrosPagosType

           Private respuestaLineaField() As RespuestaExpedidaCobroType

           <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
           Public Property RespuestaLinea() As RespuestaExpedidaCobroType()
               Get
                   Return Me.respuestaLineaField
               End Get
               Set(ByVal Value As RespuestaExpedidaCobroType())
                   Me.respuestaLineaField = Value
               End Set
           End Property
       End Class

    ' FacturaRespuestaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/FacturaRespuestaType.vb
    ''' <summary>
    ''' Common fields of every invoice in the ledger answer. The XmlInclude list names the four derived
    ''' entries, and xsi:type tells them apart in the XML. A new derived type must be added to this
    ''' list, or the serializer cannot handle it behind this base type.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaType

        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' TipoRectificativa reaches the XML only when this flag is True. A new object starts with it
        ''' False, so a value set without the flag is lost on writing.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Nothing leaves out the FacturasAgrupadas wrapper entirely. An empty array writes an empty
        ''' wrapper, so the two cases produce different XML.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' Same wrapper rules as FacturasAgrupadas, with each item written as IDFacturaRectificada.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' This has no Specified companion. It is written on its own terms, whether or not
        ''' TipoRectificativa is flagged.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        Private fechaOperacionField As String

        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Each additional key has its own flag, independent of the main key and of the other
        ''' additional key. Adicional2 can therefore be written without Adicional1.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Amounts are held as text as read, so no rounding or number formatting is applied in either
        ''' direction. Any parse is the caller's job, and the caller must choose the culture.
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

        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set
                Me.facturasAgrupadasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>  _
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

        ''' <summary>
        ''' The XML name contains dots that a property name cannot carry, so it is set explicitly here.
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
        ''' Like the other flags in this class: Macrodato is written only when this is True.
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

    ' RespuestaCobrosPagosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaSuministro.vb
    <System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRPagosRecibidasType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRCobrosEmitidasType))> _
      Partial Public Class RespuestaCobrosPagosType

        ''' <summary>
        ''' The XmlInclude list above covers only the two subclasses named there. Any further
        ''' subclass must be added there before it can be read or written through this base type.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' The header type is declared in the SuministroInformacion.xsd namespace. The reply
        ''' elements themselves are in RespuestaSuministro.xsd, so one document mixes both.
        ''' </summary>
        Private cabeceraField As CabeceraSiiCobrosPagos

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

        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiCobrosPagos)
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

    ' RespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
      <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
      Partial Public Class RespuestaConsultaCobrosType
          Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaFacturaCobrosType

          ''' <summary>
          ''' Records arrive as repeated RegistroRespuestaConsultaCobros siblings with no wrapper
          ''' element. The array keeps document order.
          ''' </summary>
          Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
          ''' <summary>
          ''' The key is held as a Double. Whole numbers are exact only up to 2^53
          ''' (9,007,199,254,740,992). Beyond that, the key sent back for the next page may differ
          ''' from the one received.
          ''' </summary>
          Private clavePaginacionField As Double
          Private clavePaginacionFieldSpecified As Boolean

          <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
          Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
              Get
                  Return Me.registroRespuestaConsultaCobrosField
              End Get
              Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                  Me.registroRespuestaConsultaCobrosField = value
              End Set
          End Property

          ''' <summary>
          ''' Read this only when ClavePaginacionSpecified is True. Otherwise it holds the Double
          ''' default 0, which is not a key.
          ''' </summary>
          Public Property ClavePaginacion() As Double
              Get
                  Return Me.clavePaginacionField
              End Get
              Set(ByVal value As Double)
                  Me.clavePaginacionField = value
              End Set
          End Property

          ''' <summary>
          ''' XmlSerializer pairs ClavePaginacion with this flag. When it is False, the key is not
          ''' written at all, even if it is non-zero. After reading, True means the element was
          ''' present, which tells a key of 0 apart from a missing one.
          ''' </summary>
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

    ' FacturaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
    Public Class FacturaType
        ''' <summary>
        ''' These members are shared by issued and received invoices. The serializer writes this
        ''' base class's elements before those declared in FacturaExpedidaType or
        ''' FacturaRecibidaType, each in property declaration order. Reordering properties therefore
        ''' reorders the output elements. The XmlInclude attributes on the class let a derived
        ''' instance be written where FacturaType is declared, tagged with xsi:type; without them
        ''' the serializer rejects the derived instance with InvalidOperationException.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' The serializer pairs a Boolean member named XSpecified with member X. X is written only
        ''' while the flag is True, and reading an X element sets the flag to True. Assigning
        ''' TipoRectificativa alone therefore leaves it out of the document, so
        ''' TipoRectificativaSpecified must be set as well. XmlIgnore keeps the flag itself out of
        ''' the XML. Every other Specified member in this file follows the same rule.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' This is written as a FacturasAgrupadas wrapper element containing one IDFacturaAgrupada
        ''' child per array entry. Nothing omits the wrapper, while an empty array writes an empty
        ''' wrapper element.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' This uses the same item type as FacturasAgrupadas and the same wrapper rule, but its
        ''' children are named IDFacturaRectificada. The two arrays differ in the XML only by
        ''' element names.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' A Nothing breakdown omits ImporteRectificacion entirely. There is no separate flag for
        ''' it.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' The date is kept as text and written verbatim, with no parsing or formatting. It must
        ''' already be in the layout the schema expects, and Nothing omits the element.
        ''' </summary>
        Private fechaOperacionField As String

        ''' <summary>
        ''' Unlike the two additional keys below, this member has no Specified companion, so its
        ''' presence is not switched by a flag.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Adicional1 and Adicional2 each have their own flag and are switched independently of one
        ''' another.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Amounts are strings, so no numeric formatting or culture conversion is applied on the
        ''' way out. A value produced by a culture-dependent ToString is sent exactly as that
        ''' culture printed it, decimal separator included.
        ''' </summary>
        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        ''' <summary>
        ''' The XML name FacturaSimplificadaArticulos7.2_7.3 is not a legal identifier, so the
        ''' XmlElement attribute string sets it. Renaming the property leaves the output unchanged,
        ''' but editing the string changes the element name written and the name matched on reading.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' This is written only while RegPrevioGGEEoREDEMEoCompetenciaSpecified is True.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        ''' <summary>
        ''' This is written only while MacrodatoSpecified is True. The default False leaves it out.
        ''' </summary>
        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean

        '''<remarks/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set
                Me.tipoFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
                Me.tipoRectificativaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set
                Me.facturasAgrupadasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set
                Me.facturasRectificadasField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set
                Me.importeRectificacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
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
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set
                Me.baseImponibleACosteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set
                Me.descripcionOperacionField = value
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
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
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
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set
                Me.macrodatoField = value
            End Set
        End Property

        '''<remarks/>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

    ' RegistroSii: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType))>  _
    Public Class RegistroSii
        ''' <summary>
        ''' RegistroSii is the base for every record and filter type named in its XmlInclude
        ''' attributes. Those attributes are what let the serializer accept a subclass instance
        ''' through a RegistroSii reference, so a subclass missing from the list cannot be
        ''' serialized that way. PeriodoLiquidacion is declared here, so the serializer writes it
        ''' before any element declared in a derived type. It takes RegistroSii's XmlType namespace
        ''' even inside the ConsultaLR filter types.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    ' ConsultaInformacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaInformacion.vb
    ''' <summary>
    ''' Any subclass serialized through a ConsultaInformacion-typed reference must be listed here.
    ''' Otherwise XmlSerializer throws InvalidOperationException for an unexpected type. When listed, it
    ''' writes xsi:type with the derived name, and on reading, xsi:type selects the matching class. A
    ''' new subclass needs its own entry.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
    Public Class ConsultaInformacion

        ''' <summary>
        ''' Base members are written before derived ones, so Cabecera precedes every subclass element.
        ''' It keeps the SuministroInformacion.xsd namespace even inside subclasses declared in
        ''' RespuestaConsultaLR.xsd.
        ''' </summary>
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

    ' LRCobrosEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' One submitted record: the invoice it belongs to and the collections received against it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class LRCobrosEmitidasType

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Serialized inside a Cobros wrapper with one Cobro child per item. Because IsNullable is
        ''' False, Nothing entries are skipped, not sent as nil elements.
        ''' </summary>
        Private cobrosField() As DatosPagoCobroType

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
        <System.Xml.Serialization.XmlArrayItemAttribute("Cobro", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd", IsNullable:=false)>  _
        Public Property Cobros() As DatosPagoCobroType()
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ' LRFiltroCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Filter for collection records, the counterpart of LRFiltroPagosType, with the same
    ''' pagination flag rule.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

        ''' <summary>
        ''' Same rule as in LRFiltroPagosType: written only when ClavePaginacionSpecified is True,
        ''' because a Double has no Nothing state.
        ''' </summary>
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

    ' RespuestaExpedidaCobroType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaSuministro.vb
    <System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
      Partial Public Class RespuestaExpedidaCobroType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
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

    ' FacturaRespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Issued-invoice record returned by a query. XmlSerializer writes the members inherited from
    ''' FacturaRespuestaType before the ones declared here, and writes these in declaration order.
    ''' Keep the property order matching the schema sequence when editing, or the service may reject
    ''' the XML. DebuggerStepThrough makes the debugger step over these accessors, so a breakpoint
    ''' must be set inside one to stop there.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Several optional elements below are paired with a Boolean flag field. The flag decides
        ''' whether the element is written; a non-Nothing value alone does not.
        ''' </summary>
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

        ''' <summary>
        ''' Serialized as a DatosInmueble wrapper holding one DetalleInmueble element per array
        ''' entry. When the array is Nothing, the wrapper is left out entirely. An empty array still
        ''' writes an empty wrapper. Nothing entries inside the array are skipped rather than
        ''' written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        ''' <summary>
        ''' Held as text exactly as exchanged; no numeric parsing or rounding happens here. Parse it
        ''' with a culture-independent format before doing arithmetic.
        ''' </summary>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when EmitidaPorTercerosODestinatarioSpecified is True, whatever this holds.
        ''' On reading, the serializer sets that flag to True when the element is present.
        ''' </summary>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer finds it by the
        ''' "Specified" suffix after the paired property's name. Renaming either member breaks the
        ''' pairing, and the flag then no longer controls output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same rule as EmitidaPorTercerosODestinatario: setting this property without setting its
        ''' Specified flag leaves it out of the output.
        ''' </summary>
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

        ''' <summary>
        ''' Same rule: omitted unless VariosDestinatariosSpecified is True.
        ''' </summary>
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

        ''' <summary>
        ''' Same rule: omitted unless CuponSpecified is True.
        ''' </summary>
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

        ''' <summary>
        ''' The element name contains dots, which a VB identifier cannot, so this attribute is the
        ''' only link between the property and the XML. The text must match the schema name
        ''' character for character, including its spelling. Output also depends on
        ''' FacturaSinIdentifDestinatarioAritculo61dSpecified.
        ''' </summary>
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

        ''' <summary>
        ''' No Specified flag, so this element is written whenever the value is not Nothing and
        ''' omitted otherwise. The same holds for TipoDesglose and Cobros.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapper whose single child is one of two alternative breakdown elements; see
        ''' FacturaRespuestaExpedidaTypeTipoDesglose.
        ''' </summary>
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

    ' ClaveTipoRectificativaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SimplificadaCualificadaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' FacturaRespuestaInformadaClienteType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/FacturaRespuestaInformadaClienteType.vb
    ''' <summary>
    ''' Answer entry for an invoice as reported by a client. FacturaRespuestaType lists this type in
    ''' System.Xml.Serialization.XmlIncludeAttribute, so the serializer can read and write it through a base-typed reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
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

        ''' <summary>
        ''' Held as text exactly as read, so the serializer does not check or reformat the date.
        ''' </summary>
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

    ' MacrodatoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' IDFacturaARType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/IdFacturaARType.vb
    ''' <summary>
    ''' Identifies an invoice by series number and issue date. The type belongs to the
    ''' SuministroInformacion namespace, not RespuestaConsultaLR, so its child elements use that
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

        ''' <summary>
        ''' The date is kept as text, and neither its format nor its validity is checked here.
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

    ' PersonaFisicaJuridicaUnicaESType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' A single party given by name and NIF only; used for EntidadSucedida.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaUnicaESType

        Private nombreRazonField As String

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
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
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

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaInformadaProveedorType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/FacturaRespuestaInformadaProveedorType.vb
    ''' <summary>
    ''' Answer entry for an invoice as reported by a supplier. A member with a ...Specified companion is
    ''' written only while that flag is True. Set the flag together with the value, or the element is
    ''' dropped without any error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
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
        ''' Serialized inside a DatosInmueble wrapper, with one DetalleInmueble element per item. A
        ''' Nothing array leaves out the whole wrapper, and Nothing items are skipped rather than
        ''' written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>  _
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

        ''' <summary>
        ''' On reading, the serializer sets this to True when the element was present. False after
        ''' deserialization therefore means the element was absent, not that it held a default value.
        ''' </summary>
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
        ''' The XML name contains dots, which a VB identifier cannot. The name is given here, so
        ''' renaming the property leaves the XML unchanged.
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

        ''' <summary>
        ''' This has no Specified companion. Its content is a choice between two element shapes, held by
        ''' the wrapper type.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the same FacturaARType that Pagos uses on the client entry, but here the XML element
        ''' is named Cobros.
        ''' </summary>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' DesgloseRectificacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/DesgloseRectificacionType.vb
    ''' <summary>
    ''' Amounts of a corrective invoice, held by FacturaRespuestaType.ImporteRectificacion. They are
    ''' kept as text, so any sign stays exactly as read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DesgloseRectificacionType

        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        ''' <summary>
        ''' Any of the three may be Nothing, and that element is then left out. Leaving it out differs
        ''' from writing a zero.
        ''' </summary>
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

    ' IdOperacionesTrascendenciaTributariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' RespuestaLRPagosRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaSuministro.vb
    <System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
      Partial Public Class RespuestaLRPagosRecibidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaCobrosPagosType

        ''' <summary>
        ''' Lines are written as repeated RespuestaLinea siblings with no wrapper element. The array
        ''' order matches document order.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType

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

    ' CabeceraSiiCobrosPagos: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaSuministro.vb
    <System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
      Partial Public Class CabeceraSiiCobrosPagos

        ''' <summary>
        ''' Both header elements are reference types. One left as Nothing is omitted from the XML
        ''' rather than written empty.
        ''' </summary>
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

    ' EstadoEnvioType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' DatosPresentacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaSuministro.vb
    <System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
      Partial Public Class DatosPresentacionType

        ''' <summary>
        ''' This class is declared in SuministroInformacion.xsd, not in RespuestaSuministro.xsd like
        ''' its neighbours. Its namespace comes from the XmlType attribute, not from the file it
        ''' sits in.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' The timestamp is kept as plain text. No date parsing or format check happens here, so
        ''' the value round-trips unchanged.
        ''' </summary>
        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaFacturaCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaInformacion.vb
    ''' <summary>
    ''' Counterpart of RespuestaConsultaFacturaPagosType for issued invoices. It is keyed by
    ''' IDFacturaExpedidaBCType. Its Include lets a reference typed as this class carry a
    ''' RespuestaConsultaCobrosType.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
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

    ' RegistroRespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' One returned collection record with its submission details.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosType

        Private datosCobroField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

        '''<remarks/>
        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set
                Me.datosCobroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ' FacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
        Inherits FacturaType

        ''' <summary>
        ''' This is written as a DatosInmueble wrapper with one DetalleInmueble child per entry.
        ''' Nothing omits the wrapper, while an empty array writes an empty wrapper.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        ''' <summary>
        ''' The amount is text sent as given, and Nothing omits it.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String

        ''' <summary>
        ''' EmitidaPorTercerosODestinatario and the member that follows share the type
        ''' EmitidaPorTercerosType. Each still has its own Specified flag, so setting one does not
        ''' affect the other.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        ''' <summary>
        ''' The element name here also comes from the attribute string, and reading matches it
        ''' character for character. It must equal the element name used by incoming documents
        ''' exactly.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' In the issued-invoice sequence, Contraparte follows the members above and precedes
        ''' TipoDesglose.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' TipoDesglose is declared last, so it is written last. A Nothing value omits the
        ''' TipoDesglose element together with its choice.
        ''' </summary>
        Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                Me.cuponFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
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
        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property
    End Class

    ' FacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class FacturaRecibidaType
        Inherits FacturaType

        ''' <summary>
        ''' These elements are written after all FacturaType elements, in this order. Contraparte is
        ''' declared separately here and in FacturaExpedidaType rather than in the base, so it sits
        ''' at a different point in each type's element sequence.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The registration date and the deductible amount below are plain strings written
        ''' verbatim. Nothing omits each element.
        ''' </summary>
        Private fechaRegContableField As String

        Private cuotaDeducibleField As String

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
    End Class

    ' LRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Identifies a capital-goods record by IDFactura plus the free-text IdentificacionBien.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Sent exactly as given. Nothing omits the element, while an empty string writes an empty
        ''' element.
        ''' </summary>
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

    ' LRFiltroRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Filter for querying received invoices. XmlSerializer needs a public parameterless constructor,
    ''' which this class has only implicitly, so adding a constructor with parameters must keep one
    ''' without. A member left as Nothing writes no element, so only the criteria actually set are sent.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' No Order is set, so elements are written in the order reflection returns the members, which
        ''' in practice is declaration order. RegistroSii members come first, so keep this order
        ''' matching the schema sequence.
        ''' </summary>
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

        ''' <summary>
        ''' XmlSerializer writes FacturaModificada only while this is True, and sets it True when the
        ''' element is read. Assigning FacturaModificada alone sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        ''' <summary>
        ''' The same rule applies to EstadoCuadre: it is omitted unless this flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same type as LRBajaRecibidasType.IDFactura and
        ''' RespuestaConsultaFacturaPagosType.IDFactura.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' PeriodoLiquidacion, inherited from RegistroSii, is written first, then these members in
        ''' declaration order. Contraparte here is a ContraparteConsultaType, while
        ''' ClavePaginacion.Contraparte is a PersonaFisicaJuridicaType. A value of one cannot be
        ''' assigned to the other without building a new object.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' RegistroModificado is sent only while RegistroModificadoSpecified is True. The default
        ''' False leaves the filter without it.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' A Nothing ClavePaginacion omits the element.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                Me.registroModificadoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Travel-agency record keyed by Contraparte only. It mirrors LRBajaCobrosMetalicoType.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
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

    ' LRBajaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Received-invoice identifier. It uses IDFacturaRecibidaNombreBCType, unlike the
    ''' IDFacturaRecibidaType of LRFacturasRecibidasType.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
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

    ' LRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' BienesInversion holds one BienDeInversionType, not an array, so each record carries exactly one
    ''' item.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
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

    ' LROperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Full intra-community record. Contraparte is a PersonaFisicaJuridicaType, a different type from
    ''' the PersonaFisicaJuridicaUnicaESType used by EntidadSucedida elsewhere, so values are not
    ''' interchangeable.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private contraparteField As PersonaFisicaJuridicaType

        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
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

        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set(ByVal value As OperacionIntracomunitariaType)
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ' LRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Full received-invoice record. IDFactura and FacturaRecibida are separate elements, written in
    ''' this order.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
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

    ' LRBajaRegistroLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Identifies an insurance record by Contraparte and ClaveOperacion only. It has no amount and no
    ''' EntidadSucedida.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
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

    ' LRBajaOperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Every class in this file is qualified with the SuministroLR.xsd namespace, and by default so are
    ''' its child elements. This one identifies an intra-community record only by
    ''' IDFacturaComunitariaType and RefExterna. It has none of the Contraparte or operation data of
    ''' LROperacionIntracomunitariaType.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' This is written verbatim. Nothing omits the element, while an empty string writes an empty
        ''' RefExterna element.
        ''' </summary>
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

    ' LRFiltroEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Filter for issued invoices. It has the shape of LRFiltroRecibidasType plus Contraparte, and its
    ''' paging key is IDFacturaExpedidaBCType instead of the received-invoice type.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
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

        ''' <summary>
        ''' FacturaModificada is written only while this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        ''' <summary>
        ''' EstadoCuadre is written only while this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same type as LRBajaExpedidasType.IDFactura and
        ''' RespuestaConsultaInmueblesType.IDFactura.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' RegistroSiiPeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is text written verbatim, with no check on length or digits.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Periodo has no Specified companion, so its presence is not switched by a flag.
        ''' </summary>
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

    ' LRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Sent verbatim, with the same formatting rule as LROperacionesSegurosType.ImporteTotal.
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

    ' LRfacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' XmlType sets no TypeName, so the class name, including its lower-case f, is the XML type name.
    ''' Renaming it changes the type name XmlSerializer emits wherever xsi:type is needed.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaExpedidaType

        Private facturaExpedidaField As FacturaExpedidaType

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                Return Me.facturaExpedidaField
            End Get
            Set(ByVal value As FacturaExpedidaType)
                Me.facturaExpedidaField = value
            End Set
        End Property
    End Class

    ' LROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' The serializer applies no number formatting to a String. Whatever text the caller builds is
        ''' sent as is, so "1234.50" and "1234,50" reach the service unchanged. Formatting must be done
        ''' before assignment.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' This is optional: Nothing writes no element.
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

    ' LRFiltroDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        ''' <summary>
        ''' Unlike the filters above, this one is keyed by IDFactura rather than by Contraparte. Its
        ''' ClavePaginacion is the shared IDFacturaComunitariaType instead of a nested class.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' FacturaModificada is written only while this flag is True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private clavePaginacionField As IDFacturaComunitariaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Sent verbatim. The caller must format the amount.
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

    ' LRFiltroBienInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' This filter follows the same pattern as LRFiltroDetOperIntracomunitariasType, with an
        ''' extra IdentificacionBien member. Its ClavePaginacion is a ClavePaginacionBienType.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' FacturaModificada is written only while this flag is True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' IdentificacionBien is plain text sent verbatim, and Nothing omits the element.
        ''' </summary>
        Private identificacionBienField As String

        Private clavePaginacionField As ClavePaginacionBienType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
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
        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Cash-collection record keyed by Contraparte only. LRCobrosMetalicoType adds ImporteTotal and
    ''' EntidadSucedida.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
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

    ' LRFiltroCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' This filter has the same structure as LRFiltroAgenciasViajesType, except that the
        ''' optional flag element is named CobroModificado.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' CobroModificado is written only while this flag is True.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set
                Me.cobroModificadoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaExpedidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Issued-invoice identifier. It uses IDFacturaExpedidaBCType, unlike the IDFacturaExpedidaType of
    ''' LRfacturasEmitidasType.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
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

    ' LRFiltroOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Here ClaveOperacion is optional and switched by ClaveOperacionSpecified. In
        ''' LRFiltroOperacionesSegurosTypeClavePaginacion the same member has no flag.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        ''' <summary>
        ''' OperacionModificada is written only while this flag is True.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set
                Me.operacionModificadaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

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

    ' ConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Every query class here adds one filter element to what ConsultaInformacion already
        ''' writes. XmlSerializer writes inherited members first, so the filter always follows the
        ''' base class's elements.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' The property name is the XML element name, so renaming it changes the request document.
        ''' Left as Nothing, the filter element is left out entirely rather than sent empty.
        ''' </summary>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ' LRConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaCobrosMetalicoType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The element name says BienesInversion while the item type is
        ''' RegistroRespuestaConsultaBienesType. Renaming either one changes a different part of the
        ''' contract.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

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

    ' LRConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        ''' <summary>
        ''' Several query classes share the element name FiltroConsulta. The enclosing query type
        ''' tells them apart, so each class's filter type must match its own query kind.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' A reply of this kind is read as this class only when it arrives under a name or xsi:type
        ''' that maps here. That is why the base lists it in XmlInclude.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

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

    ' RespuestaConsultaFacturaPagosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaInformacion.vb
    ''' <summary>
    ''' The Include here lets a reference typed as this class carry a RespuestaConsultaPagosType.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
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

    ' RespuestaConsultaInmueblesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaInformacion.vb
    ''' <summary>
    ''' Unlike the Cobros and Pagos responses, this has no IndicadorPaginacion.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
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

    ' RespuestaConsultaLRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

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

    ' LRConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaAgenciasViajesType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        Private filtroConsultaField As LRFiltroAgenciasViajesType

        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Each subclass adds only its own repeated record element, written after the three base
        ''' elements. The element name is fixed by the XmlElement attribute, not by the property
        ''' name.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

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

    ' RespuestaConsultaLRDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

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

    ' RespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaInformacion.vb
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' Each record is written as a repeated RegistroRespuestaConsultaPagos sibling with no wrapping
        ''' element. Nothing or an empty array writes no record element.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' A Double holds integers exactly only up to 2^53 (9,007,199,254,740,992). A larger key does
        ''' not round-trip exactly.
        ''' </summary>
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

        ''' <summary>
        ''' ClavePaginacion is written only while this is True, and is set True when the element is
        ''' read. A key left at 0 without this flag is not sent.
        ''' </summary>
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

    ' ConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class ConsultaPagosType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Elements declared in this class take the ConsultaLR.xsd namespace from the XmlType
        ''' attribute. Inherited elements keep the namespace of the class that declares them.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        ''' <summary>
        ''' This class has the same shape as the other query classes. Only the element name
        ''' FiltroConsultaPagos and the filter type differ.
        ''' </summary>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaInformacion.vb
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' Records are written as repeated siblings with no wrapper. Nothing or an empty array writes
        ''' none.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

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

    ' LRConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaDetOperIntracomunitariasType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' LRConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaEmitidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Setting a filter of another kind here does not compile, because each FiltroConsulta is
        ''' typed to its query class.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType

        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroEmitidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))> _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' The XmlInclude list above lets a member or root typed as this base carry any of the
        ''' seven subclasses, written with xsi:type. If the serializer meets a subclass missing from
        ''' that list, it throws InvalidOperationException.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        Private indicadorPaginacionField As IndicadorPaginacionType
        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' Elements are written in property order, base members first. The order is
        ''' PeriodoLiquidacion, IndicadorPaginacion, ResultadoConsulta, then the subclass's record
        ''' list. Reordering these properties changes the document's element order.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' IndicadorPaginacion travels with each page. A caller reads it together with the record
        ''' list of the subclass that carries it.
        ''' </summary>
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

    ' CabeceraConsultaSii: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaInformacion.vb
    ''' <summary>
    ''' Query header in the SuministroInformacion.xsd namespace. The response types below use the
    ''' RespuestaConsultaLR.xsd namespace instead.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' LRConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaRecibidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        Private filtroConsultaField As LRFiltroRecibidasType

        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroRecibidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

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

    ' LRConsultaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.2.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaBienesInversionType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        Private filtroConsultaField As LRFiltroBienInversionType

        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroBienInversionType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' DatosPagoCobroType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' Shared by submitted collections and returned payment or collection records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType

        Private fechaField As String

        ''' <summary>
        ''' Importe is text, so no decimal formatting is applied; the caller's string goes on the
        ''' wire unchanged.
        ''' </summary>
        Private importeField As String

        Private medioField As MedioPagoType

        Private cuenta_O_MedioField As String

        '''<remarks/>
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set
                Me.medioField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class

    ' IDFacturaExpedidaBCType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' Identifies an issued invoice by issuer, series number and issue date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCType

        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Sent as text exactly as set, with no date conversion, so the caller must supply the
        ''' format the schema expects.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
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

    ' EstadoRegistroType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

        <System.Xml.Serialization.XmlIgnore()> ParcialmenteCorrecto = AceptadoConErrores
        End Enum

    ' VariosDestinatariosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DatosInmuebleType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' Property data: SituacionInmueble plus ReferenciaCatastral, both serialized as elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosInmuebleType

        Private situacionInmuebleField As SituacionInmuebleType

        Private referenciaCatastralField As String

        '''<remarks/>
        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set
                Me.situacionInmuebleField = value
            End Set
        End Property

        '''<remarks/>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' CompletaSinDestinatarioType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' EmitidaPorTercerosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' CuponType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' PersonaFisicaJuridicaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' Counterparty identified by name, optional representative NIF and either a NIF or an IDOtro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaType

        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        ''' <summary>
        ''' Choice element: a String value is written as NIF and an IDOtroType as IDOtro. Any other
        ''' type makes serialization fail. On reading, the element found decides which type is
        ''' stored.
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
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property

        '''<remarks/>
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

    ' FacturaRespuestaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Anonymous type: it has no named type in the schema and exists only as the content of the
    ''' TipoDesglose element.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' Choice between two elements, picked from the runtime type of Item. A TipoConDesgloseType
        ''' writes DesgloseTipoOperacion, and a TipoSinDesgloseType writes DesgloseFactura. Any
        ''' other type makes serialization throw an InvalidOperationException. Nothing writes
        ''' neither element. After reading, test the type with TypeOf before casting, because either
        ''' class can come back.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ' DesgloseFacturaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DesgloseFacturaRecibidasType

        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        Private desgloseIVAField() As DetalleIVARecibidaType

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaInformadaProveedorTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/FacturaRespuestaInformadaProveedorTypeTipoDesglose.vb
    ''' <summary>
    ''' AnonymousType: this wrapper has no named type of its own and exists only to hold the choice
    ''' below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' The element name decides the type: DesgloseFactura reads as TipoSinDesgloseType and
        ''' DesgloseTipoOperacion as TipoConDesgloseType. Assigning an object of any other type makes
        ''' serialization fail.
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

    ' RespuestaRecibidaPagoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaSuministro.vb
    <System.SerializableAttribute(), _
          System.Diagnostics.DebuggerStepThroughAttribute(), _
          System.ComponentModel.DesignerCategoryAttribute("code"), _
          System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
          System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
          Partial Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' There is one reply line per submitted payment: the invoice, its status, and an error
        ''' code and description. Members left as Nothing are not written.
        ''' </summary>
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
        ''' The code is stored as a String but mapped to xs:integer, so it is not limited to the
        ''' Int32 range. The text must still be a valid integer for the schema.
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

    ' VersionSiiType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' PersonaFisicaJuridicaESType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaSuministro.vb
    <System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
      Partial Public Class PersonaFisicaJuridicaESType

        Private nombreRazonField As String

        ''' <summary>
        ''' This field can be left as Nothing to omit the element. NombreRazon and NIF are written
        ''' independently of it.
        ''' </summary>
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

    ' IndicadorPaginacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ResultadoConsultaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
    End Enum

    ' DatosPresentacion2Type: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' Submission details returned with query results: presenter NIF, timestamp and CSV, all as
    ''' text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacion2Type

        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        Private cSVField As String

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

        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class

    ' FacturaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Item holds exactly one of two alternatives, and its runtime type picks the element name.
        ''' A TipoConDesgloseType is written as DesgloseTipoOperacion and a TipoSinDesgloseType as
        ''' DesgloseFactura. Any other type makes Serialize throw InvalidOperationException, and
        ''' Nothing writes neither element. Reading sets Item to an instance of whichever type
        ''' matches the element found, so callers must test it with TypeOf before casting.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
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

    ' IDFacturaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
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

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaNombreBCType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' RangoFechaPresentacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Both bounds are plain strings. Nothing here checks their format or that Desde is not later
    ''' than Hasta; any such check must happen before sending.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' EstadoCuadreType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaConsulta1Type: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Invoice identifier with an issuer element, a number and an issue date, unlike
    ''' IDFacturaConsulta2Type, which has no issuer.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' LRFiltroAgenciasViajesTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' AnonymousType:=true maps this class to a schema type defined inline under
        ''' ClavePaginacion. The serializer writes no xsi:type for it.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ' ContraparteConsultaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Counterparty filter: a name plus either an NIF or an IDOtro in Item.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

        ''' <summary>
        ''' Same NIF/IDOtro choice. Leaving Item as Nothing sends the name without any identifier
        ''' element.
        ''' </summary>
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

    ' BienDeInversionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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
            Set
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property FechaInicioUtilizacion() As String
            Get
                Return Me.fechaInicioUtilizacionField
            End Get
            Set
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property

        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property

        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property

        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set
                Me.identificacionEntregaField = value
            End Set
        End Property

        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set
                Me.regularizacionDeduccionEfectuadaField = value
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

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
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

    ' OperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class OperacionIntracomunitariaType

        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

        Private estadoMiembroField As CountryMiembroType

        Private plazoOperacionField As String

        Private descripcionBienesField As String

        Private direccionOperadorField As String

        Private facturasODocumentacionField As String

        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                Return Me.tipoOperacionField
            End Get
            Set
                Me.tipoOperacionField = value
            End Set
        End Property

        Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
            Get
                Return Me.claveDeclaradoField
            End Get
            Set
                Me.claveDeclaradoField = value
            End Set
        End Property

        Public Property EstadoMiembro() As CountryMiembroType
            Get
                Return Me.estadoMiembroField
            End Get
            Set
                Me.estadoMiembroField = value
            End Set
        End Property

        Public Property PlazoOperacion() As String
            Get
                Return Me.plazoOperacionField
            End Get
            Set
                Me.plazoOperacionField = value
            End Set
        End Property

        Public Property DescripcionBienes() As String
            Get
                Return Me.descripcionBienesField
            End Get
            Set
                Me.descripcionBienesField = value
            End Set
        End Property

        Public Property DireccionOperador() As String
            Get
                Return Me.direccionOperadorField
            End Get
            Set
                Me.direccionOperadorField = value
            End Set
        End Property

        Public Property FacturasODocumentacion() As String
            Get
                Return Me.facturasODocumentacionField
            End Get
            Set
                Me.facturasODocumentacionField = value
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

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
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
    End Class

    ' IDFacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaType

        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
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

        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set
                Me.numSerieFacturaEmisorResumenFinField = value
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

    ' ClaveOperacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' IDFacturaConsulta2Type: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Identifies an invoice by number and issue date only. No issuer element is written, so the
    ''' issuer must be supplied elsewhere in the request if it is needed.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' IDFacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Declared in the SuministroInformacion namespace, unlike the response classes above. Its
    ''' child elements are qualified with that namespace, so changing the namespace string changes
    ''' the element names on the wire, and existing XML would no longer match.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Public Class IDFacturaExpedidaType

        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' Issue date kept as text; nothing here checks its format.
        ''' </summary>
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

    ' ClavePaginacionBienType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Pagination key made of an invoice identifier plus IdentificacionBien. All four parts are
    ''' needed to name a single position, since one invoice can appear with more than one
    ''' IdentificacionBien.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' LRFiltroCobrosMetalicoTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ' LRFiltroOperacionesSegurosTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/modelo_gipuzkoa_v05.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' This ClaveOperacion has no Specified companion, unlike the one on the filter, so its
        ''' presence is not switched by a flag.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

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
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaAgenciasViajesType

        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoAgenciasViajesField As EstadoFactura2Type

        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set
                Me.datosAgenciasViajesField = value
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

        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class

    ' LRFiltroInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Filter holding only the invoice identifier, typed as IDFacturaExpedidaBCType. If IDFactura
    ''' is Nothing, no identifier element is written.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' RegistroRespuestaConsultaBienesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaBienesType

        Private iDFacturaField As IDFacturaComunitariaType

        Private datosBienInversionField As BienDeInversionType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFactura2Type

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosBienInversion() As BienDeInversionType
            Get
                Return Me.datosBienInversionField
            End Get
            Set
                Me.datosBienInversionField = value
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

        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' One result row of the issued-invoice query: identifier, invoice data, submission data,
    ''' status and mismatch data. None of these members has a Specified flag, so each is omitted
    ''' from output exactly when it is Nothing, and any of them can be Nothing after reading.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' RegistroRespuestaConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaRecibidasType

        Private iDFacturaField As IDFacturaRecibidaType

        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFacturaType

        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set
                Me.datosFacturaRecibidaField = value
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

        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property

        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' One returned OperacionesSeguros record with its submission details and state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType

        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoOperacionesSegurosField As EstadoFactura2Type

        '''<remarks/>
        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set
                Me.datosOperacionesSegurosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

        Private iDFacturaField As IDFacturaComunitariaType

        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFactura2Type

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
            Get
                Return Me.datosDetOperIntracomunitariasField
            End Get
            Set
                Me.datosDetOperIntracomunitariasField = value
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

        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' One returned payment record together with the submission details the service recorded for
    ''' it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaPagosType

        Private datosPagoField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

        '''<remarks/>
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set
                Me.datosPagoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroPagosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Filter for payment records. It identifies the invoice with IDFacturaRecibidaNombreBCType,
    ''' which includes the issuer's name, whereas LRFiltroCobrosType uses IDFacturaExpedidaBCType.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

        ''' <summary>
        ''' A Double is never Nothing, so without the paired flag the default 0 would always be
        ''' written. Set ClavePaginacionSpecified to True whenever a key must be sent, including a
        ''' key of 0. Leave it False to omit the element.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' On reading, this becomes True only when the ClavePaginacion element is present. A False
        ''' flag with ClavePaginacion 0 therefore means "absent", not "zero".
        ''' </summary>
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

    ' RegistroRespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

        Private datosInmueblesAdicionalesField As DatosInmuebleType

        Private datosPresentacionField As DatosPresentacion2Type

        '''<remarks/>
        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/RespuestaConsultaLR.vb
    <System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' The schema declares this period inline inside the response type, hence AnonymousType. It
        ''' has no type name of its own, so it cannot appear as an xsi:type value.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' The year is kept as text and passed through as received. No numeric range is checked
        ''' here.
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

    ' RegistroRespuestaConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType

        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoCobroMetalicoField As EstadoFactura2Type

        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set
                Me.datosCobroMetalicoField = value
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

        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set
                Me.estadoCobroMetalicoField = value
            End Set
        End Property
    End Class

    ' MedioPagoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaExpedidaBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' Issuer identity nested inside IDFacturaExpedidaBCType; it carries only a NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

        Private nIFField As String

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

    ' SituacionInmuebleType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDOtroType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' Identifier for a party identified by IDOtro, with IDType, ID and an optional country code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDOtroType

        Private codigoPaisField As CountryType2

        ''' <summary>
        ''' CodigoPais is written only while this is True, because an enum cannot be Nothing.
        ''' Reading sets it True when the element is present. Forgetting to set it silently drops
        ''' the country code.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean

        Private iDTypeField As PersonaFisicaJuridicaIDTypeType

        Private idField As String

        '''<remarks/>
        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set
                Me.iDTypeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class

    ' TipoConDesgloseType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/TipoConDesgloseType.vb
    ''' <summary>
    ''' Breakdown by operation type. Goods reuse TipoSinDesgloseType, while services have their own
    ''' type, whose non-exempt lines lack the surcharge fields. Either part may be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

    ' TipoSinDesgloseType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/TipoSinDesgloseType.vb
    ''' <summary>
    ''' Breakdown that does not separate goods from services. The subject and non-subject parts are
    ''' separate members, and either may be Nothing, in which case its element is not written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

    ' DetalleIVARecibidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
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

        Public Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property

        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property
    End Class

    ' DetalleIVARecibida2Type: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DetalleIVARecibida2Type

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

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

        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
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

    ' IDFacturaComunitariaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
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

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Anonymous issuer type. NombreRazon is always a separate element, and Item adds either an NIF
    ''' or an IDOtro element after it.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

        ''' <summary>
        ''' Choice between NIF and IDOtro. A String writes NIF, an IDOtroType writes IDOtro, and any
        ''' other runtime type makes serialization throw. Nothing writes neither. On reading, the
        ''' element name decides whether Item comes back as a String or an IDOtroType.
        ''' </summary>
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

    ' IDFacturaConsulta1TypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

        ''' <summary>
        ''' Same NIF/IDOtro choice: a String writes NIF, an IDOtroType writes IDOtro, and any other
        ''' type throws.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' OperacionIntracomunitariaTypeClaveDeclarado: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaRecibidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura

        Private itemField As Object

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

    ' IDFacturaExpedidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Anonymous type nested under IDEmisorFactura. It carries only the issuer's NIF, with no
    ''' IDOtro alternative and no name, unlike the issuer types further down.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' ClavePaginacionBienTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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
        ''' Same NIF/IDOtro choice as in IDFacturaRecibidaNombreBCTypeIDEmisorFactura: only a String
        ''' or an IDOtroType can be serialized.
        ''' </summary>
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

    ' EstadoFactura2Type: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFactura2Type

        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property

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

    ' RespuestaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaCobrosMetalicoType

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

    ' EstadoFacturaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Registration and matching status of one invoice as returned in the response. EstadoCuadre is
    ''' the only member here with a Specified flag; the others are written whenever they are not
    ''' Nothing.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Public Class EstadoFacturaType

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Timestamps are kept as the raw text from the response. Parse them explicitly before
        ''' comparing or sorting, because text order matches time order only when every value has
        ''' the same format.
        ''' </summary>
        Private timestampEstadoCuadreField As String

        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType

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

        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The XML type is xs:integer, but the value stays a String, so it is never turned into a
        ''' .NET number here. Convert it before any numeric comparison: compared as text, "10" sorts
        ''' before "9".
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

    ' DatosDescuadreContraparteType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Cyrinex.Lornezo.Business.SII.CobrosEmitidos.gipuzkoa.Entity.vb
    ''' <summary>
    ''' Totals returned for an invoice whose data does not match the counterparty's. Every amount is
    ''' a String. Parse with a culture-independent format before summing, because the current
    ''' culture may use a comma as the decimal separator, and "1234.56" would then fail to parse or
    ''' parse to the wrong value.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' RespuestaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/Reference.vb
    ''' <summary>
    ''' Query result data for OperacionesSeguros: counterparty, operation key, total and
    ''' EntidadSucedida.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Total amount kept as text exactly as the service returned it.
        ''' </summary>
        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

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
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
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

    ' RespuestaDetOperIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/ConsultaLR.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaDetOperIntracomunitariaType

        Private contraparteField As PersonaFisicaJuridicaType

        Private detOperIntracomunitariasField As OperacionIntracomunitariaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    ' PersonaFisicaJuridicaIDTypeType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' CountryType2: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoSinDesglosePrestacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/TipoSinDesglosePrestacionType.vb
    ''' <summary>
    ''' Services counterpart of TipoSinDesgloseType. It has the same two members, but Sujeta is
    ''' SujetaPrestacionType. The non-subject part shares NoSujetaType with goods.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

    ' NoSujetaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/NoSujetaType.vb
    ''' <summary>
    ''' Non-subject amounts, split by the two grounds named in the members. Both the goods and the
    ''' services breakdowns share this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class NoSujetaType

        ''' <summary>
        ''' Either amount may be Nothing, and that element is then left out. Leaving an element out is
        ''' not the same as writing a zero.
        ''' </summary>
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

    ' SujetaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SujetaType.vb
    ''' <summary>
    ''' Subject part of a breakdown, split into exempt lines and a non-exempt part. Either member may be
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class SujetaType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        ''' <summary>
        ''' Each exempt line is a DetalleExenta element inside an Exenta wrapper. Nothing items are
        ''' skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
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

    ' EstadoRegistroSIIType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SujetaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SujetaPrestacionType.vb
    ''' <summary>
    ''' Subject part for services. Exempt lines reuse DetalleExentaType from the goods side, and only
    ''' the non-exempt part has its own type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaPrestacionTypeNoExenta

        ''' <summary>
        ''' Same DetalleExenta wrapper rules as SujetaType.Exenta.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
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

    ' SujetaTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SujetaTypeNoExenta.vb
    ''' <summary>
    ''' Anonymous type nested in SujetaType. Its lines are DetalleIVAEmitidaType, which carry the
    ''' surcharge fields. The services variant, SujetaPrestacionTypeNoExenta, uses lines without them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

        ''' <summary>
        ''' One DetalleIVA element per rate line. A Nothing array leaves out the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' DetalleExentaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/DetalleExentaType.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DetalleExentaType

        Private causaExencionField As CausaExencionType

        ''' <summary>
        ''' CausaExencion is written only when this is True. A line can therefore carry a base without a
        ''' stated cause.
        ''' </summary>
        Private causaExencionFieldSpecified As Boolean

        ''' <summary>
        ''' Kept as text, so the serializer does not check that it is a number.
        ''' </summary>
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

    ' SujetaPrestacionTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/SujetaPrestacionTypeNoExenta.vb
    ''' <summary>
    ''' Anonymous type nested in SujetaPrestacionType. Its lines are DetalleIVAEmitidaPrestacionType,
    ''' which have no surcharge members, so a service line here cannot carry a surcharge.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

        ''' <summary>
        ''' The item name DetalleIVA matches the goods side, and only the item type differs. The XML
        ''' shape alone does not tell the two apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' TipoOperacionSujetaNoExentaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/DetalleIVAEmitidaType.vb
    ''' <summary>
    ''' One rate line of a subject, non-exempt breakdown. All five values are held as text. This class
    ''' does no arithmetic, so nothing here checks that a quota agrees with its base and rate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        ''' <summary>
        ''' The surcharge pair is independent of the rate and quota pair. Any of these strings may be
        ''' Nothing, and its element is then left out.
        ''' </summary>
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

    ' CausaExencionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/CobrosEmitidos.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/CobrosEmitidos/gipuzkoa/DetalleIVAEmitidaPrestacionType.vb
    ''' <summary>
    ''' Service rate line with only a rate, a base and a quota. The values are unchecked text.
    ''' Converting them to numbers, and checking the quota against base and rate, is left to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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
