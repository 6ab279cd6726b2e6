Option Strict Off
Option Explicit On

' The bizkaia agency's contract (BienesInversion) that the SII screens (055) call: its proxy and the types
' it sends and receives, one copy each, taken from the web-reference copies of this contract
' (the bizkaia sub-folder and the regional parts).
Namespace BienesInversion.bizkaia

    ' siiService: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' Client proxy for the investment-goods register service: submission, cancellation and query.
    ''' The XmlInclude list lets the serializer recognise these types when they appear under a
    ''' member declared as a base type. Dropping an entry can make such values fail to serialize or
    ''' deserialize.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroBienesInversion.wsdl"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Private SuministroLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback

        Private AnulacionLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRBienesInversionOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' This is true once a caller sets UseDefaultCredentials, and also from construction
        ''' whenever the configured URL is not local. The Url setter may turn default credentials
        ''' off only while this is false.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' The endpoint is read from application settings; a caller can replace it afterwards
            ' through Url.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_BienesInversion_bizkaia_siiService
            ' A local endpoint (host localhost, port 1024 or above) gets default credentials. They
            ' are flagged as not set explicitly, so a later switch to a remote URL removes them
            ' again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Overloads Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when moving from a local URL to a non-local
                ' one and no caller has set them explicitly. This keeps credentials that were
                ' switched on automatically for a local endpoint from being sent to a remote one.
                ' The check reads MyBase.Url, which still holds the old address at this point.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' This assignment must come after the check above, which has to compare the old
                ' URL with the new value.
                MyBase.Url = value
            End Set
        End Property

        Public Overloads Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any explicit assignment, even False, stops the Url setter from changing this
                ' value afterwards.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event SuministroLRBienesInversionCompleted As SuministroLRBienesInversionCompletedEventHandler

        Public Event AnulacionLRBienesInversionCompleted As AnulacionLRBienesInversionCompletedEventHandler

        Public Event ConsultaLRBienesInversionCompleted As ConsultaLRBienesInversionCompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("SuministroLRBienesInversion", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBienesInversion", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBienesInversionType
            ' The argument becomes the whole SOAP body element (Bare, literal), and the SOAPAction
            ' is empty. results(0) is the single response element. SOAP faults and transport
            ' errors surface as exceptions from Invoke rather than as a Nothing result.
            Dim results() As Object = Me.Invoke("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1})
            Return CType(results(0),RespuestaLRBienesInversionType)
        End Function

        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion)
            Me.SuministroLRBienesInversionAsync(SuministroLRBienesInversion1, Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back in the completion event and is the key CancelAsync matches on. Give
        ''' each pending call its own state object if it may need to be cancelled on its own.
        ''' </summary>
        Public Overloads Sub SuministroLRBienesInversionAsync(ByVal SuministroLRBienesInversion1 As SuministroLRBienesInversion, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and reused for every later
            ' call of this operation.
            If (Me.SuministroLRBienesInversionOperationCompleted Is Nothing) Then
                Me.SuministroLRBienesInversionOperationCompleted = AddressOf Me.OnSuministroLRBienesInversionOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRBienesInversion", New Object() {SuministroLRBienesInversion1}, Me.SuministroLRBienesInversionOperationCompleted, userState)
        End Sub

        Private Sub OnSuministroLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome, including any error, is discarded silently.
            If (Not (Me.SuministroLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRBienesInversionCompleted(Me, New SuministroLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal BajaLRBienesInversion As BajaLRBienesInversion) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaBienesInversion", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaBienesInversionType
            ' The cancellation request follows the same Bare pattern; the response is the single
            ' RespuestaLRBajaBienesInversion element.
            Dim results() As Object = Me.Invoke("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion})
            Return CType(results(0),RespuestaLRBajaBienesInversionType)
        End Function

        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion)
            Me.AnulacionLRBienesInversionAsync(BajaLRBienesInversion, Nothing)
        End Sub

        Public Overloads Sub AnulacionLRBienesInversionAsync(ByVal BajaLRBienesInversion As BajaLRBienesInversion, ByVal userState As Object)
            If (Me.AnulacionLRBienesInversionOperationCompleted Is Nothing) Then
                Me.AnulacionLRBienesInversionOperationCompleted = AddressOf Me.OnAnulacionLRBienesInversionOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRBienesInversion", New Object() {BajaLRBienesInversion}, Me.AnulacionLRBienesInversionOperationCompleted, userState)
        End Sub

        Private Sub OnAnulacionLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' As with submission, a call with no handler attached loses its result and error.
            If (Not (Me.AnulacionLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRBienesInversionCompleted(Me, New AnulacionLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRBienesInversion(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRBienesInversion", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRBienesInversion", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRBienesInversionType
            ' The query follows the same Bare pattern; the response is the single
            ' RespuestaConsultaLRBienesInversion element.
            Dim results() As Object = Me.Invoke("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1})
            Return CType(results(0),RespuestaConsultaLRBienesInversionType)
        End Function

        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType)
            Me.ConsultaLRBienesInversionAsync(ConsultaLRBienesInversion1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRBienesInversionAsync(ByVal ConsultaLRBienesInversion1 As LRConsultaBienesInversionType, ByVal userState As Object)
            If (Me.ConsultaLRBienesInversionOperationCompleted Is Nothing) Then
                Me.ConsultaLRBienesInversionOperationCompleted = AddressOf Me.OnConsultaLRBienesInversionOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRBienesInversion", New Object() {ConsultaLRBienesInversion1}, Me.ConsultaLRBienesInversionOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRBienesInversionOperationCompleted(ByVal arg As Object)
            ' As with submission, a call with no handler attached loses its result and error.
            If (Not (Me.ConsultaLRBienesInversionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRBienesInversionCompleted(Me, New ConsultaLRBienesInversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This only forwards to the base class. It cancels the pending call started with the same
        ''' userState, so calls made through the one-argument overloads (state Nothing) cannot be
        ''' singled out.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null or empty URL counts as non-local and is never parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here. Because the constructor
            ' calls this, a bad settings value makes construction fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ' SuministroLRBienesInversion: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' Batch submission request. Because the type is anonymous, its element name and namespace come
    ''' from the XmlElement on the SuministroLRBienesInversion method parameter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Public Class SuministroLRBienesInversion
        Inherits SuministroInformacion

        Private registroLRBienesInversionField() As LRBienesInversionType

        ''' <summary>
        ''' Each entry is written as its own repeated RegistroLRBienesInversion element with no
        ''' wrapper. A Nothing or empty array writes no records.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBienesInversion")>  _
        Public Property RegistroLRBienesInversion() As LRBienesInversionType()
            Get
                Return Me.registroLRBienesInversionField
            End Get
            Set
                Me.registroLRBienesInversionField = value
            End Set
        End Property
    End Class

    ' BajaLRBienesInversion: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class BajaLRBienesInversion
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' Deregistration request for capital-goods records, mapped from an anonymous type in
        ''' SuministroLR.xsd. Each array item is written as a repeated RegistroLRBajaBienesInversion
        ''' element with no wrapper, after the members inherited from SuministroInformacionBaja.
        ''' </summary>
        Private registroLRBajaBienesInversionField() As LRBajaBienesInversionType

        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaBienesInversion")>  _
        Public Property RegistroLRBajaBienesInversion() As LRBajaBienesInversionType()
            Get
                Return Me.registroLRBajaBienesInversionField
            End Get
            Set(ByVal value As LRBajaBienesInversionType())
                Me.registroLRBajaBienesInversionField = value
            End Set
        End Property
    End Class

    ' LRConsultaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/ConsultaLR.2.vb
    ''' <summary>
    ''' Query for the investment-goods book. Note that the filter type name is singular:
    ''' LRFiltroBienInversionType.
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
               Set(ByVal value As LRFiltroBienInversionType)
                   Me.filtroConsultaField = value
               End Set
           End Property
    End Class

    ' RespuestaConsultaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")>  _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaBienesInversionType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Each array item becomes one repeated RespuestaLinea element for an investment good.
        ''' Check for Nothing before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienBajaType

        '''<remarks/>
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

    ' RespuestaLRBienesInversionType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Same flat RespuestaLinea mapping, with capital-goods lines. Its Result is exposed
        ''' through SuministroLRBienesInversionCompletedEventArgs.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaBienType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    ''' <summary>
    ''' The XmlInclude list lets XmlSerializer map an xsi:type attribute naming one of these four
    ''' subclasses onto a member declared as this base type. It also lets it write a subclass
    ''' instance through such a member. Dropping an entry makes that subclass unknown to the
    ''' serializer, and reading a document that names it fails with an InvalidOperationException.
    ''' Child elements declared in this class belong to the RespuestaConsultaLR namespace, even when
    ''' they appear inside a subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType))>  _
    Public Class FacturaRespuestaType

        ''' <summary>
        ''' TipoFactura has no Specified flag, so it is always written. On reading, a missing
        ''' element leaves the enum's default value, which cannot be told apart from a real one.
        ''' ClaveRegimenEspecialOTrascendencia behaves the same way.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' XmlSerializer pairs a Boolean named after a property plus "Specified" with that
        ''' property, by name alone. On reading, the flag becomes True only when the element was
        ''' present. On writing, the element is emitted only while the flag is True. For an enum
        ''' value this flag is the only way to tell an absent element from one holding the default
        ''' value, so renaming either member breaks the link. XmlIgnore keeps the flag itself out of
        ''' the XML. The same rule applies to every Specified field below.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Because of System.Xml.Serialization.XmlArrayItemAttribute, this array maps to a FacturasAgrupadas wrapper element holding
        ''' one IDFacturaAgrupada child per entry; two children give an array of length 2. A missing
        ''' wrapper leaves the property Nothing, while an empty wrapper gives a zero-length array,
        ''' so check for Nothing before reading Length. With IsNullable false, a Nothing entry is
        ''' left out on writing rather than written as a nil element.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' This uses the same wrapper rule as FacturasAgrupadas: a FacturasRectificadas element
        ''' with one IDFacturaRectificada child per corrected invoice. It stays Nothing when the
        ''' wrapper is absent.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' ImporteRectificacion is Nothing when the element is absent, so check for Nothing before
        ''' reading its amounts.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        Private fechaOperacionField As String

        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' The two additional regime keys each have a Specified flag, unlike the main key. An
        ''' absent additional key reads as Specified False.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Amounts and dates in these classes are typed String, so XmlSerializer keeps the element
        ''' text exactly as read, with no numeric or date check. Parsing, and the culture used for
        ''' it, are left to the caller. An empty element yields an empty string, and an absent
        ''' element yields Nothing.
        ''' </summary>
        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        ''' <summary>
        ''' The element name contains dots, which a VB identifier cannot, so only this attribute
        ''' string decides matching. Renaming the property leaves the XML unchanged, but changing
        ''' the string means this element is silently no longer read. No member in these classes
        ''' sets an XML Order, so XmlSerializer writes elements in the order reflection lists the
        ''' properties. That order normally follows declaration order, and this property is declared
        ''' ahead of TipoFactura.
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

        ''' <summary>
        ''' This flag is paired by name with FacturaSimplificadaArticulos72_73 even though it is
        ''' declared after that property. The pairing depends on the name, not the position.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' RegPrevioGGEEoREDEMEoCompetencia and Macrodato each have a Specified flag. Without these
        ''' flags, an absent element could not be told apart from one holding the enum default.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean

        '''<comentarios/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set
                Me.tipoFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
                Me.tipoRectificativaField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set
                Me.facturasAgrupadasField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set
                Me.facturasRectificadasField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set
                Me.importeRectificacionField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set
                Me.baseImponibleACosteField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set
                Me.descripcionOperacionField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set
                Me.macrodatoField = value
            End Set
        End Property

        '''<comentarios/>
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

    ' FacturaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/SuministroInformacion.vb
    ''' <summary>
    ''' Common invoice body shared by issued and received invoices. The XmlInclude entries let the
    ''' serializer accept FacturaExpedidaType or FacturaRecibidaType wherever FacturaType is
    ''' declared, and it writes xsi:type to say which one it is. A new derived class needs its own
    ''' XmlInclude here, or serializing it through a FacturaType reference fails. Elements are
    ''' written in property declaration order, so reordering properties changes the element sequence
    ''' that the schema checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
    Public Class FacturaType

    	Private tipoFacturaField As ClaveTipoFacturaType

    	Private tipoRectificativaField As ClaveTipoRectificativaType

    	''' <summary>
    	''' Each ...FieldSpecified flag backs a Specified property below. It starts False, so the
    	''' paired value stays out of the XML until the flag is set.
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
           ''' TipoFactura has no Specified companion, so whether it is written does not depend on a
           ''' flag, unlike TipoRectificativa.
           ''' </summary>
           Public Property TipoFactura() As ClaveTipoFacturaType
               Get
                   Return Me.tipoFacturaField
               End Get
               Set(ByVal value As ClaveTipoFacturaType)
                   Me.tipoFacturaField = value
               End Set
           End Property

           Public Property TipoRectificativa() As ClaveTipoRectificativaType
               Get
                   Return Me.tipoRectificativaField
               End Get
               Set(ByVal value As ClaveTipoRectificativaType)
                   Me.tipoRectificativaField = value
               End Set
           End Property

    	''' <summary>
    	''' The serializer writes TipoRectificativa only while this is True, and sets it True when
    	''' it reads the element. Assigning TipoRectificativa alone leaves it out of the output.
    	''' XmlIgnore keeps the flag itself out of the document.
    	''' </summary>
    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
           Public Property TipoRectificativaSpecified() As Boolean
    		Get
                   Return Me.tipoRectificativaFieldSpecified
    		End Get
               Set(ByVal value As Boolean)
                   Me.tipoRectificativaFieldSpecified = value
    		End Set
    	End Property

           ''' <summary>
           ''' Written as a FacturasAgrupadas wrapper with one IDFacturaAgrupada child per entry.
           ''' Nothing writes no wrapper, an empty array still writes an empty wrapper, and Nothing
           ''' entries are skipped rather than written as nil.
           ''' </summary>
           <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>
           Public Property FacturasAgrupadas() As IDFacturaARType()
               Get
                   Return Me.facturasAgrupadasField
               End Get
               Set(ByVal value As IDFacturaARType())
                   Me.facturasAgrupadasField = value
               End Set
           End Property

           ''' <summary>
           ''' Same wrapping as FacturasAgrupadas, but the children are named IDFacturaRectificada.
           ''' </summary>
           <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>
           Public Property FacturasRectificadas() As IDFacturaARType()
               Get
                   Return Me.facturasRectificadasField
               End Get
               Set(ByVal value As IDFacturaARType())
                   Me.facturasRectificadasField = value
               End Set
           End Property

           Public Property ImporteRectificacion() As DesgloseRectificacionType
               Get
                   Return Me.importeRectificacionField
               End Get
               Set(ByVal value As DesgloseRectificacionType)
                   Me.importeRectificacionField = value
               End Set
           End Property

           ''' <summary>
           ''' The date is kept as text. The serializer applies no date format, so the caller must
           ''' supply the form the schema expects.
           ''' </summary>
           Public Property FechaOperacion() As String
               Get
                   Return Me.fechaOperacionField
               End Get
               Set(ByVal value As String)
                   Me.fechaOperacionField = value
               End Set
           End Property

           Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
               Get
                   Return Me.claveRegimenEspecialOTrascendenciaField
               End Get
               Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                   Me.claveRegimenEspecialOTrascendenciaField = value
               End Set
           End Property

           Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
               Get
                   Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
               End Get
               Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                   Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
               End Set
           End Property

           ''' <summary>
           ''' Same rule as TipoRectificativa: the first additional key is sent only while this is
           ''' True.
           ''' </summary>
           <System.Xml.Serialization.XmlIgnoreAttribute()>
           Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
               Get
                   Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
               End Get
               Set(ByVal value As Boolean)
                   Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
               End Set
           End Property

           Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
               Get
                   Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
               End Get
               Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                   Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
               End Set
           End Property

    	''' <summary>
    	''' Each additional key has its own flag. Setting this one does not turn on the first
    	''' additional key, so the second can be sent without the first.
    	''' </summary>
    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
           Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
    		Get
                   Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
    		End Get
               Set(ByVal value As Boolean)
                   Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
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

           ''' <summary>
           ''' Amounts are strings, so no rounding or culture formatting happens here. The text goes
           ''' out exactly as set, and the caller owns the number format.
           ''' </summary>
           Public Property ImporteTotal() As String
               Get
                   Return Me.importeTotalField
               End Get
               Set(ByVal value As String)
                   Me.importeTotalField = value
               End Set
           End Property

           Public Property BaseImponibleACoste() As String
               Get
                   Return Me.baseImponibleACosteField
               End Get
               Set(ByVal value As String)
                   Me.baseImponibleACosteField = value
               End Set
           End Property

           Public Property DescripcionOperacion() As String
               Get
                   Return Me.descripcionOperacionField
               End Get
               Set(ByVal value As String)
                   Me.descripcionOperacionField = value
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

           ''' <summary>
           ''' The element name contains dots, which a VB identifier cannot, so the name is fixed here.
           ''' Renaming the property leaves the XML name unchanged, and this text must match the schema
           ''' character for character.
           ''' </summary>
           <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>
           Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
               Get
                   Return Me.facturaSimplificadaArticulos72_73Field
               End Get
               Set(ByVal value As SimplificadaCualificadaType)
                   Me.facturaSimplificadaArticulos72_73Field = value
               End Set
           End Property

           ''' <summary>
           ''' FacturaSimplificadaArticulos72_73 is written only while this is True.
           ''' </summary>
           <System.Xml.Serialization.XmlIgnoreAttribute()>
           Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
               Get
                   Return Me.facturaSimplificadaArticulos72_73FieldSpecified
               End Get
               Set(ByVal value As Boolean)
                   Me.facturaSimplificadaArticulos72_73FieldSpecified = value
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

           Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
               Get
                   Return Me.regPrevioGGEEoREDEMEoCompetenciaField
               End Get
               Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                   Me.regPrevioGGEEoREDEMEoCompetenciaField = value
               End Set
           End Property

           ''' <summary>
           ''' RegPrevioGGEEoREDEMEoCompetencia is written only while this is True.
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

           Public Property Macrodato() As MacrodatoType
               Get
                   Return Me.macrodatoField
               End Get
               Set(ByVal value As MacrodatoType)
                   Me.macrodatoField = value
               End Set
           End Property

    	''' <summary>
    	''' Macrodato is written only while this is True.
    	''' </summary>
    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
           Public Property MacrodatoSpecified() As Boolean
    		Get
                   Return Me.macrodatoFieldSpecified
    		End Get
               Set(ByVal value As Boolean)
                   Me.macrodatoFieldSpecified = value
    		End Set
    	End Property
    End Class

    ' RespuestaComunAltaType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType))>  _
    Partial Public Class RespuestaComunAltaType

        ''' <summary>
        ''' Envelope shared by the seven submission responses. The XmlInclude list names every
        ''' derived response so XmlSerializer can read one that arrives with xsi:type under this
        ''' base type. A derived class left off the list fails to deserialize that way, and writing
        ''' such an object as the base type throws. The class is also marked System.SerializableAttribute, which
        ''' stores private field names, so renaming a ...Field member breaks data serialized before
        ''' the rename.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Bound to the SuministroInformacion.xsd namespace, not this response namespace; see
        ''' CabeceraSii.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        ''' <summary>
        ''' Envelope-level status only; each RespuestaLinea in the derived types has its own
        ''' EstadoRegistro.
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

        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSii)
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

    ' RegistroSii: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroSii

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

    ' SuministroInformacionBaja: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SuministroInformacionBaja

        ''' <summary>
        ''' This holds only the withdrawal header, typed the same as the reply's Cabecera.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        '''<remarks/>
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' RespuestaComunBajaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunBajaType

        ''' <summary>
        ''' RespuestaComunBajaType holds the reply header shared by every withdrawal reply. Its
        ''' XmlInclude list lets the serializer handle each listed subclass wherever this base type
        ''' is declared, marking the element with xsi:type. A new subclass left off that list makes
        ''' serialization fail with an unexpected-type error. Base members are written before
        ''' derived ones, so each subclass's RespuestaLinea elements follow EstadoEnvio.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' The presenter's details come from the DatosPresentacion element inside the reply
        ''' namespace. Their child elements follow the SuministroInformacion.xsd namespace.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' The header type is the same one used by SuministroInformacionBaja, so a header can be
        ''' compared with the one that was sent.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        Private estadoEnvioField As EstadoEnvioType

        '''<remarks/>
        Public Property CSV() As String
            Get
                ' This CSV belongs to the whole submission. Each reply line that has a CSV member
                ' carries its own value, independent of this one.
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
        Public Property Cabecera() As CabeceraSiiBaja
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

    ' ConsultaInformacion: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Base of every query and response type here. The XmlInclude list lets a serializer built for
    ''' ConsultaInformacion accept these subclasses and mark them with xsi:type. A subclass missing
    ''' from the list fails to serialise through a base-typed reference. Cabecera, declared here, is
    ''' always written before any subclass member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))>  _
    Public Class ConsultaInformacion

        Private cabeceraField As CabeceraConsultaSii

        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' SuministroInformacion: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SuministroInformacion

        ''' <summary>
        ''' Carries only the header, the same CabeceraSii type that responses echo back.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSii)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' LRBienesInversionType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' One register record, pairing the invoice identifier with the investment-good data. Members
    ''' inherited from RegistroSii are serialized as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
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

    ' LRBajaBienesInversionType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFactura is IDFacturaComunitariaType, while LRFiltroBienInversionType filters by
        ''' IDFacturaConsulta1Type. An identifier from the filter cannot be assigned here directly.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Written as plain text. An empty String still produces an element, and only Nothing omits
        ''' it.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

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
    End Class

    ' LRFiltroBienInversionType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Same shape as LRFiltroDetOperIntracomunitariasType plus IdentificacionBien. Its
        ''' ClavePaginacion is ClavePaginacionBienType, which repeats the invoice identifier parts
        ''' together with IdentificacionBien.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Only Nothing omits this element. An empty String is still written, as an empty element.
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
                ' Raw flag. It controls only whether FacturaModificada is emitted.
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

    ' RegistroRespuestaConsultaBienesType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaBienesType
        Inherits Object

        ''' <summary>
        ''' One capital goods record in a query reply.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private datosBienInversionField As BienDeInversionType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFactura2Type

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
    End Class

    ' RespuestaConsultaLRFacturasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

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

    ' RespuestaBienBajaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaType

        ''' <summary>
        ''' This is one reply line per withdrawn investment good. PeriodoLiquidacion comes before
        ''' IDFactura in the sequence, and the good itself is named by the free-text
        ''' IdentificacionBien.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' IdentificacionBien is plain text, so no format is enforced on read or write.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Integer-typed code held as a String. Compare it as text or parse it.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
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
    End Class

    ' RespuestaBienType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienType

        ''' <summary>
        ''' One result line of a capital-goods submission. It combines a settlement period, an
        ''' invoice identifier and IdentificacionBien with the usual per-line status fields.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Nothing when the line has no RegistroDuplicado element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienTypePeriodoLiquidacion)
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
        ''' String on purpose; see CodigoErrorRegistro in RegistroDuplicadoType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaExpedidaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Invoice as returned by an issued-invoice query. Child elements are written in the order the
    ''' properties are declared, after the members inherited from FacturaRespuestaType, so
    ''' reordering properties changes the element order sent. Members declared here take this
    ''' class's XML namespace, not the base class's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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

        ''' <summary>
        ''' The items sit inside a DatosInmueble element, one DetalleInmueble child per entry.
        ''' Nothing omits the wrapper, while an empty array writes an empty DatosInmueble element.
        ''' Because IsNullable is false, a Nothing entry in the array gets no element.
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

        ''' <summary>
        ''' Held as text, so the serializer writes it unchanged and does no number parsing or
        ''' formatting. The caller must supply the decimal format the schema expects. On read, an
        ''' absent element leaves Nothing.
        ''' </summary>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when EmitidaPorTercerosODestinatarioSpecified is True, so assigning a value
        ''' alone leaves the element out. After a read, a False flag means the element was absent
        ''' and this property holds only the type's default.
        ''' </summary>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer sets it to True when it
        ''' reads the element. The other Specified pairs below follow the same rule.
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

        ''' <summary>
        ''' Sent only together with
        ''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified set to True.
        ''' </summary>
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

        ''' <summary>
        ''' Sent only together with VariosDestinatariosSpecified set to True.
        ''' </summary>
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

        ''' <summary>
        ''' Sent only together with CuponSpecified set to True.
        ''' </summary>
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
        ''' The element name contains dots, which a VB identifier cannot hold, so the name exists
        ''' only in this attribute. It must match the schema character for character. Renaming the
        ''' property leaves the XML unchanged.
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
        ''' There is no Specified flag here: Nothing omits the element, and any other value is
        ''' written.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' The breakdown choice lives in its own object. Nothing omits TipoDesglose entirely.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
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

    ' ClaveTipoFacturaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClaveTipoRectificativaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SimplificadaCualificadaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' FacturaRespuestaInformadaClienteType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' This class inherits every member of FacturaRespuestaType and adds DesgloseFactura,
        ''' FechaRegContable and Pagos. Each added member is Nothing when its element is absent.
        ''' FechaRegContable is kept as text, with no date check.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private fechaRegContableField As String

        Private pagosField As FacturaARType

        '''<comentarios/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property

    End Class

    ' MacrodatoType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' IDFacturaARType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaARType

        ''' <summary>
        ''' The members of this class are matched in the SuministroInformacion namespace, not in the
        ''' RespuestaConsultaLR namespace of the response classes. XmlSerializer matches child
        ''' elements by both name and namespace. An element with the right name in another namespace
        ''' is skipped without an exception, and the property stays Nothing.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        '''<comentarios/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

    End Class

    ' PersonaFisicaJuridicaUnicaESType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' A party that carries only a name and NIF, with no IDOtro alternative.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' FacturaRespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' The elements inherited from FacturaRespuestaType are serialized before the elements
        ''' declared here. Members added to this class are appended after the base elements.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

        ''' <summary>
        ''' A deductible amount kept as text. Parse it with the invariant culture for the same
        ''' reason as the other amounts, and expect Nothing when the element is absent.
        ''' </summary>
        Private cuotaDeducibleField As String

        ''' <summary>
        ''' Holds the payment data as a single FacturaARType, not an array. Only one such element
        ''' maps to this property.
        ''' </summary>
        Private pagosField As FacturaARType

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
    End Class

    ' FacturaRespuestaInformadaProveedorType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' This class inherits every member of FacturaRespuestaType. XmlSerializer handles the base
        ''' class members before the ones declared here. It adds property details, third-party and
        ''' recipient flags, the breakdown choice, and the Cobros element.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' Like the other Specified flags, this one is True only when
        ''' EmitidaPorTercerosODestinatario was present. Otherwise the enum value is just its
        ''' default.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        ''' <summary>
        ''' This flag is paired by name with
        ''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas. Renaming either member
        ''' separates them.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        ''' <summary>
        ''' The same dotted-name rule applies here: the element
        ''' "FacturaSinIdentifDestinatarioAritculo6.1.d" is matched only through this attribute
        ''' string. Its Specified flag is declared just below and must keep the property name plus
        ''' "Specified".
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

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' TipoDesglose wraps the choice between the two breakdown forms. It is Nothing when the
        ''' element is absent, and its Item can still be Nothing when the wrapper is empty.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private cobrosField As FacturaARType

        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                Me.cuponFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property

    End Class

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' DesgloseRectificacionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DesgloseRectificacionType

        ''' <summary>
        ''' The three corrected amounts are kept as text. Any of them is Nothing when its element is
        ''' missing, so a missing surcharge amount is not the same as a zero one.
        ''' </summary>
        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        Private cuotaRecargoRectificadoField As String

        '''<comentarios/>
        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set
                Me.baseRectificadaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set
                Me.cuotaRectificadaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property

    End Class

    ' IdOperacionesTrascendenciaTributariaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' FacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/SuministroInformacion.vb
    ''' <summary>
    ''' Issued-invoice body. The inherited FacturaType members are serialized first, so every
    ''' element declared here follows the base elements in the output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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
           ''' Written as a DatosInmueble wrapper with DetalleInmueble children. Nothing omits the
           ''' wrapper, and Nothing entries are skipped.
           ''' </summary>
           <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>
           Public Property DatosInmueble() As DatosInmuebleType()
               Get
                   Return Me.datosInmuebleField
               End Get
               Set(ByVal value As DatosInmuebleType())
                   Me.datosInmuebleField = value
               End Set
           End Property

           ''' <summary>
           ''' Amount kept as text and written exactly as set, like ImporteTotal.
           ''' </summary>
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

    	''' <summary>
    	''' This property and the gas-market property below share EmitidaPorTercerosType, but each
    	''' has its own Specified flag. Setting one never sends the other.
    	''' </summary>
    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

    	''' <summary>
    	''' VariosDestinatarios is written only while this is True.
    	''' </summary>
    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

    	''' <summary>
    	''' Cupon is written only while this is True.
    	''' </summary>
    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
           Public Property CuponSpecified() As Boolean
    		Get
                   Return Me.cuponFieldSpecified
    		End Get
               Set(ByVal value As Boolean)
                   Me.cuponFieldSpecified = value
    		End Set
    	End Property

           ''' <summary>
           ''' The dotted element name cannot be a VB identifier, so it is fixed here. It must be kept
           ''' exactly as written to match the schema.
           ''' </summary>
           <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>
           Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
               Get
                   Return Me.facturaSinIdentifDestinatarioAritculo61dField
               End Get
               Set(ByVal value As CompletaSinDestinatarioType)
                   Me.facturaSinIdentifDestinatarioAritculo61dField = value
               End Set
           End Property

    	''' <summary>
    	''' FacturaSinIdentifDestinatarioAritculo61d is written only while this is True.
    	''' </summary>
    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

           ''' <summary>
           ''' Holds a wrapper object, so the XML has a TipoDesglose element around one of the two
           ''' breakdown forms.
           ''' </summary>
           Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
               Get
                   Return Me.tipoDesgloseField
               End Get
               Set(ByVal value As FacturaExpedidaTypeTipoDesglose)
                   Me.tipoDesgloseField = value
               End Set
           End Property
    End Class

    ' FacturaRecibidaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class FacturaRecibidaType
        Inherits FacturaType

        ''' <summary>
        ''' FacturaRecibidaType inherits FacturaType. The serializer writes the inherited members
        ''' before the ones declared here, so these four elements follow the base class elements.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The accounting date is a String, with no parsing, formatting or range check.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' CuotaDeducible is an amount held as text. For example, 210.0 formatted with "0.00" gives
        ''' "210.00" under CultureInfo.InvariantCulture but "210,00" under es-ES, and either text is
        ''' sent unchanged.
        ''' </summary>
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

    ' RespuestaLROComunitariasType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Same flat RespuestaLinea mapping, with intra-community lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' CabeceraSii: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraSii

        ''' <summary>
        ''' Submission header, used both here and by SuministroInformacion. Like
        ''' RegistroDuplicadoType, it is bound to the SuministroInformacion.xsd namespace, so
        ''' IDVersionSii, Titular and TipoComunicacion are read in that namespace.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaESType

        Private tipoComunicacionField As ClaveTipoComunicacionType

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

        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set(ByVal value As ClaveTipoComunicacionType)
                Me.tipoComunicacionField = value
            End Set
        End Property
    End Class

    ' RespuestaLRIMetalicoType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Same flat RespuestaLinea mapping, with cash-record lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRFEmitidasType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Same flat RespuestaLinea mapping, with issued-invoice lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' EstadoEnvioType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' RespuestaLROperacionesSegurosType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' System.Xml.Serialization.XmlElementAttribute("RespuestaLinea") on an array makes each item a repeated RespuestaLinea
        ''' element directly inside the response, with no wrapper element. These elements come after
        ''' the members inherited from RespuestaComunAltaType, because XmlSerializer handles
        ''' base-class members first.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRAgenciasViajesType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Same flat RespuestaLinea mapping as RespuestaLROperacionesSegurosType, with
        ''' travel-agency lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' DatosPresentacionType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacionType

        ''' <summary>
        ''' This type and the header types below are declared in the SuministroInformacion.xsd
        ''' namespace, not the reply namespace. Their child elements are matched under that
        ''' namespace. The serializer skips elements it does not recognise and leaves the property
        ''' Nothing, so a namespace change shows up as missing data, not as an error.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' The submission time is kept as an unparsed String. Sorting or comparing timestamps needs
        ''' explicit parsing in the format the service sends.
        ''' </summary>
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

    ' RespuestaLRFRecibidasType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Same flat RespuestaLinea mapping, with received-invoice lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' LRFiltroRecibidasType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' This filter has two optional value pairs, FacturaModificada and EstadoCuadre. Each has
        ''' its own Specified flag and they do not affect each other.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' FechaCuadre reuses RangoFechaPresentacionType, so a range object built for
        ''' FechaPresentacion can also be assigned here.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' EstadoCuadre is emitted only while this is True. It is not set by the EstadoCuadre
        ''' setter.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' The ClavePaginacion type is IDFacturaRecibidaNombreBCType, the same type
        ''' LRBajaRecibidasType uses for IDFactura.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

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
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set
                Me.fechaCuadreField = value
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
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                ' Raw flag for EstadoCuadre. It is never inferred from the value.
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        Private registroModificadoFieldSpecified As Boolean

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
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

    ' LRBajaAgenciasViajesType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Only Contraparte is carried. LRAgenciasViajesType adds ImporteTotal and EntidadSucedida
        ''' to it.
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

    ' LRBajaRecibidasType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRBajaRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Uses IDFacturaRecibidaNombreBCType, not the IDFacturaRecibidaType of
        ''' LRFacturasRecibidasType, so the identifier object from a report cannot be passed here
        ''' unchanged.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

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
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
    End Class

    ' LROperacionIntracomunitariaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' The three members are all reference types, and each is left out of the XML when Nothing.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private contraparteField As PersonaFisicaJuridicaType

        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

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
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ' LRBajaRegistroLROperacionesSegurosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Carries only Contraparte and ClaveOperacion. LROperacionesSegurosType adds ImporteTotal
        ''' and EntidadSucedida to these.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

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

    ' LRFacturasRecibidasType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFactura and FacturaRecibida are both reference types. Either one left as Nothing is
        ''' omitted from the XML.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private facturaRecibidaField As FacturaRecibidaType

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
        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class

    ' LRBajaOperacionIntracomunitariaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' Carries IDFactura and RefExterna only. Any other operation data has no place in this
        ''' type.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' RefExterna is free text written as given. Nothing omits the element, while an empty
        ''' String writes an empty one.
        ''' </summary>
        Private refExternaField As String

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
    End Class

    ' LRFiltroEmitidasType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFactura here is IDFacturaConsulta2Type, which carries only the number and the date
        ''' with no issuer part. Any party is given through Contraparte instead.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Same Specified rule as in LRFiltroRecibidasType: FacturaModificada and EstadoCuadre each
        ''' need their own flag set to True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' ClavePaginacion is IDFacturaExpedidaBCType, a different type from the received-invoice
        ''' key used in LRFiltroRecibidasType.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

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
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set
                Me.fechaCuadreField = value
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
                ' Raw flag. XmlIgnore keeps it out of the XML.
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                ' Raw flag. XmlIgnore keeps it out of the XML.
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' RegistroSiiPeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroSiiPeriodoLiquidacion

        Private ejercicioField As String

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

    ' LRCobrosMetalicoType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Same text-amount rule as the other ImporteTotal members: the String is sent unchanged,
        ''' so build it with a fixed culture.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Nothing omits the element. The type is the ES variant, not the Contraparte type.
        ''' </summary>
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

    ' LRfacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Submission record for an issued invoice: the identifier plus the invoice body.
    ''' FacturaExpedida is declared as the derived class itself, so the body needs no xsi:type.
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

    ' LROperacionesSegurosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' ImporteTotal is a String, so the amount is written exactly as given with no decimal
        ''' conversion. Formatting with the current culture can produce a comma: 1234.5 formatted
        ''' with "0.00" under es-ES gives "1234,50", while under CultureInfo.InvariantCulture it
        ''' gives "1234.50".
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' EntidadSucedida is PersonaFisicaJuridicaUnicaESType, a different type from Contraparte's
        ''' PersonaFisicaJuridicaType, so a Contraparte object cannot be assigned here.
        ''' </summary>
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

    ' LRFiltroDetOperIntracomunitariasType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        ''' <summary>
        ''' The filter itself is in ConsultaLR.xsd, but IDFacturaConsulta1Type is in
        ''' SuministroInformacion.xsd. The IDFactura element takes this class's namespace, while the
        ''' elements inside it take the namespace of IDFacturaConsulta1Type.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' FacturaModificada follows the same rule as CobroModificado: it is emitted only while
        ''' FacturaModificadaSpecified is True.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Independent of facturaModificadaField. Clearing the value does not reset this flag, and
        ''' resetting the flag does not clear the value.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' ClavePaginacion here is IDFacturaComunitariaType, the same type that
        ''' LRBajaOperacionIntracomunitariaType and LROperacionIntracomunitariaType use for
        ''' IDFactura. A key from one can be assigned to the other without conversion.
        ''' </summary>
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
                ' Raw flag only. A non-default FacturaModificada is not enough to make this True.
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

    ' LRAgenciasViajesType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Amount as text, written as given. A culture-dependent format can change the decimal
        ''' separator.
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

    ' LRBajaCobrosMetalicoType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Only Contraparte is carried. LRCobrosMetalicoType adds ImporteTotal and EntidadSucedida
        ''' to it.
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

    ' LRFiltroCobrosMetalicoType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Each public property of this class becomes a child element in the ConsultaLR.xsd
        ''' namespace declared on the class. A property left as Nothing is left out of the XML
        ''' entirely. No Order is set on any member, so reordering these properties can change the
        ''' element order the serializer writes.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' CobroModificado is written only while CobroModificadoSpecified is True. Assigning this
        ''' property alone does not put the element in the XML.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' The serializer pairs this flag with CobroModificado by name. It starts False. When
        ''' reading XML it is set True only if the element was present, so False after deserializing
        ''' means the element was absent, not that it held the default value. The Serializable
        ''' attribute also copies this private flag.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' This ClavePaginacion type is declared just below and holds only a Contraparte. It is a
        ''' different class from the ClavePaginacion types of the other filters, so values from
        ''' those cannot be assigned here.
        ''' </summary>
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
                ' Returns the stored flag as is. It is never derived from what CobroModificado
                ' holds, and XmlIgnore keeps the flag itself out of the XML.
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set
                ' Set this to True after assigning CobroModificado, or the value is silently
                ' dropped on serialization.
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

    ' LRBajaExpedidasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/SuministroLR.vb
    ''' <summary>
    ''' Cancellation record for an issued invoice. It carries only an IDFacturaExpedidaBCType
    ''' identifier, not the IDFacturaExpedidaType used for submissions, plus RefExterna. Members
    ''' declared here are qualified with the SuministroLR namespace.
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

    ' LRFiltroOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private claveOperacionField As ClaveOperacionType

        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        Private operacionModificadaFieldSpecified As Boolean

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
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

    ' CabeceraSiiBaja: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraSiiBaja

        ''' <summary>
        ''' CabeceraSiiBaja is shared by the reply and by SuministroInformacionBaja. A change here
        ''' changes both the request and the reply shape.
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

    ' RespuestaLRBajaOperacionesSegurosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Each array item becomes one repeated RespuestaLinea element for an insurance operation.
        ''' Check for Nothing before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

        '''<remarks/>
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

    ' RespuestaLRBajaIMetalicoType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Each array item becomes one repeated RespuestaLinea element for a cash operation. Check
        ''' for Nothing before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoBajaType

        '''<remarks/>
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

    ' RespuestaLRBajaFEmitidasType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Each array item becomes one repeated RespuestaLinea element for an issued invoice. The
        ''' field is Nothing until it is set or filled.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaBajaType

        '''<remarks/>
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

    ' RespuestaLRBajaAgenciasViajesType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Each array item becomes one repeated RespuestaLinea element for a travel agency
        ''' operation. Check for Nothing before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

        '''<remarks/>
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

    ' RespuestaLRBajaOComunitariasType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Each array item becomes one repeated RespuestaLinea element for an intra-community
        ''' operation. Check for Nothing before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaBajaType

        '''<remarks/>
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

    ' RespuestaLRBajaFRecibidasType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Each array item becomes one repeated RespuestaLinea element for a received invoice.
        ''' Check for Nothing before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaBajaType

        '''<remarks/>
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

    ' RespuestaLRBajaFRecibidasPagosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' RespuestaLinea maps each array item to one repeated RespuestaLinea element, with no
        ''' wrapping element. The field is Nothing until it is set or filled, so callers must check
        ''' before iterating. Each item here is a payment line, which carries fewer members than the
        ''' other line types.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                ' The setter keeps the caller's array reference, not a copy. Later changes to that
                ' array show through this property, and through any serialized output made
                ' afterwards.
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")>  _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    ' ConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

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

    ' LRConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/ConsultaLR.2.vb
    ''' <summary>
    ''' Query for the cash-collection book, which takes an LRFiltroCobrosMetalicoType filter.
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
               Set(ByVal value As LRFiltroCobrosMetalicoType)
                   Me.filtroConsultaField = value
               End Set
           End Property
    End Class

    ' RespuestaConsultaLRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")>  _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    ' ConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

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

    ' LRConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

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

    ' RespuestaConsultaLRFacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaFacturaCobrosType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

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

    ' RespuestaConsultaFacturaPagosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' XmlInclude lets a RespuestaConsultaPagosType instance pass where this type is declared.
    ''' IDFactura uses the received-invoice identifier with a named issuer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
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

    ' RespuestaConsultaInmueblesType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Response to a property query. XmlInclude admits RespuestaConsultaInmueblesAdicionalesType
    ''' where this type is declared. There are no pagination fields at this level.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))>  _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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

    ' RespuestaConsultaLRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class

    ' LRConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/ConsultaLR.2.vb
    ''' <summary>
    ''' Query for the travel-agency book. The query classes in this file differ only in the type of
    ''' FiltroConsulta, and everything else comes from ConsultaInformacion. FiltroConsulta is
    ''' qualified with the ConsultaLR namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaAgenciasViajesType
    	Inherits ConsultaInformacion

    	Private filtroConsultaField As LRFiltroAgenciasViajesType

           ''' <summary>
           ''' Typed per book, so only a travel-agency filter can be assigned. Filters from the other
           ''' query classes are rejected at compile time under Option Strict.
           ''' </summary>
           Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
               Get
                   Return Me.filtroConsultaField
               End Get
               Set(ByVal value As LRFiltroAgenciasViajesType)
                   Me.filtroConsultaField = value
               End Set
           End Property
    End Class

    ' RespuestaConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")>  _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaPagosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Element order is Cabecera, IDFactura, IndicadorPaginacion and ResultadoConsulta, then
    ''' RegistroRespuestaConsultaPagos and ClavePaginacion, because base members precede derived
    ''' ones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        ''' <summary>
        ''' Records repeat directly with no wrapper element. An empty or Nothing array writes
        ''' nothing, and a response without records reads back as Nothing rather than an empty
        ''' array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property

        ''' <summary>
        ''' Meaningful only when ClavePaginacionSpecified is True after a read; otherwise the 0 held
        ''' here is no key. Being a Double like LRFiltroPagosType.ClavePaginacion, it can be
        ''' assigned there directly, together with its Specified flag.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property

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

    ' ConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion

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

    ' RespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ' LRConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/ConsultaLR.2.vb
    ''' <summary>
    ''' Query for intra-community operation details, which takes an
    ''' LRFiltroDetOperIntracomunitariasType filter.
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
               Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
                   Me.filtroConsultaField = value
               End Set
           End Property
    End Class

    ' LRConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/ConsultaLR.2.vb
    ''' <summary>
    ''' Query for issued invoices. This filter is separate from the received-invoice filter below,
    ''' even though the two queries share the same shape.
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
               Set(ByVal value As LRFiltroEmitidasType)
                   Me.filtroConsultaField = value
               End Set
           End Property
    End Class

    ' RespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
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
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ' CabeceraConsultaSii: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Header carried by every query and response through ConsultaInformacion.Cabecera.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraConsultaSii

        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaUnicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class

    ' LRConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/ConsultaLR.2.vb
    ''' <summary>
    ''' Query for received invoices, which takes an LRFiltroRecibidasType filter.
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
               Set(ByVal value As LRFiltroRecibidasType)
                   Me.filtroConsultaField = value
               End Set
           End Property
    End Class

    ' BienDeInversionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class BienDeInversionType
        Inherits Object

        ''' <summary>
        ''' Capital goods data in the SuministroInformacion.xsd namespace. Every value is kept as
        ''' text, dates and percentages included, so nothing here is validated or converted.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' The date is stored as a String in the format the XML gives. Parse it explicitly before
        ''' comparing dates, because string order only matches date order for some formats.
        ''' </summary>
        Private fechaInicioUtilizacionField As String

        ''' <summary>
        ''' Under Option Strict Off, converting this text implicitly to a number uses the current
        ''' culture. Parse it with the invariant culture so that "0.75" and "75" stay distinct.
        ''' </summary>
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
    End Class

    ' IDFacturaComunitariaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' Identifies an invoice by issuer, series and number, and issue date. The date is a String
    ''' written verbatim, so the caller must supply the format the schema expects. Members left as
    ''' Nothing are omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' ClavePaginacionBienType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class ClavePaginacionBienType

        ''' <summary>
        ''' All four members are reference types with no Specified flags, so each one is emitted
        ''' exactly when it is not Nothing.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' IdentificacionBien is the last member here, matching its position after
        ''' FacturaModificada in LRFiltroBienInversionType.
        ''' </summary>
        Private identificacionBienField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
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

        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
    End Class

    ' RangoFechaPresentacionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RangoFechaPresentacionType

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

    ' FacturaModificadaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' IDFacturaConsulta1Type: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaConsulta1Type

        ''' <summary>
        ''' Each of the three parts is omitted when Nothing, so a partial identifier still
        ''' serializes without error.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date is kept as a String and written exactly as set. No date parsing,
        ''' formatting or range check happens here, so the caller must supply the text in the layout
        ''' the service expects.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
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

    ' DatosPresentacion2Type: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' Submission details shared by the payment, collection, property and insurance-operation
    ''' response records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' EstadoFactura2Type: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' Record status returned by queries. The error code and description are strings and stay
    ''' Nothing when absent from the response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFactura2Type

        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType1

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

        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The schema type is xsd:integer, which has no size limit, so the value is held as String.
        ''' It must contain integer text; no numeric check happens in this class.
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
    End Class

    ' RespuestaConsultaLRFacturasTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        Private ejercicioField As String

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

    ' IndicadorPaginacionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ResultadoConsultaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
    End Enum

    ' EstadoRegistroType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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
    End Enum

    ' RespuestaBienBajaTypePeriodoLiquidacion: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' This maps an unnamed inline schema type, so it has no XML type name of its own. The
        ''' three PeriodoLiquidacion classes have the same members but are distinct types, and
        ''' values cannot be assigned from one to another.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' The period is a TipoPeriodoType, not free text, so only values that type defines can be
        ''' carried.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                ' Ejercicio stays as text exactly as received. Parse it before doing arithmetic or
                ' range checks.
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

    ' RespuestaBienTypePeriodoLiquidacion: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' A distinct anonymous type that belongs only to RespuestaBienType.PeriodoLiquidacion.
        ''' </summary>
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

    ' RegistroDuplicadoType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class RegistroDuplicadoType

        ''' <summary>
        ''' RegistroDuplicadoType reports the state of an already existing record. Its
        ''' EstadoRegistro is an EstadoRegistroSIIType, a different type from the EstadoRegistroType
        ''' used on reply lines, so values must be mapped and not assigned across.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        ''' <summary>
        ''' As on the reply lines, the integer-typed code is held as a String. Parse it explicitly
        ''' before any numeric use.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType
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
    End Class

    ' VariosDestinatariosType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DatosInmuebleType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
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

    ' FacturaARType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' CompletaSinDestinatarioType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' EmitidaPorTercerosType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' CuponType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' PersonaFisicaJuridicaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' A counterparty identified either by NIF or by an IDOtroType through Item, with an optional
    ''' representative NIF.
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
        ''' The same choice as in the issuer identifier applies: a String becomes NIF and an
        ''' IDOtroType becomes IDOtro. Any other type cannot be serialized.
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

    ' FacturaRespuestaExpedidaTypeTipoDesglose: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Anonymous schema type, so the class name never appears in the XML, only the TipoDesglose
    ''' element that holds it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' Schema choice where the runtime type of Item picks the element: TipoSinDesgloseType
        ''' becomes DesgloseFactura and TipoConDesgloseType becomes DesgloseTipoOperacion. Any other
        ''' type makes serialisation fail. Readers should test the type with TypeOf before casting.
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

    ' DesgloseFacturaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseFacturaRecibidasType
        Inherits Object

        ''' <summary>
        ''' Both arrays are written inside a wrapper element named after the property, with each
        ''' entry as a DetalleIVA child. For example, two entries give InversionSujetoPasivo &gt;
        ''' DetalleIVA, DetalleIVA. The different wrappers keep the two lists apart, even though the
        ''' item name is the same.
        ''' </summary>
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        ''' <summary>
        ''' A missing wrapper element leaves the array Nothing, while an empty wrapper gives an
        ''' array of length zero. Callers have to handle both cases before using Length or For Each.
        ''' IsNullable is False, so no entry is written as an xsi:nil element.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVARecibidaType

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                ' The array is returned as the same instance, not a copy. Changes made through it
                ' are seen by later serialization.
                Return Me.inversionSujetoPasivoField
            End Get
            Set(ByVal value As DetalleIVARecibida2Type())
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVARecibidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaInformadaProveedorTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Item holds one of two unrelated classes, chosen by element name while reading. A
        ''' DesgloseFactura element yields a TipoSinDesgloseType, and a DesgloseTipoOperacion
        ''' element yields a TipoConDesgloseType. Callers must test the runtime type with TypeOf
        ''' before casting. On writing, XmlSerializer throws if Item holds any other type. If
        ''' neither element is present, Item stays Nothing. AnonymousType means this class is not a
        ''' named schema type, so no xsi:type can refer to it.
        ''' </summary>
        Private itemField As Object

        '''<comentarios/>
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

    ' FacturaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/SuministroInformacion.vb
    ''' <summary>
    ''' AnonymousType means this class stands for an unnamed schema type local to TipoDesglose. Its
    ''' class name never appears in the XML, and it cannot be sent with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose

    	Private itemField As Object

           ''' <summary>
           ''' Choice between two elements, where the runtime type of Item picks the name:
           ''' TipoConDesgloseType is written as DesgloseTipoOperacion and TipoSinDesgloseType as
           ''' DesgloseFactura. Any other type makes serialization throw InvalidOperationException, and
           ''' Nothing writes no child. On reading, Item receives the type that matches the element
           ''' found, so callers must test its type before casting under Option Strict.
           ''' </summary>
           <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>
           <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>
           Public Property Item() As Object
               Get
                   Return Me.itemField
               End Get
               Set(ByVal value As Object)
                   Me.itemField = value
               End Set
           End Property
    End Class

    ' RespuestaComunitariaType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunitariaType

        ''' <summary>
        ''' One result line of an intra-community submission. It is keyed by IDFactura and
        ''' RefExterna rather than by period and counterparty.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Nothing when the line has no RegistroDuplicado element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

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
        ''' String on purpose; see CodigoErrorRegistro in RegistroDuplicadoType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' VersionSiiType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClaveTipoComunicacionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' PersonaFisicaJuridicaESType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Members are in sequence order: NombreRazon, NIFRepresentante, NIF.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' A property left as Nothing is omitted from the written XML rather than sent as an empty
        ''' element. When it is read, an absent element leaves it Nothing.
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

    ' RespuestaMetalicoType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/araba/VPGD.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' A reply line for cash-payment records. Its members match the travel-agency line, with its
    ''' own PeriodoLiquidacion class.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"), _
    System.SerializableAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaMetalicoType

        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Nothing when the reply reports no duplicate for this record; the line's own
        ''' EstadoRegistro still holds its outcome.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoTypePeriodoLiquidacion)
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaExpedidaType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaExpedidaType

        ''' <summary>
        ''' One result line of an issued-invoice submission, identified through
        ''' IDFacturaExpedidaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Nothing when the line has no RegistroDuplicado element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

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

        ''' <summary>
        ''' String on purpose; see CodigoErrorRegistro in RegistroDuplicadoType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType

        ''' <summary>
        ''' This line is identified by settlement period, counterparty and ClaveOperacion.
        ''' ClaveOperacion sits between Contraparte and EstadoRegistro in the sequence.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Integer-typed code held as a String. Compare it as text or parse it.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' RegistroDuplicado stays Nothing unless the reply includes it.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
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
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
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

    ' RespuestaAgenciasViajesType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' This line is identified by settlement period and counterparty rather than by an invoice.
        ''' RegistroDuplicado comes last and stays Nothing when the reply carries no such element.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Integer-typed code held as a String. Compare it as text or parse it.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' This holds the state of an existing matching record, using its own status type, not this
        ''' line's EstadoRegistroType.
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

    ' RespuestaRecibidaType: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaType

        ''' <summary>
        ''' One result line of a received-invoice submission, identified through
        ''' IDFacturaRecibidaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Nothing when the line has no RegistroDuplicado element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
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
        ''' String on purpose; see CodigoErrorRegistro in RegistroDuplicadoType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' IDFacturaRecibidaNombreBCType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Invoice identifier whose issuer carries a name and a NIF/IDOtro choice, unlike the NIF-only
    ''' issuer of IDFacturaExpedidaBCType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCType

        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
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

    ' EstadoCuadreType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' LRFiltroAgenciasViajesTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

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

    ' ContraparteConsultaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ContraparteConsultaType

        Private nombreRazonField As String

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
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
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

    ' OperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class OperacionIntracomunitariaType
        Inherits Object

        ''' <summary>
        ''' Child elements of this type are read and written in the SuministroInformacion.xsd
        ''' namespace, not in the reply namespace used by the record classes. Elements carrying any
        ''' other namespace are skipped, and the matching properties are left unset.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

        Private estadoMiembroField As CountryMiembroType

        ''' <summary>
        ''' Kept as free text, so no length or format check is done here.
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
        ''' The XmlSerializer writes RegPrevioGGEEoREDEMEoCompetencia only while this flag is True,
        ''' and sets the flag itself when the element is present in the XML being read. Assigning
        ''' the property alone does not put it in the output. The flag also has to be set, and
        ''' clearing the flag drops the element even if the property still holds a value.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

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

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                ' The serializer finds this member by its name, the property name followed by
                ' "Specified". The XmlIgnore attribute keeps it from being written as an element
                ' of its own. Renaming either member breaks the pairing without any error, and the
                ' element then gets written every time.
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class

    ' ClaveOperacionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' IDFacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaType
        Inherits Object

        ''' <summary>
        ''' Received invoice identifier in the SuministroInformacion.xsd namespace. The issuer is
        ''' either a NIF or an IDOtro, as held by IDFacturaRecibidaTypeIDEmisorFactura.Item.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' This stays Nothing unless the reply includes NumSerieFacturaEmisorResumenFin.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' Kept as text, so the date is not converted to DateTime and its format is whatever the
        ''' XML holds.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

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
    End Class

    ' IDFacturaConsulta2Type: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaConsulta2Type

        ''' <summary>
        ''' No issuer member, unlike IDFacturaConsulta1Type. The two classes are not interchangeable
        ''' even though both hold NumSerieFacturaEmisor and FechaExpedicionFacturaEmisor.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Written verbatim as text, with no date conversion or check.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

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

    ' IDFacturaExpedidaBCType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Identifies an invoice without NumSerieFacturaEmisorResumenFin. The filters and property
    ''' responses here use this shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' TipoPeriodoType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaExpedidaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Identifies an issued invoice. Unlike IDFacturaExpedidaBCType, it also carries
    ''' NumSerieFacturaEmisorResumenFin.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaType

        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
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
        ''' Nothing omits the element.
        ''' </summary>
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property

        ''' <summary>
        ''' The date is held as text, so producing the schema's date format is the caller's job.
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

    ' LRFiltroCobrosMetalicoTypeClavePaginacion: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        ''' <summary>
        ''' This class is an anonymous type, so it is written inline under ClavePaginacion without a
        ''' type name of its own. It only appears nested in LRFiltroCobrosMetalicoType.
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

    ' LRFiltroOperacionesSegurosTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BM_RespuestaConsultaLRFacturasGastos.designer.vb
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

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

    ' RespuestaOperacionesSegurosBajaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaSuministro.vb
    ''' <summary>
    ''' The authority's reply for one cancelled insurance-operation record. Unlike the travel-agency
    ''' and cash-collection replies, it also carries ClaveOperacion. Members absent from a reply are
    ''' left at their default value after reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaType

    	''' <summary>
    	''' Uses its own period class rather than one shared with the other replies, because each
    	''' class maps an unnamed schema type local to its parent element.
    	''' </summary>
    	Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

    	Private contraparteField As PersonaFisicaJuridicaType

    	Private claveOperacionField As ClaveOperacionType

    	Private estadoRegistroField As EstadoRegistroType

    	Private codigoErrorRegistroField As String

    	Private descripcionErrorRegistroField As String

    	Private cSVField As String

           Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
               Get
                   Return Me.periodoLiquidacionField
               End Get
               Set(ByVal value As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion)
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
           ''' The content is an xs:integer but is held as a String, so a code of any size is read
           ''' without numeric overflow. Compare it as text, not as a number.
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

           ''' <summary>
           ''' Kept as received, since nothing here parses or checks it.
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

    ' RespuestaMetalicoBajaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaSuministro.vb
    ''' <summary>
    ''' The authority's reply for one cancelled cash-collection record. It has the same members as
    ''' the travel-agency reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaType

    	''' <summary>
    	''' Has its own anonymous period class rather than reusing another reply's.
    	''' </summary>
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
               Set(ByVal value As RespuestaMetalicoBajaTypePeriodoLiquidacion)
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
           ''' xs:integer held as String, so large codes do not overflow.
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

           Public Property CSV() As String
               Get
                   Return Me.cSVField
               End Get
               Set(ByVal value As String)
                   Me.cSVField = value
               End Set
           End Property
    End Class

    ' RespuestaExpedidaBajaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaExpedidaBajaType

        ''' <summary>
        ''' This is one reply line per withdrawn issued invoice. Its CSV is per line and separate
        ''' from the reply-level CSV in RespuestaComunBajaType. SerializableAttribute makes these
        ''' private field names part of the binary serialization format, so renaming a field breaks
        ''' data serialized before.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        ''' <summary>
        ''' Declaration order follows the schema sequence. Reordering members can change the element
        ''' order the serializer writes.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' The schema types this element as an unbounded integer, so it is held as a String rather
        ''' than a numeric type. Compare codes as text, or parse them explicitly, and expect Nothing
        ''' when the element is absent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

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
    End Class

    ' RespuestaAgenciasViajesBajaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaSuministro.vb
    ''' <summary>
    ''' The authority's reply for one cancelled travel-agency record. It has the same members as the
    ''' insurance reply except ClaveOperacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaType

    	''' <summary>
    	''' Has its own anonymous period class, for the same reason as the insurance reply.
    	''' </summary>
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
               Set(ByVal value As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion)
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
           ''' xs:integer held as String, the same as in the insurance reply.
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

           Public Property CSV() As String
               Get
                   Return Me.cSVField
               End Get
               Set(ByVal value As String)
                   Me.cSVField = value
               End Set
           End Property
    End Class

    ' RespuestaComunitariaBajaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunitariaBajaType

        ''' <summary>
        ''' This is one reply line per withdrawn intra-community operation, identified by
        ''' IDFacturaComunitariaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Integer-typed code held as a String. Compare it as text or parse it.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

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
    End Class

    ' RespuestaRecibidaBajaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaBajaType

        ''' <summary>
        ''' This is one reply line per withdrawn received invoice. The invoice is identified by
        ''' IDFacturaRecibidaNombreBCType, the same identifier type that payment lines use.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Integer-typed code held as a String. Compare it as text or parse it.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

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
    End Class

    ' RespuestaRecibidaPagoType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' Unlike the other line types, a payment line has no RefExterna and no CSV. Code that
        ''' treats every reply line the same way cannot read those two members here.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Integer-typed error code held as a String. It is Nothing when the element is absent.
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

    ' RegistroRespuestaConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaAgenciasViajesType
        Inherits Object

        ''' <summary>
        ''' The travel agency record reuses the cash collection payload type, so both records read
        ''' the same Contraparte, ImporteTotal and EntidadSucedida elements. A change to
        ''' RespuestaCobrosMetalicoType affects both records.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoAgenciasViajesField As EstadoFactura2Type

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
                ' The submission details type is shared by every record in this file.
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
    End Class

    ' LRFiltroInmueblesAdicionalesType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Filter for the additional-properties query. It holds only the invoice identifier and has no
    ''' pagination key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroInmueblesAdicionalesType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosMetalicoType
        Inherits Object

        ''' <summary>
        ''' One cash collection record in a query reply. Each of the three parts stays Nothing when
        ''' its element is absent from the reply.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoCobroMetalicoField As EstadoFactura2Type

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
    End Class

    ' LRFiltroCobrosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Filter for collections on an issued invoice. The pagination key follows the same Specified
    ''' rule as LRFiltroPagosType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when ClavePaginacionSpecified is True, so a value of 0 left unflagged is
        ''' not sent.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property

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

    ' RegistroRespuestaConsultaEmitidasType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' One returned issued-invoice record. Its own elements use the RespuestaConsultaLR namespace,
    ''' while the children of IDFactura use IDFacturaExpedidaType's namespace. A same-named type
    ''' from another namespace would therefore change the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set
                Me.datosFacturaEmitidaField = value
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

        ''' <summary>
        ''' Nothing when the response carries no mismatch block, so check for Nothing before reading
        ''' the sums.
        ''' </summary>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaRecibidasType
        Inherits Object

        ''' <summary>
        ''' One received invoice record in a query reply. It is the only record here that carries
        ''' DatosDescuadreContraparte, and it uses EstadoFacturaType rather than EstadoFactura2Type.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFacturaType

        ''' <summary>
        ''' This stays Nothing when the reply has no DatosDescuadreContraparte element. Test for
        ''' Nothing before reading its members.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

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
    End Class

    ' RegistroRespuestaConsultaOperacionesSegurosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' Query response entry for insurance operations: the operation data, its submission details
    ''' and its current record status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType

        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoOperacionesSegurosField As EstadoFactura2Type

        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set
                Me.datosOperacionesSegurosField = value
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

        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
        Inherits Object

        ''' <summary>
        ''' One intra-community operation record in a query reply. The invoice identifier uses
        ''' IDFacturaComunitariaType, the same type as the capital goods record.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFactura2Type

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
    End Class

    ' RegistroRespuestaConsultaPagosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' Query response entry pairing one payment with the submission that recorded it.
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

    ' LRFiltroPagosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Filter for payments on a received invoice. The issuer is identified by name plus either NIF
    ''' or IDOtro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroPagosType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' A Double cannot be Nothing, so ClavePaginacionSpecified decides whether the key is sent.
        ''' Left False, no ClavePaginacion element is written whatever the value, 0 included.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property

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

    ' RegistroRespuestaConsultaInmueblesAdicionalesType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' Query response entry pairing additional property data with the submission that recorded it.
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

    ' RegistroRespuestaConsultaCobrosType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' Query response entry pairing one collection with the submission that recorded it.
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

    ' IDFacturaComunitariaTypeIDEmisorFactura: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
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
        ''' The element name follows the runtime type: a String is written as NIF and an IDOtroType
        ''' as IDOtro. Any other type makes serialization throw, and Nothing writes neither element.
        ''' On reading, whichever element is present decides the type stored here.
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

    ' ClavePaginacionBienTypeIDEmisorFactura: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class ClavePaginacionBienTypeIDEmisorFactura

        ''' <summary>
        ''' Same members as IDFacturaConsulta1TypeIDEmisorFactura, but a separate class. An instance
        ''' of one cannot be assigned where the other is expected; copy NombreRazon and Item across
        ''' instead.
        ''' </summary>
        Private nombreRazonField As String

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
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                ' Same choice rule as the other IDEmisorFactura Item: a String is written as NIF,
                ' an IDOtroType as IDOtro, and any other type fails at serialization.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaConsulta1TypeIDEmisorFactura: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' NombreRazon and Item are independent. Either, both or neither may be set, and each
        ''' Nothing value is simply omitted.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String, written as an NIF element, or an IDOtroType, written as an IDOtro
        ''' element. The element name is picked from the runtime type of the value.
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
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' The setter accepts any Object. Serializing a value of any type other than String
                ' or IDOtroType throws InvalidOperationException, and Nothing writes neither
                ' element.
                Me.itemField = value
            End Set
        End Property
    End Class

    ' EstadoRegistroSIIType1: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' EstadoRegistroSIIType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SituacionInmuebleType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDOtroType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDOtroType

        ''' <summary>
        ''' Value-type member; it is only written when CodigoPaisSpecified is True.
        ''' </summary>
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
        ''' The serializer writes CodigoPais only when this is True, and sets it True on reading
        ''' when the element was present. Assigning CodigoPais while leaving this False omits the
        ''' country.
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

    ' TipoConDesgloseType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoConDesgloseType

        ''' <summary>
        ''' PrestacionServicios and Entrega use different classes beneath them. Under Entrega,
        ''' DetalleIVA entries become DetalleIVAEmitidaType, which carries the equivalence-surcharge
        ''' rate and amount. Under PrestacionServicios they become DetalleIVAEmitidaPrestacionType,
        ''' which has no such members, so any surcharge elements there are ignored on reading.
        ''' Either branch stays Nothing when its element is absent.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        Private entregaField As TipoSinDesgloseType

        '''<comentarios/>
        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set
                Me.prestacionServiciosField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set
                Me.entregaField = value
            End Set
        End Property

    End Class

    ' TipoSinDesgloseType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesgloseType

        ''' <summary>
        ''' Sujeta and NoSujeta are independent, and each stays Nothing if its element is absent.
        ''' This class serves both the DesgloseFactura choice of TipoDesglose and the Entrega branch
        ''' of TipoConDesgloseType.
        ''' </summary>
        Private sujetaField As SujetaType

        Private noSujetaField As NoSujetaType

        '''<comentarios/>
        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property

    End Class

    ' DetalleIVARecibidaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibidaType
        Inherits Object

        ''' <summary>
        ''' One VAT line in the DesgloseIVA list. It adds the REAGYP compensation percentage and
        ''' amount to the elements of DetalleIVARecibida2Type.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' Like the other amounts, this stays Nothing when its element is absent. Parse it with the
        ''' invariant culture before doing any arithmetic.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String

        Private importeCompensacionREAGYPField As String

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
    End Class

    ' DetalleIVARecibida2Type: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibida2Type
        Inherits Object

        ''' <summary>
        ''' One VAT line in the InversionSujetoPasivo list. It has the same first five elements as
        ''' DetalleIVARecibidaType, without the two REAGYP compensation elements.
        ''' </summary>
        Private tipoImpositivoField As String

        ''' <summary>
        ''' Rates, bases and amounts are all kept as text. Sum them only after parsing each one with
        ''' the invariant culture. For example, 100.00 at 21.00 gives 21.00, which can then be
        ''' checked against CuotaSoportada.
        ''' </summary>
        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        ''' <summary>
        ''' The equivalence surcharge pair only appears when the line carries that surcharge. Expect
        ''' Nothing for both otherwise.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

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
    End Class

    ' RespuestaMetalicoTypePeriodoLiquidacion: from 189_Cyrinex/src/Expertis/Business/SII/BienesInversion/Reference.7.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' A distinct anonymous type that belongs only to RespuestaMetalicoType.PeriodoLiquidacion.
        ''' </summary>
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

    ' RespuestaOperacionesSegurosTypePeriodoLiquidacion: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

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

    ' RespuestaAgenciasViajesTypePeriodoLiquidacion: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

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

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' NombreRazon is written first, followed by the NIF or IDOtro element chosen through Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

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
        ''' A String is written as NIF and an IDOtroType as IDOtro. Any other type makes
        ''' serialisation fail, and Nothing writes neither element. On read, test the type with
        ''' TypeOf to tell which one arrived.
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

    ' OperacionIntracomunitariaTypeTipoOperacion: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeTipoOperacion

        A = 0

        B = 1
    End Enum

    ' CountryMiembroType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' OperacionIntracomunitariaTypeClaveDeclarado: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaRecibidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaTypeIDEmisorFactura
        Inherits Object

        ''' <summary>
        ''' Holds the issuer identity as one of two shapes. A String is written as a NIF element and
        ''' an IDOtroType as an IDOtro element. The serializer picks the element name from the
        ''' runtime type of the value.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                ' Callers reading a reply have to test the runtime type, for example with TypeOf
                ' Item Is String, before casting. The element name alone is not stored anywhere.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' Only String, IDOtroType or Nothing can be serialized. Any other type makes
                ' serialization fail with an InvalidOperationException. Nothing writes neither
                ' element.
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaExpedidaBCTypeIDEmisorFactura: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' IDFacturaExpedidaTypeIDEmisorFactura: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Anonymous type. It is a distinct class from IDFacturaExpedidaBCTypeIDEmisorFactura despite
    ''' the same shape, so one cannot be assigned to the other's IDEmisorFactura; copy NIF across
    ''' instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaTypeIDEmisorFactura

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

    ' RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaSuministro.vb
    ''' <summary>
    ''' Anonymous period type, so the class name never appears in the XML. Ejercicio is text, so the
    ''' year is not range-checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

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

    ' RespuestaMetalicoBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaSuministro.vb
    ''' <summary>
    ''' Anonymous period type local to the cash-collection reply. Ejercicio is unchecked text.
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

    ' RespuestaAgenciasViajesBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaSuministro.vb
    ''' <summary>
    ''' Anonymous period type local to the travel-agency reply. Ejercicio is unchecked text.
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

    ' RespuestaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaCobrosMetalicoType
        Inherits Object

        ''' <summary>
        ''' Payload shared by the cash collection and travel agency records.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The amount is kept as text as it appears in the XML. Under Option Strict Off, an
        ''' implicit conversion to Decimal uses the current culture. On a machine whose decimal
        ''' separator is a comma, "1500.25" would then be misread, so parse it with
        ''' CultureInfo.InvariantCulture.
        ''' </summary>
        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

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
    End Class

    ' EstadoFacturaType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' Registration state and counterparty-matching state of one returned invoice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFacturaType

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Timestamps are kept as text, so no date or time-zone conversion happens on read or
        ''' write.
        ''' </summary>
        Private timestampEstadoCuadreField As String

        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType1

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set
                Me.timestampEstadoCuadreField = value
            End Set
        End Property

        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The schema type is xs:integer, which has no fixed range, so the value is kept as String
        ''' and written unchanged. Check that it fits the target numeric type before parsing. It is
        ''' Nothing when the response has no error code.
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
    End Class

    ' DatosDescuadreContraparteType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.2.vb
    ''' <summary>
    ''' All sums are text, written and read unchanged. Compare them as decimals rather than strings,
    ''' since "10.0" and "10.00" differ as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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
            Set
                Me.sumBaseImponibleISPField = value
            End Set
        End Property

        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set
                Me.sumBaseImponibleField = value
            End Set
        End Property

        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set
                Me.sumCuotaField = value
            End Set
        End Property

        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set
                Me.sumCuotaRecargoEquivalenciaField = value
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
    End Class

    ' RespuestaOperacionesSegurosType1: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    ''' <summary>
    ''' The class name carries a 1 suffix, but XmlType keeps the XML type name
    ''' RespuestaOperacionesSegurosType. Renaming the class does not change the XML.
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

    ' RespuestaDetOperIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/RespuestaConsultaLR_v01.vb
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaDetOperIntracomunitariaType
        Inherits Object

        ''' <summary>
        ''' Child elements here are in the RespuestaConsultaLR.xsd namespace. The
        ''' DetOperIntracomunitarias value uses the SuministroInformacion.xsd namespace for its own
        ''' children.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private detOperIntracomunitariasField As OperacionIntracomunitariaType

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
    End Class

    ' DatosPagoCobroType: from 167_Cyrinex/src/Expertis/Business/SII/BienesInversion/bizkaia/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType

        ''' <summary>
        ''' The date is a String written verbatim; its format is the caller's responsibility.
        ''' </summary>
        Private fechaField As String

        ''' <summary>
        ''' The amount is a String sent exactly as given; no numeric conversion, rounding or
        ''' decimal-separator handling happens here.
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

    ' PersonaFisicaJuridicaIDTypeType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' CountryType2: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoSinDesglosePrestacionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesglosePrestacionType

        ''' <summary>
        ''' This class mirrors TipoSinDesgloseType, but Sujeta uses the services classes. NoSujeta
        ''' shares NoSujetaType with the goods branch.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType

        Private noSujetaField As NoSujetaType

        '''<comentarios/>
        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property

    End Class

    ' NoSujetaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class NoSujetaType

        ''' <summary>
        ''' Both non-subject amounts are kept as text, and Nothing means the element was absent.
        ''' </summary>
        Private importePorArticulos7_14_OtrosField As String

        Private importeTAIReglasLocalizacionField As String

        '''<comentarios/>
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property

    End Class

    ' SujetaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaType

        ''' <summary>
        ''' Exenta and NoExenta are read independently. Either or both may be Nothing, depending
        ''' only on which elements were present, so callers must check each one. Exenta is a list of
        ''' DetalleExenta children under an Exenta wrapper.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property

    End Class

    ' MedioPagoType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SujetaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionType

        ''' <summary>
        ''' This class has the same shape as SujetaType. The difference is that NoExenta here uses
        ''' the services variant, whose DetalleIVA entries lack surcharge fields.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaPrestacionTypeNoExenta

        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property

    End Class

    ' SujetaTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaTypeNoExenta

        ''' <summary>
        ''' TipoNoExenta has no Specified flag, so it is always written and reads as the enum
        ''' default when absent. DesgloseIVA follows the wrapper rule: a DesgloseIVA element with
        ''' one DetalleIVA child per rate, and Nothing when the wrapper is missing.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaType

        '''<comentarios/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property

        '''<comentarios/>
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

    ' DetalleExentaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleExentaType

        ''' <summary>
        ''' When CausaExencionSpecified is False, the element was absent and CausaExencion holds
        ''' only the enum default, which is not a cause that was received. BaseImponible is kept as
        ''' text like the other amounts.
        ''' </summary>
        Private causaExencionField As CausaExencionType

        Private causaExencionFieldSpecified As Boolean

        Private baseImponibleField As String

        '''<comentarios/>
        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set
                Me.causaExencionField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        '''<comentarios/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

    End Class

    ' SujetaPrestacionTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionTypeNoExenta

        ''' <summary>
        ''' This is the services counterpart of SujetaTypeNoExenta. TipoNoExenta is again always
        ''' written and defaults when absent. Its DetalleIVA entries use the class without surcharge
        ''' fields.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

        '''<comentarios/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property

        '''<comentarios/>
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

    ' TipoOperacionSujetaNoExentaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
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

        '''<comentarios/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property

    End Class

    ' CausaExencionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/BienesInversion.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/BienesInversion/bizkaia/BienesInversion.SII.xsd.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaPrestacionType

        ''' <summary>
        ''' This class carries only the rate, base and output tax. The same DetalleIVA element name
        ''' maps to this class or to DetalleIVAEmitidaType depending on which parent class declares
        ''' the array.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        '''<comentarios/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property

    End Class

    ' SuministroLRBienesInversionCompletedEventHandler (written: the completion handler and result of siiService.SuministroLRBienesInversion)
    Public Delegate Sub SuministroLRBienesInversionCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRBienesInversionCompletedEventArgs)

    Public Class SuministroLRBienesInversionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRBienesInversionType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRBienesInversionType)
            End Get
        End Property
    End Class

    ' AnulacionLRBienesInversionCompletedEventHandler (written: the completion handler and result of siiService.AnulacionLRBienesInversion)
    Public Delegate Sub AnulacionLRBienesInversionCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRBienesInversionCompletedEventArgs)

    Public Class AnulacionLRBienesInversionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRBajaBienesInversionType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRBajaBienesInversionType)
            End Get
        End Property
    End Class

    ' ConsultaLRBienesInversionCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRBienesInversion)
    Public Delegate Sub ConsultaLRBienesInversionCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRBienesInversionCompletedEventArgs)

    Public Class ConsultaLRBienesInversionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRBienesInversionType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRBienesInversionType)
            End Get
        End Property
    End Class

End Namespace
