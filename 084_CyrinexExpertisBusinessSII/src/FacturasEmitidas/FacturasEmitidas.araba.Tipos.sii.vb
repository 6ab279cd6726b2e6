Option Strict Off
Option Explicit On

' The araba agency's contract (FacturasEmitidas) that the SII screens (055) call: its proxy and the types
' it sends and receives, one copy each, taken from the web-reference copies of this contract
' (the araba sub-folder and the regional parts).
Namespace FacturasEmitidas.araba

    ' siiService: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' SOAP client for the issued-invoice service. Each operation has a blocking method plus an
    ''' event-based Async pair that shares the same SOAP mapping. The XmlInclude list makes
    ''' XmlSerializer aware of these types wherever they appear as or inside the declared message
    ''' types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://sii.araba.eus/documentos/SuministroFactEmitidas.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacionCliente)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSiiImputacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Private SuministroLRFacturasEmitidasOperationCompleted As System.Threading.SendOrPostCallback

        Private AnulacionLRFacturasEmitidasOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRFacturasEmitidasOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRFactInformadasClienteOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRFactInformadasAgrupadasClienteOperationCompleted As System.Threading.SendOrPostCallback

        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings. Assigning through the shadowing Url
            ' property runs its setter, so the credential rule there already applies to this first
            ' assignment.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_FacturasEmitidas_araba_siiService
            ' For a localhost endpoint on a high port, default credentials are turned on but the
            ' flag stays False. That lets the Url setter turn them off again once a remote URL is
            ' assigned.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag is set True, so the Url setter never clears
                ' UseDefaultCredentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old URL is tested before it is overwritten. Default credentials are cleared
                ' only when moving from a localhost URL to a non-local one, and only if the
                ' constructor switched them on rather than a caller. Moving between two localhost
                ' URLs, or from a remote URL to a local one, leaves credentials as they are.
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
                ' Any explicit assignment, True or False, marks the choice as the caller's, and
                ' later Url changes stop touching it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event SuministroLRFacturasEmitidasCompleted As SuministroLRFacturasEmitidasCompletedEventHandler

        Public Event AnulacionLRFacturasEmitidasCompleted As AnulacionLRFacturasEmitidasCompletedEventHandler

        Public Event ConsultaLRFacturasEmitidasCompleted As ConsultaLRFacturasEmitidasCompletedEventHandler

        Public Event ConsultaLRFactInformadasClienteCompleted As ConsultaLRFactInformadasClienteCompletedEventHandler

        Public Event ConsultaLRFactInformadasAgrupadasClienteCompleted As ConsultaLRFactInformadasAgrupadasClienteCompletedEventHandler

        ''' <summary>
        ''' With Bare parameter style the argument is itself the SOAP body element. The element
        ''' names and namespaces on the parameter and on the return value decide the XML on the
        ''' wire, so they must stay in step with the service schema files. The empty first argument
        ''' sends an empty SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRFacturasEmitidas", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRFacturasEmitidas", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRFEmitidasType
            ' Invoke finds the SOAP mapping through the method name passed here, so the string
            ' must match this function's own name. The single reply body comes back in results(0).
            Dim results() As Object = Me.Invoke("SuministroLRFacturasEmitidas", New Object() {SuministroLRFacturasEmitidas1})
            Return CType(results(0),RespuestaLRFEmitidasType)
        End Function

        Public Overloads Sub SuministroLRFacturasEmitidasAsync(ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas)
            Me.SuministroLRFacturasEmitidasAsync(SuministroLRFacturasEmitidas1, Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back unchanged in the completed event and is the key CancelAsync matches
        ''' on. The one-argument overload passes Nothing.
        ''' </summary>
        Public Overloads Sub SuministroLRFacturasEmitidasAsync(ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and reused by
            ' every later call of this operation.
            If (Me.SuministroLRFacturasEmitidasOperationCompleted Is Nothing) Then
                Me.SuministroLRFacturasEmitidasOperationCompleted = AddressOf Me.OnSuministroLRFacturasEmitidasOperationCompleted
            End If
            ' The call returns at once. A SOAP fault or transport error during the call arrives in
            ' the completed event's Error instead of being thrown here.
            Me.InvokeAsync("SuministroLRFacturasEmitidas", New Object() {SuministroLRFacturasEmitidas1}, Me.SuministroLRFacturasEmitidasOperationCompleted, userState)
        End Sub

        Private Sub OnSuministroLRFacturasEmitidasOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the finished result is dropped without notice.
            If (Not (Me.SuministroLRFacturasEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through so a handler can tell a failed
                ' or cancelled call from a completed one before reading the result.
                RaiseEvent SuministroLRFacturasEmitidasCompleted(Me, New SuministroLRFacturasEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaFacturasEmitidas", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaFEmitidasType
            Dim results() As Object = Me.Invoke("AnulacionLRFacturasEmitidas", New Object() {BajaLRFacturasEmitidas})
            Return CType(results(0),RespuestaLRBajaFEmitidasType)
        End Function

        Public Overloads Sub AnulacionLRFacturasEmitidasAsync(ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas)
            Me.AnulacionLRFacturasEmitidasAsync(BajaLRFacturasEmitidas, Nothing)
        End Sub

        Public Overloads Sub AnulacionLRFacturasEmitidasAsync(ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas, ByVal userState As Object)
            If (Me.AnulacionLRFacturasEmitidasOperationCompleted Is Nothing) Then
                Me.AnulacionLRFacturasEmitidasOperationCompleted = AddressOf Me.OnAnulacionLRFacturasEmitidasOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRFacturasEmitidas", New Object() {BajaLRFacturasEmitidas}, Me.AnulacionLRFacturasEmitidasOperationCompleted, userState)
        End Sub

        Private Sub OnAnulacionLRFacturasEmitidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLRFacturasEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRFacturasEmitidasCompleted(Me, New AnulacionLRFacturasEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFacturasEmitidas", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFacturasEmitidas", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFacturasEmitidasType
            Dim results() As Object = Me.Invoke("ConsultaLRFacturasEmitidas", New Object() {ConsultaLRFacturasEmitidas1})
            Return CType(results(0),RespuestaConsultaLRFacturasEmitidasType)
        End Function

        Public Overloads Sub ConsultaLRFacturasEmitidasAsync(ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType)
            Me.ConsultaLRFacturasEmitidasAsync(ConsultaLRFacturasEmitidas1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRFacturasEmitidasAsync(ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType, ByVal userState As Object)
            If (Me.ConsultaLRFacturasEmitidasOperationCompleted Is Nothing) Then
                Me.ConsultaLRFacturasEmitidasOperationCompleted = AddressOf Me.OnConsultaLRFacturasEmitidasOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRFacturasEmitidas", New Object() {ConsultaLRFacturasEmitidas1}, Me.ConsultaLRFacturasEmitidasOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRFacturasEmitidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRFacturasEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRFacturasEmitidasCompleted(Me, New ConsultaLRFacturasEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRFactInformadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasCliente", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasCliente", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasClienteType
            Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasCliente", New Object() {ConsultaLRFactInformadasCliente1})
            Return CType(results(0),RespuestaConsultaLRFactInformadasClienteType)
        End Function

        Public Overloads Sub ConsultaLRFactInformadasClienteAsync(ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType)
            Me.ConsultaLRFactInformadasClienteAsync(ConsultaLRFactInformadasCliente1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRFactInformadasClienteAsync(ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType, ByVal userState As Object)
            If (Me.ConsultaLRFactInformadasClienteOperationCompleted Is Nothing) Then
                Me.ConsultaLRFactInformadasClienteOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasClienteOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRFactInformadasCliente", New Object() {ConsultaLRFactInformadasCliente1}, Me.ConsultaLRFactInformadasClienteOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRFactInformadasClienteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRFactInformadasClienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRFactInformadasClienteCompleted(Me, New ConsultaLRFactInformadasClienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRFactInformadasAgrupadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasAgrupadasClienteType
            Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasAgrupadasCliente", New Object() {ConsultaLRFactInformadasAgrupadasCliente1})
            Return CType(results(0),RespuestaConsultaLRFactInformadasAgrupadasClienteType)
        End Function

        Public Overloads Sub ConsultaLRFactInformadasAgrupadasClienteAsync(ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType)
            Me.ConsultaLRFactInformadasAgrupadasClienteAsync(ConsultaLRFactInformadasAgrupadasCliente1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRFactInformadasAgrupadasClienteAsync(ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType, ByVal userState As Object)
            If (Me.ConsultaLRFactInformadasAgrupadasClienteOperationCompleted Is Nothing) Then
                Me.ConsultaLRFactInformadasAgrupadasClienteOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasAgrupadasClienteOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRFactInformadasAgrupadasCliente", New Object() {ConsultaLRFactInformadasAgrupadasCliente1}, Me.ConsultaLRFactInformadasAgrupadasClienteOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRFactInformadasAgrupadasClienteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRFactInformadasAgrupadasClienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRFactInformadasAgrupadasClienteCompleted(Me, New ConsultaLRFactInformadasAgrupadasClienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Only pending calls started with the same userState are affected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' A URL counts as a local development service only when its host is "localhost" in any
        ''' letter case and its port is 1024 or higher. So a localhost URL on port 80 returns False.
        ''' Null or the empty string returns False before any parsing, while a relative or malformed
        ''' URL makes the Uri constructor throw a UriFormatException.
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

    ' SuministroLRFacturasEmitidas: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' Root of the issued-invoice submission. Members of SuministroInformacion come first, then the
    ''' records in array order. DebuggerStepThrough makes Step Into skip these accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SuministroLRFacturasEmitidas
    	Inherits SuministroInformacion

    	Private registroLRFacturasEmitidasField() As LRfacturasEmitidasType

    	''' <summary>
    	''' XmlElement on an array writes one RegistroLRFacturasEmitidas element per item, with no
    	''' wrapper element. A Nothing or empty array writes no records at all.
    	''' </summary>
    	<System.Xml.Serialization.XmlElementAttribute("RegistroLRFacturasEmitidas")>  _
    	Public Property RegistroLRFacturasEmitidas() As LRfacturasEmitidasType()
    		Get
    			Return Me.registroLRFacturasEmitidasField
    		End Get
    		Set
    			Me.registroLRFacturasEmitidasField = value
    		End Set
    	End Property
    End Class

    ' BajaLRFacturasEmitidas: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Partial Public Class BajaLRFacturasEmitidas
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' Cancellation request for issued-invoice records. Members inherited from
        ''' SuministroInformacionBaja are written before these records. Each array item becomes one
        ''' RegistroLRBajaExpedidas element directly under the root, with no wrapper. A Nothing or
        ''' empty array writes no records at all.
        ''' </summary>
        Private registroLRBajaExpedidasField() As LRBajaExpedidasType

        ''' <summary>
        ''' Renaming the property leaves the XML unchanged, because the element name is fixed here.
        ''' Changing this string changes what the service receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaExpedidas")> _
        Public Property RegistroLRBajaExpedidas() As LRBajaExpedidasType()
            Get
                Return Me.registroLRBajaExpedidasField
            End Get
            Set(ByVal value As LRBajaExpedidasType())
                Me.registroLRBajaExpedidasField = value
            End Set
        End Property
    End Class

    ' LRConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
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

    ' ConsultaLRFactInformadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaLRFactInformadasClienteType
        Inherits ConsultaInformacionCliente

        Private filtroConsultaField As LRFiltroFactInformadasClienteType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroFactInformadasClienteType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' ConsultaLRFactInformadasAgrupadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaLRFactInformadasAgrupadasClienteType
        Inherits ConsultaInformacionCliente

        Private filtroConsultaField As LRFiltroFactInformadasAgrupadasClienteType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroFactInformadasAgrupadasClienteType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Envelope for issued-invoice cancellations. Each line's IDFactura uses the issued-invoice ID
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFEmitidasType
      Inherits RespuestaComunBajaType

      Private respuestaLineaField() As RespuestaExpedidaBajaType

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

    ' RespuestaLRFEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Response list for issued-invoice lines. It must stay listed in the XmlInclude attributes
        ''' of RespuestaComunAltaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType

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

    ' RespuestaConsultaLRFacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasEmitidasType
    	Inherits RespuestaConsultaLRFacturasType

    	Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

    	'''<comentarios/>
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

    ' FacturaRespuestaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' Each XmlInclude registers a derived type with the serializer. A subtype not listed here
    ''' fails when it is serialized through a FacturaRespuestaType reference, or read back with its
    ''' xsi:type. Listed subtypes are written with an xsi:type attribute naming them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType))>  _
    Public Class FacturaRespuestaType

    	''' <summary>
    	''' The enum members below without a Specified flag are always sent. The ones with a flag
    	''' are sent only when that flag is set True.
    	''' </summary>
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
    	''' TipoFactura has no Specified flag, so it is always written. If it is never set, the
    	''' enum's default value goes out.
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
    	''' TipoRectificativa is an enum, so it can never be Nothing. The serializer writes it only
    	''' while this flag is True, and sets the flag on reading when the element is present. A
    	''' value assigned with the flag left False is silently dropped.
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

    	''' <summary>
    	''' This key is written unconditionally. Only the two additional keys below are optional,
    	''' through their Specified flags.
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
    	''' The XML name contains dots, which a VB identifier cannot hold, so the name lives only in
    	''' this attribute. The property may be renamed, but the string must stay exactly as it is.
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

    ' FacturaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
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

    ' RespuestaComunAltaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType))> _
    Partial Public Class RespuestaComunAltaType

        ''' <summary>
        ''' Common header shared by every response list. The XmlInclude attributes let a serializer
        ''' created for this base type read and write each listed subtype through xsi:type. A new
        ''' response list class must be added to that list as well, or serializing it through the
        ''' base type fails with an InvalidOperationException for an unexpected type. Members
        ''' declared here come before the subclass's RespuestaLinea elements in the XML.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' The header type is bound to the SuministroInformacion namespace, so its child elements
        ''' are matched there and not in the response namespace.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' This CSV is for the submission as a whole. Each response line also has its own CSV
        ''' element, and the two must not be confused when a result is stored per line.
        ''' </summary>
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

    ' RespuestaConsultaLRFactInformadasAgrupadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRFactInformadasAgrupadasClienteType
        Inherits RespuestaConsultaLRFacturasAgrupadasClienteType

        Private registroRespuestaConsultaLRFactInformadasAgrupadasClienteField() As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente")> _
         Public Property RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente() As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasAgrupadasClienteField
            End Get
            Set
                Me.registroRespuestaConsultaLRFactInformadasAgrupadasClienteField = value
            End Set
        End Property
    End Class

    ' RegistroSii: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.2.vb
    '''<remarks/>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)), _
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
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSii

        ''' <summary>
        ''' This is the base of every record and filter type. The XmlInclude list above must name
        ''' each derived type that is serialized through a member declared as RegistroSii. Otherwise
        ''' XmlSerializer rejects that type as unexpected. When a derived type is used there, the
        ''' output carries xsi:type naming it.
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

    ' RespuestaConsultaLRFactInformadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRFactInformadasClienteType
        Inherits RespuestaConsultaLRFacturasClienteType

        Private registroRespuestaConsultaLRFactInformadasClienteField() As RegistroRespuestaConsultaFactInformadasClienteType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasCliente")> _
         Public Property RegistroRespuestaConsultaLRFactInformadasCliente() As RegistroRespuestaConsultaFactInformadasClienteType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasClienteField
            End Get
            Set
                Me.registroRespuestaConsultaLRFactInformadasClienteField = value
            End Set
        End Property
    End Class

    ' SuministroInformacionBaja: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' This class holds only the header and is typed in the SuministroInformacion namespace. The
    ''' response envelopes use the same CabeceraSiiBaja, so both sides share one header mapping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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

    ' RespuestaComunBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' XmlInclude lists every envelope that derives from this base so that XmlSerializer knows those
    ''' subclasses when a value is typed as the base. A subclass missing from this list fails to
    ''' serialize through the base type, and an xsi:type naming it cannot be resolved on read. Keep
    ''' this list in step with the subclasses below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType))> _
    Public Class RespuestaComunBajaType

      ''' <summary>
      ''' This is the verification code for the whole submission, separate from the CSV that most line
      ''' types carry.
      ''' </summary>
      Private cSVField As String

      Private datosPresentacionField As DatosPresentacionType

      ''' <summary>
      ''' CabeceraSiiBaja declares its type in the SuministroInformacion namespace. The Cabecera
      ''' element takes this class's namespace, while its child elements are matched in the other
      ''' namespace. If one of those namespaces is changed, the unmatched elements are ignored and
      ''' leave Nothing instead of raising an error.
      ''' </summary>
      Private cabeceraField As CabeceraSiiBaja

      ''' <summary>
      ''' The overall submission status is separate from each line's EstadoRegistro. Read both,
      ''' because a status for the whole submission says nothing on its own about any single line.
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

    ' ConsultaInformacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType))>  _
    Public Class ConsultaInformacion

    	''' <summary>
    	''' This is the common base of every query and response. The XmlInclude list above must name
    	''' every subclass the serializer can meet in place of this type. A new subclass that is
    	''' missing from that list makes serialization through a ConsultaInformacion reference fail
    	''' with an InvalidOperationException. Known subclasses written that way carry an xsi:type
    	''' attribute.
    	''' </summary>
    	Private cabeceraField As CabeceraConsultaSii

    	'''<comentarios/>
    	Public Property Cabecera() As CabeceraConsultaSii
    		Get
    			Return Me.cabeceraField
    		End Get
    		Set
    			' Cabecera is declared here, so its element uses this class's
    			' SuministroInformacion.xsd namespace even when it is written inside a subclass
    			' that has another namespace. It is always written before any subclass element.
    			Me.cabeceraField = value
    		End Set
    	End Property
    End Class

    ' RegistroSiiImputacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasProveedorType))>  _
    Partial Public Class RegistroSiiImputacion

        Private periodoImputacionField As RegistroSiiImputacionPeriodoImputacion

        '''<remarks/>
        Public Property PeriodoImputacion() As RegistroSiiImputacionPeriodoImputacion
            Get
                Return Me.periodoImputacionField
            End Get
            Set
                Me.periodoImputacionField = value
            End Set
        End Property
    End Class

    ' SuministroInformacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class SuministroInformacion

        ''' <summary>
        ''' Carries only the header. Its Cabecera element is matched in the SuministroInformacion
        ''' namespace, the same one CabeceraSii uses for its children.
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

    ' ConsultaInformacionCliente: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasAgrupadasClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasAgrupadasClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasClienteType))>  _
    Partial Public Class ConsultaInformacionCliente

        Private cabeceraField As CabeceraConsultaSiiCliente

        '''<remarks/>
        Public Property Cabecera() As CabeceraConsultaSiiCliente
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' LRfacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' Child elements take the namespace of the class that declares them. IDFactura and
    ''' FacturaExpedida are therefore written in the SuministroLR namespace, while the members
    ''' inside IDFacturaExpedidaType use the SuministroInformacion namespace. Changing a class's
    ''' XmlType namespace changes the XML it produces. Members of RegistroSii are written before
    ''' these two.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' LRBajaExpedidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRFiltroEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/consultaLR.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' This is the filter for issued invoices. IDFactura uses IDFacturaConsulta2Type, which has
        ''' no issuer part, unlike the IDFacturaConsulta1Type used by the received filter. The other
        ''' party is given through Contraparte instead.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' The page key for issued invoices is a different type from the received-invoice key. The
        ''' two keys are not interchangeable.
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

    ' LRFiltroFactInformadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroFactInformadasClienteType
        Inherits RegistroSiiImputacion

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Private numSerieFacturaEmisorField As String

        Private estadoCuadreField As EstadoCuadreImputacionType

        Private estadoCuadreFieldSpecified As Boolean

        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        Private clavePaginacionField As ClavePaginacionClienteType

        '''<remarks/>
        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set
                Me.clienteField = value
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
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicion() As RangoFechaType
            Get
                Return Me.fechaExpedicionField
            End Get
            Set
                Me.fechaExpedicionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaOperacion() As RangoFechaType
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As ClavePaginacionClienteType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroFactInformadasAgrupadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroFactInformadasAgrupadasClienteType
        Inherits RegistroSiiImputacion

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Private estadoCuadreField As EstadoCuadreImputacionType

        Private estadoCuadreFieldSpecified As Boolean

        '''<remarks/>
        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set
                Me.clienteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class

    ' RespuestaExpedidaBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Reply line for one cancelled issued invoice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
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

      ''' <summary>
      ''' This is xs:integer mapped to a String. Parse it before doing any numeric comparison.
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

    ' RespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaExpedidaType

        ''' <summary>
        ''' Result line for an issued invoice. The invoice is identified through
        ''' IDFacturaExpedidaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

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

    ' RegistroRespuestaConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' Issued-invoice counterpart of the received-invoice record. It uses IDFacturaExpedidaType and
    ''' FacturaRespuestaExpedidaType, with the same status and mismatch types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RegistroRespuestaConsultaEmitidasType

        Private iDFacturaField As IDFacturaExpedidaType

        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Same status type as the received-invoice record, so code reading EstadoCuadre can handle
        ''' both records alike.
        ''' </summary>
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

        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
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
    	''' This base is shared by all book-listing responses. Each subclass adds only one record
    	''' array, which is written after these three elements.
    	''' </summary>
    	Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

    	Private indicadorPaginacionField As IndicadorPaginacionType

    	Private resultadoConsultaField As ResultadoConsultaType

    	'''<comentarios/>
    	Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
    		Get
    			Return Me.periodoLiquidacionField
    		End Get
    		Set
    			Me.periodoLiquidacionField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property IndicadorPaginacion() As IndicadorPaginacionType
    		Get
    			Return Me.indicadorPaginacionField
    		End Get
    		Set
    			Me.indicadorPaginacionField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property ResultadoConsulta() As ResultadoConsultaType
    		Get
    			Return Me.resultadoConsultaField
    		End Get
    		Set
    			Me.resultadoConsultaField = value
    		End Set
    	End Property
    End Class

    ' FacturaRespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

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

    ' ClaveTipoFacturaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClaveTipoRectificativaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SimplificadaCualificadaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' FacturaRespuestaInformadaClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' The elements of FacturaRespuestaType come before DesgloseFactura, FechaRegContable and
    ''' Pagos. The serializer follows base-then-derived and declaration order, so reordering
    ''' properties reorders the XML.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' MacrodatoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' IDFacturaARType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' Identifies a grouped or rectified invoice by number and issue date only; no issuer is
    ''' carried. Both strings are omitted when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' PersonaFisicaJuridicaUnicaESType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' This type is shared by Cliente in both query response rows and by EntidadSucedida in
    ''' FacturaRespuestaType. A change here affects all three.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' FacturaRespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' FacturaRespuestaInformadaProveedorType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' DesgloseRectificacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' These three amounts are strings written verbatim. Any member left Nothing is omitted from
    ''' the XML.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' IdOperacionesTrascendenciaTributariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' FacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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

    ' FacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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

        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property
    End Class

    ' RespuestaLROComunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Response list for intra-community lines. It must stay listed in the XmlInclude
        ''' attributes of RespuestaComunAltaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType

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

    ' CabeceraSii: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class CabeceraSii

        ''' <summary>
        ''' Header shared by the responses and by the cancellation request. Properties are written
        ''' in declaration order: IDVersionSii, Titular, TipoComunicacion. That order must follow
        ''' the element sequence the service expects, so keep it when editing.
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

    ' RespuestaLRIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Response list for cash-payment lines. It must stay listed in the XmlInclude attributes
        ''' of RespuestaComunAltaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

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

    ' EstadoEnvioType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' RespuestaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Response list for insurance operations. Base-class header members precede the
        ''' RespuestaLinea elements in the XML.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType

        ''' <summary>
        ''' The XmlElement attribute flattens the array: each repeated RespuestaLinea element
        ''' becomes one entry, and there is no wrapper element around them. Changing the element
        ''' name here would stop every line from being read. When a reply carries no RespuestaLinea
        ''' elements, this property can be Nothing, so check it before iterating.
        ''' </summary>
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

    ' RespuestaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Response list for capital-goods lines. It must stay listed in the XmlInclude attributes
        ''' of RespuestaComunAltaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType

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

    ' RespuestaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Response list for travel-agency lines. It must stay listed in the XmlInclude attributes
        ''' of RespuestaComunAltaType to be handled through the base type.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType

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

    ' DatosPresentacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' The type namespace here is SuministroInformacion, not RespuestaSuministro. The child elements
    ''' are therefore expected in that namespace, and if they arrive in another one they stay Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class DatosPresentacionType

      Private nIFPresentadorField As String

      ''' <summary>
      ''' The timestamp is kept as the text that was received. It is never parsed here, so its format
      ''' and time zone are whatever the reply carried.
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

    ' RespuestaLRFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Response list for received-invoice lines. It must stay listed in the XmlInclude
        ''' attributes of RespuestaComunAltaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType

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

    ' RegistroRespuestaConsultaFactInformadasAgrupadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' A grouped row of a query response: one customer with its NumeroFacturas. The figure is kept
    ''' as the string received, so convert it before any arithmetic.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaFactInformadasAgrupadasClienteType

    	Private clienteField As PersonaFisicaJuridicaUnicaESType

    	Private numeroFacturasField As String

    	Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
    		Get
    			Return Me.clienteField
    		End Get
    		Set
    			Me.clienteField = value
    		End Set
    	End Property

    	Public Property NumeroFacturas() As String
    		Get
    			Return Me.numeroFacturasField
    		End Get
    		Set
    			Me.numeroFacturasField = value
    		End Set
    	End Property
    End Class

    ' RespuestaConsultaLRFacturasAgrupadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasClienteType))>  _
    Partial Public Class RespuestaConsultaLRFacturasAgrupadasClienteType
        Inherits ConsultaInformacionCliente

        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ' LRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRFiltroRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/consultaLR.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' This is the filter for received invoices. FechaPresentacion and FechaCuadre are separate
        ''' ranges of the same RangoFechaPresentacionType, and each is omitted when left as Nothing.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' EstadoCuadre has its own Specified flag, independent of FacturaModificadaSpecified. Each
        ''' criterion is switched on separately.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' While False, EstadoCuadre is not written, whatever value it holds.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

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

    ' LRFiltroAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/consultaLR.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' This is the filter for travel-agency queries. It inherits PeriodoLiquidacion from
        ''' RegistroSii. RegistroSii lists this type with System.Xml.Serialization.XmlIncludeAttribute, so it can be serialized where
        ''' a RegistroSii is declared. Reference members left as Nothing are omitted, so only the
        ''' criteria that are set reach the request.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Desde and Hasta are plain strings, so no date formatting happens on the way out.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' RegistroModificadoSpecified decides whether this element is written, not the value held
        ''' here.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' XmlSerializer pairs a Boolean named after a member plus "Specified" with that member.
        ''' The flag starts False, so RegistroModificado is left out of the XML until the flag is
        ''' set to True. When reading, it becomes True only if the element was present.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' A ClavePaginacion left as Nothing leaves the whole page-key element out of the request.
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
                ' Assigning here does not touch RegistroModificadoSpecified. Set both, or the
                ' value is dropped without any error.
                Me.registroModificadoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML. It only steers whether
                ' RegistroModificado is emitted.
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

    ' LRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRBajaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LROperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroLR.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Partial Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFactura uses the same IDFacturaComunitariaType as the cancellation type. The identity
        ''' sent when registering is therefore the one a later cancellation must repeat.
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

    ' LRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRBajaRegistroLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroLR.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Partial Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' This cancels an insurance operation. The record is identified by Contraparte and
        ''' ClaveOperacion, the same two members that open LROperacionesSegurosType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ' LRBajaOperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroLR.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' This cancels an intra-community record. It carries only the invoice identity and
        ''' RefExterna, with no operation data.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' RefExterna is free text, written as given, and omitted when Nothing.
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

    ' RegistroSiiPeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.2.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' This is an anonymous schema type, emitted only as PeriodoLiquidacion. Ejercicio is a
        ''' string and is written exactly as given.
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

    ' LRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroLR.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Partial Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' ImporteTotal is a string, so the serializer applies no decimal or culture formatting.
        ''' The caller must supply the text in the form the schema expects.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' EntidadSucedida is omitted from the XML when left as Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ' LRFiltroDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/consultaLR.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        ''' <summary>
        ''' This is the filter for intra-community operation details. Its page key is
        ''' IDFacturaComunitariaType, the same type LRBajaOperacionIntracomunitariaType uses for
        ''' IDFactura. A page key and a cancellation therefore identify an invoice in the same
        ''' shape.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' FacturaModificada is emitted only while this is True. Setting the value alone is not
        ''' enough.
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

    ' LRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRFiltroBienInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/consultaLR.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' This is the filter for capital-goods invoices. IdentificacionBien appears both here as a
        ''' criterion and inside ClavePaginacionBienType as part of the page key.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' An empty string is still written, as an empty element. Only Nothing omits it.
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

    ' LRBajaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRFiltroCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/consultaLR.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' This is the cash-receipt filter, with the same shape as the travel-agency filter.
        ''' Element names follow property names, so CobroModificado is emitted under a different
        ''' name than RegistroModificado, even though both hold a FacturaModificadaType.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' This is the same Specified pairing: CobroModificado is written only while this is True.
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
                ' Assigning here leaves CobroModificadoSpecified unchanged. Both must be set for
                ' the criterion to be sent.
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

    ' LRFiltroOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
    	Inherits RegistroSii

    	''' <summary>
    	''' This class inherits RegistroSii, so any elements RegistroSii declares are written before
    	''' Contraparte.
    	''' </summary>
    	Private contraparteField As ContraparteConsultaType

    	Private claveOperacionField As ClaveOperacionType

    	''' <summary>
    	''' ClaveOperacion is written only when this flag is True. Without the flag, the enum's
    	''' default value would always be sent even when no operation key was chosen.
    	''' </summary>
    	Private claveOperacionFieldSpecified As Boolean

    	''' <summary>
    	''' Reference-typed members such as Contraparte and FechaPresentacion need no flag, because
    	''' Nothing omits their element.
    	''' </summary>
    	Private fechaPresentacionField As RangoFechaPresentacionType

    	Private operacionModificadaField As FacturaModificadaType

    	''' <summary>
    	''' OperacionModificada follows the same rule: the enum value is ignored on writing unless
    	''' this flag is True.
    	''' </summary>
    	Private operacionModificadaFieldSpecified As Boolean

    	''' <summary>
    	''' Unlike the Double key in LRFiltroCobrosType, this key is a nested type with no Specified
    	''' flag, and leaving it Nothing omits it.
    	''' </summary>
    	Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

    	'''<comentarios/>
    	Public Property Contraparte() As ContraparteConsultaType
    		Get
    			Return Me.contraparteField
    		End Get
    		Set
    			Me.contraparteField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property ClaveOperacion() As ClaveOperacionType
    		Get
    			Return Me.claveOperacionField
    		End Get
    		Set
    			Me.claveOperacionField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
    	Public Property ClaveOperacionSpecified() As Boolean
    		Get
    			Return Me.claveOperacionFieldSpecified
    		End Get
    		Set
    			Me.claveOperacionFieldSpecified = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property FechaPresentacion() As RangoFechaPresentacionType
    		Get
    			Return Me.fechaPresentacionField
    		End Get
    		Set
    			Me.fechaPresentacionField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property OperacionModificada() As FacturaModificadaType
    		Get
    			Return Me.operacionModificadaField
    		End Get
    		Set
    			Me.operacionModificadaField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
    	Public Property OperacionModificadaSpecified() As Boolean
    		Get
    			Return Me.operacionModificadaFieldSpecified
    		End Get
    		Set
    			Me.operacionModificadaFieldSpecified = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
    		Get
    			Return Me.clavePaginacionField
    		End Get
    		Set
    			Me.clavePaginacionField = value
    		End Set
    	End Property
    End Class

    ' RespuestaConsultaLRFacturasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasClienteType))>  _
    Partial Public Class RespuestaConsultaLRFacturasClienteType
        Inherits ConsultaInformacionCliente

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaFactInformadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' One invoice as reported by a customer, read back from a query. EstadoFactura carries the
    ''' reconciliation state, whose status is meaningful only when EstadoCuadreSpecified is True.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaFactInformadasClienteType

    	Private iDFacturaField As IDFacturaImputacionType

    	Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion

    	Private datosFacturaInformadaClienteField As FacturaRespuestaInformadaClienteType

    	Private clienteField As PersonaFisicaJuridicaUnicaESType

    	Private estadoFacturaField As EstadoFacturaImputacionType

    	Public Property IDFactura() As IDFacturaImputacionType
    		Get
    			Return Me.iDFacturaField
    		End Get
    		Set
    			Me.iDFacturaField = value
    		End Set
    	End Property

    	Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
    		Get
    			Return Me.periodoLiquidacionField
    		End Get
    		Set
    			Me.periodoLiquidacionField = value
    		End Set
    	End Property

    	Public Property DatosFacturaInformadaCliente() As FacturaRespuestaInformadaClienteType
    		Get
    			Return Me.datosFacturaInformadaClienteField
    		End Get
    		Set
    			Me.datosFacturaInformadaClienteField = value
    		End Set
    	End Property

    	Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
    		Get
    			Return Me.clienteField
    		End Get
    		Set
    			Me.clienteField = value
    		End Set
    	End Property

    	Public Property EstadoFactura() As EstadoFacturaImputacionType
    		Get
    			Return Me.estadoFacturaField
    		End Get
    		Set
    			Me.estadoFacturaField = value
    		End Set
    	End Property
    End Class

    ' CabeceraSiiBaja: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' This header is shared by the response envelopes and by SuministroInformacionBaja, so a change
    ''' here affects both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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

    ' RespuestaLRBajaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Response envelope for insurance cancellations. It adds only the repeated line elements to the
    ''' common header and status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOperacionesSegurosType
      Inherits RespuestaComunBajaType

      Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

      ''' <summary>
      ''' Without a wrapper element, each RespuestaLinea element sits directly under the envelope.
      ''' When none are present, the array may remain Nothing, so callers should treat Nothing the
      ''' same as an empty array.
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

    ' RespuestaLRBajaIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Envelope for cash-takings cancellations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaIMetalicoType
      Inherits RespuestaComunBajaType

      Private respuestaLineaField() As RespuestaMetalicoBajaType

      ''' <summary>
      ''' Each RespuestaLinea element becomes one array item in document order. With no lines present,
      ''' this property may stay Nothing.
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

    ' RespuestaLRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Envelope for travel-agency cancellations. Its lines are identified by period and counterparty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaAgenciasViajesType
      Inherits RespuestaComunBajaType

      Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

      ''' <summary>
      ''' The repeated RespuestaLinea elements are not wrapped. An envelope with no lines can leave
      ''' this Nothing.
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

    ' RespuestaLRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Envelope for capital-goods cancellations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaBienesInversionType
      Inherits RespuestaComunBajaType

      Private respuestaLineaField() As RespuestaBienBajaType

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

    ' RespuestaLRBajaOComunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Envelope for intra-community operation cancellations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOComunitariasType
      Inherits RespuestaComunBajaType

      Private respuestaLineaField() As RespuestaComunitariaBajaType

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

    ' RespuestaLRBajaFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Envelope for received-invoice cancellations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasType
      Inherits RespuestaComunBajaType

      Private respuestaLineaField() As RespuestaRecibidaBajaType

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

    ' RespuestaLRBajaFRecibidasPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Envelope for cancelled payments on received invoices. Its lines carry no per-line CSV.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasPagosType
      Inherits RespuestaComunBajaType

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

    ' RespuestaConsultaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRAgenciasViajesType
    	Inherits RespuestaConsultaLRFacturasType

    	Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

    	'''<comentarios/>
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

    ' ConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaInmueblesAdicionalesType
    	Inherits ConsultaInformacion

    	''' <summary>
    	''' A Nothing filter omits the FiltroConsultaInmueblesAdicionales element, leaving only the
    	''' inherited Cabecera.
    	''' </summary>
    	Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

    	'''<comentarios/>
    	Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
    		Get
    			Return Me.filtroConsultaInmueblesAdicionalesField
    		End Get
    		Set
    			Me.filtroConsultaInmueblesAdicionalesField = value
    		End Set
    	End Property
    End Class

    ' LRConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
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

    ' RespuestaConsultaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRBienesInversionType
    	Inherits RespuestaConsultaLRFacturasType

    	''' <summary>
    	''' The element name says BienesInversion, while the item type is
    	''' RegistroRespuestaConsultaBienesType. The XmlElementAttribute text, not the type name,
    	''' decides the element name.
    	''' </summary>
    	Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

    	'''<comentarios/>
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

    ' ConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaCobrosType
    	Inherits ConsultaInformacion

    	Private filtroConsultaCobrosField As LRFiltroCobrosType

    	'''<comentarios/>
    	Public Property FiltroConsultaCobros() As LRFiltroCobrosType
    		Get
    			Return Me.filtroConsultaCobrosField
    		End Get
    		Set
    			Me.filtroConsultaCobrosField = value
    		End Set
    	End Property
    End Class

    ' LRConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaLROperacionesSegurosType
    	Inherits ConsultaInformacion

    	''' <summary>
    	''' Here the property is called FiltroConsulta, not FiltroConsultaOperacionesSeguros, and
    	''' that name is the element name sent.
    	''' </summary>
    	Private filtroConsultaField As LRFiltroOperacionesSegurosType

    	'''<comentarios/>
    	Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
    		Get
    			Return Me.filtroConsultaField
    		End Get
    		Set
    			Me.filtroConsultaField = value
    		End Set
    	End Property
    End Class

    ' RespuestaConsultaFacturaCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
    Public Class RespuestaConsultaFacturaCobrosType
    	Inherits ConsultaInformacion

    	''' <summary>
    	''' This is the collections counterpart of RespuestaConsultaFacturaPagosType, keyed by an
    	''' issued-invoice ID rather than a received-invoice one.
    	''' </summary>
    	Private iDFacturaField As IDFacturaExpedidaBCType

    	Private indicadorPaginacionField As IndicadorPaginacionType

    	Private resultadoConsultaField As ResultadoConsultaType

    	'''<comentarios/>
    	Public Property IDFactura() As IDFacturaExpedidaBCType
    		Get
    			Return Me.iDFacturaField
    		End Get
    		Set
    			Me.iDFacturaField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property IndicadorPaginacion() As IndicadorPaginacionType
    		Get
    			Return Me.indicadorPaginacionField
    		End Get
    		Set
    			Me.indicadorPaginacionField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property ResultadoConsulta() As ResultadoConsultaType
    		Get
    			Return Me.resultadoConsultaField
    		End Get
    		Set
    			Me.resultadoConsultaField = value
    		End Set
    	End Property
    End Class

    ' RespuestaConsultaFacturaPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
    Public Class RespuestaConsultaFacturaPagosType
    	Inherits ConsultaInformacion

    	''' <summary>
    	''' Payments identify the invoice with IDFacturaRecibidaNombreBCType, whereas collections
    	''' and property rentals use IDFacturaExpedidaBCType. The two types are not interchangeable.
    	''' </summary>
    	Private iDFacturaField As IDFacturaRecibidaNombreBCType

    	''' <summary>
    	''' Members are written in declaration order after the inherited Cabecera, so reordering
    	''' these fields changes the element order on the wire.
    	''' </summary>
    	Private indicadorPaginacionField As IndicadorPaginacionType

    	Private resultadoConsultaField As ResultadoConsultaType

    	'''<comentarios/>
    	Public Property IDFactura() As IDFacturaRecibidaNombreBCType
    		Get
    			Return Me.iDFacturaField
    		End Get
    		Set
    			Me.iDFacturaField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property IndicadorPaginacion() As IndicadorPaginacionType
    		Get
    			Return Me.indicadorPaginacionField
    		End Get
    		Set
    			Me.indicadorPaginacionField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property ResultadoConsulta() As ResultadoConsultaType
    		Get
    			Return Me.resultadoConsultaField
    		End Get
    		Set
    			Me.resultadoConsultaField = value
    		End Set
    	End Property
    End Class

    ' RespuestaConsultaInmueblesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaInmueblesType
    	Inherits ConsultaInformacion

    	''' <summary>
    	''' Unlike the payment and collection responses, this response has no IndicadorPaginacion or
    	''' ClavePaginacion member.
    	''' </summary>
    	Private iDFacturaField As IDFacturaExpedidaBCType

    	Private resultadoConsultaField As ResultadoConsultaType

    	'''<comentarios/>
    	Public Property IDFactura() As IDFacturaExpedidaBCType
    		Get
    			Return Me.iDFacturaField
    		End Get
    		Set
    			Me.iDFacturaField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property ResultadoConsulta() As ResultadoConsultaType
    		Get
    			Return Me.resultadoConsultaField
    		End Get
    		Set
    			Me.resultadoConsultaField = value
    		End Set
    	End Property
    End Class

    ' RespuestaConsultaLRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasRecibidasType
    	Inherits RespuestaConsultaLRFacturasType

    	Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

    	'''<comentarios/>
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

    ' LRConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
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

    ' RespuestaConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLROperacionesSegurosType
    	Inherits RespuestaConsultaLRFacturasType

    	''' <summary>
    	''' As with the other RespuestaConsultaLR subclasses, each record is a direct element named
    	''' in XmlElementAttribute. Renaming that argument changes the element name the serializer
    	''' expects when reading.
    	''' </summary>
    	Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

    	'''<comentarios/>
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

    ' RespuestaConsultaLRDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
    	Inherits RespuestaConsultaLRFacturasType

    	Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

    	'''<comentarios/>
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

    ' RespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaPagosType
    	Inherits RespuestaConsultaFacturaPagosType

    	''' <summary>
    	''' Each array item becomes its own RegistroRespuestaConsultaPagos element, with no wrapper,
    	''' after the inherited ResultadoConsulta. A Nothing array writes no elements.
    	''' </summary>
    	Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

    	''' <summary>
    	''' The same Double precision limit and Specified rule as in LRFiltroCobrosType apply. This
    	''' key is written after the records.
    	''' </summary>
    	Private clavePaginacionField As Double

    	Private clavePaginacionFieldSpecified As Boolean

    	'''<comentarios/>
    	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
    	Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
    		Get
    			Return Me.registroRespuestaConsultaPagosField
    		End Get
    		Set
    			Me.registroRespuestaConsultaPagosField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property ClavePaginacion() As Double
    		Get
    			Return Me.clavePaginacionField
    		End Get
    		Set
    			Me.clavePaginacionField = value
    		End Set
    	End Property

    	'''<comentarios/>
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

    ' ConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaPagosType
    	Inherits ConsultaInformacion

    	''' <summary>
    	''' The filter element is written after Cabecera, in this class's ConsultaLR.xsd namespace.
    	''' </summary>
    	Private filtroConsultaPagosField As LRFiltroPagosType

    	'''<comentarios/>
    	Public Property FiltroConsultaPagos() As LRFiltroPagosType
    		Get
    			Return Me.filtroConsultaPagosField
    		End Get
    		Set
    			Me.filtroConsultaPagosField = value
    		End Set
    	End Property
    End Class

    ' RespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaInmueblesAdicionalesType
    	Inherits RespuestaConsultaInmueblesType

    	''' <summary>
    	''' This array is written after the inherited IDFactura and ResultadoConsulta. Each item is
    	''' a separate RegistroRespuestaConsultaInmueblesAdicionales element.
    	''' </summary>
    	Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

    	'''<comentarios/>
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

    ' LRConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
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

    ' RespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaCobrosType
    	Inherits RespuestaConsultaFacturaCobrosType

    	''' <summary>
    	''' The records follow the inherited ResultadoConsulta. The key after them obeys
    	''' ClavePaginacionSpecified, as in LRFiltroCobrosType.
    	''' </summary>
    	Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

    	Private clavePaginacionField As Double

    	Private clavePaginacionFieldSpecified As Boolean

    	'''<comentarios/>
    	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
    	Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
    		Get
    			Return Me.registroRespuestaConsultaCobrosField
    		End Get
    		Set
    			Me.registroRespuestaConsultaCobrosField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property ClavePaginacion() As Double
    		Get
    			Return Me.clavePaginacionField
    		End Get
    		Set
    			Me.clavePaginacionField = value
    		End Set
    	End Property

    	'''<comentarios/>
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

    ' CabeceraConsultaSii: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <summary>
    ''' This header is sent with every query and also comes back in responses, because every
    ''' response inherits Cabecera from ConsultaInformacion.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraConsultaSii

    	''' <summary>
    	''' IDVersionSii is an enum with no Specified flag, so it is always written. A header that
    	''' never had this property set sends the enum's default value.
    	''' </summary>
    	Private iDVersionSiiField As VersionSiiType

    	''' <summary>
    	''' If Titular is Nothing, the element is omitted.
    	''' </summary>
    	Private titularField As PersonaFisicaJuridicaUnicaESType

    	'''<comentarios/>
    	Public Property IDVersionSii() As VersionSiiType
    		Get
    			Return Me.iDVersionSiiField
    		End Get
    		Set
    			Me.iDVersionSiiField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property Titular() As PersonaFisicaJuridicaUnicaESType
    		Get
    			Return Me.titularField
    		End Get
    		Set
    			Me.titularField = value
    		End Set
    	End Property
    End Class

    ' LRConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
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

    ' RespuestaConsultaLRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRCobrosMetalicoType
    	Inherits RespuestaConsultaLRFacturasType

    	Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

    	'''<comentarios/>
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

    ' LRConsultaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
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

    ' RegistroSiiImputacionPeriodoImputacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class RegistroSiiImputacionPeriodoImputacion

        Private ejercicioImputacionField As String

        Private periodoImputacionField As TipoPeriodoType

        '''<remarks/>
        Public Property EjercicioImputacion() As String
            Get
                Return Me.ejercicioImputacionField
            End Get
            Set
                Me.ejercicioImputacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PeriodoImputacion() As TipoPeriodoType
            Get
                Return Me.periodoImputacionField
            End Get
            Set
                Me.periodoImputacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroFactInformadasAgrupadasProveedorType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroFactInformadasAgrupadasProveedorType
        Inherits RegistroSiiImputacion

        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        Private estadoCuadreField As EstadoCuadreImputacionType

        Private estadoCuadreFieldSpecified As Boolean

        '''<remarks/>
        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set
                Me.proveedorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class

    ' LRFiltroFactInformadasProveedorType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroFactInformadasProveedorType
        Inherits RegistroSiiImputacion

        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        Private numSerieFacturaEmisorField As String

        Private estadoCuadreField As EstadoCuadreImputacionType

        Private estadoCuadreFieldSpecified As Boolean

        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        Private clavePaginacionField As IDFacturaImputacionType

        '''<remarks/>
        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set
                Me.proveedorField = value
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
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicion() As RangoFechaType
            Get
                Return Me.fechaExpedicionField
            End Get
            Set
                Me.fechaExpedicionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaOperacion() As RangoFechaType
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaImputacionType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' CabeceraConsultaSiiCliente: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraConsultaSiiCliente

        Private iDVersionSiiField As VersionSiiType

        Private titularLRFEField As PersonaFisicaJuridicaUnicaESType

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
        Public Property TitularLRFE() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularLRFEField
            End Get
            Set
                Me.titularLRFEField = value
            End Set
        End Property
    End Class

    ' IDFacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    	''' This element is optional. A Nothing string is omitted, but an empty string still writes
    	''' an empty element.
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
    	''' Dates are plain strings and pass through unchanged. Their format is set by whoever fills
    	''' them; nothing here converts or checks them.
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

    ' IDFacturaExpedidaBCType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Issued-invoice identifier used in query filters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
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

    ' IDFacturaConsulta2Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.2.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaConsulta2Type

        ''' <summary>
        ''' This variant has no issuer. It carries only number and date, so the issuing party must
        ''' come from elsewhere in the request.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' RangoFechaPresentacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.2.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Both bounds are written verbatim. Their format and whether Desde comes before Hasta are
        ''' not checked here.
        ''' </summary>
        Private desdeField As String

        Private hastaField As String

        '''<remarks/>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
    End Class

    ' FacturaModificadaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' EstadoCuadreType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ContraparteConsultaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.2.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class ContraparteConsultaType

        ''' <summary>
        ''' This is a counterpart used in queries: a name plus exactly one identifier held in Item.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Item holds either an NIF or an IDOtro, never both. The serializer picks the element name
        ''' from the runtime type. A String is written as NIF, for example Item = "X" gives
        ''' &lt;NIF&gt;X&lt;/NIF&gt;, and an IDOtroType is written as IDOtro. Any other type makes
        ''' serialization throw. Nothing writes neither element.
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
                ' No type check happens here. A wrong type shows up only when the object is
                ' serialized.
                Me.itemField = value
            End Set
        End Property
    End Class

    ' RangoFechaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class RangoFechaType

        Private desdeField As String

        Private hastaField As String

        '''<remarks/>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
    End Class

    ' ClavePaginacionClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ClavePaginacionClienteType.vb
    ''' <summary>
    ''' Paging key for querying the register. Its XML type sits in the SuministroInformacion
    ''' namespace, and a different namespace would stop it matching the service schema.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ClavePaginacionClienteType

        ''' <summary>
        ''' XmlSerializer writes elements in declaration order, so keep the property order matching
        ''' the schema sequence.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionClienteTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Held as a string, so the date text is sent and read exactly as written.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Public Property IDEmisorFactura() As ClavePaginacionClienteTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionClienteTypeIDEmisorFactura)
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

        ''' <summary>
        ''' There is no Specified flag here, so a Nothing client is simply left out of the XML.
        ''' </summary>
        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
            End Set
        End Property
    End Class

    ' EstadoCuadreImputacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' This is a subset of EstadoCuadreType with its own numbering: Item3 is 0 here but 2 in
    ''' EstadoCuadreType. Convert between the two by name or XML text, never by numeric cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum EstadoCuadreImputacionType

        <System.Xml.Serialization.XmlEnumAttribute("3")> _
        Item3

        <System.Xml.Serialization.XmlEnumAttribute("4")> _
        Item4

        <System.Xml.Serialization.XmlEnumAttribute("5")> _
        Item5
    End Enum

    ' EstadoRegistroType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

        ' Read back from tbSIIControlEnvioLinea.EstadoRegistro by IntegracionExpertis: a line the
        ' agency accepted, and a line left without a state (CInt(True) = -1).
        <System.Xml.Serialization.XmlIgnore()> Aceptado = Correcto
        <System.Xml.Serialization.XmlIgnore()> Cancelado = -1
        End Enum

    ' RegistroDuplicadoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroDuplicadoType

        ''' <summary>
        ''' This type is bound to the SuministroInformacion namespace, not the RespuestaSuministro
        ''' namespace used by the response lines that contain it. Its child elements are therefore
        ''' matched in that namespace. Moving the type to the response namespace would leave these
        ''' fields unread.
        ''' </summary>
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
        ''' As on the response lines, xs:integer is unbounded, so the code stays text and should be
        ''' parsed only into a type wide enough for it.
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

    ' EstadoFacturaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' Registration and match status of an issued or received invoice as reported in a query
    ''' response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class EstadoFacturaType

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        Private timestampEstadoCuadreField As String

        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType1

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' EstadoCuadre always holds a value, but it is written only when EstadoCuadreSpecified is
        ''' True. After a read, a Specified of False means the element was absent, and the value
        ''' here is just the type's default, not a reported state.
        ''' </summary>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs this flag with
        ''' EstadoCuadre by its name, so renaming either property breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Both timestamps are kept as text in whatever format the response used. No DateTime
        ''' parsing or time-zone conversion takes place here.
        ''' </summary>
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
        ''' An xs:integer has no upper bound, unlike Int32, which stops at 2,147,483,647. Holding
        ''' the value as a String lets any code the response contains be read without overflow.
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

    ' DatosPresentacion2Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacion2Type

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

    ' DatosDescuadreContraparteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class DatosDescuadreContraparteType

        Private sumBaseImponibleISPField As String

        Private sumBaseImponibleField As String

        Private sumCuotaField As String

        Private sumCuotaRecargoEquivalenciaField As String

        Private importeTotalField As String

        ''' <summary>
        ''' The ISP base is a separate sum and is not included in SumBaseImponible as held here.
        ''' </summary>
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

    ' RespuestaConsultaLRFacturasTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <comentarios/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

    	''' <summary>
    	''' The anonymous type has no named schema type, so it appears only as the content of the
    	''' PeriodoLiquidacion element. Ejercicio is a String and is written exactly as set; nothing
    	''' here checks its format.
    	''' </summary>
    	Private ejercicioField As String

    	''' <summary>
    	''' Periodo has no Specified flag, so it is always written, including the enum's default
    	''' value when never set.
    	''' </summary>
    	Private periodoField As TipoPeriodoType

    	'''<comentarios/>
    	Public Property Ejercicio() As String
    		Get
    			Return Me.ejercicioField
    		End Get
    		Set
    			Me.ejercicioField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property Periodo() As TipoPeriodoType
    		Get
    			Return Me.periodoField
    		End Get
    		Set
    			Me.periodoField = value
    		End Set
    	End Property
    End Class

    ' IndicadorPaginacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ResultadoConsultaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
    End Enum

    ' VariosDestinatariosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DatosInmuebleType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/DatosInmuebleType.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' FacturaARType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' CompletaSinDestinatarioType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' EmitidaPorTercerosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' CuponType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' PersonaFisicaJuridicaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' FacturaRespuestaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose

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

    ' DesgloseFacturaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DesgloseFacturaRecibidasType
    	''' <summary>
    	''' Dos desgloses por factura. Opcionales
    	''' </summary>
    	Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

    	''' <summary>
    	''' Una factura a varios tipos de IVA: +3... condicional.: 10%, 21%, 4%, % recargo, etc
    	''' </summary>
    	Private desgloseIVAField() As DetalleIVARecibidaType

    	''' <summary>
    	''' XmlArrayItem produces an InversionSujetoPasivo wrapper holding one DetalleIVA per item.
    	''' A Nothing array omits the wrapper, but an empty array still writes an empty one. With
    	''' IsNullable False, Nothing items are skipped rather than written as nil.
    	''' </summary>
    	<System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
    	Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
    		Get
    			Return Me.inversionSujetoPasivoField
    		End Get
    		Set
    			Me.inversionSujetoPasivoField = value
    		End Set
    	End Property

    	''' <summary>
    	''' This array has the same layout as InversionSujetoPasivo. Both use DetalleIVA as the item
    	''' name but hold different classes, so the property decides which class is read.
    	''' </summary>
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

    ' FacturaRespuestaInformadaProveedorTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private itemField As Object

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

    ' FacturaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose

        Private itemField As Object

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

    ' RespuestaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaComunitariaType

        ''' <summary>
        ''' Result line for an intra-community operation. It is identified by IDFactura and
        ''' RefExterna rather than by a settlement period or counterpart.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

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

    ' VersionSiiType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClaveTipoComunicacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' An unset variable of this type holds 0, which is A0, and is written as "A0". Once
    ''' serialized, it cannot be told apart from a deliberate A0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveTipoComunicacionType

        A0

        A1

        A4

        A5

        A6
    End Enum

    ' PersonaFisicaJuridicaESType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Holder identification in the SuministroInformacion namespace. NIF and NIFRepresentante are
    ''' kept as text, with no format check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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

    ' RespuestaMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaMetalicoType

        ''' <summary>
        ''' Result line for a cash payment. It has the same shape as the travel-agency line.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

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

    ' RespuestaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaOperacionesSegurosType

        ''' <summary>
        ''' One result line for an insurance operation. It is identified by settlement period,
        ''' counterpart and operation key rather than by an invoice identifier. Elements are read
        ''' and written under the property names, in declaration order. Renaming or reordering
        ''' properties therefore changes the XML that is expected.
        ''' </summary>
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
        ''' xs:integer has no upper bound, so the code is held as text. Compare it as a string, or
        ''' parse it into a type wide enough for any value the service may send. Assuming it fits an
        ''' Int32 can overflow.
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
        ''' This CSV belongs to this single line. It is separate from the CSV on the submission
        ''' header in RespuestaComunAltaType.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' The duplicate's status is an EstadoRegistroSIIType, while the line's own status is an
        ''' EstadoRegistroType. These are different types, so one cannot be assigned or compared to
        ''' the other without a conversion.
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

    ' RespuestaBienType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaBienType

        ''' <summary>
        ''' Result line for a capital good. It is the only line carrying both a settlement period
        ''' and an invoice identifier, plus IdentificacionBien. Its IDFactura uses the same
        ''' IDFacturaComunitariaType as the intra-community line.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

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

    ' RespuestaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' Result line for a travel-agency operation. It has the same shape as the insurance line,
        ''' but without ClaveOperacion.
        ''' </summary>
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

    ' RespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaRecibidaType

        ''' <summary>
        ''' Result line for a received invoice. The invoice is identified through
        ''' IDFacturaRecibidaType, which is a different type from the issued and intra-community
        ''' identifiers.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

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
        ''' xs:integer is unbounded, so compare this code as text or parse it into a sufficiently
        ''' wide type.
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' IDFacturaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Issuer, serial number and issue date identifying a community invoice. The date is text and
    ''' is sent exactly as set, with no format check on this side.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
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

    ' IDFacturaRecibidaNombreBCType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Received-invoice identifier used in payment query filters. Its issuer carries a name as well
    ''' as the NIF-or-IDOtro choice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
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

    ' IDFacturaConsulta1Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.2.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaConsulta1Type

        ''' <summary>
        ''' This identifies a single invoice by issuer, series number and issue date. Members left
        ''' as Nothing are omitted.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date is a string, so no date formatting is applied.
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

    ' LRFiltroAgenciasViajesTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/consultaLR.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' This is an anonymous schema type, written only inside the ClavePaginacion of the
        ''' travel-agency filter. Here the key holds just the counterpart.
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

    ' BienDeInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Capital-goods data. Every member is text, including the prorrata and the regularization
    ''' figures, so no numeric formatting or range check is applied on this side. Members left
    ''' Nothing are omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class BienDeInversionType

        ''' <summary>
        ''' Properties serialize in the order declared here, which has to match the schema sequence.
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

    ' OperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Detail of an intra-community operation. Properties serialize in declaration order, and that
    ''' order has to follow the element sequence of SuministroInformacion.xsd.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class OperacionIntracomunitariaType

        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

        Private estadoMiembroField As CountryMiembroType

        ''' <summary>
        ''' Plazo, description, address and documentation are all free text. They are sent exactly
        ''' as set, and a Nothing value omits the element.
        ''' </summary>
        Private plazoOperacionField As String

        Private descripcionBienesField As String

        Private direccionOperadorField As String

        Private facturasODocumentacionField As String

        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Omitted from the output when Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' This field is written only while regPrevioGGEEoREDEMEoCompetenciaFieldSpecified is True.
        ''' Assigning a value through the property does not set the flag.
        ''' </summary>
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

        ''' <summary>
        ''' To send this element, set RegPrevioGGEEoREDEMEoCompetenciaSpecified to True as well.
        ''' Otherwise the value is silently left out.
        ''' </summary>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer links it to
        ''' RegPrevioGGEEoREDEMEoCompetencia only through the name suffix "Specified".
        ''' </summary>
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

    ' IDFacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Identifies a received invoice. Unlike the community and BC-name identifiers, its issuer
    ''' carries no NombreRazon.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaRecibidaType

        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Independent of NumSerieFacturaEmisor. It is written only when it is not Nothing, and
        ''' after a read it is Nothing if the response did not include it.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' The issue date is kept as text and sent as set.
        ''' </summary>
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

    ' ClaveOperacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' TipoPeriodoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClavePaginacionBienType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.2.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionBienType

        ''' <summary>
        ''' This is the page key for capital-goods queries: the invoice identity plus
        ''' IdentificacionBien, matching the criteria of LRFiltroBienInversionType.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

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

    ' LRFiltroCobrosMetalicoTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/consultaLR.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        ''' <summary>
        ''' This is an anonymous schema type, emitted only as the ClavePaginacion of the
        ''' cash-receipt filter.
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

    ' LRFiltroOperacionesSegurosTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/consultaLR.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' This class maps to an anonymous schema type, so it is written only inline as the
        ''' ClavePaginacion element of its parent filter and never carries a type name of its own. A
        ''' Contraparte left as Nothing is omitted from the key.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Together with Contraparte this makes up the page key for insurance-operation queries.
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

    ' IDFacturaImputacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IDFacturaImputacionType

    	Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura

    	Private numSerieFacturaEmisorField As String

    	Private fechaExpedicionFacturaEmisorField As String

    	Public Property IDEmisorFactura() As IDFacturaImputacionTypeIDEmisorFactura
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

    ' EstadoFacturaImputacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EstadoFacturaImputacionType

    	Private estadoCuadreField As EstadoCuadreType

    	Private estadoCuadreFieldSpecified As Boolean

    	Private timestampEstadoCuadreField As String

    	Public Property EstadoCuadre() As EstadoCuadreType
    		Get
    			Return Me.estadoCuadreField
    		End Get
    		Set
    			Me.estadoCuadreField = value
    		End Set
    	End Property

    	''' <summary>
    	''' On a response without EstadoCuadre this flag stays False and EstadoCuadre holds the
    	''' enum's default value. That default must not be read as a real reconciliation status.
    	''' </summary>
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
    End Class

    ' RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' Periodo is an enum without a Specified flag. It is always written, and it reads as the enum
    ''' default when the element is absent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion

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

    ' RespuestaOperacionesSegurosBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SII_FTW_LR_Referencia_Expedidas_Baja.Designer.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaType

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
    End Class

    ' RespuestaMetalicoBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Reply line for one cancelled cash-takings record. It has the same shape as the travel-agency
    ''' line, but the two are separate types, so a line of one cannot be stored in the other's array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoBajaType

      ''' <summary>
      ''' This is the period class specific to cash-takings lines, not the travel-agency one, even
      ''' though the members match.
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
      ''' The error code is stored as text for the same reason as in the other line types. Absence,
      ''' not zero, is what leaves this property Nothing.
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

    ' RespuestaAgenciasViajesBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Reply line for one cancelled travel-agency record. The lines are identified by settlement
    ''' period and counterparty rather than by an invoice ID. XmlSerializer writes properties in
    ''' declaration order, and that order must follow the schema sequence, so keep these properties in
    ''' their current order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaAgenciasViajesBajaType

      ''' <summary>
      ''' This field is typed as the nested class for this parent only. The same-shaped period classes
      ''' for other parents cannot be assigned here.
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
      ''' XmlSerializer maps xs:integer to a String because the schema type has no bound, so an error
      ''' code of any length is kept as text and cannot overflow. An absent element leaves Nothing.
      ''' Compared as text, "0100" and "100" differ, so parse the value before comparing it
      ''' numerically.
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

    ' RespuestaBienBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Reply line for one cancelled capital-goods record. It is the only line type here that carries
    ''' the period, the invoice ID and the goods identification together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaType

      Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

      ''' <summary>
      ''' This line reuses the intra-community invoice ID type rather than a type of its own.
      ''' </summary>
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
      ''' This is an unbounded integer kept as text. Its absence leaves Nothing.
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

    ' RespuestaComunitariaBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Reply line for one cancelled intra-community operation. The line is identified by invoice ID
    ''' plus the caller's external reference, and it carries no settlement period.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunitariaBajaType

      Private iDFacturaField As IDFacturaComunitariaType

      ''' <summary>
      ''' RefExterna is the reference the sender supplied, and it comes back so the line can be
      ''' matched to the sender's own record. It may be Nothing when the sender supplied none.
      ''' </summary>
      Private refExternaField As String

      Private estadoRegistroField As EstadoRegistroType

      Private codigoErrorRegistroField As String

      Private descripcionErrorRegistroField As String

      Private cSVField As String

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
      ''' The error code is kept as a String because xs:integer has no fixed range. An empty or
      ''' missing element must be handled before any conversion.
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

    ' RespuestaRecibidaBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Reply line for one cancelled received invoice. The invoice ID type here differs from the one
    ''' used on issued-invoice lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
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

      ''' <summary>
      ''' The error code is stored as text because the schema type is unbounded.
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

    ' RespuestaRecibidaPagoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Reply line for one cancelled payment on a received invoice. Unlike the other line types, it
    ''' carries no external reference and no verification code, so CSV is not available per payment
    ''' line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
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
      ''' The error code is text holding an unbounded integer. Nothing means the element was absent.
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

    ' RegistroRespuestaConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaAgenciasViajesType

        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoAgenciasViajesField As EstadoFactura2Type

        '''<remarks/>
        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set
                Me.datosAgenciasViajesField = value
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
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class

    ' LRFiltroInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.vb
    ''' <summary>
    ''' Filter for additional-property queries. It holds only the invoice identifier, and its issuer
    ''' can be given only by NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Serializable()> _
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

    ' RegistroRespuestaConsultaBienesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' Same shape as the intra-community record, with BienDeInversionType in place of the operation
    ''' details.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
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

    ' LRFiltroCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb
    ''' <summary>
    ''' Filter for the collections of one issued invoice, carried by
    ''' ConsultaCobrosType.FiltroConsultaCobros. DebuggerStepThrough makes the debugger step over
    ''' these accessors, so set breakpoints in calling code instead.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosType

    	''' <summary>
    	''' If left Nothing, the IDFactura element is omitted rather than written empty.
    	''' </summary>
    	Private iDFacturaField As IDFacturaExpedidaBCType

    	''' <summary>
    	''' Double holds whole numbers exactly only up to 2^53. A key of 9007199254740993 would be
    	''' stored as 9007199254740992, so a larger key would not round-trip unchanged.
    	''' </summary>
    	Private clavePaginacionField As Double

    	''' <summary>
    	''' The serializer writes ClavePaginacion only when this flag is True. Setting
    	''' ClavePaginacion to 5 while the flag stays False sends no key at all. When reading, the
    	''' flag is set to True only if the element was present, so a False flag with a value of 0
    	''' means no key was received.
    	''' </summary>
    	Private clavePaginacionFieldSpecified As Boolean

    	'''<comentarios/>
    	Public Property IDFactura() As IDFacturaExpedidaBCType
    		Get
    			Return Me.iDFacturaField
    		End Get
    		Set
    			Me.iDFacturaField = value
    		End Set
    	End Property

    	'''<comentarios/>
    	Public Property ClavePaginacion() As Double
    		Get
    			Return Me.clavePaginacionField
    		End Get
    		Set
    			Me.clavePaginacionField = value
    		End Set
    	End Property

    	'''<comentarios/>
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

    ' RegistroRespuestaConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' One received-invoice record. Only this record and the issued-invoice record use
    ''' EstadoFacturaType with match status, and only they carry DatosDescuadreContraparte.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RegistroRespuestaConsultaRecibidasType

        Private iDFacturaField As IDFacturaRecibidaType

        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFacturaType

        ''' <summary>
        ''' Nothing when the response has no mismatch block for this record.
        ''' </summary>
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

    ' RegistroRespuestaConsultaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaOperacionesSegurosType

        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoOperacionesSegurosField As EstadoFactura2Type

        '''<remarks/>
        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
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

    ' RegistroRespuestaConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' One record of an intra-community query response. It is keyed by IDFacturaComunitariaType,
    ''' whose issuer can carry a name as well as an NIF or an IDOtro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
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

    ' RegistroRespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaPagosType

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

    ' LRFiltroPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.vb
    ''' <summary>
    ''' Filter for payment queries on a received invoice, with an optional pagination key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Serializable()> _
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
        ''' Written only when ClavePaginacionSpecified is True, so the default 0 stays out of the
        ''' request otherwise. A Double holds whole numbers exactly only up to
        ''' 9,007,199,254,740,992.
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
        ''' XmlIgnore keeps the flag out of the XML. Set it to True whenever a pagination key has to
        ''' be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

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

    ' RegistroRespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosType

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

    ' RegistroRespuestaConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' One record of a cash-payment query response. Unlike the invoice records, it has no
    ''' IDFactura, and it reports its status through EstadoFactura2Type rather than
    ''' EstadoFacturaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType

        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoCobroMetalicoField As EstadoFactura2Type

        ''' <summary>
        ''' The serializer writes properties in the order they are declared here. Reordering them
        ''' changes the element order in the output.
        ''' </summary>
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

    ' IDFacturaExpedidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' AnonymousType gives this class no named schema type of its own. It appears only as the
    ''' IDEmisorFactura child of IDFacturaExpedidaType. Unlike
    ''' IDFacturaImputacionTypeIDEmisorFactura, it carries only NIF.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' IDFacturaExpedidaBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Here the issuer can be given only by NIF. There is no IDOtro choice, so a foreign identifier
    ''' cannot be expressed in this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

        ''' <summary>
        ''' Plain String element, written only when not Nothing.
        ''' </summary>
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

    ' IDOtroType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' ClavePaginacionClienteTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class ClavePaginacionClienteTypeIDEmisorFactura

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

    ' EstadoRegistroSIIType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' This has the same three members in the same order as EstadoRegistroSIIType1. A numeric cast
    ''' between them maps Correcta to Correcta only while both orders stay as they are; converting
    ''' by name does not depend on order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum EstadoRegistroSIIType

        Correcta

        AceptadaConErrores

        Anulada
    End Enum

    ' EstadoRegistroSIIType1: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' The suffix 1 only separates this from EstadoRegistroSIIType. On the wire the type is still
    ''' named EstadoRegistroSIIType, but in the RespuestaConsultaLR namespace, so the two are
    ''' distinct XML types. A value read from a query answer has to be converted before it is used
    ''' where the other type is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EstadoRegistroSIIType", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum EstadoRegistroSIIType1

        Correcta

        AceptadaConErrores

        Anulada
    End Enum

    ' SituacionInmuebleType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoConDesgloseType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' TipoSinDesgloseType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' DetalleIVARecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
    System.SerializableAttribute(),  _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
    System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' DetalleIVARecibida2Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' The fields match the first five of DetalleIVARecibidaType, without the REAGYP compensation
    ''' pair. Values meant for the compensation pair have no place here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DetalleIVARecibida2Type

    	''' <summary>
    	''' Rates and amounts are strings written verbatim. Decimal separator and precision come
    	''' from the caller, and no numeric validation happens in this class.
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

    ' RespuestaMetalicoTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Inline period of the cash-payment line. It has the same members as the other period
        ''' classes but is not interchangeable with them.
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

    ' RespuestaOperacionesSegurosTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' An anonymous type, so it maps to an inline complex type under the parent element and has
        ''' no schema type name of its own. Every response kind has its own class with these same
        ''' two members, and an instance of one cannot be assigned where another is expected.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' The year is kept as text, so it round-trips exactly as received. Its format is not
        ''' checked here.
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

    ' RespuestaBienTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Inline period of the capital-goods line. It has the same members as the other period
        ''' classes but is not interchangeable with them.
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

    ' RespuestaAgenciasViajesTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/BindingClass.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Inline period of the travel-agency line. It has the same members as the other period
        ''' classes but is not interchangeable with them.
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

    ' IDFacturaComunitariaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    ''' <summary>
    ''' AnonymousType maps this class to an unnamed type declared inline under the IDEmisorFactura
    ''' element. It has no schema type name of its own and is only valid in that position.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura

        ''' <summary>
        ''' Written before the NIF or IDOtro element because it is declared first.
        ''' </summary>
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
        ''' Item is a schema choice. The serializer picks the element name from the runtime type: a
        ''' String becomes NIF and an IDOtroType becomes IDOtro. Any other type makes serialization
        ''' throw, and Nothing writes neither element. On reading, the element name decides which
        ''' type Item receives.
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

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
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
        ''' These attributes are listed in the reverse order from the other choices, but the mapping
        ''' is by type, not by attribute order. A String is still written as NIF and an IDOtroType
        ''' as IDOtro.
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

    ' IDFacturaConsulta1TypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.2.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaConsulta1TypeIDEmisorFactura

        Private nombreRazonField As String

        ''' <summary>
        ''' Here the attribute order lists NIF first, unlike ContraparteConsultaType. The order does
        ''' not change which name is written, because the runtime type of Item decides.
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
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' OperacionIntracomunitariaTypeTipoOperacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeTipoOperacion

        A = 0

        B = 1
    End Enum

    ' CountryMiembroType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' OperacionIntracomunitariaTypeClaveDeclarado: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaRecibidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb
    ''' <summary>
    ''' Anonymous inline type holding only the NIF-or-IDOtro choice, with no name element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Serializable()>  _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura

        Private itemField As Object

        ''' <summary>
        ''' The element name follows the runtime type: String maps to NIF and IDOtroType maps to
        ''' IDOtro. Any other type fails at serialization.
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

    ' ClavePaginacionBienTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.2.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionBienTypeIDEmisorFactura

        Private nombreRazonField As String

        ''' <summary>
        ''' Item takes a String for NIF or an IDOtroType for IDOtro. Any other type fails at
        ''' serialization.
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
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaImputacionTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/FacturasEmitidasAraba.vb
    ''' <summary>
    ''' This is the issuer inside IDFacturaImputacionType. It adds NombreRazon in front of NIF, so
    ''' it cannot be swapped for IDFacturaExpedidaTypeIDEmisorFactura.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IDFacturaImputacionTypeIDEmisorFactura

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

    ' RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' Serializable makes the private fields, not the properties, the shape used by formatter-based
    ''' serialization, so renaming a field breaks streams stored earlier. Option Compare Text makes
    ''' any string comparison added in this file case-insensitive.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

      ''' <summary>
      ''' The year is kept as text exactly as received. Nothing here checks that it is numeric or
      ''' within a range.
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

    ' RespuestaMetalicoBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' This is the unnamed period type nested under cash-takings lines. No type name goes on the
    ''' wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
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

    ' RespuestaAgenciasViajesBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' AnonymousType means this class maps the unnamed complex type inside PeriodoLiquidacion. No
    ''' type name is written or matched through xsi:type. Each parent has its own copy with the same
    ''' members, so moving values between them means copying each field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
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

    ' RespuestaBienBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaSuministro.vb
    ''' <summary>
    ''' This is the unnamed period type under capital-goods lines. It is kept as its own class so the
    ''' mapping for each parent stays independent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaTypePeriodoLiquidacion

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

    ' EstadoFactura2Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class EstadoFactura2Type

        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType1

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        '''<remarks/>
        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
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

    ' RespuestaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' Cash-payment data as returned in a query response. XmlSerializer matches this class to the
    ''' type in the RespuestaConsultaLR.xsd namespace. If a received document uses any other
    ''' namespace, its elements are not matched and every property stays Nothing; no error is
    ''' raised. The class is also marked System.SerializableAttribute, so the private field names form part of the
    ''' binary serialization format.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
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

        ''' <summary>
        ''' The amount is held as text, so the serializer reads and writes it exactly as given, with
        ''' no number conversion or culture formatting. Callers must parse it themselves. When it is
        ''' Nothing, the element is omitted.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property

        ''' <summary>
        ''' When this is Nothing, no element is written. After a read, Nothing means the response
        ''' did not contain the element.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosType1: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType1

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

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

    ' RespuestaDetOperIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb
    ''' <summary>
    ''' Counterparty plus intra-community operation details. The details type is declared in
    ''' SuministroInformacion.xsd, so the elements inside it belong to that namespace, not to this
    ''' one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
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

    ' DatosPagoCobroType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.Designer.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPagoCobroType

        Private fechaField As String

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

    ' PersonaFisicaJuridicaIDTypeType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' CountryType2: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoSinDesglosePrestacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' NoSujetaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' SujetaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' MedioPagoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SujetaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' SujetaTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' DetalleExentaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' SujetaPrestacionTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' TipoOperacionSujetaNoExentaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' CausaExencionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.designer.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' SuministroLRFacturasEmitidasCompletedEventHandler (written: the completion handler and result of siiService.SuministroLRFacturasEmitidas)
    Public Delegate Sub SuministroLRFacturasEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRFacturasEmitidasCompletedEventArgs)

    Public Class SuministroLRFacturasEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRFEmitidasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRFEmitidasType)
            End Get
        End Property
    End Class

    ' AnulacionLRFacturasEmitidasCompletedEventHandler (written: the completion handler and result of siiService.AnulacionLRFacturasEmitidas)
    Public Delegate Sub AnulacionLRFacturasEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRFacturasEmitidasCompletedEventArgs)

    Public Class AnulacionLRFacturasEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRBajaFEmitidasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRBajaFEmitidasType)
            End Get
        End Property
    End Class

    ' ConsultaLRFacturasEmitidasCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRFacturasEmitidas)
    Public Delegate Sub ConsultaLRFacturasEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRFacturasEmitidasCompletedEventArgs)

    Public Class ConsultaLRFacturasEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRFacturasEmitidasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRFacturasEmitidasType)
            End Get
        End Property
    End Class

    ' ConsultaLRFactInformadasClienteCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRFactInformadasCliente)
    Public Delegate Sub ConsultaLRFactInformadasClienteCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRFactInformadasClienteCompletedEventArgs)

    Public Class ConsultaLRFactInformadasClienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRFactInformadasClienteType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRFactInformadasClienteType)
            End Get
        End Property
    End Class

    ' ConsultaLRFactInformadasAgrupadasClienteCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRFactInformadasAgrupadasCliente)
    Public Delegate Sub ConsultaLRFactInformadasAgrupadasClienteCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRFactInformadasAgrupadasClienteCompletedEventArgs)

    Public Class ConsultaLRFactInformadasAgrupadasClienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRFactInformadasAgrupadasClienteType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRFactInformadasAgrupadasClienteType)
            End Get
        End Property
    End Class

End Namespace
